' Loads whitespace-separated point files into the module's shared per-point lists, and sets up a
' dialog that shows a file's first row. readCSVPoints3_2 looks only at the first line of the file
' chosen by status. It picks a column layout into camps(status) and shows sample values on Form2.
' readCSVPoints3_1 then reads every line of that file, routing columns through CampsFitxers into
' cX, cY, cZ and the colour and intensity lists, and padding the other per-point lists so they
' stay index-aligned with cX. readCSVPoints3_3 reads files that already carry vectors and derived
' values in a fixed column order. The reference file (status 0 or 2) must be read before the
' comparison file (status 1 or 3), since both append to the same lists and the comparison count is
' cX.Count minus the reference count.
Imports System.IO
Partial Module Module5
    ''' <summary>
    ''' Reads the first line only and, when it holds a space, compacts its fields, picks a layout
    ''' from their count, presets Form2's column combos and fills one text box per field; Form2 is
    ''' shown whether or not a layout was found. For example, "1.5 2.5 3.5 200" yields four fields,
    ''' so camps(status) becomes 1, TextBox4 shows 200 and ComboBox4 gets index 7.
    ''' </summary>
    Public Sub readCSVPoints3_2(CSV_FileName1 As String)

        Dim myLine As String = Nothing
        Dim indexpar As Integer = -1

        ' Status 0 takes the path from the parameter and status 1 from CSV_FileName2; any other
        ' status keeps whatever myPath already held.
        Select Case status
            Case 0
                myPath = CSV_FileName1
            Case 1
                myPath = CSV_FileName2
        End Select

        Using myStream As StreamReader = File.OpenText(myPath)
            ' Only one line is read, and the stream is closed straight after.
            myLine = myStream.ReadLine
        End Using

        If myLine.Contains(" ") Then

            ' Split with no arguments breaks on every whitespace character, so runs of spaces
            ' leave empty entries, e.g. "1  2" gives "1", "", "2".
            myPoints = myLine.Split()

            For i = 0 To myPoints.Length - 1

                ' Non-empty entries are moved to the front in order, so afterwards myPoints(0) to
                ' myPoints(indexpar) hold the real fields and indexpar+1 is their count; entries
                ' past indexpar keep stale values.
                If myPoints(i) <> "" Then
                    indexpar = indexpar + 1
                    myPoints(indexpar) = myPoints(i)
                End If
            Next

            ' Three, four, six or seven non-empty fields select layouts 0 to 3. Any other count
            ' leaves camps(status) as it was.
            Select Case indexpar + 1
                Case 3
                    camps(status) = 0
                Case 4
                    camps(status) = 1
                Case 6
                    camps(status) = 2
                Case 7
                    camps(status) = 3
            End Select

            ' Combos 1 to 3 always default to indices 1, 2 and 3, and combos 4 to 7 start cleared;
            ' the cases below give the optional columns indices 4 to 7.
            Form2.ComboBox1.SelectedIndex = 1
            Form2.ComboBox2.SelectedIndex = 2
            Form2.ComboBox3.SelectedIndex = 3
            Form2.ComboBox4.SelectedIndex = -1
            Form2.ComboBox5.SelectedIndex = -1
            Form2.ComboBox6.SelectedIndex = -1
            Form2.ComboBox7.SelectedIndex = -1
            ' If the count matched no layout, camps(status) keeps its earlier value and the fields
            ' shown follow that older layout. Each case copies the layout number into statusFile.
            Select Case camps(status)

                Case 0
                    Form2.TextBox1.Text = myPoints(0).Trim()
                    Form2.TextBox2.Text = myPoints(1).Trim()
                    Form2.TextBox3.Text = myPoints(2).Trim()
                    Form2.TextBox4.Visible = False
                    Form2.ComboBox4.Visible = False
                    Form2.TextBox5.Visible = False
                    Form2.ComboBox5.Visible = False
                    Form2.TextBox6.Visible = False
                    Form2.ComboBox6.Visible = False
                    Form2.TextBox7.Visible = False
                    Form2.ComboBox7.Visible = False
                    statusFile = 0

                Case 1
                    Form2.TextBox1.Text = myPoints(0).Trim()
                    Form2.TextBox2.Text = myPoints(1).Trim()
                    Form2.TextBox3.Text = myPoints(2).Trim()
                    Form2.TextBox4.Text = myPoints(3).Trim()
                    Form2.ComboBox4.SelectedIndex = 7
                    Form2.TextBox5.Visible = False
                    Form2.ComboBox5.Visible = False
                    Form2.TextBox6.Visible = False
                    Form2.ComboBox6.Visible = False
                    Form2.TextBox7.Visible = False
                    Form2.ComboBox7.Visible = False
                    statusFile = 1
                ' Six fields: text boxes 4 to 6 take three extra columns with combo indices 4, 5
                ' and 6, and only the seventh pair is hidden.
                Case 2
                    Form2.TextBox1.Text = myPoints(0).Trim()
                    Form2.TextBox2.Text = myPoints(1).Trim()
                    Form2.TextBox3.Text = myPoints(2).Trim()
                    Form2.TextBox4.Text = myPoints(3).Trim()
                    Form2.TextBox5.Text = myPoints(4).Trim()
                    Form2.TextBox6.Text = myPoints(5).Trim()
                    Form2.ComboBox4.SelectedIndex = 4
                    Form2.ComboBox5.SelectedIndex = 5
                    Form2.ComboBox6.SelectedIndex = 6
                    Form2.TextBox7.Visible = False
                    Form2.ComboBox7.Visible = False
                    statusFile = 2
                Case 3
                    Form2.TextBox1.Text = myPoints(0).Trim()
                    Form2.TextBox2.Text = myPoints(1).Trim()
                    Form2.TextBox3.Text = myPoints(2).Trim()
                    Form2.TextBox4.Text = myPoints(3).Trim()
                    Form2.TextBox5.Text = myPoints(4).Trim()
                    Form2.TextBox6.Text = myPoints(5).Trim()
                    Form2.TextBox7.Text = myPoints(6).Trim()
                    Form2.ComboBox4.SelectedIndex = 4
                    Form2.ComboBox5.SelectedIndex = 5
                    Form2.ComboBox6.SelectedIndex = 6
                    Form2.ComboBox7.SelectedIndex = 7
                    statusFile = 3
            End Select
        End If
        Form2.Show()
    End Sub

    ''' <summary>
    ''' Reads every line of the file chosen by status and appends one point per line that contains a
    ''' space, using the layout camps(status) set by readCSVPoints3_2. The parameter is not read;
    ''' the path comes from CSV_Filename1 or CSV_FileName2.
    ''' </summary>
    Public Sub readCSVPoints3_1(CSV_FileName As String)

        Select Case status
            Case 0
                myPath = CSV_Filename1
            Case 1
                myPath = CSV_FileName2
        End Select
        ' logbytes2 sums the characters of the lines read so far, line breaks excluded, and drives
        ' the progress bars; resetting it makes each file start from zero.
        logbytes2 = 0


        Dim myLine As String = Nothing
        Dim valorsX As Double
        Dim valorsY As Double
        Dim valorsZ As Double
        Dim indexpar As Integer = -1

        Using myStream As StreamReader = File.OpenText(myPath)
            myLine = myStream.ReadLine



            While myLine IsNot Nothing
                logbytes2 = myLine.Length + logbytes2
                ' Lines with no space add no point but still count towards logbytes2.
                If myLine.Contains(" ") Then ' comprovem que la línia imprimida tingui una ha que es separi quan hi hagi un espai en blanc
                    myPoints = myLine.Split() ' funció que separa la línia en diferents subcadenes mitjançant el caràcter especificat
                    For j = 0 To myPoints.Length - 1
                        If myPoints(j) <> "" Then
                            indexpar = indexpar + 1
                            myPoints(indexpar) = myPoints(j)
                        End If
                    Next
                    Dim i As Integer = 0
                    ' Columns 0 to 7 are each looked up in CampsFitxers for this file and layout.
                    ' Codes 1 to 7 send the field to cX, cY, cZ, R, G, B or Intensity, and 8 or
                    ' any other value drops it. A column is only read when its code is 1 to 7, so
                    ' the table must not point at a column the line lacks.
                    Do Until i = 8
                        Select Case CampsFitxers(status, camps(status), i)
                            Case 1
                                cX.Add(myPoints(i).Trim())
                            Case 2
                                cY.Add(myPoints(i).Trim())
                            Case 3
                                cZ.Add(myPoints(i).Trim())
                            Case 4
                                R.Add(myPoints(i).Trim())
                            Case 5
                                G.Add(myPoints(i).Trim())
                            Case 6
                                B.Add(myPoints(i).Trim())
                            Case 7
                                If camps(status) = 3 And status = 1 Then
                                    ' In the comparison file with the full layout, the raw
                                    ' intensity is rescaled linearly: a raw 2048 gives
                                    ' 0.062255859375*2048+127.5 = 255, and -2048 gives 0.
                                    Intensity.Add(0.062255859375 * myPoints(i).Trim() + 127.5)
                                Else
                                    Intensity.Add(myPoints(i).Trim())

                                End If
                            Case 8
                        End Select
                        i += 1
                    Loop
                    ' With RadioButton1 checked, each comparison point is moved by the 3x3 matrix
                    ' in angle, read row by row, plus the offset tras, with the point's z as the
                    ' second input and y as the third. All three results are computed before any
                    ' is written back, so each uses the original coordinates. With an identity
                    ' matrix and zero tras, X stays x, Y becomes z and Z becomes y.
                    If Form1.RadioButton1.Checked And status = 1 Then ' Aplicacio de la matriu de transformació!
                        valorsX = cX(cX.Count - 1) * angle(0) + cZ(cX.Count - 1) * angle(1) + cY(cX.Count - 1) * angle(2) + tras(0)
                        valorsY = cX(cX.Count - 1) * angle(3) + cZ(cX.Count - 1) * angle(4) + cY(cX.Count - 1) * angle(5) + tras(1)
                        valorsZ = cX(cX.Count - 1) * angle(6) + cZ(cX.Count - 1) * angle(7) + cY(cX.Count - 1) * angle(8) + tras(2)
                        cX(cX.Count - 1) = valorsX
                        cY(cX.Count - 1) = valorsY
                        cZ(cX.Count - 1) = valorsZ
                    End If

                    ' The reference file fills ProgressBar1 to 90 and ProgressBar2 to 5; the
                    ' comparison file restarts ProgressBar1 from 0 and moves ProgressBar2 from 5
                    ' to 10. Halfway through the reference file gives 45 and Math.Round(2.5) = 2,
                    ' since Math.Round rounds halves to even.
                    Select Case status
                        Case 0
                            Referencia_NoReferencia.Add(True)
                            Form1.ProgressBar1.Value = Math.Round((logbytes2 / logbytes_st_0) * 90)
                            Form1.ProgressBar2.Value = Math.Round((logbytes2 / logbytes_st_0) * 5)
                        Case 1
                            Referencia_NoReferencia.Add(False)
                            Form1.ProgressBar1.Value = Math.Round((logbytes2 / logbytes_st_1) * 90)
                            Form1.ProgressBar2.Value = 5 + Math.Round((logbytes2 / logbytes_st_1) * 5)
                    End Select


                    ' Lists the layout left unfilled get a 0 so R, G, B and Intensity stay as long
                    ' as cX.
                    Select Case camps(status)

                        Case 0 ' Si les dades no tenen ni color ni intensitat
                            R.Add(0)
                            G.Add(0)
                            B.Add(0)
                            Intensity.Add(0)
                        Case 1 ' Si les dades tenen intensitat pero no tenen color
                            R.Add(0)
                            G.Add(0)
                            B.Add(0)
                        Case 2 ' Si les dades tenen color pero no intensitat
                            Intensity.Add(0)
                        Case 3 ' Si les dades ja tenen tot, no fa falta hacer res

                    End Select

                    ' Reset so the next line's fields are compacted from index 0 again.
                    indexpar = -1

                    ' The lists filled under status 0 grow only for reference points, so they end
                    ' with NumberPointsReference entries and have none for comparison points.
                    Select Case status

                        Case 0 'En l'estat del fitcher de referència 
                            Predomini1.Add(0)
                            Predomini2_0.Add(0)
                            Predomini2_1.Add(0)
                            Predomini2_2.Add(0)
                            Difyr.Add(0)
                            averageDif.Add(0)
                            standart.Add(0)
                            ClusterItem.Add(0)
                            item.Add(0)
                            angle_vectors.Add(0)
                            angle_points.Add(0)
                            minimal_distance.Add(0)
                            media_distance.Add(0)
                            maxima_distance.Add(0)
                            sigma_distance.Add(0)
                            DistancesFinalVerticaln.Add(0)
                            DistancesFinaln.Add(0)
                            DistanceFinalHorizontaln.Add(0)
                            DistanceFinalTotaln.Add(0)
                            angn.Add(0)
                            ang2n.Add(0)
                            Closest.Add(0)
                            selecciodist.Add(0)


                        Case 1 ' En l'estat del fitcher a comparar

                        Case 2 ' En l'estat del fitcher alternatiu 1
                        Case 3 ' En l'estat del fitcher alternatiu 2
                    End Select
                    ' Every point of either file gets these entries, keeping them index-aligned
                    ' with cX.
                    vector_i.Add(0)
                    vector_j.Add(0)
                    vector_k.Add(0)
                    accepted1.Add(False)
                    apte.Add(False)
                    prop3.Add(0)
                    kapa.Add(0)
                    orien.Add(0)
                    pend.Add(0)
                    seleccions.Add(0)
                    ProbabilityPatch.Add(0)
                    bseleccio.Add(0)
                End If
                myLine = myStream.ReadLine
            End While
        End Using
        ' The comparison count assumes the reference points are already in cX; the progress bars
        ' are set to their final 100 and 10 after the comparison file. PrintLine writes to file
        ' number 5, which must already be open.
        Select Case status
            Case 0
                NumberPointsReference = cX.Count
                PrintLine(5, "Number of points Reference: " & NumberPointsReference)
            Case 1
                NumberPointsComparate = cX.Count - NumberPointsReference
                Form1.ProgressBar1.Value = 100
                Form1.ProgressBar2.Value = 10
                PrintLine(5, "Number of points Comparated: " & NumberPointsComparate)
        End Select
        ' apte2 is built as a new list from apte's elements, so later changes to one list do not
        ' change the other.
        apte2 = New List(Of Boolean)(apte)
    End Sub

    ''' <summary>
    ''' Reads files whose lines carry ten fixed fields (x, y, z, vector_i, vector_j, vector_k,
    ''' orien, pend, prop3, kapa), then optional colour and intensity, then seleccions last. Status
    ''' 2 is handled as the reference file and 3 as the comparison file; the parameter itself is not
    ''' read, the path comes from status.
    ''' </summary>
    Public Sub readCSVPoints3_3(CSV_FileName3 As String)
        Select Case status
            Case 0
                myPath = CSV_Filename1
            Case 1
                myPath = CSV_FileName2
            Case 2
                myPath = CSV_FileName3
            Case 3
                myPath = CSV_FileName4
        End Select


        Dim myLine As String = Nothing
        Dim indexpar As Integer = -1

        Using myStream As StreamReader = File.OpenText(myPath)
            myLine = myStream.ReadLine

            While myLine IsNot Nothing

                ' logbytes2 is not reset here, so progress continues from whatever value it
                ' already holds.
                logbytes2 = myLine.Length + logbytes2
                If myLine.Contains(" ") Then ' comprovem que la línia imprimida tingui una ha que es separi quan hi hagi un espai en blanc
                    myPoints = myLine.Split() ' funció que separa la línia en diferents subcadenes mitjançant el caràcter especificat
                    For j = 0 To myPoints.Length - 1
                        If myPoints(j) <> "" Then
                            indexpar = indexpar + 1
                            myPoints(indexpar) = myPoints(j)
                        End If
                    Next
                    ' Resizing myPoints2 to indexpar+1 makes its Length equal to the count of
                    ' non-empty fields, which the layout switches below depend on.
                    ReDim Preserve myPoints2(indexpar)
                    Array.Copy(myPoints, myPoints2, indexpar + 1)

                    ' The layout goes into camps(0) or camps(1), i.e. status minus 2. 11 fields
                    ' carry neither colour nor intensity, 12 add intensity, 14 add RGB and 15 add
                    ' both.
                    Select Case myPoints2.Length ' eleccio amb quatre casos del numero de punts amb el que contingui el FITXER
                        Case 11
                            camps(status - 2) = 0
                        Case 12 ' Amb Intensitat
                            camps(status - 2) = 1
                        Case 14 'Amb RGB
                            camps(status - 2) = 2
                        Case 15 'Amb RGB i intesitat
                            camps(status - 2) = 3
                    End Select

                    cX.Add(myPoints2(0).Trim())
                    cY.Add(myPoints2(1).Trim())
                    cZ.Add(myPoints2(2).Trim())
                    vector_i.Add(myPoints2(3).Trim())
                    vector_j.Add(myPoints2(4).Trim())
                    vector_k.Add(myPoints2(5).Trim())
                    orien.Add(myPoints2(6).Trim())
                    pend.Add(myPoints2(7).Trim())
                    prop3.Add(myPoints2(8).Trim())
                    kapa.Add(myPoints2(9).Trim())


                    ' For any other field count, R, G, B, Intensity and seleccions get no entry
                    ' for this line while the ten lists above do.
                    Select Case myPoints2.Length
                        Case 11
                            seleccions.Add(myPoints2(10).Trim())
                            R.Add(0)
                            G.Add(0)
                            B.Add(0)
                            Intensity.Add(0)
                        Case 12
                            Intensity.Add(myPoints2(10).Trim())
                            seleccions.Add(myPoints2(11).Trim())
                            R.Add(0)
                            G.Add(0)
                            B.Add(0)
                        Case 14
                            R.Add(myPoints2(10).Trim())
                            G.Add(myPoints2(11).Trim())
                            B.Add(myPoints2(12).Trim())
                            seleccions.Add(myPoints2(13).Trim())
                            Intensity.Add(0)
                        Case 15
                            R.Add(myPoints2(10).Trim())
                            G.Add(myPoints2(11).Trim())
                            B.Add(myPoints2(12).Trim())
                            Intensity.Add(myPoints2(13).Trim())
                            seleccions.Add(myPoints2(14).Trim())
                    End Select
                    ' Status 2 matches status 0 of readCSVPoints3_1: the reference-only lists grow
                    ' and accepted1 starts True. Status 3 starts accepted1 False and scales
                    ' ProgressBar1 to 40 instead of 90.
                    Select Case status
                        Case 2 ' En l'estat del fitcher de referència 
                            Referencia_NoReferencia.Add(True)
                            Form1.ProgressBar1.Value = Math.Round((logbytes2 / logbytes_st_0) * 90)
                            Form1.ProgressBar2.Value = Math.Round((logbytes2 / logbytes_st_0) * 5)
                            Predomini1.Add(0)
                            Predomini2_0.Add(0)
                            Predomini2_1.Add(0)
                            Predomini2_2.Add(0)
                            Difyr.Add(0)
                            averageDif.Add(0)
                            standart.Add(0)
                            ClusterItem.Add(0)
                            item.Add(0)
                            angle_vectors.Add(0)
                            angle_points.Add(0)
                            minimal_distance.Add(0)
                            media_distance.Add(0)
                            maxima_distance.Add(0)
                            sigma_distance.Add(0)
                            Closest.Add(0)
                            accepted1.Add(True)
                            DistancesFinalVerticaln.Add(0)
                            DistancesFinaln.Add(0)
                            DistanceFinalHorizontaln.Add(0)
                            DistanceFinalTotaln.Add(0)
                            angn.Add(0)
                            ang2n.Add(0)
                            selecciodist.Add(0)

                        Case 3 ' En l'estat del fitcher a comparar
                            Referencia_NoReferencia.Add(False)
                            accepted1.Add(False)
                            Form1.ProgressBar1.Value = Math.Round((logbytes2 / logbytes_st_1) * 40)
                            Form1.ProgressBar2.Value = 5 + Math.Round((logbytes2 / logbytes_st_1) * 5)
                    End Select
                    apte.Add(False)
                    ProbabilityPatch.Add(0)
                    bseleccio.Add(0)
                End If
                ' Reset on every line, including lines skipped for having no space.
                indexpar = -1

                myLine = myStream.ReadLine
            End While
        End Using

        apte2 = New List(Of Boolean)(apte)


        ' Counting follows readCSVPoints3_1, keyed to status 2 and 3 instead of 0 and 1.
        Select Case status
            Case 2
                NumberPointsReference = cX.Count
                PrintLine(5, "Number of points Reference: " & NumberPointsReference)
            Case 3
                NumberPointsComparate = cX.Count - NumberPointsReference
                PrintLine(5, "Number of points Comparated: " & NumberPointsComparate)
                Form1.ProgressBar1.Value = 100
                Form1.ProgressBar2.Value = 10
        End Select

    End Sub
End Module
