' Compares reference points with their neighbours in a 3D grid of cells, then groups into clusters
' the points whose difference value falls outside a band, with statistics for each cluster.
' NormalDistribution2 works out the band limits LimitInferior and LimitSuperior from the nonzero
' Difyr values and the instrumental mean and deviation typed on Form1. savclusters3 reads those
' limits to label every reference point, then gathers each point's neighbours within
' NumericUpDown3 to fill its neighbourhood percentages, mean and deviation. buildclusters then
' grows connected clusters from the labelled points and appends one entry per cluster to each ML
' list. distanciaVectorial works on a single pair, splitting the offset from n to m along and
' across n's normal, and keeps the best candidate in module state steered by seleccio, which
' savclusters3 also writes. Output goes to Form1 controls and, through PrintLine, to file number
' 5, which must already be open.
Partial Module Module5


    ''' <summary>
    ''' Projects m onto the line through n along n's normal (vector_i, vector_j, vector_k).
    ''' SegonPunt is the distance from n to the foot point P along that normal, and PrimerPunt is
    ''' the distance from m to P across it. Example: n at the origin with normal (0,0,1) and m at
    ''' (3,4,2) give uFactor 2, P (0,0,2), SegonPunt 2 and PrimerPunt 5. Results go to module
    ''' variables, and the return value is Px.
    ''' </summary>
    Function distanciaVectorial(n, m)
        Dim PF As Double
        Dim PR As Double
        Dim RF As Double
        Dim dotInProduct As Double
        Dim modul As Double
        Dim uFactor As Double
        Dim Px As Double
        Dim Py As Double
        Dim Pz As Double
        Dim PrimerPunt As Double
        Dim SegonPunt As Double
        Dim PR2 As Double
        ' ValidDistance is cleared first, so a rejected call never leaves the previous call's
        ' verdict in place.
        ValidDistance = False

        PF = cX(m) - cX(n)
        PR = cY(m) - cY(n)
        RF = cZ(m) - cZ(n)

        dotInProduct = (PF * vector_i(n)) + (PR * vector_j(n)) + (RF * vector_k(n))
        modul = (vector_i(n) ^ 2) + (vector_j(n) ^ 2) + (vector_k(n) ^ 2)
        ' With a zero normal modul is 0 and this is 0/0, which is NaN in Double arithmetic; the
        ' NaN carries into P and both distances until they are replaced below.
        uFactor = dotInProduct / modul
        Px = (vector_i(n) * uFactor) + cX(n)
        Py = (vector_j(n) * uFactor) + cY(n)
        Pz = (vector_k(n) * uFactor) + cZ(n)
        SegonPunt = Math.Abs(Math.Sqrt(((cX(n) - Px) ^ 2) + ((cY(n) - Py) ^ 2) + ((cZ(n) - Pz) ^ 2)))
        PrimerPunt = Math.Sqrt(((cX(m) - Px) ^ 2) + ((cY(m) - Py) ^ 2) + ((cZ(m) - Pz) ^ 2))


        ' Only a zero normal for n makes modul 0, and then dotInProduct is 0 too. Both distances
        ' then fall back to the straight distance between the points.
        If dotInProduct = 0 And modul = 0 Then
            PrimerPunt = Math.Sqrt(((cX(n) - cX(m)) ^ 2) + ((cY(n) - cY(m)) ^ 2) + ((cZ(n) - cZ(m)) ^ 2))
            SegonPunt = PrimerPunt
        End If

        DistanciaTotal = Math.Sqrt(((cX(n) - cX(m)) ^ 2) + ((cY(n) - cY(m)) ^ 2) + ((cZ(n) - cZ(m)) ^ 2))

        'angle2
        If cX(m) = cX(n) And cY(m) = cY(n) Then
            ' Points equal in X and Y, whatever their Z, get bearing 0 and avoid dividing by a
            ' zero dy.
            ang2 = 0
        Else
            ' ang2 is the bearing from n to m in the XY plane, measured from +Y toward +X, and the
            ' branches below bring it into 0 to 2π. Example: dx 1 and dy -1 give Atan(-1) = -π/4;
            ' dy < 0 adds π, giving 3π/4.
            ang2 = Math.Atan((cX(m) - cX(n)) / (cY(m) - cY(n)))
        End If
        Dim PR7 As Double
        Dim ang3 As Double
        PR7 = cY(m) - cY(n)
        ' A zero dy with nonzero dx divides to ±Infinity, and Atan returns ±π/2. When dx is
        ' negative, -π/2 then has 2π added, giving 3π/2.
        If PR7 < 0 Then
            ang2 = Math.PI + ang2
        ElseIf cX(m) - cX(n) < 0 Then
            ang2 = 2 * Math.PI + ang2
        End If
        ' ang3 is the same bearing taken from n toward the origin, (-cX(n), -cY(n)), brought into
        ' 0 to 2π by the same two branches. For n with X and Y both 0 the division is 0/0, so ang3
        ' is NaN, both comparisons below are false and sentit becomes 1.
        ang3 = Math.Atan(-cX(n) / -cY(n))
        PR2 = -cY(n)
        If PR2 < 0 Then
            ang3 = Math.PI + ang3
        ElseIf -cX(n) < 0 Then
            ang3 = 2 * Math.PI + ang3
        End If

        ' sentit is -1 when m lies within 90° of the direction to the origin, on either side of
        ' bearing 0. It sets the sign of the normal distance stored later.
        If Math.Abs(ang3 - ang2) < (Math.PI / 2) Or Math.Abs(ang3 - ang2) > (3 * Math.PI / 2) Then
            sentit = -1
        Else
            sentit = 1
        End If

        ' A candidate passes only if its normal offset is below NumericUpDown7. A lateral distance
        ' up to NumericUpDown5 always passes; beyond that, the allowed lateral distance starts at
        ' NumericUpDown5 and grows with SegonPunt, reaching NumericUpDown6 at NumericUpDown7.
        If SegonPunt < Form1.NumericUpDown7.Value Then
            If PrimerPunt > Form1.NumericUpDown5.Value Then
                ' Tan(Atan(x)) returns x up to rounding, so the limit is NumericUpDown5 +
                ' SegonPunt·(NumericUpDown6 − NumericUpDown5)/NumericUpDown7. Example: 0.1, 0.3
                ' and 0.5 with SegonPunt 0.25 give 0.1 + 0.25·0.4 = 0.2.
                PR7 = Form1.NumericUpDown5.Value + SegonPunt * Math.Tan(Math.Atan((Form1.NumericUpDown6.Value - Form1.NumericUpDown5.Value) / Form1.NumericUpDown7.Value))

                If PrimerPunt > PR7 Then
                    ValidDistance = False
                Else
                    ValidDistance = True
                    ' An accepted m is written at index seleccio + 1 of three parallel arrays,
                    ' each grown to that size first. This function reads seleccio but never
                    ' changes it, so repeated calls with the same seleccio write over the same
                    ' slot.
                    ReDim Preserve distancies_escollides(seleccio + 1)
                    distancies_escollides(seleccio + 1) = m
                    ReDim Preserve distancesH(seleccio + 1)
                    distancesH(seleccio + 1) = PrimerPunt
                    ReDim Preserve distancesV(seleccio + 1)
                    distancesV(seleccio + 1) = SegonPunt
                End If

            Else
                ValidDistance = True
                ReDim Preserve distancies_escollides(seleccio + 1)
                distancies_escollides(seleccio + 1) = m
                ReDim Preserve distancesH(seleccio + 1)
                distancesH(seleccio + 1) = PrimerPunt
                ReDim Preserve distancesV(seleccio + 1)
                distancesV(seleccio + 1) = SegonPunt
            End If


        Else
            ValidDistance = False

        End If

        'segon filtrat


        'cal que cada cop que xoqui guardar la que te la distacia mes petita sense superar el limit
        If ValidDistance = True And seleccio = -1 Then
            candidat = m
            DistanciaFinalVertical = SegonPunt
            DistanciaFinalHorizontal = PrimerPunt
            distanciaFinalTotal = DistanciaTotal
            If dotInProduct = 0 And modul = 0 Then
                ang = 0
            Else
                ' A zero normal (all three components 0) in either point sets the angle to 0 instead
                ' of computing it.
                If (vector_i(n) ^ 2 + vector_j(n) ^ 2 + vector_k(n) ^ 2) = 0 Or (vector_i(m) ^ 2 + vector_j(m) ^ 2 + vector_k(m) ^ 2) = 0 Then
                    ang = 0
                Else

                    ' ang is the angle in radians between the normals of n and m. Taking the
                    ' absolute cosine ignores the sign of either normal and keeps the angle within
                    ' 0 to π/2. Example: (0,0,1) and (0,1,1) give cosine 1/√2 and ang π/4.
                    ang = Math.Abs((vector_i(n) * vector_i(m) + vector_j(n) * vector_j(m) + vector_k(n) * vector_k(m)) / (Math.Sqrt(vector_i(n) * vector_i(n) + vector_j(n) * vector_j(n) + vector_k(n) * vector_k(n)) * Math.Sqrt(vector_i(m) * vector_i(m) + vector_j(m) * vector_j(m) + vector_k(m) * vector_k(m))))

                    If ang = 1 Then
                        ang = 0
                    Else
                        ang = Math.Acos(ang)
                    End If
                End If
                DistanciaTotal = Math.Sqrt(((cX(n) - cX(m)) ^ 2) + ((cY(n) - cY(m)) ^ 2) + ((cZ(n) - cZ(m)) ^ 2))
                ' Only in this branch does the stored vertical distance get its sign; with a zero
                ' normal for n, it keeps the unsigned value written earlier.
                distancesV(seleccio + 1) = SegonPunt * sentit
            End If
            ang2final = ang2
            ' ang2final and distancesFinal take the bearing and the signed normal offset of the
            ' candidate just kept.
            distancesFinal = SegonPunt * sentit
        ElseIf ValidDistance = True And PrimerPunt < DistanciaFinalHorizontal Then
            candidat = m
            DistanciaFinalVertical = SegonPunt
            DistanciaFinalHorizontal = PrimerPunt
            distanciaFinalTotal = DistanciaTotal
            If dotInProduct = 0 And modul = 0 Then
                ang = 0
            Else
                If (vector_i(n) ^ 2 + vector_j(n) ^ 2 + vector_k(n) ^ 2) = 0 Or (vector_i(m) ^ 2 + vector_j(m) ^ 2 + vector_k(m) ^ 2) = 0 Then
                    ang = 0
                Else
                    ang = Math.Abs((vector_i(n) * vector_i(m) + vector_j(n) * vector_j(m) + vector_k(n) * vector_k(m)) / (Math.Sqrt(vector_i(n) * vector_i(n) + vector_j(n) * vector_j(n) + vector_k(n) * vector_k(n)) * Math.Sqrt(vector_i(m) * vector_i(m) + vector_j(m) * vector_j(m) + vector_k(m) * vector_k(m))))
                    If ang = 1 Then
                        ang = 0
                    Else
                        ang = Math.Acos(ang)
                    End If

                End If
                DistanciaTotal = Math.Sqrt(((cX(n) - cX(m)) ^ 2) + ((cY(n) - cY(m)) ^ 2) + ((cZ(n) - cZ(m)) ^ 2))
                distancesV(seleccio + 1) = SegonPunt * sentit
            End If
            ang2final = ang2
            distancesFinal = SegonPunt * sentit

        End If
        Return Px
    End Function
    ''' <summary>
    ''' Fits a normal curve to the nonzero Difyr values and finds where it crosses the instrumental
    ''' normal curve given in TextBox1 and TextBox2. The two crossing points become the band limits,
    ''' unless RadioButton4 selects the limits typed in NumericUpDown9 and NumericUpDown10.
    ''' </summary>
    Sub NormalDistribution2()
        Dim mean As Double
        Dim sum As Double
        Dim En0 As Double
        Dim En1 As Double
        Dim dif2 As Double
        Dim dif0 As Double
        Dim A As Double
        Dim B As Double
        Dim C As Double
        Dim LimiteRoot1 As Double
        Dim LimiteRoot2 As Double
        Dim MeanInstrumental As Double
        Dim StandartInstr As Double
        Dim zeroSum As Integer
        For i = 0 To NumberPointsReference - 1
            If Difyr(i) = 0 Then
                zeroSum = zeroSum + 1
            End If
        Next
        ' Exact zero differences are left out of the mean and the deviation, and of their count.
        mean = Difyr.Sum / (NumberPointsReference - zeroSum)

        For i = 0 To NumberPointsReference - 1
            If Difyr(i) <> 0 Then sum = ((Difyr(i) - mean) ^ 2) + sum

        Next

        ' This is the population standard deviation: the sum of squares is divided by the count,
        ' not by the count minus one.
        sum = Math.Sqrt((sum) / (NumberPointsReference - zeroSum))

        Form1.Label54.Text = Format(mean, "0.000000")
        Form1.Label54.Refresh()
        PrintLine(5, "Mean differences: " + Format(mean, "0.000000"))
        Form1.Label55.Text = Format(sum, "0.000000")
        Form1.Label55.Refresh()
        PrintLine(5, "Standart deviation differences: " + Format(sum, "0.000000"))

        ' The text is converted implicitly to Double, and text that is not a number raises an
        ' exception here.
        MeanInstrumental = Form1.TextBox1.Text
        PrintLine(5, "Mean Instrumental: " + Format(MeanInstrumental, "0.000000"))
        StandartInstr = Form1.TextBox2.Text
        PrintLine(5, "Standart deviation Instrumental: " + Format(StandartInstr, "0.000000"))

        ' dif0 and dif2 are 2σ² for the differences and for the instrument, and En1 and En0 are
        ' the two peak heights. Taking logs of the two equal densities and multiplying by
        ' dif0·dif2 gives A·x² + B·x + C = 0, whose roots are the x where the curves meet.
        dif0 = 2 * (sum ^ 2)
        dif2 = 2 * (StandartInstr ^ 2)


        En0 = 1 / (Math.Sqrt(2 * Math.PI * (StandartInstr ^ 2)))
        En1 = 1 / (Math.Sqrt(2 * Math.PI * (sum ^ 2)))

        A = dif0 - dif2
        B = (2 * (dif2 * mean)) - (2 * (dif0 * MeanInstrumental))
        C = (dif0 * (MeanInstrumental ^ 2)) - (dif2 * (mean ^ 2)) + (dif0 * dif2 * Math.Log(En1 / En0))

        ' Example: differences with mean 0 and deviation 1, against instrumental mean 0 and
        ' deviation 0.5, give A = 1.5, B = 0 and C = ln(0.5) ≈ -0.693, so the roots are ±0.680.
        ' Equal deviations make A 0, and the division then gives infinite or NaN roots; a negative
        ' discriminant gives NaN roots.
        LimiteRoot1 = (-B - Math.Sqrt(B ^ 2 - (A * C * 4))) / (2 * A)
        LimiteRoot2 = (-B + Math.Sqrt(B ^ 2 - (A * C * 4))) / (2 * A)

        If Form1.RadioButton4.Checked = False Then
            ' The smaller root becomes the lower limit, wherever the roots lie.
            Select Case LimiteRoot1
                Case Is < LimiteRoot2
                    LimitInferior = LimiteRoot1
                    LimitSuperior = LimiteRoot2
                Case Else
                    LimitInferior = LimiteRoot2
                    LimitSuperior = LimiteRoot1
            End Select

            ' Format gives a string that is converted to the Decimal Value. A limit outside the
            ' control's Minimum and Maximum raises an exception.
            Form1.NumericUpDown9.Value = Format(LimitInferior, "0.000000")
            Form1.NumericUpDown9.Refresh()

            Form1.NumericUpDown10.Value = Format(LimitSuperior, "0.000000")
            Form1.NumericUpDown10.Refresh()
        Else
            ' With RadioButton4 checked, the computed roots are ignored and the limits typed by
            ' the user are used.
            LimitInferior = Form1.NumericUpDown9.Value
            LimitSuperior = Form1.NumericUpDown10.Value
        End If


        PrintLine(5, "Lower limit: " + Format(LimitInferior, "0.000000"))
        PrintLine(5, "Upper limit: " + Format(LimitSuperior, "0.000000"))

    End Sub
    ''' <summary>
    ''' Labels every reference point by its Difyr against LimitInferior and LimitSuperior. Then, for
    ''' each reference point, it gathers the reference points within NumericUpDown3 into escollits.
    ''' At that point's index it stores the percentages of their labels and the mean and deviation
    ''' of their Difyr values.
    ''' </summary>
    Sub savclusters3()
        Dim count As Integer
        Dim kx As Double
        Dim ky As Double
        Dim kz As Double
        Dim p0 As Integer
        Dim p1 As Integer
        Dim p2 As Integer
        Dim j As Double
        Dim k As Double
        Dim i2 As Double
        Dim j2 As Double
        Dim k2 As Double
        Dim numpuntos As Integer
        Dim Point_Number As Integer
        Dim Point_Number2 As Integer
        Dim pcv As Integer
        Dim pcv2 As Integer
        Dim Distances3 As Double


        For i = 0 To NumberPointsReference - 1
            ' A difference of exactly 0 that falls between the limits keeps whatever Predomini1
            ' held before.
            Select Case Difyr(i)
                Case Is < LimitInferior
                    Predomini1(i) = 1
                Case Is > LimitSuperior
                    Predomini1(i) = 2
                Case Else
                    If Difyr(i) <> 0 Then
                        Predomini1(i) = 0
                    End If
            End Select
        Next

        If Repet_Cluster = 0 Then
            PrintLine(5, "*********Clustering properties********")
        Else
            PrintLine(5, "*********Clustering properties" + Str(Repet_Cluster) + "********")
        End If

        Dim cubeTotalVolume As ULong = (((amplex + 1) * (ampley + 1) * (amplez + 1)))

        ' point_step is how many cells on each side the search reaches. CType rounds the Decimal
        ' ratio half to even before the 1 is added: NumericUpDown3 0.5 over NumericUpDown8 0.2 is
        ' 2.5, which rounds to 2, giving 3 cells on each side.
        Dim point_step As Integer = CType(((Form1.NumericUpDown3.Value) / Form1.NumericUpDown8.Value), Integer) ' per ajustar ad arxius petits
        point_step = point_step + 1


        For i = 0 To amplex
            For j = 0 To ampley
                For k = 0 To amplez
                    'scan each cube
                    If contadomax(i)(j)(k) <> 0 Then


                        numpuntos = contadomax(i)(j)(k)

                        For Point_Number = 1 To numpuntos
                            pcv = refer(i)(j)(k)(Point_Number - 1)
                            If Referencia_NoReferencia(pcv) = True Then
                                'new clusters
                                seleccio = -1

                                ' seleccio, reset to -1 just above, counts the neighbours found
                                ' minus one. The three loops skip cell offsets that fall outside 0
                                ' to amplex, ampley or amplez.
                                For i2 = -point_step To point_step
                                    kx = i + i2
                                    If kx < 0 Or kx > amplex Then
                                        Continue For
                                    End If
                                    For j2 = -point_step To point_step
                                        ky = j + j2
                                        If ky < 0 Or ky > ampley Then
                                            Continue For
                                        End If
                                        For k2 = -point_step To point_step
                                            kz = k + k2
                                            If kz < 0 Or kz > amplez Then
                                                Continue For
                                            End If
                                            If contadomax(kx)(ky)(kz) <> 0 Then
                                                adm = contadomax(kx)(ky)(kz)
                                                For Point_Number2 = 1 To adm
                                                    pcv2 = refer(kx)(ky)(kz)(Point_Number2 - 1)

                                                    If Referencia_NoReferencia(pcv2) = True Then

                                                        'cluster3
                                                        Distances3 = ((cX(pcv) - cX(pcv2)) ^ 2) + ((cY(pcv) - cY(pcv2)) ^ 2) + _
                                                            ((cZ(pcv) - cZ(pcv2)) ^ 2)
                                                        Distances3 = Math.Sqrt(Distances3)
                                                        ' Only points strictly closer than NumericUpDown3
                                                        ' are kept, and the zero-distance test leaves out
                                                        ' the point itself and any point at the same
                                                        ' position.
                                                        If Distances3 < Form1.NumericUpDown3.Value And Distances3 <> 0 Then
                                                            seleccio = seleccio + 1
                                                            ReDim Preserve escollits(seleccio)
                                                            escollits(seleccio) = pcv2
                                                        End If

                                                    End If
                                                Next
                                            End If
                                        Next
                                    Next
                                Next

                                ' With no neighbour, all outputs are 0, and seleccio becomes 0 so
                                ' the percentage divisions at jump1 divide by 1 instead of 0.
                                Select Case seleccio
                                    Case -1
                                        p0 = 0
                                        p1 = 0
                                        p2 = 0
                                        seleccio = 0
                                        averageDif(pcv) = 0
                                        standart(pcv) = 0
                                        GoTo jump1
                                End Select

                                ' Each run starts the point's sums again.
                                averageDif(pcv) = 0
                                standart(pcv) = 0
                                ' p0, p1 and p2 count neighbours by label while their Difyr values
                                ' are summed. A neighbour with any other label counts in the total
                                ' but in none of the three.
                                For count = 0 To seleccio
                                    Select Case Predomini1(escollits(count))
                                        Case 0
                                            p0 = p0 + 1
                                        Case 1
                                            p1 = p1 + 1
                                        Case 2
                                            p2 = p2 + 1
                                    End Select
                                    averageDif(pcv) = Difyr(escollits(count)) + averageDif(pcv)
                                Next

                                averageDif(pcv) = averageDif(pcv) / (seleccio + 1)

                                For count = 0 To seleccio
                                    standart(pcv) = ((averageDif(pcv) - Difyr(escollits(count))) ^ 2) + standart(pcv)
                                Next

                                standart(pcv) = Math.Sqrt(standart(pcv) / (seleccio + 1))

