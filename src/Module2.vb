''' <summary>
''' Fits a plane to a chosen subset of points and turns its orientation and spread into shape and
''' direction figures kept in public fields. calculvectors takes the points listed in escollits(1)
''' to escollits(seleccio) from the shared cX, cY, cZ lists and builds their scatter matrix. It
''' diagonalises that matrix by Jacobi rotations, sorts the eigenvalues from largest to smallest,
''' keeps the smallest one's vector as the normal (Avector, Bvector, Cvector) and the largest one's
''' as Vec1 to Vec3, and derives the colinear and coplanar ratios. calculdips must run after it,
''' reading that normal to write dip and azimuth into pend(n) and orien(n). NormalDistribution
''' scores a value against a mean and deviation, writes ProbabilityPatch(n), and for unlikely values
''' updates the difyneg and difypos maxima.
''' </summary>
Module Module2
    ''' <summary>
    ''' Centroid of the last selection, left here by calculvectors.
    ''' </summary>
    Public xmean As Double
    Public ymean As Double
    Public zmean As Double
    Public Avector As Double
    Public Bvector As Double
    Public Cvector As Double
    Public colinear As Double
    Public coplanar As Double
    Public Vec1 As Double
    Public Vec2 As Double
    Public Vec3 As Double
    Public orienestad As Integer
    Public pendestad As Integer
    Public Predomini As Double
    Public cas1 As Integer
    Public cas2 As Integer
    Public cas3 As Integer


    Sub calculvectors()

        Dim f As Integer

        'calcul de la mitja
        Dim Xaverage As Double = 0
        Dim Yaverage As Double = 0
        Dim Zaverage As Double = 0

        ' escollits is read from index 1, so its element 0 is ignored. A seleccio of 0 makes the
        ' means 0/0 = NaN, and every later figure turns NaN as well.
        For f = 1 To seleccio
            Dim ite As Integer = escollits(f)
            Xaverage = Xaverage + cX(ite)
            Yaverage = Yaverage + cY(ite)
            Zaverage = Zaverage + cZ(ite)
        Next


        xmean = Xaverage / seleccio
        ymean = Yaverage / seleccio
        zmean = Zaverage / seleccio

        ' These six sums are the entries of the symmetric 3 by 3 scatter matrix about the
        ' centroid. They are not divided by the point count, so the eigenvalues grow with the
        ' number of points, but the ratios computed at the end do not.
        Dim sumYZ As Double = 0      ' es la variable yi - descarte de yorigen * zi - descarte de zorigen
        Dim sumXZ As Double = 0      ' es la variable xi - descarte de xorigen * zi - descarte de zorigen
        Dim sumXY As Double = 0      ' es la variable xi - descarte de xorigen * yi - descarte de yorigen
        Dim sumXX As Double = 0      ' es la variable xi - descarte de xorigen * xi - descarte de xorigen
        Dim sumYY As Double = 0     ' es la variable yi - descarte de yorigen * yi - descarte de yorigen
        Dim sumZZ As Double = 0     ' es la variable zi - descarte de zorigen * zi - descarte de zorigen

        For f = 1 To seleccio
            Dim ite As Integer = escollits(f)
            sumYZ = sumYZ + ((cY(ite) - ymean) * (cZ(ite) - zmean))
            sumXZ = sumXZ + ((cX(ite) - xmean) * (cZ(ite) - zmean))
            sumXY = sumXY + ((cX(ite) - xmean) * (cY(ite) - ymean))
            sumXX = sumXX + ((cX(ite) - xmean) ^ 2)
            sumYY = sumYY + ((cY(ite) - ymean) ^ 2)
            sumZZ = sumZZ + ((cZ(ite) - zmean) ^ 2)
        Next

        Dim dimension As Integer
        Dim ROT, threshold, b, c, d, s, t, u, z As Double
        Dim jmatC, kmatC As Integer
        Dim i, ii, kalpha As Integer


        'initialize to zero
        dimension = 3
        ' The arrays run 0 to 3 but only 1 to 3 are used, keeping 1-based matrix indices. After
        ' setup only the upper triangle is read.
        Dim Matrix(dimension, dimension) As Double
        Dim EigenValuesT(dimension) As Double
        Dim EigenVectors(dimension, dimension) As Double
        Dim EigenValues(dimension) As Double
        Dim EigenValuesInc(dimension) As Double

        Matrix(1, 1) = sumXX
        Matrix(2, 2) = sumYY
        Matrix(3, 3) = sumZZ
        Matrix(1, 2) = sumXY
        Matrix(2, 1) = sumXY
        Matrix(1, 3) = sumXZ
        Matrix(3, 1) = sumXZ
        Matrix(2, 3) = sumYZ
        Matrix(3, 2) = sumYZ

        ' EigenVectors starts as the identity, and each rotation is multiplied into its columns,
        ' so column k ends as the eigenvector of eigenvalue k.
        For ii = 1 To dimension
            For kalpha = 1 To dimension

                EigenVectors(ii, kalpha) = 0
            Next
            EigenVectors(ii, ii) = 1
        Next

        ' EigenValues holds the diagonal at the start of a sweep, EigenValuesT the running values
        ' and EigenValuesInc this sweep's change. The change is added back at the end of each
        ' sweep to limit rounding.
        For ii = 1 To dimension
            EigenValues(ii) = Matrix(ii, ii)
            EigenValuesT(ii) = EigenValues(ii)
            EigenValuesInc(ii) = 0
        Next
        'Max iterations
        For i = 1 To 50

            z = 0
            'sum absolute values of non diagonals
            For ii = 1 To dimension - 1
                For kalpha = ii + 1 To dimension
                    z = z + Math.Abs(Matrix(ii, kalpha))
                Next
            Next

            'If the precision is reached exit
            If (z = 0) Then
                Exit For
            End If

            ' The first three sweeps rotate only entries above 0.2*z/9, so the large ones go
            ' first; later sweeps rotate every nonzero entry.
            If i < 4 Then
                threshold = (0.2 * z) / (dimension ^ 2)
            Else
                threshold = 0
            End If

            For ii = 1 To dimension - 1
                For kalpha = ii + 1 To dimension

                    ROT = 100 * Math.Abs(Matrix(ii, kalpha))
                    ' After four sweeps, an entry so small that 100 times it leaves both
                    ' eigenvalues unchanged in floating point is zeroed without a rotation.
                    If (i > 4 And (Math.Abs(EigenValuesT(ii)) + ROT = Math.Abs(EigenValuesT(ii))) And (Math.Abs(EigenValuesT(kalpha)) + ROT = Math.Abs(EigenValuesT(kalpha)))) Then
                        Matrix(ii, kalpha) = 0
                    ElseIf (Math.Abs(Matrix(ii, kalpha)) > threshold) Then
                        b = EigenValuesT(kalpha) - EigenValuesT(ii)
                        ' When b dwarfs the entry, the tangent is taken as entry/b, which avoids
                        ' overflow in d squared.
                        If (Math.Abs(b) + ROT = Math.Abs(b)) Then
                            c = Matrix(ii, kalpha) / b
                        Else

                            'theta
                            d = (0.5 * b) / Matrix(ii, kalpha)
                            'tan
                            c = 1 / (Math.Abs(d) + (Math.Sqrt(1 + (d ^ 2))))

                            'signos
                            If (d < 0) Then
                                c = -c
                            End If
                        End If
                        'cos
                        s = 1 / Math.Sqrt(1 + (c ^ 2))
                        'sin
                        t = c * s
                        'T
                        u = t / (1 + s)
                        'tan*c_ij
                        b = c * Matrix(ii, kalpha)
                        ' The rotation removes entry (ii,kalpha) by moving tan times it from
                        ' diagonal ii to diagonal kalpha, so the trace is kept.
                        EigenValuesInc(ii) = EigenValuesInc(ii) - b
                        EigenValuesInc(kalpha) = EigenValuesInc(kalpha) + b
                        EigenValuesT(ii) = EigenValuesT(ii) - b
                        EigenValuesT(kalpha) = EigenValuesT(kalpha) + b
                        'igualamos a zero
                        Matrix(ii, kalpha) = 0

                        ' These three loops update only the upper-triangle entries the rotation
                        ' touches. They are split by where jmatC lies relative to ii and kalpha,
                        ' so each entry is addressed with row less than column.
                        For jmatC = 1 To ii - 1
                            c = Matrix(jmatC, ii)
                            b = Matrix(jmatC, kalpha)
                            Matrix(jmatC, ii) = c - t * (b + c * u)
                            Matrix(jmatC, kalpha) = b + t * (c - b * u)
                        Next jmatC

                        For jmatC = ii + 1 To kalpha - 1
                            c = Matrix(ii, jmatC)
                            b = Matrix(jmatC, kalpha)
                            Matrix(ii, jmatC) = c - t * (b + c * u)
                            Matrix(jmatC, kalpha) = b + t * (c - b * u)
                        Next jmatC


                        For jmatC = kalpha + 1 To dimension
                            c = Matrix(ii, jmatC)
                            b = Matrix(kalpha, jmatC)
                            Matrix(ii, jmatC) = c - t * (b + c * u)
                            Matrix(kalpha, jmatC) = b + t * (c - b * u)
                        Next jmatC

                        ' The same rotation is applied to eigenvector columns ii and kalpha.
                        For jmatC = 1 To dimension
                            c = EigenVectors(jmatC, ii)
                            b = EigenVectors(jmatC, kalpha)
                            EigenVectors(jmatC, ii) = c - t * (b + c * u)
                            EigenVectors(jmatC, kalpha) = b + t * (c - b * u)
                        Next jmatC

                    End If
                Next
            Next

            For ii = 1 To dimension
                EigenValues(ii) = EigenValues(ii) + EigenValuesInc(ii)
                EigenValuesT(ii) = EigenValues(ii)
                EigenValuesInc(ii) = 0
            Next
        Next

        ' Selection sort from largest to smallest, swapping eigenvector columns along so the pairs
        ' stay matched. Ties keep their order, so eigenvalues 4, 4, 0 do not move.
        For i = 1 To dimension - 1
            kmatC = i
            b = EigenValuesT(i)
            'Finds the largest eigenvalue from position i on
            For jmatC = i + 1 To dimension
                If (EigenValuesT(jmatC) > b) Then
                    kmatC = jmatC
                    b = EigenValuesT(jmatC)
                End If
            Next

            If (kmatC <> i) Then
                EigenValuesT(kmatC) = EigenValuesT(i)
                EigenValuesT(i) = b
                For jmatC = 1 To dimension
                    b = EigenVectors(jmatC, i)
                    EigenVectors(jmatC, i) = EigenVectors(jmatC, kmatC)
                    EigenVectors(jmatC, kmatC) = b
                Next
            End If
        Next

        ' Column 3 now belongs to the smallest eigenvalue, the normal of the best plane. It is
        ' flipped so its z part is not negative, which keeps calculdips' dip between 0 and 90.
        If EigenVectors(3, 3) < 0 Then
            Avector = -EigenVectors(1, 3)
            Bvector = -EigenVectors(2, 3)
            Cvector = -EigenVectors(3, 3)
        Else
            Avector = EigenVectors(1, 3)
            Bvector = EigenVectors(2, 3)
            Cvector = EigenVectors(3, 3)
        End If


        ' Column 1 is the direction of greatest spread, and its sign follows the normal's z sign
        ' rather than its own.
        If EigenVectors(3, 3) < 0 Then
            Vec1 = -EigenVectors(1, 1)
            Vec2 = -EigenVectors(2, 1)
            Vec3 = -EigenVectors(3, 1)
        Else
            Vec1 = EigenVectors(1, 1)
            Vec2 = EigenVectors(2, 1)
            Vec3 = EigenVectors(3, 1)
        End If

        Dim dd1, dd2 As Double
        ' These are logs of ratios of the sorted eigenvalues. A smallest eigenvalue of zero, as
        ' with points exactly on a plane, makes dd2 and colinear +infinity, and zero or negative
        ' values from rounding give NaN or infinity.
        dd1 = Math.Log(EigenValuesT(1) / EigenValuesT(2))
        dd2 = Math.Log(EigenValuesT(2) / EigenValuesT(3))

        colinear = Math.Log(EigenValuesT(1) / EigenValuesT(3))
        ' Example: points (0,0,0), (2,0,0), (0,2,0) and (2,2,0) have centroid (1,1,0) and a matrix
        ' already diagonal at 4, 4, 0, so no rotation runs. The normal is exactly (0,0,1),
        ' colinear becomes 10 here instead of infinity, and coplanar is ln(1)/infinity = 0.
        If Avector = 0 And Bvector = 1 And Cvector = 0 Then
            colinear = 10
        End If

        If Avector = 0 And Bvector = 0 And Cvector = 1 Then
            colinear = 10
        End If

        If Avector = 1 And Bvector = 0 And Cvector = 0 Then
            colinear = 10
        End If

        ' Only infinite values not caught by the axis cases above reach this and become 1035; NaN
        ' passes through unchanged.
        If Double.IsPositiveInfinity(colinear) Then
            colinear = 1035
        End If

        coplanar = dd1 / dd2

    End Sub

    ''' <summary>
    ''' Turns the normal into a dip, the normal's angle from vertical, atan(horizontal length / C),
    ''' and an azimuth from atan(A/B) moved into the 0 to 360 range. It writes both at the shared
    ''' index n, which must exist in pend and orien. It returns the absolute value of CInt of the
    ''' dip, and CInt rounds halves to even.
    ''' </summary>
    Function calculdips() As Double

        ' A normal pointing straight up is a horizontal plane, so both angles are 0.
        If Avector = 0 And Bvector = 0 Then
            orien(n) = 0
            pend(n) = 0
        Else
            ' A C of 0, a vertical plane, makes the quotient +infinity, and atan gives 90.
            pend(n) = Math.Atan(Math.Sqrt((Avector * Avector) + (Bvector * Bvector)) / (Cvector))
            pend(n) = pend(n) * 180 / Math.PI
            ' When B is 0, the azimuth is set to plus or minus 90 directly instead of dividing by
            ' zero.
            If (Bvector <> 0) Then
                orien(n) = Math.Atan(Avector / Bvector)
                orien(n) = orien(n) * 180 / Math.PI
            Else
                If Avector < 0 Then
                    orien(n) = -90
                Else
                    orien(n) = 90
                End If
            End If

            ' Quadrant fix. A=-0.5, B=0.5 gives atan(-1) = -45; B is not negative but A is, so the
            ' result is 315. A=0.5, B=-0.5 gives -45+180 = 135, and A=-0.5, B=-0.5 gives 45+180 =
            ' 225.
            If Bvector < 0 Then
                orien(n) = 180 + orien(n)

            ElseIf Avector < 0 Then
                orien(n) = 360 + orien(n)

            Else
                'codi punt 0 0
            End If

        End If

        Return Math.Abs(CInt(pend(n)))

    End Function

    ''' <summary>
    ''' Normal density of value3 for mean value1 and deviation value2, stored in
    ''' ProbabilityPatch(n), which must already exist. Example: mean 0, deviation 1 and value 2.5
    ''' give exp(-3.125) = 0.0439 over 2.5066, about 0.0175.
    ''' </summary>
    Function NormalDistribution(value1 As Double, value2 As Double, value3 As Double) As Double

        'fórmula segons normal distribution
        ProbabilityPatch(n) = (Math.E ^ (-(((value3 - value1) ^ 2) / (2 * (value2 ^ 2))))) / (value2 * Math.Sqrt(2 * Math.PI))

        ' With deviation 1, a density below 0.06 means roughly 1.95 or more from the mean.
        ' averageDif(n) is compared with TextBox1's text converted to a number, not with value1,
        ' and a value equal to it changes nothing.
        If ProbabilityPatch(n) < 0.06 Then
            Select Case averageDif(n)
                Case Is < Form1.TextBox1.Text
                    If averageDif(n) > difyneg Then
                        difyneg = averageDif(n)
                    End If

                Case Is > Form1.TextBox1.Text
                    If averageDif(n) > difypos Then
                        difypos = averageDif(n)
                    End If

                Case Else
                    'No puede pasar nada en este caso incluyente.
            End Select

        End If

        Return ProbabilityPatch(n)

    End Function

End Module
