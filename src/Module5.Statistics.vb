' Two modules share the program's module-level lists. Module5 reads one chosen
' whitespace-separated column of a text file into Difyr, hands it to Estadistica while driving two
' progress bars, and offers two routines that empty the point, distance, orientation and
' per-cluster ML lists before a new run. Estereoplot draws the poles of one cluster's points on an
' equal-area stereonet on Form3. It also scores each cluster against two fixed sets of fourteen
' range tests, writing qualifying points to Clasificacio.txt. Both Estereoplot routines walk
' PuntosFinales as consecutive per-cluster blocks sized by MLNumberCluster, so those lists must be
' filled in the same cluster order first.
Imports System.Math

Partial Module Module5

    ''' <summary>
    ''' Fills Difyr with one value per line of CSV_FileName2, runs Estadistica on it, then empties
    ''' Difyr again, so Estadistica must finish with the list before the Clear at the end. logbytes2
    ''' is zeroed at the end so the next run's progress starts from nothing.
    ''' </summary>
    Sub ReadStatistics()
        'Pas 2 Llegir fitxer i preparar arrays
        Dim str As String = Nothing
        ' index is the last compacted token slot for the current line; -1 means none yet, and it
        ' is set back to -1 after each line.
        Dim index As Integer = -1
        Using file As System.IO.StreamReader = System.IO.File.OpenText(CSV_FileName2)

            ' The column comes from whichever of ComboBox4 to ComboBox7 has entry 8 selected.
            ' Later boxes override earlier ones, so if ComboBox5 and ComboBox7 both show 8 the
            ' column is 6. If none does, comboselection stays 0 and the first column is used.
            Dim comboselection As Integer
            If Form2.ComboBox4.SelectedIndex = 8 Then comboselection = 3
            If Form2.ComboBox5.SelectedIndex = 8 Then comboselection = 4
            If Form2.ComboBox6.SelectedIndex = 8 Then comboselection = 5
            If Form2.ComboBox7.SelectedIndex = 8 Then comboselection = 6
            ' Form2 is closed only after all four selections have been read, because they come
            ' from its controls.
            Form2.Close()

            str = file.ReadLine()
            If str.Contains("") Then
                While str IsNot Nothing
                    ' Progress counts the characters of each line, without its line ending,
                    ' against the total in logbytes_st_0.
                    logbytes2 = str.Length + logbytes2  'Sumem barra de progrés
                    If str.Contains(" ") Then
                        ' Split with no arguments splits on each whitespace character, so runs of
                        ' spaces give empty strings. The loop packs the non-empty tokens to the
                        ' front of myPoints in place; for "  1.0  2.0 3.0 4.0" they become 1.0,
                        ' 2.0, 3.0, 4.0 with index 3.
                        myPoints = str.Split()
                        For i As Integer = 0 To myPoints.Length - 1
                            If Not myPoints(i) = "" Then
                                index = index + 1
                                myPoints(index) = myPoints(i)
                            End If
                        Next
                        ' myPoints2 is resized to exactly index + 1 tokens of the current line. A
                        ' line without a space leaves it as it was for the previous line, so that
                        ' line adds the previous line's value to Difyr again.
                        ReDim Preserve myPoints2(0 To index)
                        Array.Copy(myPoints, myPoints2, index + 1)
                    End If
                    ' With comboselection 3 and the tokens above, "4.0" is added. Each line must
                    ' have at least comboselection + 1 tokens.
                    Difyr.Add(myPoints2(comboselection).Trim)
                    str = file.ReadLine()
                    index = -1
                    ' Reading fills at most 90 percent of each bar: with logbytes_st_0 = 1000 and
                    ' 500 characters read, both show 45.
                    Form1.ProgressBar1.Value = (logbytes2 / logbytes_st_0) * 90
                    Form1.ProgressBar2.Value = (logbytes2 / logbytes_st_0) * 90  'Pel que llegeix
                End While
            End If
        End Using
        ' The second bar is set back to half the read fraction before Estadistica runs, then both
        ' are set to 100 once it returns.
        Form1.ProgressBar1.Value = 100
        Form1.ProgressBar2.Value = (logbytes2 / logbytes_st_0) * 50
        Estadistica()
        Form1.ProgressBar1.Value = 100
        Form1.ProgressBar2.Value = 100
        logbytes2 = 0
        Difyr.Clear()
    End Sub

    ''' <summary>
    ''' Empties the per-point attribute lists and the lists derived from them. It leaves, among
    ''' others, cX2, cY2, cZ2, PuntosFinales and the per-cluster ML lists as they are; resetprocess
    ''' is the wider reset.
    ''' </summary>
    Sub ResetVariablesRead()
        cX.Clear()
        cY.Clear()
        cZ.Clear()
        R.Clear()
        G.Clear()
        B.Clear()
        Intensity.Clear()
        Predomini1.Clear()
        Predomini2_0.Clear()
        Predomini2_1.Clear()
        Predomini2_2.Clear()
        Difyr.Clear()
        averageDif.Clear()
        standart.Clear()
        ClusterItem.Clear()
        item.Clear()
        angle_vectors.Clear()
        angle_points.Clear()
        minimal_distance.Clear()
        media_distance.Clear()
        maxima_distance.Clear()
        sigma_distance.Clear()
        DistancesFinalVerticaln.Clear()
        DistancesFinaln.Clear()
        DistanceFinalHorizontaln.Clear()
        DistanceFinalTotaln.Clear()
        angn.Clear()
        ang2n.Clear()
        Closest.Clear()
        selecciodist.Clear()
        azimr.Clear()
        azimc.Clear()
        dipr.Clear()
        dipc.Clear()
        vector_i.Clear()
        vector_j.Clear()
        vector_k.Clear()
        accepted1.Clear()
        apte.Clear()
        prop3.Clear()
        kapa.Clear()
        orien.Clear()
        pend.Clear()
        seleccions.Clear()
        ProbabilityPatch.Clear()
        bseleccio.Clear()

    End Sub

    ''' <summary>
    ''' Puts the results shown on Form1 back to their blank state and empties the point, derived and
    ''' per-cluster ML lists so a new run starts from nothing. status is set to 1 and Button9 is
    ''' disabled.
    ''' </summary>
    Sub resetprocess()
        'Pas 2 Principal components: Reset variables/columnes/etc
        Form1.Label2.Text = "-"
        ' Refresh after each Text change repaints the label at once rather than waiting for the
        ' message loop.
        Form1.Label2.Refresh()
        Form1.Label4.Text = "-"
        Form1.Label4.Refresh()
        Form1.Label6.Text = "-"
        Form1.Label6.Refresh()
        Form1.Label8.Text = "-"
        Form1.Label8.Refresh()
        Form1.Label10.Text = "-"
        Form1.Label10.Refresh()
        Form1.Label39.Text = "-"
        Form1.Label39.Refresh()
        Form1.Label41.Text = "-"
        Form1.Label41.Refresh()

        Form1.Label12.Text = "-"
        Form1.Label12.Refresh()
        Form1.Label46.Text = "-"
        Form1.Label46.Refresh()
        Form1.Label47.Text = "-"
        Form1.Label47.Refresh()
        Form1.Label30.Text = "-"
        Form1.Label30.Refresh()
        Form1.Label31.Text = "-"
        Form1.Label31.Refresh()
        Form1.Label32.Text = "-"
        Form1.Label32.Refresh()
        Form1.Label54.Text = "-"
        Form1.Label54.Refresh()
        Form1.Label55.Text = "-"
        Form1.Label55.Refresh()
        Form1.Label57.Text = "-"
        Form1.Label57.Refresh()
        Form1.NumericUpDown9.Value = 0
        Form1.NumericUpDown9.Refresh()
        Form1.NumericUpDown10.Value = 0
        Form1.NumericUpDown10.Refresh()
        Form1.Button9.Enabled = False
        status = 1

        ' Predomini1 is emptied, but Predomini2_0, Predomini2_1 and Predomini2_2 are not. Each
        ' call appends one 0 to each of them, so after two calls each holds two more zeros than
        ' before.
        Predomini1.Clear()
        Predomini2_0.Add(0)
        Predomini2_1.Add(0)
        Predomini2_2.Add(0)
        Difyr.Clear()
        averageDif.Clear()
        standart.Clear()
        ClusterItem.Clear()
        item.Clear()
        angle_vectors.Clear()
        angle_points.Clear()
        minimal_distance.Clear()
        media_distance.Clear()
        maxima_distance.Clear()
        sigma_distance.Clear()
        DistancesFinalVerticaln.Clear()
        DistancesFinaln.Clear()
        DistanceFinalHorizontaln.Clear()
        DistanceFinalTotaln.Clear()
        angn.Clear()
        ang2n.Clear()
        Closest.Clear()
        selecciodist.Clear()
        azimr.Clear()
        azimc.Clear()
        dipr.Clear()
        dipc.Clear()
        cX.Clear()
        cY.Clear()
        cZ.Clear()
        cX2.Clear()
        cY2.Clear()
        cZ2.Clear()
        R.Clear()
        G.Clear()
        B.Clear()
        Intensity.Clear()
        Referencia_NoReferencia.Clear()
        vector_i.Clear()
        vector_j.Clear()
        vector_k.Clear()
        accepted1.Clear()
        apte.Clear()
        prop3.Clear()
        kapa.Clear()
        orien.Clear()
        pend.Clear()
        seleccions.Clear()
        ProbabilityPatch.Clear()
        bseleccio.Clear()
        ' PuntosFinales holds the cluster-ordered point indices read by Calculatepos and
        ' classification, so it is emptied together with MLNumberCluster, which gives its block
        ' sizes.
        PuntosFinales.Clear()
        ItemFinales.Clear()

        MLCodi.Clear()
        MLPoints.Clear()
        MLNumberCluster.Clear()
        MLConfi.Clear()
        MLTotalVolume.Clear()
        MLPositiveVol.Clear()
        MLNegativeVol.Clear()

        MLCx.Clear()
        MLCy.Clear()
        MLCz.Clear()
        MLPredo_1_Mean.Clear()
        MLPredo_1_Sigma.Clear()

        MLPredo_2_Mean.Clear()
        MLPredo_2_Sigma.Clear()

        MLPredo_3_Mean.Clear()
        MLPredo_3_Sigma.Clear()

        MLPredo_4_Mean.Clear()
        MLPredo_4_Sigma.Clear()

        MLOrientationSetsRef.Clear()
        MLOrientationSetsCom.Clear()

        MLRrmean.Clear()
        MLRrSigma.Clear()

        MLGrmean.Clear()
        MLGrSigma.Clear()

        MLBrmean.Clear()
        MLBrSigma.Clear()

        MLIrMean.Clear()
        MLIrSigma.Clear()

        MLRcmean.Clear()
        MLRcSigma.Clear()

        MLGcmean.Clear()
        MLGcSigma.Clear()

        MLBcmean.Clear()
        MLBcSigma.Clear()

        MLIcMean.Clear()
        MLIcSigma.Clear()

        MLOrientationSetsRef.Clear()
        MLOrientationSetsCom.Clear()

        MLang_Mean.Clear()
        MLang_Sigma.Clear()

        MLAziCom_Mean.Clear()
        MLAziCom_Sigma.Clear()

        MLAziRef_Mean.Clear()
        MLAziRef_Sigma.Clear()

        MLColCom_Mean.Clear()
        MLColCom_Sigma.Clear()

        MLColRef_Mean.Clear()
        MLColRef_Sigma.Clear()

        MLCopCom_Mean.Clear()
        MLCopCom_Sigma.Clear()

        MLCopRef_Mean.Clear()
        MLCopRef_Sigma.Clear()

        MLSloCom_Mean.Clear()
        MLSloCom_Sigma.Clear()

        MLSloRef_Mean.Clear()
        MLSloRef_Sigma.Clear()

        MLr.Clear()
        ClusterNumber.Clear()

        PuntosTotalesFinales = 0

    End Sub

End Module

Module Estereoplot
    ''' <summary>
    ''' formeGraphics keeps the Graphics of the last Calculatepos call. It draws straight onto
    ''' Form3, so the plot is not redrawn when the form repaints.
    ''' </summary>
    Public formeGraphics As System.Drawing.Graphics
    Public screen As Rectangle
    Public selectobject As Integer = -1
    Public textcolorline() As String


    ''' <summary>
    ''' Draws a stereonet on Form3 and plots, for each point of the cluster chosen in
    ''' NumericUpDown1, its pole in blue and the pole of its compared point ClusterItem(p) in green.
    ''' pend and orien are read in degrees.
    ''' </summary>
    Public Sub Calculatepos()
        screen = My.Computer.Screen.Bounds
        Dim color2 As System.Drawing.Color = System.Drawing.Color.Black
        Dim color1 As System.Drawing.Color = System.Drawing.Color.LimeGreen
        Dim poscirculeX As Integer
        Dim poscirculeY As Integer
        Dim sizecirculeX As Integer
        Dim PointSizeX As Integer
        Dim PointSizeY As Integer
        ' Circle placement depends on the full screen width. Only 1440 scales the position from
        ' Form3's size; 1920 uses a larger 300-pixel circle with 9-pixel dots, and any other width
        ' uses fixed values.
        Select Case screen.Width

            Case = 1440
                poscirculeX = Form3.Size.Width * 0.8377
                poscirculeY = Form3.Size.Height * 0.08
                sizecirculeX = 200
                PointSizeX = 7
                PointSizeY = 7


            Case = 1920
                poscirculeX = 1550
                poscirculeY = 50
                sizecirculeX = 300
                PointSizeX = 9
                PointSizeY = 9

            Case Else
                poscirculeX = 1028
                poscirculeY = 50
                sizecirculeX = 200
                PointSizeX = 7
                PointSizeY = 7

        End Select

        formeGraphics = Form3.CreateGraphics()
        Dim half As Single = sizecirculeX / 2
        formeGraphics.FillEllipse(Brushes.Gainsboro, poscirculeX, poscirculeY, sizecirculeX, sizecirculeX)
        formeGraphics.DrawEllipse(Pens.Black, poscirculeX, poscirculeY, sizecirculeX, sizecirculeX)
        ' A 10-pixel tick above the top of the circle marks the top direction, and the next two
        ' short lines draw a cross at the centre.
        formeGraphics.DrawLine(Pens.Black, (poscirculeX + half), (poscirculeY), (poscirculeX + half), (poscirculeY - 10))
        formeGraphics.DrawLine(Pens.Black, (poscirculeX + half - 5), (poscirculeY + half), (poscirculeX + half + 5), (poscirculeY + half))
        formeGraphics.DrawLine(Pens.Black, (poscirculeX + half), (poscirculeY + half - 5), (poscirculeX + half), (poscirculeY + half + 5))

        Dim x, y, Kalfa As Double
        Dim node As Point = New Point()

        ' Alpha 255 makes the blue fully opaque; the Black set at declaration is replaced before
        ' any drawing.
        color2 = System.Drawing.Color.FromArgb(255, System.Drawing.Color.CornflowerBlue)

        ' NumericUpDown1 is a 1-based cluster number. The loop covers that cluster's
        ' MLNumberCluster slots in PuntosFinales, starting at valorinicial; p is the point.
        For slot As Integer = valorinicial To (MLNumberCluster(Form3.NumericUpDown1.Value - 1)) + valorinicial - 1
            Dim p As Integer = PuntosFinales(slot)
            ' Lambert equal-area projection of a pole. Kalfa is -cos(pend), so j and k equal
            ' sqrt(2)·sin(pend/2) times the direction, a radius from 0 to 1. With pend 0 the dot
            ' is at the centre; with pend 90 it lies on the rim.
            Kalfa = -Sin((90 - pend(p)) * (Math.PI / 180))
            ' The direction is orien - 180 and screen Y points down, so orien 180 plots straight
            ' up, 0 straight down, 90 to the left and 270 to the right.
            x = (Cos((90 - pend(p)) * (Math.PI / 180))) * (Cos(((orien(p)) - 180) * (Math.PI / 180)))
            y = (Cos((90 - pend(p)) * (Math.PI / 180))) * (Sin(((orien(p)) - 180) * (Math.PI / 180)))
            Dim j As Double
            Dim k As Double
            j = y * Sqrt(1 / (1 - Kalfa))
            k = -x * Sqrt(1 / (1 - Kalfa))
            ' Scaling by half maps the unit radius to the circle, and adding poscirculeX + half
            ' moves the origin to its centre. The -2 here and the -1 in FillEllipse shift the
            ' dot's corner so the dot sits near the computed point.
            node.X = (half * j) + poscirculeX + half - 2
            node.Y = (half * k) + poscirculeY + half - 2

            Dim sb3 As New SolidBrush(color2)
            formeGraphics.FillEllipse(sb3, node.X - 1, node.Y - 1, PointSizeX, PointSizeY)
            sb3.Dispose()

            ' A green dot, the compared point ClusterItem(p), is drawn after the blue one.
            Kalfa = -Sin((90 - pend(ClusterItem(p))) * (Math.PI / 180))
            x = (Cos((90 - pend(ClusterItem(p))) * (Math.PI / 180))) * (Cos(((orien(ClusterItem(p))) - 180) * (Math.PI / 180)))
            y = (Cos((90 - pend(ClusterItem(p))) * (Math.PI / 180))) * (Sin(((orien(ClusterItem(p))) - 180) * (Math.PI / 180)))
            j = y * Sqrt(1 / (1 - Kalfa))
            k = -x * Sqrt(1 / (1 - Kalfa))
            node.X = (half * j) + poscirculeX + half - 2
            node.Y = (half * k) + poscirculeY + half - 2
            Dim sb As New SolidBrush(color1)
            formeGraphics.FillEllipse(sb, node.X - 1, node.Y - 1, PointSizeX, PointSizeY)
            sb.Dispose()
        Next

    End Sub

    ''' <summary>
    ''' Scores each cluster twice from its ML statistics and writes every point of a cluster whose
    ''' score exceeds 70 to Clasificacio.txt under RootFold, with code "4" or "3". The same score
    ''' goes to MLConfi and the code to MLCodi; clusters failing both leave those entries as they
    ''' were.
    ''' </summary>
    Sub classification()
        ' OpenMode.Output creates the file or empties an existing one, so each run replaces the
        ' previous classification.
        FileOpen(7, RootFold & "\Clasificacio.txt", OpenMode.Output)
        Dim valor_concordancia As Integer
        Dim valor_contrari_concordancia As Integer
        Dim inici As Integer
        ' Every ML list read below needs at least MLCx.Count entries. PuntosFinales needs at least
        ' the sum of MLNumberCluster entries.
        For cluster As Integer = 0 To MLCx.Count - 1
            ' Each of these fourteen range tests adds one to the count. Most bound both a mean and
            ' a sigma, and the later ones bound differences between the Ref and Com means or
            ' sigmas.
            If (MLPositiveVol(cluster) > 0) And (MLNegativeVol(cluster) < 0.00099) Then valor_concordancia = valor_concordancia + 1
            If MLPredo_1_Mean(cluster) > 1.88 And MLPredo_1_Sigma(cluster) < 0.32 Then valor_concordancia = valor_concordancia + 1
            If MLPredo_2_Mean(cluster) > 11 And (MLPredo_2_Mean(cluster) < 54) And MLPredo_2_Sigma(cluster) > 13 And MLPredo_2_Sigma(cluster) < 28 Then valor_concordancia = valor_concordancia + 1
            If MLPredo_3_Mean(cluster) < 2.26 And MLPredo_3_Sigma(cluster) < 6.8 Then valor_concordancia = valor_concordancia + 1
            If MLPredo_4_Mean(cluster) > 46 And (MLPredo_4_Mean(cluster) < 89) And MLPredo_4_Sigma(cluster) > 13 And MLPredo_4_Sigma(cluster) < 28 Then valor_concordancia = valor_concordancia + 1
            If MLOrientationSetsRef(cluster) > 8 And MLOrientationSetsRef(cluster) < 25 And MLOrientationSetsCom(cluster) > 7 And MLOrientationSetsCom(cluster) < 25 Then valor_concordancia = valor_concordancia + 1
            If MLIrMean(cluster) > 121 And MLIrMean(cluster) < 223 And MLIrSigma(cluster) > 20 And MLIrSigma(cluster) < 36 Then valor_concordancia = valor_concordancia + 1
            If MLIcMean(cluster) > 142 And MLIcMean(cluster) < 229 And MLIcSigma(cluster) > 23 And MLIcSigma(cluster) < 50 Then valor_concordancia = valor_concordancia + 1
            If MLr(cluster) > -0.9 And MLr(cluster) < -0.34 Then valor_concordancia = valor_concordancia + 1
            If MLAziRef_Mean(cluster) - MLAziCom_Mean(cluster) < 2.55 And MLAziRef_Mean(cluster) - MLAziCom_Mean(cluster) > -3.35 Then valor_concordancia = valor_concordancia + 1
            If MLSloRef_Mean(cluster) - MLSloCom_Mean(cluster) < 9 And MLSloRef_Mean(cluster) - MLSloCom_Mean(cluster) > -2.27 Then valor_concordancia = valor_concordancia + 1
            If (MLCopRef_Mean(cluster) - MLCopCom_Mean(cluster) < 0.11 And MLCopRef_Mean(cluster) - MLCopCom_Mean(cluster) > -0.67) And (MLCopRef_Sigma(cluster) - MLCopCom_Sigma(cluster) < 0.033 And MLCopRef_Sigma(cluster) - MLCopCom_Sigma(cluster) > -0.3) Then valor_concordancia = valor_concordancia + 1
            If (MLColRef_Mean(cluster) - MLColCom_Mean(cluster) < 0.077 And MLColRef_Mean(cluster) - MLColCom_Mean(cluster) > -0.003) And (MLColRef_Sigma(cluster) - MLColCom_Sigma(cluster) < 0.02 And MLColRef_Sigma(cluster) - MLColCom_Sigma(cluster) > -0.0062) Then valor_concordancia = valor_concordancia + 1
            If MLang_Mean(cluster) < 0.31 And MLang_Mean(cluster) > 0.01 And MLang_Sigma(cluster) < 0.078 And MLang_Sigma(cluster) > 0.005 Then valor_concordancia = valor_concordancia + 1

            ' 7.1428 is about 100/14, turning the count into a percentage; the 0.001 lets 14
            ' matches truncate to 100 rather than 99. Above 70 needs 10 or more matches: 10 gives
            ' 71, 9 gives 64.
            If Truncate(valor_concordancia * 7.1428 + 0.001) > 70 Then
                MLCodi(cluster) = "4"
                MLConfi(cluster) = Truncate(valor_concordancia * 7.1428 + 0.001)
                For punt As Integer = 0 To MLNumberCluster(cluster) - 1
                    ' One line per point: X, Y, Z, the 1-based cluster number, the score and the
                    ' code. inici + punt walks this cluster's block of PuntosFinales.
                    PrintLine(7, cX(PuntosFinales(inici + punt)), cY(PuntosFinales(inici + punt)), cZ(PuntosFinales(inici + punt)), cluster + 1, Truncate(valor_concordancia * 7.1428 + 0.001), "4")
                Next
            End If

            ' The second set of fourteen tests is counted apart from the first. A cluster can pass
            ' both; its points are then written twice, and MLCodi and MLConfi keep the "3" values
            ' set later.
            If MLNegativeVol(cluster) > 0 And MLPositiveVol(cluster) < 0.001 Then valor_contrari_concordancia = valor_contrari_concordancia + 1
            If MLPredo_1_Mean(cluster) < 1.1 And MLPredo_1_Sigma(cluster) < 0.1 Then valor_contrari_concordancia = valor_contrari_concordancia + 1
            If (MLPredo_2_Mean(cluster) > 52) And (MLPredo_2_Mean(cluster) < 67) And MLPredo_2_Sigma(cluster) > 13 And MLPredo_2_Sigma(cluster) < 21 Then valor_contrari_concordancia = valor_contrari_concordancia + 1
            If (MLPredo_3_Mean(cluster) < 48) And (MLPredo_3_Mean(cluster) > 33) And MLPredo_3_Sigma(cluster) > 13 And MLPredo_3_Sigma(cluster) < 21 Then valor_contrari_concordancia = valor_contrari_concordancia + 1
            If (MLPredo_4_Mean(cluster) >= 0) And (MLPredo_4_Mean(cluster) < 1) And MLPredo_4_Sigma(cluster) >= 0 And MLPredo_4_Sigma(cluster) < 1 Then valor_contrari_concordancia = valor_contrari_concordancia + 1


            If MLOrientationSetsRef(cluster) > 22 And MLOrientationSetsRef(cluster) < 42 And MLOrientationSetsCom(cluster) > 22 And MLOrientationSetsCom(cluster) < 55 Then valor_contrari_concordancia = valor_contrari_concordancia + 1
            If MLIrMean(cluster) > 178 And MLIrMean(cluster) < 200 And MLIrSigma(cluster) > 25 And MLIrSigma(cluster) < 29 Then valor_contrari_concordancia = valor_contrari_concordancia + 1
            If MLIcMean(cluster) > 191 And MLIcMean(cluster) < 220 And MLIcSigma(cluster) > 22 And MLIcSigma(cluster) < 34 Then valor_contrari_concordancia = valor_contrari_concordancia + 1
            If MLr(cluster) > -0.28 And MLr(cluster) < 0.2 Then valor_contrari_concordancia = valor_contrari_concordancia + 1
            If MLAziRef_Mean(cluster) - MLAziCom_Mean(cluster) < 0.45 And MLAziRef_Mean(cluster) - MLAziCom_Mean(cluster) > -0.7 Then valor_contrari_concordancia = valor_contrari_concordancia + 1
            If MLSloRef_Mean(cluster) - MLSloCom_Mean(cluster) < 0.45 And MLSloRef_Mean(cluster) - MLSloCom_Mean(cluster) > -2.5 Then valor_contrari_concordancia = valor_contrari_concordancia + 1
            If (MLCopRef_Mean(cluster) - MLCopCom_Mean(cluster) < 0.07 And MLCopRef_Mean(cluster) - MLCopCom_Mean(cluster) > 0) And (MLCopRef_Sigma(cluster) - MLCopCom_Sigma(cluster) < 0.08 And MLCopRef_Sigma(cluster) - MLCopCom_Sigma(cluster) > 0) Then valor_contrari_concordancia = valor_contrari_concordancia + 1
            If (MLColRef_Mean(cluster) - MLColCom_Mean(cluster) < 0.003 And MLColRef_Mean(cluster) - MLColCom_Mean(cluster) > -0.0095) And (MLColRef_Sigma(cluster) - MLColCom_Sigma(cluster) < 0.005 And MLColRef_Sigma(cluster) - MLColCom_Sigma(cluster) > -0.0035) Then valor_contrari_concordancia = valor_contrari_concordancia + 1
            If MLang_Mean(cluster) < 0.03 And MLang_Mean(cluster) > 0.009 And MLang_Sigma(cluster) < 0.015 And MLang_Sigma(cluster) > 0.003 Then valor_contrari_concordancia = valor_contrari_concordancia + 1

            If Truncate(valor_contrari_concordancia * 7.1428 + 0.001) > 70 Then
                MLCodi(cluster) = "3"
                MLConfi(cluster) = Truncate(valor_contrari_concordancia * 7.1428 + 0.001)
                Dim begin As Integer = inici
                Dim final As Integer = inici + MLNumberCluster(cluster) - 1
                For slot As Integer = begin To final
                    PrintLine(7, cX(PuntosFinales(slot)), cY(PuntosFinales(slot)), cZ(PuntosFinales(slot)), cluster + 1, Truncate(valor_contrari_concordancia * 7.1428 + 0.001), "3")
                Next
            End If
            ' Running offset into PuntosFinales. Each cluster's points are stored one after another
            ' in ML order, so this must advance even when nothing is printed. With counts 5 and 3,
            ' the second cluster starts at slot 5.
            inici = MLNumberCluster(cluster) + inici
            ' Both counters are declared outside the loop, so they are zeroed here; without this,
            ' matches would carry over into the next cluster's score.
            valor_concordancia = 0
            valor_contrari_concordancia = 0
        Next
        ' FileClose releases file number 7, so the next classification run can open it again.
        FileClose(7)
        MsgBox(MsgBoxResult.Ok)
    End Sub




End Module
