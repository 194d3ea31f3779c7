' Loads a saved comparison file into the module's shared point lists and then derives the model's
' extents, point spacing and grid size for display. readCSVPoints4 reads a header of extents, grid
' settings, six bounds values and two point counts. It then pre-sizes every per-point list with
' zeros. Each data line fills one reference point and its matched compared point, whose index is
' taken from the line itself. dimensionarmodel should run after the load, because it reads the
' coordinate lists, the bounds and the counts that readCSVPoints4 sets, and it then enables the
' next processing button for the current status.
Imports System.IO
Imports System.Math


Partial Module Module5

    Sub readCSVPoints4(ByVal CSV_FileName5 As String)

        Dim line As String = Nothing 'Text line
        Dim len As Integer = -1 'longitud de la línea

        ' The file actually opened depends on status, not on which argument is passed. Only status
        ' 4 uses the parameter, which shadows any module field of the same name.
        Select Case status
            Case 0
                myPath = CSV_Filename1
            Case 1
                myPath = CSV_FileName2
            Case 2
                myPath = CSV_FileName3
            Case 3
                myPath = CSV_FileName4
            Case 4
                myPath = CSV_FileName5

        End Select

        ' The header is positional, one value per line, in this order: three grid extents, cell
        ' size, reduction factor, six bounds values and then the two point counts. A missing or
        ' non-numeric line makes CDbl or CInt throw.
        Using objReader As StreamReader = File.OpenText(myPath)

            line = objReader.ReadLine()
            amplex = CDbl(line)

            line = objReader.ReadLine()
            ampley = CDbl(line)

            line = objReader.ReadLine()
            amplez = CDbl(line)

            line = objReader.ReadLine()
            cellsize2 = CDbl(line)

            line = objReader.ReadLine()
            redux = CDbl(line)


            line = objReader.ReadLine()
            lec(0) = CDbl(line)

            line = objReader.ReadLine()
            lec(1) = CDbl(line)

            line = objReader.ReadLine()
            lec(2) = CDbl(line)

            line = objReader.ReadLine()
            lec(3) = CDbl(line)

            line = objReader.ReadLine()
            lec(4) = CDbl(line)

            line = objReader.ReadLine()
            lec(5) = CDbl(line)

            line = objReader.ReadLine()
            NumberPointsReference = CInt(line)

            line = objReader.ReadLine()
            NumberPointsComparate = CInt(line)

            ' Reference points take indices 0 to NumberPointsReference-1. The lists built from
            ' Difyr or Predomini1 keep only that length, so n on each data line must fall in that
            ' range.
            For i = 0 To NumberPointsReference - 1
                cX.Add(0)
                seleccions.Add(0)
                Predomini1.Add(0)
                Difyr.Add(0)
                Referencia_NoReferencia.Add(True)
                apte.Add(False)
                accepted1.Add(True)

            Next
            ' cX2/cY2/cZ2 copy cX while it still holds only the reference-sized zeros, so they
            ' stay reference-length.
            cX2.AddRange(cX)
            cY2.AddRange(cX)
            cZ2.AddRange(cX)

            ' Compared points are appended after the reference block. cX and the lists copied from
            ' it below therefore hold Reference+Comparate entries, and ClusterItem(n) can address
            ' any of them. For example, 100 reference and 80 compared points give valid indices 0
            ' to 179.
            For i = 0 To NumberPointsComparate - 1
                cX.Add(0)
                seleccions.Add(0)
                Referencia_NoReferencia.Add(False)
                apte.Add(False)

            Next
            cY.AddRange(cX)
            cZ.AddRange(cX)
            R.AddRange(cX)
            G.AddRange(cX)
            B.AddRange(cX)
            Intensity.AddRange(cX)
            vector_i.AddRange(cX)
            vector_j.AddRange(cX)
            vector_k.AddRange(cX)
            orien.AddRange(cX)
            pend.AddRange(cX)
            prop3.AddRange(cX)
            kapa.AddRange(cX)
            DistancesFinaln.AddRange(Difyr)
            Closest.AddRange(Difyr)
            DistanceFinalHorizontaln.AddRange(Difyr)
            DistanceFinalTotaln.AddRange(Difyr)
            angn.AddRange(Difyr)
            ang2n.AddRange(Difyr)
            minimal_distance.AddRange(Difyr)
            media_distance.AddRange(Difyr)
            maxima_distance.AddRange(Difyr)
            sigma_distance.AddRange(Difyr)
            Predomini2_0.AddRange(Difyr)
            Predomini2_1.AddRange(Difyr)
            Predomini2_2.AddRange(Difyr)
            averageDif.AddRange(Difyr)
            standart.AddRange(Difyr)

            seleccions.AddRange(seleccions)
            ClusterItem.AddRange(Predomini1)
            selecciodist.AddRange(Predomini1)
            bseleccio.AddRange(Predomini1)

            'bucle d'obtenir slines.
            line = objReader.ReadLine()

            ' Each remaining line is one matched pair. The reference point comes first, then the
            ' compared point, then the pair's angle and distance statistics.
            Do While (Not line Is Nothing)
                ' Running byte total that drives the progress bars below.
                logbytes2 = logbytes2 + line.Length

                If line.Contains(" ") Then
                    myPoints = line.Split() 'split depending of cross between spaces ,for now.

                    ' Split on single spaces yields empty strings where spaces repeat. Non-empty
                    ' tokens are shifted left in place, with len as the write index, and then
                    ' copied into myPoints2 at the exact count.
                    For k As Integer = 0 To myPoints.Length - 1  ' skips empty entries
                        If myPoints(k) <> "" Then
                            len = len + 1
                            myPoints(len) = myPoints(k)
                        End If
                    Next
                    ReDim Preserve myPoints2(len) ' adapts array dimension to the number of points of each line
                    Array.Copy(myPoints, myPoints2, len + 1) ' stores the points into a secondary array of the final size
                End If

                n = CInt(myPoints2(0).Trim)

                ClusterItem(n) = CInt(myPoints2(1).Trim)

                cX(n) = CDbl(myPoints2(2).Trim)
                cY(n) = CDbl(myPoints2(3).Trim)
                cZ(n) = CDbl(myPoints2(4).Trim)
                cX2(n) = CDbl(myPoints2(2).Trim)
                cY2(n) = CDbl(myPoints2(3).Trim)
                cZ2(n) = CDbl(myPoints2(4).Trim)

                camps(0) = CInt(myPoints2(5).Trim)
                ' The flag in field 5 says which optional attributes follow: 0 none, 1 intensity,
                ' 2 RGB, 3 RGB plus intensity. m2 moves past however many were present, so the
                ' later fields are read relative to it. For example, flag 2 moves m2 from 6 to 9.
                Dim m2 As Integer = 6 ' in case have no color/intensity values,starts at 6 index position
                Select Case camps(0)
                    Case 0
                    Case 1
                        Intensity(n) = CDbl(myPoints2(m2).Trim)
                        m2 = m2 + 1
                    Case 2
                        R(n) = CDbl(myPoints2(m2).Trim)
                        G(n) = CDbl(myPoints2(m2 + 1).Trim)
                        B(n) = CDbl(myPoints2(m2 + 2).Trim)
                        m2 = m2 + 3
                    Case 3
                        R(n) = CDbl(myPoints2(m2).Trim)
                        G(n) = CDbl(myPoints2(m2 + 1).Trim)
                        B(n) = CDbl(myPoints2(m2 + 2).Trim)
                        Intensity(n) = CDbl(myPoints2(m2 + 3).Trim)
                        m2 = m2 + 4

                End Select
                'continues with the next set of values but now always starting at the adquired index position.

                ' REFERENCE

                vector_i(n) = CDbl(myPoints2(m2).Trim)
                vector_j(n) = CDbl(myPoints2(m2 + 1).Trim)
                vector_k(n) = CDbl(myPoints2(m2 + 2).Trim)
                orien(n) = CDbl(myPoints2(m2 + 3).Trim)
                pend(n) = CDbl(myPoints2(m2 + 4).Trim)
                prop3(n) = CDbl(myPoints2(m2 + 5).Trim)
                kapa(n) = CDbl(myPoints2(m2 + 6).Trim)

                seleccions(n) = CInt(CDbl(myPoints2(m2 + 7).Trim))

                DistancesFinaln(n) = CDbl(myPoints2(m2 + 8).Trim)

                ' The radio button in use picks which distance feeds Difyr: here the value at
                ' m2+8, and further down the mean distance at m2+27.
                If Form1.RadioButton3.Checked Then
                    Difyr(n) = CDbl(myPoints2(m2 + 8).Trim)
                End If

                Closest(n) = CDbl(myPoints2(m2 + 9).Trim)
                DistanceFinalHorizontaln(n) = CDbl(myPoints2(m2 + 10).Trim)
                DistanceFinalTotaln(n) = CDbl(myPoints2(m2 + 11).Trim)

                ' COMPARATED

                cX(ClusterItem(n)) = CDbl(myPoints2(m2 + 12).Trim)
                cY(ClusterItem(n)) = CDbl(myPoints2(m2 + 13).Trim)
                cZ(ClusterItem(n)) = CDbl(myPoints2(m2 + 14).Trim)


                ' The compared point has its own attribute flag. Because m2 grows again by 1, 3 or
                ' 4, offsets from m2+16 onward shift by the number of attributes present.
                camps(1) = CInt(myPoints2(m2 + 15).Trim)

                Select Case camps(1)


                    Case 0

                    Case 1
                        Intensity(ClusterItem(n)) = CDbl(myPoints2(m2 + 16).Trim)


                        m2 = m2 + 1
                    Case 2
                        R(ClusterItem(n)) = CDbl(myPoints2(m2 + 16).Trim)
                        G(ClusterItem(n)) = CDbl(myPoints2(m2 + 17).Trim)
                        B(ClusterItem(n)) = CDbl(myPoints2(m2 + 18).Trim)

                        m2 = m2 + 3

                    Case 3
                        R(ClusterItem(n)) = CDbl(myPoints2(m2 + 16).Trim)
                        G(ClusterItem(n)) = CDbl(myPoints2(m2 + 17).Trim)
                        B(ClusterItem(n)) = CDbl(myPoints2(m2 + 18).Trim)
                        Intensity(ClusterItem(n)) = CDbl(myPoints2(m2 + 19).Trim)

                        m2 = m2 + 4
                End Select

                vector_i(ClusterItem(n)) = CDbl(myPoints2(m2 + 16).Trim)
                vector_j(ClusterItem(n)) = CDbl(myPoints2(m2 + 17).Trim)
                vector_k(ClusterItem(n)) = CDbl(myPoints2(m2 + 18).Trim)
                orien(ClusterItem(n)) = CDbl(myPoints2(m2 + 19).Trim)
                pend(ClusterItem(n)) = CDbl(myPoints2(m2 + 20).Trim)
                prop3(ClusterItem(n)) = CDbl(myPoints2(m2 + 21).Trim)
                kapa(ClusterItem(n)) = CDbl(myPoints2(m2 + 22).Trim)

                seleccions(ClusterItem(n)) = CInt(CDbl(myPoints2(m2 + 23).Trim))


                'angle between normal and perpendicular tangent to reference local surface
                angn(n) = CDbl(myPoints2(m2 + 24).Trim)

                ' A NaN angle is stored as 0 so that later sums and comparisons on angn do not
                ' spread NaN.
                If CStr(angn(n)) = "NaN" Then
                    angn(n) = 0
                End If

                'angle between normal and perpendicular tangent to compared local surface
                ang2n(n) = CDbl(myPoints2(m2 + 25).Trim)

                minimal_distance(n) = CDbl(myPoints2(m2 + 26).Trim)
                media_distance(n) = CDbl(myPoints2(m2 + 27).Trim)

                If Form1.RadioButton2.Checked Then
                    Difyr(n) = CDbl(myPoints2(m2 + 27).Trim)
                End If

                maxima_distance(n) = CDbl(myPoints2(m2 + 28).Trim)
                sigma_distance(n) = CDbl(myPoints2(m2 + 29).Trim)
                selecciodist(n) = CInt(CDbl(myPoints2(m2 + 30).Trim))

                ' accepted1 grows by one per data line on top of the reference-sized block added
                ' earlier.
                accepted1.Add(True)

                ' The load fills up to 90% of the bar. For example, 500 of 1000 expected bytes
                ' gives 45.
                Form1.ProgressBar1.Value = ((logbytes2 / logbytes_st_0) * 90)
                Form1.ProgressBar2.Value = ((logbytes2 / logbytes_st_0) * 90)


                len = -1
                line = objReader.ReadLine()
            Loop
        End Using

        ' apte2 is a separate list built from apte's values, so later changes to apte do not alter
        ' it.
        apte2 = New List(Of Boolean)(apte)

        PrintLine(5, "Number of points Reference: " & NumberPointsReference)
        PrintLine(5, "Number of points Comparated: " & NumberPointsComparate)

        ' The bars are set after the loop regardless of the ratio reached during it.
        Form1.ProgressBar1.Value = 100
        Form1.ProgressBar2.Value = 10


    End Sub
    ''' <summary>
    ''' Uses the loaded coordinates or bounds to show extents, point spacing and grid size on Form1,
    ''' and updates cellsize2, redux and, outside status 4, the grid extents.
    ''' </summary>
    Sub dimensionarmodel()


        ' With status 4 the extents come from the bounds pairs in the file header. Otherwise they
        ' come from the range of the loaded coordinates.
        Select Case status
            Case 0, 1
                DimX = cX.Max - cX.Min
                DimY = cY.Max - cY.Min
                DimZ = cZ.Max - cZ.Min
            Case 4
                DimX = lec(0) - lec(1)
                DimY = lec(2) - lec(3)
                DimZ = lec(4) - lec(5)

            Case Else
                DimX = cX.Max - cX.Min
                DimY = cY.Max - cY.Min
                DimZ = cZ.Max - cZ.Min
        End Select

        Form1.Label2.Text = NumberPointsReference
        Form1.Label2.Refresh()

        Form1.Label39.Text = NumberPointsComparate
        Form1.Label39.Refresh()



        Select Case status
            Case 0, 1
                Form1.Label4.Text = Format(cZ.Max - cZ.Min, "0.00")
            Case 4
                Form1.Label4.Text = Format(lec(4) - lec(5), "0.00")
            Case Else
                Form1.Label4.Text = Format(cZ.Max - cZ.Min, "0.00")
        End Select

        Form1.Label4.Refresh()

        Form1.Label6.Text = Format(DimX * DimZ, "0.00")
        Form1.Label6.Refresh()


        ' The mean spacing between points on the X–Z plane is the inverse square root of points
        ' per unit area. For example, 10000 points over a 100 by 100 area give 1 point per unit²,
        ' so the spacing is 1. A zero count gives an infinite result.
        PointdensityReference = 1 / Sqrt(NumberPointsReference / (DimX * DimZ))
        PointdensityCompared = 1 / Sqrt(NumberPointsComparate / (DimX * DimZ))


        Form1.Label8.Text = Format(PointdensityReference, "0.0000")
        Form1.Label8.Refresh()

        Form1.Label41.Text = Format(PointdensityCompared, "0.0000")
        Form1.Label41.Refresh()



        Dim P10 As Double
        If Form1.TextBox9.Text <> Nothing Then
            P10 = Format(Form1.NumericUpDown1.Value + 1 * (Form1.NumericUpDown1.Value / 10), "0.00")

        Else
            P10 = Format(Form1.NumericUpDown2.Value + 1 * (Form1.NumericUpDown2.Value / 10), "0.00")

        End If


        ' Whichever branch ran above, P10 ends up as the cell size from NumericUpDown8.
        P10 = Form1.NumericUpDown8.Value
        ' redux is the number of cells per unit length. For example, a cell size of 0.5 gives 2.
        redux = 1 / Form1.NumericUpDown8.Value


        Form1.Label10.Text = Format(redux, "0.00")
        Form1.Label10.Refresh()


        ' Outside status 4 the grid extents are recomputed as cells per axis. For example, DimX
        ' 10.5 with redux 2 gives Int(22) = 22. With status 4 the extents and cell size read from
        ' the file are kept.
        If Not status = 4 Then
            amplex = Int(DimX * redux + 1)
            ampley = Int(DimY * redux + 1)
            amplez = Int(DimZ * redux + 1)
        Else
            P10 = cellsize2
        End If
        cellsize2 = P10


        Form1.Label12.Text = amplex * ampley * amplez
        Form1.Label12.Refresh()

        Dim dd1, dd2 As Double

        ' dd1 is the cell size measured in point spacings. The label shows (1.5·dd1)². For
        ' example, a cell of 0.5 with a spacing of 0.25 gives dd1 2 and shows 9.
        dd1 = Form1.NumericUpDown8.Value / PointdensityReference

        Form1.Label46.Text = Format((1.5 * dd1) ^ 2, "0.")
        Form1.Label46.Refresh()

        dd2 = Form1.NumericUpDown8.Value / PointdensityCompared

        Form1.Label47.Text = Format((1.5 * dd2) ^ 2, "0.")
        Form1.Label47.Refresh()

        ' Only while processtatus is 0 does the current status pick which next-step button becomes
        ' enabled. Status 0 also requires that no second file name is set.
        If processtatus = 0 And status = 0 And CSV_FileName2 = Nothing Then Form1.Button5.Enabled = True
        If processtatus = 0 And status = 1 Then Form1.Button5.Enabled = True
        If processtatus = 0 And status = 3 Then Form1.Button6.Enabled = True
        If processtatus = 0 And status = 4 Then Form1.Button7.Enabled = True

        PrintLine(5, "Reference point density: " & PointdensityReference)
        PrintLine(5, "Compared point density: " & PointdensityCompared)
    End Sub

End Module
