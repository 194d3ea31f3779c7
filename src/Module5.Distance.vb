' Compares every point that passes Referencia_NoReferencia with nearby points that fail it, and
' writes the results to a differences file. Points are grouped in a 3D grid of cells. contadomax
' holds each cell's point count and refer holds that cell's point indexes. For each qualifying
' point n, a block of neighbouring cells is scanned. Every other point is passed to
' distanciaVectorial, and the point is kept when ValidDistance comes back true. Results for n are
' read from module-level values left after that search and stored in per-point arrays. File 5 must
' already be open as the log; file 3 is opened here and closed only after NormalDistribution2
' runs.
Imports System.Math
Partial Module Module5
    Public Sub distance()
        ' The three limits are only echoed to the log here. Only the two maxima below feed the
        ' search radius; the minimum is not used in this routine.
        PrintLine(5, "*********Distance properties********")
        PrintLine(5, "Maximal Vertical Distance: " & Format(CType(Form1.NumericUpDown7.Value(), Double), "0.0000"))
        PrintLine(5, "Maximal Horizontal Distance: " & Format(CType(Form1.NumericUpDown6.Value(), Double), "0.0000"))
        PrintLine(5, "Minimal  Horizontal lDistance: " & Format(CType(Form1.NumericUpDown5.Value(), Double), "0.0000"))
        Dim comptador As Integer
        Dim tdist, maxh, maxy As Double
        maxy = Form1.NumericUpDown7.Value
        maxh = Form1.NumericUpDown6.Value
        ' tdist is the diagonal of the vertical and horizontal maxima. For example, maxh 3 and
        ' maxy 4 give tdist 5.
        tdist = Sqrt((Pow(maxh, 2) + Pow(maxy, 2)))
        ' coco counts every point visited in the cell loop, including points that get no result
        ' row. It restarts at zero on each call.
        coco = 0
        Dim ncells As Double
        Dim total_iterations As ULong
        ' ncells is the search radius in cells, with one extra cell of margin. For example, tdist
        ' 5 and a cell size of 2 give Int(2.5) + 1 = 3, so each axis scans offsets -3 to 3, which
        ' is a 7x7x7 block.
        ncells = (Int(tdist / CType(Form1.NumericUpDown8.Value(), Double)) + 1)
        ' A Repet_Difference of zero gives the plain name; any other value adds a suffix. Str puts
        ' a leading space before non-negative numbers, so a value of 2 gives "_Differences_
        ' 2.txt". The names at the end of the routine must stay built the same way.
        If Repet_Difference = 0 Then
            FileOpen(3, RootFold & foldername & "\PCM_3_" & Form1.TextBox5.Text & "_Differences.txt", OpenMode.Output)
            PrintLine(5, RootFold & foldername & "\PCM_3_" & Form1.TextBox5.Text & "_Differences.txt")
        Else
            FileOpen(3, RootFold & foldername & "\PCM_3_" & Form1.TextBox5.Text & "_Differences_" & Str(Repet_Difference) & ".txt", OpenMode.Output)
            PrintLine(5, RootFold & foldername & "\PCM_3_" & Form1.TextBox5.Text & "_Differences_" & Str(Repet_Difference) & ".txt")
        End If

        ' Thirteen header lines come before the per-point rows in file 3, one value per line. They
        ' are the grid extents, two size values, the coordinate bounds, and both point counts.
        PrintLine(3, amplex)
        PrintLine(3, ampley)
        PrintLine(3, amplez)
        PrintLine(3, cellsize2)
        PrintLine(3, redux)
        PrintLine(3, cX.Max())
        PrintLine(3, cX.Min())
        PrintLine(3, cY.Max())
        PrintLine(3, cY.Min())
        PrintLine(3, cZ.Max())
        PrintLine(3, cZ.Min())
        PrintLine(3, NumberPointsReference)
        PrintLine(3, NumberPointsComparate)
        Dim dsecx, dsecy, dsecz, secx, secy, secz, secx2, secy2, secz2 As Double
        ' seleccio is the last used index in escollits, so -1 means no candidate has been accepted
        ' yet. The result block below tests this value.
        seleccio = -1
        Dim com_reference, com_defo_pcm2 As Integer
        ' total_iterations is the number of grid cells. It is used only to scale the progress
        ' bars.
        total_iterations = (amplex + 1) * (ampley + 1) * (amplez + 1)
        Form1.ProgressBar1.Value = 0
        ' secx, secy and secz are Doubles declared outside the loops. This matters for the
        ' progress calculation after the inner loops finish.
        For secx = 0 To amplex 'x
            For secy = 0 To ampley 'y
                For secz = 0 To amplez 'z
                    ' Empty cells are skipped before their index list is read.
                    If contadomax(secx)(secy)(secz) = 0 Then Continue For
                    'Reference
                    Dim marcador_reference As Double = contadomax(secx)(secy)(secz)
                    ' The counter runs from 1, so the list in refer is read at com_reference - 1,
                    ' which is zero-based.
                    For com_reference = 1 To marcador_reference 'per a cada element de la cel.la principal
                        n = refer(secx)(secy)(secz)(com_reference - 1)

                        ' Only points that pass this test start a neighbour search. Other points
                        ' fall through with seleccio still -1, so they get no row and keep their
                        ' earlier per-point values.
                        If Referencia_NoReferencia(n) Then
                            seleccio = -1
                            ReDim escollits(0)
                            'reset Selection
                            For dsecx = -ncells To ncells 'x
                                secx2 = secx + dsecx
                                If secx2 < 0 Or secx2 > amplex Then Continue For
                                For dsecy = -ncells To ncells 'y
                                    secy2 = secy + dsecy
                                    If secy2 < 0 Or secy2 > ampley Then Continue For
                                    For dsecz = -ncells To ncells 'z
                                        secz2 = secz + dsecz
                                        If secz2 < 0 Or secz2 > amplez Then Continue For

                                        ' Iteration form
                                        If contadomax(secx2)(secy2)(secz2) = 0 Then Continue For
                                        ' adm and m are module-level, not locals. The same loop
                                        ' shape as the outer cell loop is reused here.
                                        adm = contadomax(secx2)(secy2)(secz2)
                                        For com_defo_pcm2 = 1 To adm 'per a cada element de la cel.la principal
                                            m = refer(secx2)(secy2)(secz2)(com_defo_pcm2 - 1)
                                            'Do not compare Reference points
                                            If Referencia_NoReferencia(m) Then Continue For
                                            'distancia vectorial
                                            distanciaVectorial(n, m)

                                            ' ValidDistance is read right after the call to
                                            ' distanciaVectorial. It decides whether m is added to
                                            ' escollits, and each accepted point grows the array
                                            ' by one through ReDim Preserve.
                                            If ValidDistance = False Then Continue For
                                            seleccio = seleccio + 1
                                            ReDim Preserve escollits(seleccio)
                                            escollits(seleccio) = m
                                        Next
                                    Next
                                Next
                            Next
                        End If
                        ' A result exists only if at least one candidate was accepted. comptador
                        ' counts these points for the coverage percentage.
                        If seleccio >= 0 Then
                            comptador = comptador + 1
                            ' DistanciaFinalVertical, sentit, candidat, distancesFinal and the
                            ' angle values are not computed here. They are read from module state
                            ' as it stands after the neighbour search.
                            Closest(n) = DistanciaFinalVertical * sentit
                            minimal_distance(n) = distancesV.Min()
                            media_distance(n) = distancesV.Average()
                            maxima_distance(n) = distancesV.Max()
                            ClusterItem(n) = candidat

                            ' suma1 collects squared deviations from the mean over distancesV
                            ' entries 0 to seleccio. This assumes distancesV has at least seleccio
                            ' + 1 entries.
                            Dim suma1 As Double = 0
                            For d As Integer = 0 To seleccio
                                suma1 = (distancesV(d) - media_distance(n)) ^ 2 + suma1
                            Next

                            DistancesFinalVerticaln(n) = DistanciaFinalVertical
                            DistancesFinaln(n) = distancesFinal
                            DistanceFinalHorizontaln(n) = DistanciaFinalHorizontal
                            DistanceFinalTotaln(n) = distanciaFinalTotal
                            angn(n) = ang
                            ang2n(n) = ang2final
                            ' The division is by the count, not the count minus one. For example,
                            ' distances 1 and 3 give a mean of 2, suma1 = 1 + 1 = 2, and sigma =
                            ' Sqrt(2 / 2) = 1.
                            sigma_distance(n) = Sqrt(suma1 / (seleccio + 1))
                            selecciodist(n) = seleccio + 1
                            ' camps(0) picks the extra columns written for n, and camps(1) picks
                            ' them for the candidate. The extras are: 0 none, 1 Intensity, 2
                            ' R,G,B, and 3 R,G,B,Intensity. A value outside 0 to 3 writes no row,
                            ' but the statistics above are still stored.
                            Select Case camps(0)
                                Case 0
                                    Select Case camps(1)
                                        Case 0
                                            ' This layout also writes distancesV.Average() just
                                            ' before selecciodist, so its rows have one more
                                            ' column than the other fifteen layouts.
                                            PrintLine(3, n, ClusterItem(n), cX(n), cY(n), cZ(n), camps(0), vector_i(n), vector_j(n), vector_k(n), orien(n), pend(n), prop3(n), kapa(n), seleccions(n), distancesFinal, DistanciaFinalVertical * sentit, DistanciaFinalHorizontal, distanciaFinalTotal, cX(candidat), cY(candidat), cZ(candidat), camps(1), vector_i(candidat), vector_j(candidat), vector_k(candidat), orien(candidat), pend(candidat), prop3(candidat), kapa(candidat), seleccions(candidat), ang, ang2final, minimal_distance(n), media_distance(n), maxima_distance(n), sigma_distance(n), distancesV.Average(), selecciodist(n))
                                        Case 1
                                            PrintLine(3, n, ClusterItem(n), cX(n), cY(n), cZ(n), camps(0), vector_i(n), vector_j(n), vector_k(n), orien(n), pend(n), prop3(n), kapa(n), seleccions(n), distancesFinal, DistanciaFinalVertical * sentit, DistanciaFinalHorizontal, distanciaFinalTotal, cX(candidat), cY(candidat), cZ(candidat), camps(1), Intensity(candidat), vector_i(candidat), vector_j(candidat), vector_k(candidat), orien(candidat), pend(candidat), prop3(candidat), kapa(candidat), seleccions(candidat), ang, ang2final, minimal_distance(n), media_distance(n), maxima_distance(n), sigma_distance(n), selecciodist(n))
                                        Case 2
                                            PrintLine(3, n, ClusterItem(n), cX(n), cY(n), cZ(n), camps(0), vector_i(n), vector_j(n), vector_k(n), orien(n), pend(n), prop3(n), kapa(n), seleccions(n), distancesFinal, DistanciaFinalVertical * sentit, DistanciaFinalHorizontal, distanciaFinalTotal, cX(candidat), cY(candidat), cZ(candidat), camps(1), R(candidat), G(candidat), B(candidat), vector_i(candidat), vector_j(candidat), vector_k(candidat), orien(candidat), pend(candidat), prop3(candidat), kapa(candidat), seleccions(candidat), ang, ang2final, minimal_distance(n), media_distance(n), maxima_distance(n), sigma_distance(n), selecciodist(n))
                                        Case 3
                                            PrintLine(3, n, ClusterItem(n), cX(n), cY(n), cZ(n), camps(0), vector_i(n), vector_j(n), vector_k(n), orien(n), pend(n), prop3(n), kapa(n), seleccions(n), distancesFinal, DistanciaFinalVertical * sentit, DistanciaFinalHorizontal, distanciaFinalTotal, cX(candidat), cY(candidat), cZ(candidat), camps(1), R(candidat), G(candidat), B(candidat), Intensity(candidat), vector_i(candidat), vector_j(candidat), vector_k(candidat), orien(candidat), pend(candidat), prop3(candidat), kapa(candidat), seleccions(candidat), ang, ang2final, minimal_distance(n), media_distance(n), maxima_distance(n), sigma_distance(n), selecciodist(n))
                                    End Select
                                Case 1
                                    Select Case camps(1)
                                        Case 0
                                            PrintLine(3, n, ClusterItem(n), cX(n), cY(n), cZ(n), camps(0), Intensity(n), vector_i(n), vector_j(n), vector_k(n), orien(n), pend(n), prop3(n), kapa(n), seleccions(n), distancesFinal, DistanciaFinalVertical * sentit, DistanciaFinalHorizontal, distanciaFinalTotal, cX(candidat), cY(candidat), cZ(candidat), camps(1), vector_i(candidat), vector_j(candidat), vector_k(candidat), orien(candidat), pend(candidat), prop3(candidat), kapa(candidat), seleccions(candidat), ang, ang2final, minimal_distance(n), media_distance(n), maxima_distance(n), sigma_distance(n), selecciodist(n))
                                        Case 1
                                            PrintLine(3, n, ClusterItem(n), cX(n), cY(n), cZ(n), camps(0), Intensity(n), vector_i(n), vector_j(n), vector_k(n), orien(n), pend(n), prop3(n), kapa(n), seleccions(n), distancesFinal, DistanciaFinalVertical * sentit, DistanciaFinalHorizontal, distanciaFinalTotal, cX(candidat), cY(candidat), cZ(candidat), camps(1), Intensity(candidat), vector_i(candidat), vector_j(candidat), vector_k(candidat), orien(candidat), pend(candidat), prop3(candidat), kapa(candidat), seleccions(candidat), ang, ang2final, minimal_distance(n), media_distance(n), maxima_distance(n), sigma_distance(n), selecciodist(n))
                                        Case 2
                                            PrintLine(3, n, ClusterItem(n), cX(n), cY(n), cZ(n), camps(0), Intensity(n), vector_i(n), vector_j(n), vector_k(n), orien(n), pend(n), prop3(n), kapa(n), seleccions(n), distancesFinal, DistanciaFinalVertical * sentit, DistanciaFinalHorizontal, distanciaFinalTotal, cX(candidat), cY(candidat), cZ(candidat), camps(1), R(candidat), G(candidat), B(candidat), vector_i(candidat), vector_j(candidat), vector_k(candidat), orien(candidat), pend(candidat), prop3(candidat), kapa(candidat), seleccions(candidat), ang, ang2final, minimal_distance(n), media_distance(n), maxima_distance(n), sigma_distance(n), selecciodist(n))
                                        Case 3
                                            PrintLine(3, n, ClusterItem(n), cX(n), cY(n), cZ(n), camps(0), Intensity(n), vector_i(n), vector_j(n), vector_k(n), orien(n), pend(n), prop3(n), kapa(n), seleccions(n), distancesFinal, DistanciaFinalVertical * sentit, DistanciaFinalHorizontal, distanciaFinalTotal, cX(candidat), cY(candidat), cZ(candidat), camps(1), R(candidat), G(candidat), B(candidat), Intensity(candidat), vector_i(candidat), vector_j(candidat), vector_k(candidat), orien(candidat), pend(candidat), prop3(candidat), kapa(candidat), seleccions(candidat), ang, ang2final, minimal_distance(n), media_distance(n), maxima_distance(n), sigma_distance(n), selecciodist(n))
                                    End Select
                                Case 2
                                    Select Case camps(1)
                                        Case 0
                                            PrintLine(3, n, ClusterItem(n), cX(n), cY(n), cZ(n), camps(0), R(n), G(n), B(n), vector_i(n), vector_j(n), vector_k(n), orien(n), pend(n), prop3(n), kapa(n), seleccions(n), distancesFinal, DistanciaFinalVertical * sentit, DistanciaFinalHorizontal, distanciaFinalTotal, cX(candidat), cY(candidat), cZ(candidat), camps(1), vector_i(candidat), vector_j(candidat), vector_k(candidat), orien(candidat), pend(candidat), prop3(candidat), kapa(candidat), seleccions(candidat), ang, ang2final, minimal_distance(n), media_distance(n), maxima_distance(n), sigma_distance(n), selecciodist(n))
                                        Case 1
                                            PrintLine(3, n, ClusterItem(n), cX(n), cY(n), cZ(n), camps(0), R(n), G(n), B(n), vector_i(n), vector_j(n), vector_k(n), orien(n), pend(n), prop3(n), kapa(n), seleccions(n), distancesFinal, DistanciaFinalVertical * sentit, DistanciaFinalHorizontal, distanciaFinalTotal, cX(candidat), cY(candidat), cZ(candidat), camps(1), Intensity(candidat), vector_i(candidat), vector_j(candidat), vector_k(candidat), orien(candidat), pend(candidat), prop3(candidat), kapa(candidat), seleccions(candidat), ang, ang2final, minimal_distance(n), media_distance(n), maxima_distance(n), sigma_distance(n), selecciodist(n))
                                        Case 2
                                            PrintLine(3, n, ClusterItem(n), cX(n), cY(n), cZ(n), camps(0), R(n), G(n), B(n), vector_i(n), vector_j(n), vector_k(n), orien(n), pend(n), prop3(n), kapa(n), seleccions(n), distancesFinal, DistanciaFinalVertical * sentit, DistanciaFinalHorizontal, distanciaFinalTotal, cX(candidat), cY(candidat), cZ(candidat), camps(1), R(candidat), G(candidat), B(candidat), vector_i(candidat), vector_j(candidat), vector_k(candidat), orien(candidat), pend(candidat), prop3(candidat), kapa(candidat), seleccions(candidat), ang, ang2final, minimal_distance(n), media_distance(n), maxima_distance(n), sigma_distance(n), selecciodist(n))
                                        Case 3
                                            PrintLine(3, n, ClusterItem(n), cX(n), cY(n), cZ(n), camps(0), R(n), G(n), B(n), vector_i(n), vector_j(n), vector_k(n), orien(n), pend(n), prop3(n), kapa(n), seleccions(n), distancesFinal, DistanciaFinalVertical * sentit, DistanciaFinalHorizontal, distanciaFinalTotal, cX(candidat), cY(candidat), cZ(candidat), camps(1), R(candidat), G(candidat), B(candidat), Intensity(candidat), vector_i(candidat), vector_j(candidat), vector_k(candidat), orien(candidat), pend(candidat), prop3(candidat), kapa(candidat), seleccions(candidat), ang, ang2final, minimal_distance(n), media_distance(n), maxima_distance(n), sigma_distance(n), selecciodist(n))
                                    End Select
                                Case 3
                                    Select Case camps(1)
                                        Case 0
                                            PrintLine(3, n, ClusterItem(n), cX(n), cY(n), cZ(n), camps(0), R(n), G(n), B(n), Intensity(n), vector_i(n), vector_j(n), vector_k(n), orien(n), pend(n), prop3(n), kapa(n), seleccions(n), distancesFinal, DistanciaFinalVertical * sentit, DistanciaFinalHorizontal, distanciaFinalTotal, cX(candidat), cY(candidat), cZ(candidat), camps(1), vector_i(candidat), vector_j(candidat), vector_k(candidat), orien(candidat), pend(candidat), prop3(candidat), kapa(candidat), seleccions(candidat), ang, ang2final, minimal_distance(n), media_distance(n), maxima_distance(n), sigma_distance(n), selecciodist(n))
                                        Case 1
                                            PrintLine(3, n, ClusterItem(n), cX(n), cY(n), cZ(n), camps(0), R(n), G(n), B(n), Intensity(n), vector_i(n), vector_j(n), vector_k(n), orien(n), pend(n), prop3(n), kapa(n), seleccions(n), distancesFinal, DistanciaFinalVertical * sentit, DistanciaFinalHorizontal, distanciaFinalTotal, cX(candidat), cY(candidat), cZ(candidat), camps(1), Intensity(candidat), vector_i(candidat), vector_j(candidat), vector_k(candidat), orien(candidat), pend(candidat), prop3(candidat), kapa(candidat), seleccions(candidat), ang, ang2final, minimal_distance(n), media_distance(n), maxima_distance(n), sigma_distance(n), selecciodist(n))
                                        Case 2
                                            PrintLine(3, n, ClusterItem(n), cX(n), cY(n), cZ(n), camps(0), R(n), G(n), B(n), Intensity(n), vector_i(n), vector_j(n), vector_k(n), orien(n), pend(n), prop3(n), kapa(n), seleccions(n), distancesFinal, DistanciaFinalVertical * sentit, DistanciaFinalHorizontal, distanciaFinalTotal, cX(candidat), cY(candidat), cZ(candidat), camps(1), R(candidat), G(candidat), B(candidat), vector_i(candidat), vector_j(candidat), vector_k(candidat), orien(candidat), pend(candidat), prop3(candidat), kapa(candidat), seleccions(candidat), ang, ang2final, minimal_distance(n), media_distance(n), maxima_distance(n), sigma_distance(n), selecciodist(n))
                                        Case 3
                                            PrintLine(3, n, ClusterItem(n), cX(n), cY(n), cZ(n), camps(0), R(n), G(n), B(n), Intensity(n), vector_i(n), vector_j(n), vector_k(n), orien(n), pend(n), prop3(n), kapa(n), seleccions(n), distancesFinal, DistanciaFinalVertical * sentit, DistanciaFinalHorizontal, distanciaFinalTotal, cX(candidat), cY(candidat), cZ(candidat), camps(1), R(candidat), G(candidat), B(candidat), Intensity(candidat), vector_i(candidat), vector_j(candidat), vector_k(candidat), orien(candidat), pend(candidat), prop3(candidat), kapa(candidat), seleccions(candidat), ang, ang2final, minimal_distance(n), media_distance(n), maxima_distance(n), sigma_distance(n), selecciodist(n))
                                    End Select
                            End Select
                            ' Difyr keeps one value per point, depending on the radio button: the
                            ' distancesFinal value when RadioButton3 is checked, and the mean of
                            ' distancesV otherwise.
                            If Form1.RadioButton3.Checked = True Then
                                Difyr(n) = distancesFinal 'if closest
                            Else
                                Difyr(n) = distancesV.Average() 'AVERAGE DISTANCE
                            End If
                        End If

                        ' The scratch arrays are reset to one element after every point, whether
                        ' or not it got a result. This keeps one point's distances out of the next
                        ' point's statistics.
                        ReDim distancies_escollides(0)
                        ReDim distancesH(0)
                        ReDim distancesV(0)
                        coco += 1

                        ' The selection is cleared for the next point in the same cell.
                        seleccio = -1
                        ReDim escollits(0)
                    Next
                    'reset candidate selection
                    seleccio = -1
                    ReDim escollits(0)
                Next

            Next
            ' When the inner For loops finish, secy and secz hold ampley + 1 and amplez + 1. The
            ' product therefore works out to secx * 100 / (amplex + 1). For example, with amplex 3
            ' the bar shows 0, 25, 50 and 75, and it is set to 100 after the loop.
            Form1.ProgressBar1.Value = CInt(secx * secy * secz * 100 / total_iterations)
            ' This is the same fraction mapped onto the 40 to 60 part of the second progress bar.
            Form1.ProgressBar2.Value = CInt(40 + secx * secy * secz / total_iterations * 20)
        Next
        Form1.ProgressBar1.Value = 100
        Form1.ProgressBar2.Value = 60
        ' Coverage is the share of the reference count that got a result. For example, 250 results
        ' out of 1000 shows "25.0 %".
        Form1.Label32.Text = Format(comptador * 100 / NumberPointsReference, "0.0") & " %"
        Form1.Label32.Refresh()
        If Form1.RadioButton3.Checked = True Then
            PrintLine(5, "Selected parameter: Closest point")
        Else
            PrintLine(5, "Selected parameter: Average")
        End If
        ' Str adds a leading space before the count, so the log line has two spaces after the
        ' colon.
        PrintLine(5, "Diferences point calculated: " & Str(comptador))

        ' NormalDistribution2 runs while file 3 is still open; it is closed on the next line.
        ' Button7 is enabled only when processtatus is 0 at that point.
        NormalDistribution2()
        If processtatus = 0 Then Form1.Button7.Enabled = True
        FileClose(3)
        ' The file name shown here has no folder and must match the name the file was opened under
        ' above, including the space that Str adds.
        If Repet_Difference = 0 Then
            Form1.TextBox11.Text = "PCM_3_" & Form1.TextBox5.Text & "_Differences.txt"
        Else
            Form1.TextBox11.Text = "PCM_3_" & Form1.TextBox5.Text & "_Differences_" & Str(Repet_Difference) & ".txt"
        End If
        Form1.TextBox11.Refresh()

    End Sub

End Module
