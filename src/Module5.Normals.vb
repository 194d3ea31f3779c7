Partial Module Module5
    ''' <summary>
    ''' Builds the spatial grid index that vectorizing2 walks later. Each point's offset from the
    ''' minimum corner is scaled by redux into integer cell indices. contadomax keeps the number of
    ''' points in each cell, and refer keeps their point indices, so refer(i)(j)(k) holds exactly
    ''' contadomax(i)(j)(k) entries. Both jagged arrays are rebuilt on every call, and amplex,
    ''' ampley and amplez must already cover the highest index produced.
    ''' </summary>
    Sub carregarmodels()
        Form1.ProgressBar1.Value = 0
        Dim numpoints As Integer
        Dim i2, j2, i3, n As Integer
        Dim Dx, Dy, Dz As Double
        Dim i, j, k As Integer
        ' Redimensionem
        Select Case status
            ' Status 0 takes the minimum corner from lec entries 1, 3 and 5 and the point count
            ' from cX2. Status 1 takes the minimum of the coordinate lists themselves. With any
            ' other status, neither the minimums nor numpoints are set here, so numpoints stays 0
            ' and the loop below runs no iterations.
            Case 0
                '  Open .gro file
                xmin = lec(1)
                ymin = lec(3)
                zmin = lec(5)
                numpoints = cX2.Count
            Case 1
                '  Open .pdb file
                xmin = cX.Min
                ymin = cY.Min
                zmin = cZ.Min
                numpoints = cX.Count
        End Select
        ' Redimensionem matrius amb dades globals
        ReDim contadomax(amplex)
        ReDim refer(amplex)
        For i2 = 0 To amplex
            ReDim refer(i2)(ampley)
            ReDim contadomax(i2)(ampley)
            For j2 = 0 To ampley
                ReDim refer(i2)(j2)(amplez)
                ReDim contadomax(i2)(j2)(amplez)
            Next
        Next

        For i3 = 0 To numpoints - 1
            Select Case status
                Case 0, 1
                    ' A point is indexed only when all three coordinates are non-zero. And
                    ' evaluates every operand, so a point with x = 0 is skipped whatever its y and
                    ' z, and it never appears in refer.
                    If cX(i3) <> 0 And cY(i3) <> 0 And cZ(i3) <> 0 Then
                        ' Obtenim els indexos per a cada punt dins la matriu principal de referencies
                        '  Open PDB file
                        Dx = cX(i3) - xmin
                        Dy = cY(i3) - ymin
                        Dz = cZ(i3) - zmin
                        '  End open PDB file
                        i = Dx * redux
                        ' Assigning the scaled Double to an Integer rounds to the nearest whole
                        ' number, with ties going to even. With redux = 2, Dx = 2.6 gives 5.2 and
                        ' cell 5, while Dx = 1.25 gives 2.5 and cell 2.
                        j = Dy * redux
                        k = Dz * redux
                        ' Incrementem el contador de punts en aquella posició de la matriu
                        contadomax(i)(j)(k) += 1
                        ' Ara en aquelles posicions dins la matriu de referencies, guardem a qui pertanyen
                        n = contadomax(i)(j)(k)
                        ' ReDim Preserve grows the cell's list by one slot each time, so i3 goes
                        ' into slot n - 1. A cell that receives three points holds their indices
                        ' in slots 0, 1 and 2, in arrival order.
                        ReDim Preserve refer(i)(j)(k)(n - 1)
                        refer(i)(j)(k)(n - 1) = i3
                    End If
                ' This branch uses the same indexing as above, without the zero-coordinate filter.
                Case Else
                    Dx = cX(i3) - xmin
                    Dy = cY(i3) - ymin
                    Dz = cZ(i3) - zmin
                    '  End open PDB file
                    i = Dx * redux
                    j = Dy * redux
                    k = Dz * redux
                    ' Incrementem el contador de punts en aquella posició de la matriu
                    contadomax(i)(j)(k) += 1
                    ' Ara en aquelles posicions dins la matriu de referencies, guardem a qui pertanyen
                    n = contadomax(i)(j)(k)
                    ReDim Preserve refer(i)(j)(k)(n - 1)
                    refer(i)(j)(k)(n - 1) = i3
            End Select
            If i3 > 0 Then
                ' With cX.Count = 200 and i3 = 50, the first bar shows 25. The second bar gets 10
                ' + 2.5, which rounds to 12 when assigned to the Integer property. DoEvents lets
                ' the form repaint during the loop.
                Form1.ProgressBar1.Value = Int((i3 / cX.Count) * 100)
                Form1.ProgressBar2.Value = (10 + ((i3 / cX.Count) * 10))
                Application.DoEvents()
            End If
        Next
    End Sub

    ''' <summary>
    ''' For every indexed point, collects neighbours of the same class, reference or compared as
    ''' given by Referencia_NoReferencia, that lie within that class's radius. When more than three
    ''' are found, it calls calculvectors and calculdips and writes a result row to file 2 for
    ''' reference points or file 3 for compared points. Points with fewer neighbours get a row of
    ''' zeros instead. It needs the grid from carregarmodels and a log already open as file 5.
    ''' </summary>
    Sub vectorizing2()
        Dim dircreat As Boolean = True
        ReDim marc(360, 90)
        Dim referencia As Boolean
        Dim dip, di, dj, dk As Double
        Dim i2, j2, k2 As Double
        Dim id, jd, kd As Double
        Dim contador As Double
        Dim punt, k As Integer
        Dim NumberInsert As ULong
        Dim f As Integer = 0
        Dim g2 As Integer = 0
        Select Case status
            Case 0
                ' dip is the search reach in cells. With radius 0.5 and cell size 0.2, it is
                ' Int(2.5) + 1 = 3, so up to 7 cells per axis (343 in all) are scanned around each
                ' point. Status 1 takes the reach from the compared radius and the other statuses
                ' from the reference radius. The distance tests below always use the radius of the
                ' point's own class.
                dip = Int(Form1.NumericUpDown1.Value / Form1.NumericUpDown8.Value) + 1

            Case 1
                dip = Int(Form1.NumericUpDown2.Value / Form1.NumericUpDown8.Value) + 1
            Case Else
                dip = Int(Form1.NumericUpDown1.Value / Form1.NumericUpDown8.Value) + 1
        End Select
        ' Str puts a leading space before a positive number, so Repet_Vector = 3 names the
        ' reference file ..._Vector_Refer_ 3.txt. The same names are rebuilt for TextBox9 and
        ' TextBox10 at the end, so both places must change together.
        If Repet_Vector = 0 Then
            FileOpen(2, RootFold & foldername & "\PCM_1_" & Form1.TextBox5.Text & "_Vector_Refer" & ".txt", OpenMode.Output)
            FileOpen(3, RootFold & foldername & "\PCM_2_" & Form1.TextBox5.Text & "_Vector_Compared" & ".txt", OpenMode.Output)
            PrintLine(5, "Vector Reference File:" & RootFold & foldername & "\PCM_1_" & Form1.TextBox5.Text & "_Vector_Refer" & ".txt")
            PrintLine(5, "Vector Compared File:" & RootFold & foldername & "\PCM_2_" & Form1.TextBox5.Text & "_Vector_Compared" & ".txt")
        Else
            FileOpen(2, RootFold & foldername & "\PCM_1_" & Form1.TextBox5.Text & "_Vector_Refer_" & Str(Repet_Vector) & ".txt", OpenMode.Output)
            FileOpen(3, RootFold & foldername & "\PCM_2_" & Form1.TextBox5.Text & "_Vector_Compared_" & Str(Repet_Vector) & ".txt", OpenMode.Output)
            PrintLine(5, "Vector Reference File:" & RootFold & foldername & "\PCM_1_" & Form1.TextBox5.Text & "_Vector_Refer_" & Str(Repet_Vector) & ".txt")
            PrintLine(5, "Vector Compared File:" & RootFold & foldername & "\PCM_2_" & Form1.TextBox5.Text & "_Vector_Compared_" & Str(Repet_Vector) & ".txt")
        End If
        PrintLine(5, "********* Vectorizing Properties " & Str(Repet_Vector) & "***********")
        PrintLine(5, "Redux: " & CStr(redux))
        PrintLine(5, "Reference " & Form1.Label46.Text)
        PrintLine(5, "Compared " & Form1.Label47.Text)

        seleccio = 0

        ' NumberInsert is the total number of grid cells and only scales the second progress bar.
        NumberInsert = (amplex + 1) * (ampley + 1) * (amplez + 1)
        Form1.ProgressBar1.Value = 0
        For i2 = 0 To amplex
            For j2 = 0 To ampley
                For k2 = 0 To amplez
                    If contadomax(i2)(j2)(k2) <> 0 Then
                        contador = contadomax(i2)(j2)(k2)
                        For punt = 1 To contador
                            ' n, m and adm are not declared in this method, so they live at module
                            ' level and keep the last point examined after the loops end.
                            n = refer(i2)(j2)(k2)(punt - 1)
                            referencia = Referencia_NoReferencia(n)
                            seleccio = 0
                            ' seleccio and escollits are reset for each point n, so a neighbour
                            ' list never carries over from the previous point.
                            ReDim escollits(0)
                            For di = -dip To dip
                                id = i2 + di
                                ' Neighbour cells outside the grid on any axis are skipped, so
                                ' points near the edges search a clipped box.
                                If (id < 0) Or (id > amplex) Then Continue For
                                For dj = -dip To dip
                                    jd = j2 + dj
                                    If (jd < 0) Or (jd > ampley) Then Continue For
                                    For dk = -dip To dip
                                        kd = k2 + dk
                                        If (kd < 0) Or (kd > amplez) Then Continue For
                                        ' Indagarem en cada assignació de la matriu segons els valors englobants venen d'aqui.

                                        If (contadomax(id)(jd)(kd) <> 0) Then
                                            adm = contadomax(id)(jd)(kd)
                                            For k = 1 To adm
                                                m = refer(id)(jd)(kd)(k - 1)
                                                Dim d As Double
                                                d = Math.Sqrt((cX(n) - cX(m)) ^ 2 + (cY(n) - cY(m)) ^ 2 + (cZ(n) - cZ(m)) ^ 2)

                                                ' d must exceed 0.01, which excludes point n itself
                                                ' (d = 0) and any coincident duplicate. It must also
                                                ' stay below NumericUpDown2 for compared points or
                                                ' NumericUpDown1 for reference points. Only points
                                                ' of the same class are collected, and the radius
                                                ' trims the cubic box of cells to a sphere.
                                                If referencia = False Then
                                                    If ((d < Form1.NumericUpDown2.Value) And (d > 0.01) And (Referencia_NoReferencia(m) = referencia)) Then
                                                        seleccio = seleccio + 1
                                                        ' escollits leaves slot 0 unused, so after k matches
                                                        ' the chosen indices sit in slots 1 to k, matching
                                                        ' seleccio.
                                                        ReDim Preserve escollits(seleccio)
                                                        escollits(seleccio) = m
                                                    End If
                                                Else
                                                    ' dircreat is True for the whole method, so this
                                                    ' branch handles reference points.
                                                    If referencia = dircreat Then
                                                        If ((d < Form1.NumericUpDown1.Value) And (d > 0.01) And (Referencia_NoReferencia(m) = referencia)) Then
                                                            seleccio = seleccio + 1
                                                            ReDim Preserve escollits(seleccio)
                                                            escollits(seleccio) = m
                                                        End If
                                                    End If
                                                End If
                                            Next 'k
                                        End If
                                    Next
                                Next
                            Next

                            ' En aquest moment, ja disposem de un vector de punts, que compleixen els requisits dels radiis de cerca de vectors.
                            accepted1(n) = True

                            ' Every visited point is marked in accepted1 before this test, whether
                            ' or not it gets a vector. At least four neighbours are needed before
                            ' calculvectors runs, and its results are read straight back from
                            ' Avector, Bvector, Cvector, colinear and coplanar.
                            If (seleccio > 3) Then
                                calculvectors()

                                '--------------------------------------------------------------------------------------------------------------------------------
                                vector_i(n) = Format(Avector, "0.0000")
                                vector_j(n) = Format(Bvector, "0.0000")
                                vector_k(n) = Format(Cvector, "0.0000")
                                prop3(n) = colinear
                                kapa(n) = coplanar
                                seleccions(n) = seleccio
                                ' The row is written after calculdips returns, so orien(n) and
                                ' pend(n) are printed as they stand after that call.
                                calculdips()
                                If referencia = True Then
                                    ' camps(0) chooses the layout of the reference file. Layout 0
                                    ' writes ten value columns and then seleccio; 1 adds
                                    ' Intensity; 2 adds R, G and B; 3 adds the colour and then
                                    ' Intensity. camps(1) does the same for the compared file, and
                                    ' a value outside 0 to 3 writes no row.
                                    Select Case camps(0)
                                        Case 0
                                            PrintLine(2, cX(n), cY(n), cZ(n), Avector, Bvector, Cvector, orien(n), pend(n), prop3(n), kapa(n), seleccio)
                                        Case 1
                                            PrintLine(2, cX(n), cY(n), cZ(n), Avector, Bvector, Cvector, orien(n), pend(n), prop3(n), kapa(n), Intensity(n), seleccio)
                                        Case 2
                                            PrintLine(2, cX(n), cY(n), cZ(n), Avector, Bvector, Cvector, orien(n), pend(n), prop3(n), kapa(n), R(n), G(n), B(n), seleccio)
                                        Case 3
                                            PrintLine(2, cX(n), cY(n), cZ(n), Avector, Bvector, Cvector, orien(n), pend(n), prop3(n), kapa(n), R(n), G(n), B(n), Intensity(n), seleccio)
                                    End Select
                                    ' f and g2 count only the rows with computed values, and
                                    ' they feed the percentages and the log.
                                    f = f + 1
                                Else
                                    Select Case camps(1)
                                        Case 0
                                            PrintLine(3, cX(n), cY(n), cZ(n), Avector, Bvector, Cvector, orien(n), pend(n), prop3(n), kapa(n), seleccio)
                                        Case 1
                                            PrintLine(3, cX(n), cY(n), cZ(n), Avector, Bvector, Cvector, orien(n), pend(n), prop3(n), kapa(n), Intensity(n), seleccio)
                                        Case 2
                                            PrintLine(3, cX(n), cY(n), cZ(n), Avector, Bvector, Cvector, orien(n), pend(n), prop3(n), kapa(n), R(n), G(n), B(n), seleccio)
                                        Case 3
                                            PrintLine(3, cX(n), cY(n), cZ(n), Avector, Bvector, Cvector, orien(n), pend(n), prop3(n), kapa(n), R(n), G(n), B(n), Intensity(n), seleccio)
                                    End Select
                                    g2 = g2 + 1
                                End If

                                seleccio = 0
                                ReDim escollits(0)
                            Else
                                ' A point with three or fewer neighbours still gets a row, with
                                ' "0" in the seven computed columns and its real neighbour count
                                ' last. This way each visited point appears in its class's file.
                                If referencia = False Then
                                    Select Case camps(1)
                                        Case 0
                                            PrintLine(3, cX(n), cY(n), cZ(n), "0", "0", "0", "0", "0", "0", "0", seleccio)
                                        Case 1
                                            PrintLine(3, cX(n), cY(n), cZ(n), "0", "0", "0", "0", "0", "0", "0", Intensity(n), seleccio)
                                        Case 2
                                            PrintLine(3, cX(n), cY(n), cZ(n), "0", "0", "0", "0", "0", "0", "0", R(n), G(n), B(n), seleccio)
                                        Case 3
                                            PrintLine(3, cX(n), cY(n), cZ(n), "0", "0", "0", "0", "0", "0", "0", R(n), G(n), B(n), Intensity(n), seleccio)
                                    End Select
                                Else
                                    If referencia = dircreat Then
                                        Select Case camps(0)
                                            Case 0
                                                PrintLine(2, cX(n), cY(n), cZ(n), "0", "0", "0", "0", "0", "0", "0", seleccio)
                                            Case 1
                                                PrintLine(2, cX(n), cY(n), cZ(n), "0", "0", "0", "0", "0", "0", "0", Intensity(n), seleccio)
                                            Case 2
                                                PrintLine(2, cX(n), cY(n), cZ(n), "0", "0", "0", "0", "0", "0", "0", R(n), G(n), B(n), seleccio)
                                            Case 3
                                                PrintLine(2, cX(n), cY(n), cZ(n), "0", "0", "0", "0", "0", "0", "0", R(n), G(n), B(n), Intensity(n), seleccio)
                                        End Select
                                    End If
                                End If
                            End If
                        Next
                        seleccio = 0
                        ReDim escollits(0)
                    End If
                Next
                ' This does not depend on j2. It tracks the rows of i2: with amplex = 9 it gives 0 at
                ' i2 = 0, 10 at i2 = 1 and 90 at i2 = 9.
                Form1.ProgressBar1.Value = (i2 * 100 + 1) / (amplex + 1)
            Next
            ' After the inner loops finish, j2 and k2 hold ampley + 1 and amplez + 1. On a 10 by
            ' 10 by 10 grid, NumberInsert is 1000, so i2 = 4 gives 20 + 4 * 100 / 1000 * 20 = 28.
            ' The bar reaches 38 at i2 = 9, before the final value of 40 is set.
            Form1.ProgressBar2.Value = 20 + i2 * j2 * k2 / NumberInsert * 20
        Next

        ' Closing files 2 and 3 flushes both outputs, while file 5 stays open for the log lines
        ' that follow.
        FileClose(2)
        FileClose(3)

        ' Average takes every element of each vector array, including entries of points that
        ' received no vector in this pass.
        vector_i_ave = vector_i.Average
        vector_j_ave = vector_j.Average
        vector_k_ave = vector_k.Average

        ' The labels show accepted rows as a share of each class, so f = 450 with
        ' NumberPointsReference = 1000 gives "45.0 %". The / operator yields a Double, so a zero
        ' point count gives a non-finite value rather than an exception.
        Form1.Label30.Text = Format(((f * 100) / NumberPointsReference), "0.0") & " %"
        Form1.Label30.Refresh()
        Form1.Label31.Text = Format(((g2 * 100) / NumberPointsComparate), "0.0") & " %"
        Form1.Label31.Refresh()

        Form1.ProgressBar1.Value = 100
        Form1.ProgressBar2.Value = 40
        ' Button6 is re-enabled only when processtatus is 0.
        If processtatus = 0 Then
            Form1.Button6.Enabled = True
        End If

        ' The log records the cell size and both radii to fixed decimals, converting the Decimal
        ' control values to Double first.
        PrintLine(5, "Cell size: " & Format(Convert.ToDouble(Form1.NumericUpDown8.Value), "0.000000"))

        PrintLine(5, "Number of Reference accepted points: " & Str(f))
        PrintLine(5, "Number of Compared accepted points: " & Str(g2))
        PrintLine(5, "Radii vector Reference: " & Format(Convert.ToDouble(Form1.NumericUpDown1.Value), "0.0000"))
        PrintLine(5, "Radii vector Compared: " & Format(Convert.ToDouble(Form1.NumericUpDown2.Value), "0.0000"))
        If Repet_Vector = 0 Then
            ' The text boxes show only the file names, without RootFold and foldername.
            Form1.TextBox9.Text = "PCM_1_" & Form1.TextBox5.Text & "_Vector_Refer" & ".txt"
            Form1.TextBox10.Text = "PCM_2_" & Form1.TextBox5.Text & "_Vector_Compared" & ".txt"
        Else
            Form1.TextBox9.Text = "PCM_1_" & Form1.TextBox5.Text & "_Vector_Refer_" & Str(Repet_Vector) & ".txt"
            Form1.TextBox10.Text = "PCM_2_" & Form1.TextBox5.Text & "_Vector_Compared_" & Str(Repet_Vector) & ".txt"
        End If
        Form1.TextBox9.Refresh()


        Form1.TextBox10.Refresh()

    End Sub
End Module