jump1:
                                ' Example: four neighbours labelled 1, 1, 2 and 0 give 25, 50 and
                                ' 25 for labels 0, 1 and 2.
                                Predomini2_0(pcv) = (p0 * 100) / (seleccio + 1)
                                Predomini2_1(pcv) = (p1 * 100) / (seleccio + 1)
                                Predomini2_2(pcv) = (p2 * 100) / (seleccio + 1)

                                ' The counters are cleared here because they carry over from one
                                ' reference point to the next.
                                p0 = 0
                                p1 = 0
                                p2 = 0
                            End If
                        Next
                    End If
                Next
            Next
            ' After the inner loops, j and k sit one past ampley and amplez, so the product is
            ' i·(ampley+1)·(amplez+1), the share of cells in the slices before this one.
            ' ProgressBar2 maps that share onto 60 to 80.
            Form1.ProgressBar1.Value = (((i * j * k) * 100) / cubeTotalVolume)
            Form1.ProgressBar2.Value = 60 + (((i * j * k) / cubeTotalVolume) * 20)

        Next
        PrintLine(5, "Distance of neighbouring: " + Format(CDbl(Form1.NumericUpDown3.Value), "0.0000"))
        Form1.ProgressBar1.Value = 100

        ' apte becomes a new list holding apte2's values, so later changes to either list do not
        ' show in the other.
        apte = New List(Of Boolean)(apte2)


    End Sub

    ''' <summary>
    ''' The cluster step, after savclusters3. A cluster is a connected group of reference points
    ''' whose Predomini1 is 1 or 2, two such points joined when they are closer than
    ''' NumericUpDown3, searched through the grid as savclusters3 searches it. Clusters are
    ''' numbered in the order the grid scan meets them. PuntosFinales holds the point indices of
    ''' cluster 1, then cluster 2, and so on, and each ML list gets one entry per cluster.
    ''' </summary>
    Sub buildclusters()
        ' This is the same cell reach as in savclusters3, so both steps search the same cells
        ' around a point.
        Dim point_step As Integer = CType(((Form1.NumericUpDown3.Value) / Form1.NumericUpDown8.Value), Integer)
        point_step = point_step + 1
        ' canviat marks the points that may join a cluster. visitat, one flag per point index,
        ' keeps a point in at most one cluster and stops it being queued twice.
        Dim canviat As Func(Of Integer, Boolean) = Function(p) Referencia_NoReferencia(p) AndAlso (Predomini1(p) = 1 Or Predomini1(p) = 2)
        Dim visitat(cX.Count - 1) As Boolean
        ' Mean spacing squared: the area that one reference point stands for.
        Dim a As Double = PointdensityReference ^ 2

        ' Every output list is cleared first, so a run replaces the previous run's clusters rather
        ' than adding to them.
        PuntosFinales.Clear()
        MLNumberCluster.Clear()
        MLCodi.Clear()
        For Each llista In {MLConfi, MLTotalVolume, MLPositiveVol, MLNegativeVol, MLArea, MLCx, MLCy, MLCz, MLr,
                MLRrmean, MLRrSigma, MLGrmean, MLGrSigma, MLBrmean, MLBrSigma, MLRcmean, MLRcSigma, MLGcmean, MLGcSigma,
                MLBcmean, MLBcSigma, MLIrMean, MLIrSigma, MLIcMean, MLIcSigma, MLOrientationSetsRef, MLOrientationSetsCom,
                MLPredo_1_Mean, MLPredo_1_Sigma, MLPredo_2_Mean, MLPredo_2_Sigma, MLPredo_3_Mean, MLPredo_3_Sigma,
                MLPredo_4_Mean, MLPredo_4_Sigma, MLang_Mean, MLang_Sigma, MLAziRef_Mean, MLAziCom_Mean, MLSloRef_Mean,
                MLSloCom_Mean, MLCopRef_Mean, MLCopRef_Sigma, MLCopCom_Mean, MLCopCom_Sigma, MLColRef_Mean,
                MLColRef_Sigma, MLColCom_Mean, MLColCom_Sigma}
            llista.Clear()
        Next

        For i = 0 To amplex
            For j = 0 To ampley
                For k = 0 To amplez
                    For Point_Number = 1 To contadomax(i)(j)(k)
                        Dim pcv As Integer = refer(i)(j)(k)(Point_Number - 1)
                        ' A point that is already placed, or not labelled 1 or 2, cannot start a
                        ' cluster.
                        If visitat(pcv) OrElse Not canviat(pcv) Then Continue For
                        ' A new cluster grows from pcv: each point added is searched in turn.
                        Dim inici As Integer = PuntosFinales.Count
                        visitat(pcv) = True
                        PuntosFinales.Add(pcv)
                        Dim slot As Integer = inici
                        ' slot walks the list while new points are appended behind it. The loop
                        ' stops once slot reaches the end and no new point has been found.
                        Do While slot < PuntosFinales.Count
                            Dim p As Integer = PuntosFinales(slot)
                            ' The point's cell, found as carregarmodels finds it.
                            Dim ci As Integer = (cX(p) - xmin) * redux
                            Dim cj As Integer = (cY(p) - ymin) * redux
                            Dim ck As Integer = (cZ(p) - zmin) * redux
                            ' Max and Min keep the search inside the grid rather than skipping
                            ' out-of-range offsets as savclusters3 does. Unlike there, a point at
                            ' zero distance does join.
                            For kx = Math.Max(ci - point_step, 0) To Math.Min(ci + point_step, amplex)
                                For ky = Math.Max(cj - point_step, 0) To Math.Min(cj + point_step, ampley)
                                    For kz = Math.Max(ck - point_step, 0) To Math.Min(ck + point_step, amplez)
                                        For Point_Number2 = 1 To contadomax(kx)(ky)(kz)
                                            Dim pcv2 As Integer = refer(kx)(ky)(kz)(Point_Number2 - 1)
                                            If visitat(pcv2) OrElse Not canviat(pcv2) Then Continue For
                                            ' Joining needs only one member within NumericUpDown3,
                                            ' so clusters chain. Points at 0, 0.4 and 0.8 along a
                                            ' line with NumericUpDown3 0.5 form one cluster,
                                            ' although the ends are 0.8 apart.
                                            If Math.Sqrt((cX(p) - cX(pcv2)) ^ 2 + (cY(p) - cY(pcv2)) ^ 2 + (cZ(p) - cZ(pcv2)) ^ 2) < Form1.NumericUpDown3.Value Then
                                                visitat(pcv2) = True
                                                PuntosFinales.Add(pcv2)
                                            End If
                                        Next
                                    Next
                                Next
                            Next
                            slot = slot + 1
                        Loop

                        ' GetRange gives a new list of just this cluster's points, and all the
                        ' statistics below read it.
                        Dim punts As List(Of Integer) = PuntosFinales.GetRange(inici, PuntosFinales.Count - inici)
                        MLNumberCluster.Add(punts.Count)
                        estadistica_cluster(punts, Function(p) cX(p), MLCx, Nothing)
                        estadistica_cluster(punts, Function(p) cY(p), MLCy, Nothing)
                        estadistica_cluster(punts, Function(p) cZ(p), MLCz, Nothing)
                        estadistica_cluster(punts, Function(p) Predomini1(p), MLPredo_1_Mean, MLPredo_1_Sigma)
                        estadistica_cluster(punts, Function(p) Predomini2_0(p), MLPredo_2_Mean, MLPredo_2_Sigma)
                        estadistica_cluster(punts, Function(p) Predomini2_1(p), MLPredo_3_Mean, MLPredo_3_Sigma)
                        estadistica_cluster(punts, Function(p) Predomini2_2(p), MLPredo_4_Mean, MLPredo_4_Sigma)
                        ' From here on, some lambdas read the arrays at ClusterItem(p) instead of
                        ' at p. Each such pair of lists then holds the same property read at the
                        ' two indices.
                        estadistica_cluster(punts, Function(p) orien(p), MLAziRef_Mean, Nothing)
                        estadistica_cluster(punts, Function(p) orien(ClusterItem(p)), MLAziCom_Mean, Nothing)
                        estadistica_cluster(punts, Function(p) pend(p), MLSloRef_Mean, Nothing)
                        estadistica_cluster(punts, Function(p) pend(ClusterItem(p)), MLSloCom_Mean, Nothing)
                        estadistica_cluster(punts, Function(p) prop3(p), MLColRef_Mean, MLColRef_Sigma)
                        estadistica_cluster(punts, Function(p) prop3(ClusterItem(p)), MLColCom_Mean, MLColCom_Sigma)
                        estadistica_cluster(punts, Function(p) kapa(p), MLCopRef_Mean, MLCopRef_Sigma)
                        estadistica_cluster(punts, Function(p) kapa(ClusterItem(p)), MLCopCom_Mean, MLCopCom_Sigma)
                        estadistica_cluster(punts, Function(p) angn(p), MLang_Mean, MLang_Sigma)
                        estadistica_cluster(punts, Function(p) Intensity(p), MLIrMean, MLIrSigma)
                        estadistica_cluster(punts, Function(p) Intensity(ClusterItem(p)), MLIcMean, MLIcSigma)
                        estadistica_cluster(punts, Function(p) R(p), MLRrmean, MLRrSigma)
                        estadistica_cluster(punts, Function(p) G(p), MLGrmean, MLGrSigma)
                        estadistica_cluster(punts, Function(p) B(p), MLBrmean, MLBrSigma)
                        estadistica_cluster(punts, Function(p) R(ClusterItem(p)), MLRcmean, MLRcSigma)
                        estadistica_cluster(punts, Function(p) G(ClusterItem(p)), MLGcmean, MLGcSigma)
                        estadistica_cluster(punts, Function(p) B(ClusterItem(p)), MLBcmean, MLBcSigma)

                        ' Area is a times the point count, and the volumes weight each Closest
                        ' value by a. Example: spacing 0.05 gives a = 0.0025; Closest values 0.02
                        ' and -0.01 then give 0.00005 positive, 0.000025 negative and 0.000025
                        ' total.
                        MLArea.Add(a * punts.Count)
                        MLPositiveVol.Add(a * punts.Where(Function(p) Closest(p) > 0).Sum(Function(p) Closest(p)))
                        MLNegativeVol.Add(a * punts.Where(Function(p) Closest(p) < 0).Sum(Function(p) -Closest(p)))
                        MLTotalVolume.Add(MLPositiveVol.Last - MLNegativeVol.Last)

                        ' Pearson's r between the signed closest distance and the mean distance.
                        Dim mc As Double = punts.Average(Function(p) Closest(p))
                        Dim md As Double = punts.Average(Function(p) media_distance(p))
                        ' For a single point, or for any cluster whose Closest or media_distance
                        ' values are all equal, numerator and denominator are both 0 and r is NaN.
                        MLr.Add(punts.Sum(Function(p) (Closest(p) - mc) * (media_distance(p) - md)) / Math.Sqrt(punts.Sum(Function(p) (Closest(p) - mc) ^ 2) * punts.Sum(Function(p) (media_distance(p) - md) ^ 2)))

                        MLOrientationSetsRef.Add(angle_normal_mitjana(punts))
                        MLOrientationSetsCom.Add(angle_normal_mitjana(punts.Select(Function(p) ClusterItem(p))))
                        ' MLCodi and MLConfi get constant entries, so they keep the same index per
                        ' cluster as the other lists.
                        MLCodi.Add("0")
                        MLConfi.Add(0)
                    Next
                Next
            Next
        Next

        Form1.Label57.Text = MLNumberCluster.Count
        Form1.Label57.Refresh()
        PrintLine(5, "Number of clusters: " & MLNumberCluster.Count)
        ' With processtatus 0, Button8 is enabled, and Button9 is enabled only when at least one
        ' cluster was found.
        If processtatus = 0 Then
            Form1.Button8.Enabled = True
            Form1.Button9.Enabled = MLNumberCluster.Count > 0
        End If
    End Sub

    ''' <summary>
    ''' Adds the mean of valor over the points to mitjana and, unless sigma is Nothing, its
    ''' population standard deviation to sigma.
    ''' </summary>
    Private Sub estadistica_cluster(punts As List(Of Integer), valor As Func(Of Integer, Double), mitjana As List(Of Double), sigma As List(Of Double))
        ' Average throws on an empty list, but buildclusters always passes at least the seed
        ' point. The deviation divides by the count, so a one-point cluster gets 0. Example:
        ' values 1, 2 and 3 give mean 2 and deviation √(2/3) ≈ 0.816.
        Dim mitja As Double = punts.Average(valor)
        mitjana.Add(mitja)
        If sigma IsNot Nothing Then sigma.Add(Math.Sqrt(punts.Average(Function(p) (valor(p) - mitja) ^ 2)))
    End Sub

    ''' <summary>
    ''' Mean angle, in degrees, between the normal (vector_i, vector_j, vector_k) of each point and
    ''' the points' mean normal. calculvectors fixes a normal's sign only by its Z part, so each
    ''' normal is turned to the side of the first before the mean is taken, and the angle uses the
    ''' absolute cosine, as distanciaVectorial does. Points with no normal (all three components 0)
    ''' are left out; with none left the angle is NaN.
    ''' </summary>
    Private Function angle_normal_mitjana(punts As IEnumerable(Of Integer)) As Double
        Dim amb_normal As List(Of Integer) = punts.Where(Function(p) vector_i(p) <> 0 Or vector_j(p) <> 0 Or vector_k(p) <> 0).ToList()
        If amb_normal.Count = 0 Then Return Double.NaN
        Dim primer As Integer = amb_normal(0)
        Dim si, sj, sk As Double
        For Each p In amb_normal
            ' Example: with first normal (0,0,1), a normal (0,0,-1) has a dot product of -1, so
            ' (0,0,1) is added. Every added normal has a dot product of 0 or more with the first,
            ' and the first adds its own squared length, so the sum never has zero length.
            Dim signe As Integer = If(vector_i(p) * vector_i(primer) + vector_j(p) * vector_j(primer) + vector_k(p) * vector_k(primer) < 0, -1, 1)
            si = si + signe * vector_i(p)
            sj = sj + signe * vector_j(p)
            sk = sk + signe * vector_k(p)
        Next
        Dim suma As Double = 0
        For Each p In amb_normal
            ' The sum needs no normalising first, because the cosine divides by both lengths.
            Dim cosinus As Double = Math.Abs(vector_i(p) * si + vector_j(p) * sj + vector_k(p) * sk) / Math.Sqrt((si ^ 2 + sj ^ 2 + sk ^ 2) * (vector_i(p) ^ 2 + vector_j(p) ^ 2 + vector_k(p) ^ 2))
            ' Rounding can take the cosine of equal normals just past 1.
            suma = suma + Math.Acos(Math.Min(1, cosinus)) * 180 / Math.PI
        Next
        ' The mean is taken only over the points that have a normal.
        Return suma / amb_normal.Count
    End Function


End Module
