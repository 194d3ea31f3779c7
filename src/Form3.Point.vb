' Lets the user browse points cluster by cluster: NumericUpDown1 picks a cluster, NumericUpDown2
' picks a point inside it, and each change of NumericUpDown2 looks the point up in PuntosFinales
' and fills the text boxes with its coordinates, attributes and computed measures, then with those
' of the entry ClusterItem maps it to. Form3_Load must set both selector ranges first, since the
' lookup relies on them staying inside MLNumberCluster's counts. CheckBox1 sets the shared status
' to 6 or 0, and while it is 6 every point change also calls Estereoplot.Calculatepos. Button3
' resets both selectors and returns to Form1.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' TextBox43 to 46 hold the selected point's R, G, B and Intensity, TextBox48 to 50 and 47 the
    ''' same for its ClusterItem entry, TextBox40 its Closest value and TextBox41 and 42 two of its
    ''' distance values.
    ''' </summary>
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' CheckBox1 toggles status between 6 and 0, and Label50 and Label51 are visible only while it
    ''' is checked.
    ''' </summary>
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label

    Private Sub NumericUpDown2_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown2.ValueChanged
        ' MLNumberCluster is zero-based, so cluster 1 reads index 0. If the new Maximum is below
        ' the current Value, the control lowers Value, which raises this handler again.
        NumericUpDown2.Maximum = MLNumberCluster(NumericUpDown1.Value - 1)
        ' valorinicial becomes the offset of the selected cluster's first point in PuntosFinales,
        ' the sum of all earlier clusters' counts. With counts {5, 3, 4}, cluster 3 gives 5 + 3 =
        ' 8, and its point 2 reads PuntosFinales(8 + 2 - 1) = PuntosFinales(9).
        valorinicial = 0
        ' Cluster 1 starts at offset 0, so the loop is skipped.
        If NumericUpDown1.Value > 1 Then
            For i = 0 To NumericUpDown1.Value - 2

                valorinicial = MLNumberCluster(i) + valorinicial
            Next
        End If
        ' The value read from PuntosFinales is a point id, and every per-point array below is
        ' indexed by it.
        TextBox9.Text = Format(cX(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        TextBox10.Text = Format(cY(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        TextBox11.Text = Format(cZ(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        ' camps(0) decides which attribute boxes are written: 1 only intensity, 2 only R, G and B,
        ' 3 all four. Any other value writes none, so those boxes keep their earlier text.
        Select Case camps(0)
            Case 1
                TextBox46.Text = Intensity(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))
            Case 2
                TextBox43.Text = R(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))
                TextBox44.Text = G(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))
                TextBox45.Text = B(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))

            Case 3
                TextBox43.Text = R(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))
                TextBox44.Text = G(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))
                TextBox45.Text = B(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))
                TextBox46.Text = Intensity(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))
        End Select


        TextBox12.Text = Format(orien(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        TextBox13.Text = Format(pend(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        TextBox14.Text = Format(prop3(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        TextBox15.Text = Format(kapa(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        TextBox23.Text = Format(Difyr(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)), "0.000")
        ' Predomini1 is shown unformatted, while the three Predomini2 values are shown to one
        ' decimal and the other measures to three.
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


        ' ClusterItem maps the point id to another index into the same cX, cY, cZ and attribute
        ' arrays, and that entry fills the second set of boxes.
        TextBox22.Text = Format(cX(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))), "0.000")
        TextBox21.Text = Format(cY(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))), "0.000")
        TextBox20.Text = Format(cZ(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))), "0.000")
        ' camps(1) selects the ClusterItem entry's boxes by the same 1, 2, 3 rule. Only case 3
        ' formats its intensity to two decimals.
        Select Case camps(1)
            Case 1
                TextBox47.Text = Intensity(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)))
            Case 2
                TextBox50.Text = R(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)))
                TextBox49.Text = G(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)))
                TextBox48.Text = B(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)))

            Case 3
                TextBox50.Text = R(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)))
                TextBox49.Text = G(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)))
                TextBox48.Text = B(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1)))

                TextBox47.Text = Format(Intensity(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))), "0.00")
        End Select
        TextBox19.Text = Format(orien(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))), "0.00")
        TextBox18.Text = Format(pend(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))), "0.00")
        TextBox17.Text = Format(prop3(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))), "0.00")
        TextBox16.Text = Format(kapa(ClusterItem(PuntosFinales(valorinicial + NumericUpDown2.Value - 1))), "0.00")
        ' The stereoplot position is recomputed only while CheckBox1 has set status to 6.
        If status = 6 Then
            Estereoplot.Calculatepos()
        End If

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Both selectors go back to 1, so the form starts at the first point of the first cluster
        ' when it is shown again.
        NumericUpDown1.Value = 1
        NumericUpDown2.Value = 1
        Me.Close()
        Me.Hide()
        Form1.Show()
    End Sub

    Private Sub Form3_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Each Maximum is set before its Value so that 1 is in range. This requires at least one
        ' cluster, with at least one point in the first cluster.
        NumericUpDown1.Maximum = MLNumberCluster.Count
        NumericUpDown1.Value = 1
        NumericUpDown1.Minimum = 1
        NumericUpDown2.Maximum = MLNumberCluster(NumericUpDown1.Value - 1)
        NumericUpDown2.Value = 1
        NumericUpDown2.Minimum = 1
    End Sub

    ''' <summary>
    ''' Checking the box recomputes at once, so the plot shows the current point without waiting for
    ''' the next selector change.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            status = 6
            Label50.Visible = True
            Label51.Visible = True
            Estereoplot.Calculatepos()
        Else
            Label50.Visible = False
            Label51.Visible = False
            status = 0

        End If

    End Sub
    Private Sub TextBox78_TextChanged(sender As Object, e As EventArgs) Handles TextBox78.TextChanged

    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged

    End Sub

End Class
