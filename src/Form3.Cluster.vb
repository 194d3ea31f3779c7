' Fills this form's text boxes for one numbered group whenever NumericUpDown1 changes: group-level
' figures come from the ML-prefixed arrays at index NumericUpDown1.Value - 1, and item-level
' figures come from one item of that group. Items of every group are stored back to back in
' PuntosFinales, so the handler first sums the MLNumberCluster counts of the earlier groups into
' the shared field valorinicial and limits NumericUpDown2 to the current group's count. camps(0)
' and camps(1) choose which colour and intensity boxes are filled for the item and for the item
' reached through ClusterItem. When status is 6, Estereoplot.Calculatepos runs after every box has
' been written.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' NumericUpDown1 holds a 1-based group number, and every array read here with
    ''' NumericUpDown1.Value - 1 must have at least that many entries, or the lookup throws before
    ''' later boxes are filled.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' The loop counter is Decimal because it is compared with NumericUpDown1.Value; it is
        ' converted implicitly when used as an array index.
        Dim i As Decimal
        ' Going back to the first item of the group means every item-level box below shows item 1
        ' of the newly chosen group, whatever item was shown before.
        NumericUpDown2.Value = 1
        ' valorinicial is a field, not a local, so it must be zeroed here; otherwise the sum below
        ' would be added on top of the previous selection's offset.
        valorinicial = 0
        ' The second selector can go no higher than the number of items recorded for this group,
        ' which keeps valorinicial + NumericUpDown2.Value - 1 inside this group's slice of
        ' PuntosFinales.
        NumericUpDown2.Maximum = MLNumberCluster(NumericUpDown1.Value - 1)
        If NumericUpDown1.Value > 1 Then
            ' Sums the counts of all groups before the selected one, giving the start of its
            ' slice. Example: with MLNumberCluster = {3, 5, 2} and group 3 chosen, i runs over 0
            ' and 1, so valorinicial = 3 + 5 = 8 and NumericUpDown2.Maximum = 2. Group 1 skips the
            ' loop and starts at 0.
            For i = 0 To NumericUpDown1.Value - 2
                valorinicial = MLNumberCluster(i) + valorinicial
            Next
        End If
        ' Group-level values are all read at the same index, NumericUpDown1.Value - 1, and each
        ' one is shown with its own fixed number of decimals.
        TextBox1.Text = Format(MLCx(NumericUpDown1.Value - 1), "0.000")
        TextBox2.Text = Format(MLCy(NumericUpDown1.Value - 1), "0.000")
        TextBox3.Text = Format(MLCz(NumericUpDown1.Value - 1), "0.000")
        TextBox4.Text = Format(MLNumberCluster(NumericUpDown1.Value - 1), "0.")
        TextBox5.Text = Format(MLTotalVolume(NumericUpDown1.Value - 1), "0.00000")
        TextBox6.Text = Format(MLPositiveVol(NumericUpDown1.Value - 1), "0.00000")
        TextBox7.Text = Format(MLNegativeVol(NumericUpDown1.Value - 1), "0.00000")
        ' The code is assigned to the combo box's Text as it is, without formatting.
        ComboBox1.Text = MLCodi(NumericUpDown1.Value - 1)
        TextBox8.Text = Format(MLConfi(NumericUpDown1.Value - 1), "0.0")

        TextBox52.Text = Format(MLPredo_1_Mean(NumericUpDown1.Value - 1), "0.00")
        TextBox53.Text = Format(MLPredo_2_Mean(NumericUpDown1.Value - 1), "0.00")
        TextBox54.Text = Format(MLPredo_3_Mean(NumericUpDown1.Value - 1), "0.00")
        TextBox55.Text = Format(MLPredo_4_Mean(NumericUpDown1.Value - 1), "0.00")
        TextBox59.Text = Format(MLPredo_1_Sigma(NumericUpDown1.Value - 1), "0.00")
        TextBox58.Text = Format(MLPredo_2_Sigma(NumericUpDown1.Value - 1), "0.00")
        TextBox57.Text = Format(MLPredo_3_Sigma(NumericUpDown1.Value - 1), "0.00")
        TextBox56.Text = Format(MLPredo_4_Sigma(NumericUpDown1.Value - 1), "0.00")

        TextBox51.Text = Format(MLOrientationSetsRef(NumericUpDown1.Value - 1), "0.00")
        TextBox76.Text = Format(MLArea(NumericUpDown1.Value - 1), "0.00")
        TextBox77.Text = Format(MLOrientationSetsCom(NumericUpDown1.Value - 1), "0.00")
        ' MLr is assigned as it is, while its neighbours go through Format.
        TextBox78.Text = MLr(NumericUpDown1.Value - 1)

        TextBox79.Text = Format(MLAziRef_Mean(NumericUpDown1.Value - 1), "0.00")
        TextBox81.Text = Format(MLAziCom_Mean(NumericUpDown1.Value - 1), "0.00")
        TextBox83.Text = Format(MLSloRef_Mean(NumericUpDown1.Value - 1), "0.00")
        TextBox85.Text = Format(MLSloCom_Mean(NumericUpDown1.Value - 1), "0.00")

        TextBox87.Text = Format(MLColCom_Sigma(NumericUpDown1.Value - 1), "0.000")
        TextBox88.Text = Format(MLColCom_Mean(NumericUpDown1.Value - 1), "0.000")
        TextBox89.Text = Format(MLColRef_Sigma(NumericUpDown1.Value - 1), "0.000")
        TextBox90.Text = Format(MLColRef_Mean(NumericUpDown1.Value - 1), "0.000")

        TextBox91.Text = Format(MLCopCom_Sigma(NumericUpDown1.Value - 1), "0.000")
        TextBox92.Text = Format(MLCopCom_Mean(NumericUpDown1.Value - 1), "0.000")
        TextBox93.Text = Format(MLCopRef_Sigma(NumericUpDown1.Value - 1), "0.000")
        TextBox94.Text = Format(MLCopRef_Mean(NumericUpDown1.Value - 1), "0.000")

        TextBox95.Text = Format(MLang_Mean(NumericUpDown1.Value - 1), "0.000")
        TextBox96.Text = Format(MLang_Sigma(NumericUpDown1.Value - 1), "0.000")


        ' The item index is the group's start plus the 1-based position from NumericUpDown2. In
        ' the example above, item 1 of group 3 is PuntosFinales(8 + 1 - 1) = PuntosFinales(8), and
        ' that value is then used as the index into cX, cY, cZ and the other per-item arrays.
        TextBox9.Text = Format(cX(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        TextBox10.Text = Format(cY(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        TextBox11.Text = Format(cZ(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")

        ' camps(0) selects which fields are shown for the item: 1 fills intensity only, 2 fills R,
        ' G and B only, and 3 fills both. Any other value leaves those boxes holding whatever they
        ' showed before.
        Select Case camps(0)
            Case 1
                TextBox46.Text = Intensity(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))
                TextBox73.Text = Format(MLIrMean(NumericUpDown1.Value - 1), "0.00")
                TextBox69.Text = Format(MLIrSigma(NumericUpDown1.Value - 1), "0.00")
            Case 2
                TextBox43.Text = R(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))
                TextBox44.Text = G(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))
                TextBox45.Text = B(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))

                TextBox67.Text = Format(MLRrmean(NumericUpDown1.Value - 1), "0.00")
                TextBox65.Text = Format(MLGrmean(NumericUpDown1.Value - 1), "0.00")
                TextBox75.Text = Format(MLBrmean(NumericUpDown1.Value - 1), "0.00")

                TextBox63.Text = Format(MLRrSigma(NumericUpDown1.Value - 1), "0.00")
                TextBox61.Text = Format(MLGrSigma(NumericUpDown1.Value - 1), "0.00")
                TextBox71.Text = Format(MLBrSigma(NumericUpDown1.Value - 1), "0.00")
            ' Case 3 writes the union of the boxes written in cases 1 and 2, with the same
            ' formats.
            Case 3
                TextBox43.Text = R(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))
                TextBox44.Text = G(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))
                TextBox45.Text = B(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))
                TextBox46.Text = Intensity(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))
                TextBox67.Text = Format(MLRrmean(NumericUpDown1.Value - 1), "0.00")
                TextBox65.Text = Format(MLGrmean(NumericUpDown1.Value - 1), "0.00")
                TextBox75.Text = Format(MLBrmean(NumericUpDown1.Value - 1), "0.00")
                TextBox73.Text = Format(MLIrMean(NumericUpDown1.Value - 1), "0.00")
                TextBox63.Text = Format(MLRrSigma(NumericUpDown1.Value - 1), "0.00")
                TextBox61.Text = Format(MLGrSigma(NumericUpDown1.Value - 1), "0.00")
                TextBox71.Text = Format(MLBrSigma(NumericUpDown1.Value - 1), "0.00")
                TextBox69.Text = Format(MLIrSigma(NumericUpDown1.Value - 1), "0.00")
        End Select


        ' These per-item values use the same PuntosFinales index as the coordinates above and are
        ' shown to three decimals.
        TextBox12.Text = Format(orien(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        TextBox13.Text = Format(pend(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        TextBox14.Text = Format(prop3(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        TextBox15.Text = Format(kapa(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        TextBox23.Text = Format(Difyr(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")


        ' Predomini1 is assigned unformatted, and the three Predomini2 values that follow are
        ' shown to one decimal.
        TextBox24.Text = Predomini1(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))
        TextBox25.Text = Format(Predomini2_0(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.0")
        TextBox26.Text = Format(Predomini2_1(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.0")
        TextBox27.Text = Format(Predomini2_2(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.0")
        TextBox32.Text = Format(averageDif(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        TextBox31.Text = Format(standart(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        TextBox30.Text = Format(sigma_distance(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        TextBox29.Text = Format(minimal_distance(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        TextBox28.Text = Format(maxima_distance(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        TextBox37.Text = Format(angn(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        TextBox36.Text = Format(ang2n(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        TextBox35.Text = Format(media_distance(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        TextBox33.Text = Format(DistancesFinaln(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        TextBox42.Text = Format(DistanceFinalHorizontaln(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        TextBox41.Text = Format(DistanceFinalTotaln(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        TextBox40.Text = Format(Closest(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        ' ClusterItem maps the selected item's index to a second index into the same per-item
        ' arrays, so the boxes from here down show the same kinds of values for that second item.
        TextBox22.Text = Format(cX(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))), "0.000")
        TextBox21.Text = Format(cY(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))), "0.000")
        TextBox20.Text = Format(cZ(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))), "0.000")
        ' camps(1) plays the same role for the second item that camps(0) plays for the first. The
        ' intensity box is formatted to two decimals in case 3 but assigned unformatted in case 1.
        Select Case camps(1)
            Case 1
                TextBox47.Text = Intensity(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)))
                TextBox72.Text = Format(MLIcMean(NumericUpDown1.Value - 1), "0.00")
                TextBox68.Text = Format(MLIcSigma(NumericUpDown1.Value - 1), "0.00")
            Case 2
                TextBox50.Text = R(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)))
                TextBox49.Text = G(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)))
                TextBox48.Text = B(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)))
                TextBox66.Text = Format(MLRcmean(NumericUpDown1.Value - 1), "0.00")
                TextBox64.Text = Format(MLGcmean(NumericUpDown1.Value - 1), "0.00")
                TextBox74.Text = Format(MLBcmean(NumericUpDown1.Value - 1), "0.00")

                TextBox62.Text = Format(MLRcSigma(NumericUpDown1.Value - 1), "0.00")
                TextBox60.Text = Format(MLGcSigma(NumericUpDown1.Value - 1), "0.00")
                TextBox70.Text = Format(MLBcSigma(NumericUpDown1.Value - 1), "0.00")
            Case 3
                TextBox50.Text = R(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)))
                TextBox49.Text = G(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)))
                TextBox48.Text = B(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)))
                TextBox47.Text = Format(Intensity(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))), "0.00")
                TextBox66.Text = Format(MLRcmean(NumericUpDown1.Value - 1), "0.00")
                TextBox64.Text = Format(MLGcmean(NumericUpDown1.Value - 1), "0.00")
                TextBox74.Text = Format(MLBcmean(NumericUpDown1.Value - 1), "0.00")
                TextBox72.Text = Format(MLIcMean(NumericUpDown1.Value - 1), "0.00")
                TextBox62.Text = Format(MLRcSigma(NumericUpDown1.Value - 1), "0.00")
                TextBox60.Text = Format(MLGcSigma(NumericUpDown1.Value - 1), "0.00")
                TextBox70.Text = Format(MLBcSigma(NumericUpDown1.Value - 1), "0.00")
                TextBox68.Text = Format(MLIcSigma(NumericUpDown1.Value - 1), "0.00")


        End Select
        ' For the second item these four values are shown to two decimals, while the first item's
        ' matching boxes show three.
        TextBox19.Text = Format(orien(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))), "0.00")
        TextBox18.Text = Format(pend(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))), "0.00")
        TextBox17.Text = Format(prop3(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))), "0.00")
        TextBox16.Text = Format(kapa(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))), "0.00")

        ' Calculatepos is called last and only when status is 6, so it runs after every box above
        ' has been updated for the new selection.
        If status = 6 Then
            Estereoplot.Calculatepos()
        End If
    End Sub
End Class
