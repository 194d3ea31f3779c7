''' <summary>
''' The column dialog: the first line of a file, and the field that each column holds. The index
''' of each combo is the field code that CampsFitxers stores.
''' </summary>
Public Class Form2

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Combos() As ComboBox = {ComboBox1, ComboBox2, ComboBox3, ComboBox4, ComboBox5, ComboBox6, ComboBox7}
        For i = 0 To 6
            CampsFitxers(status, camps(status), i) = Combos(i).SelectedIndex
        Next
        Me.Close()
        readCSVPoints3_1(myPath)
        dimensionarmodel()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ReadStatistics()
    End Sub
End Class
