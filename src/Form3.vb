' Shows, when Button2 is clicked, stored results for one chosen entry and one chosen point in the
' form's text boxes and ComboBox1. NumericUpDown1 picks the entry: its 1-based value minus one
' indexes every ML-prefixed lookup. NumericUpDown2 picks a point: valorinicial plus its value
' minus one indexes PuntosFinales, and that result indexes the per-point lookups. ClusterItem of
' that point gives a second point, which is read the same way. camps(0) and camps(1) decide which
' R, G, B and Intensity boxes are filled for each of the two points. Nothing is computed or stored
' here, so every lookup must already hold its values before the click.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every value is read again on each click, so the boxes show whatever the shared lookups hold
    ''' at that moment. A lookup that raises an error, such as an out-of-range index, stops the
    ''' handler, and boxes not yet reached keep their previous text.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' Worked example: with NumericUpDown1 at 3, slot 2 of each ML lookup is read, so slot 0
        ' belongs to the control's value 1. A stored 12.34567 shows as 12.346, because the "0.000"
        ' pattern rounds to three decimals.
        TextBox1.Text = Format(MLCx(NumericUpDown1.Value - 1), "0.000")
        TextBox2.Text = Format(MLCy(NumericUpDown1.Value - 1), "0.000")
        TextBox3.Text = Format(MLCz(NumericUpDown1.Value - 1), "0.000")
        ' The "0." pattern shows this value with no fractional digits, rounded to a whole number.
        TextBox4.Text = Format(MLNumberCluster(NumericUpDown1.Value - 1), "0.")


        Me.TextBox5.Text = Format(MLTotalVolume(NumericUpDown1.Value - 1), "0.00000")
        Me.TextBox6.Text = Format(MLPositiveVol(NumericUpDown1.Value - 1), "0.00000")
        Me.TextBox7.Text = Format(MLNegativeVol(NumericUpDown1.Value - 1), "0.00000")
        ' MLCodi is assigned without Format, so its value appears through the default string
        ' conversion.
        Me.ComboBox1.Text = MLCodi(NumericUpDown1.Value - 1)


        TextBox8.Text = Format(MLConfi(NumericUpDown1.Value - 1), "0.0")

        ' The mean boxes run from 52 to 55 in order, while the matching sigma boxes below run from
        ' 59 down to 56, so the box numbers pair them in reverse.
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


        ' MLr is assigned without Format, so it shows at full precision rather than rounded like
        ' its neighbours.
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


        ' Like the point lookups further down, this reads the selected point's slot in
        ' PuntosFinales, valorinicial + NumericUpDown2.Value - 1.
        TextBox9.Text = Format(cX(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        TextBox10.Text = Format(cY(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        TextBox11.Text = Format(cZ(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")


        ' camps(0) chooses which fields of the selected point are shown. A value of 1 fills the
        ' Intensity box with its MLIr mean and sigma. A value of 2 fills the R, G and B boxes with
        ' their mean and sigma. A value of 3 fills both sets, and any other value skips them all.
        ' Boxes from a branch not taken keep the text left by an earlier click.
        Select Case camps(0)
            Case 1
                ' Intensity is assigned unformatted, like R, G and B below, so these show their
                ' default string form.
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


            ' Case 3 repeats the Case 1 and Case 2 assignments together, so a change to either of
            ' those branches must be copied here as well.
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

        ' These four per-point values use three decimals, while the same four for the ClusterItem
        ' point further down use two.
        TextBox12.Text = Format(orien(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        TextBox13.Text = Format(pend(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        TextBox14.Text = Format(prop3(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        TextBox15.Text = Format(kapa(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")

        TextBox23.Text = Format(Difyr(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        ' Predomini1 is shown unformatted, while the three Predomini2 values after it are rounded
        ' to one decimal.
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

        ' ClusterItem maps the selected point's index to another index, which is then used in the
        ' same cX, cY and cZ lookups, so its result must be a valid slot in them. Example: if
        ' PuntosFinales gives 7 and ClusterItem(7) is 42, these boxes show cX(42), cY(42) and
        ' cZ(42).
        TextBox22.Text = Format(cX(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))), "0.000")
        TextBox21.Text = Format(cY(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))), "0.000")
        TextBox20.Text = Format(cZ(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))), "0.000")

        ' camps(1) selects the fields for the ClusterItem point by the same 1, 2, 3 rule as
        ' camps(0) but independently of it, so the two points can show different sets of boxes.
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

            ' As in the earlier Select, Case 3 combines the other two branches and must be kept in
            ' step with them.
            Case 3
                TextBox50.Text = R(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)))
                TextBox49.Text = G(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)))
                TextBox48.Text = B(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)))
                TextBox47.Text = Intensity(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)))

                TextBox66.Text = Format(MLRcmean(NumericUpDown1.Value - 1), "0.00")
                TextBox64.Text = Format(MLGcmean(NumericUpDown1.Value - 1), "0.00")
                TextBox74.Text = Format(MLBcmean(NumericUpDown1.Value - 1), "0.00")

                TextBox62.Text = Format(MLRcSigma(NumericUpDown1.Value - 1), "0.00")
                TextBox60.Text = Format(MLGcSigma(NumericUpDown1.Value - 1), "0.00")
                TextBox70.Text = Format(MLBcSigma(NumericUpDown1.Value - 1), "0.00")

                TextBox72.Text = Format(MLIcMean(NumericUpDown1.Value - 1), "0.00")
                TextBox68.Text = Format(MLIcSigma(NumericUpDown1.Value - 1), "0.00")

        End Select

        ' These are the same four per-point values as for the selected point, here taken for the
        ' ClusterItem point and rounded to two decimals instead of three.
        TextBox19.Text = Format(orien(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))), "0.00")
        TextBox18.Text = Format(pend(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))), "0.00")
        TextBox17.Text = Format(prop3(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))), "0.00")
        TextBox16.Text = Format(kapa(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))), "0.00")

    End Sub
End Class
