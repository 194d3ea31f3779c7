Imports System.IO

''' <summary>The loading steps: instrumental error file, reference and compared clouds.</summary>
Public Class LoadingTests

    ''' <summary>
    ''' Reading the same instrumental file twice must give the same mean and sigma and release the
    ''' file each time, so nothing of one reading carries into the next.
    ''' </summary>
    <Fact>
    Public Sub InstrumentalFile_MeanAndSigmaInTextBoxes()
        Dim folder = Start()
        Dim file = Path.Combine(folder, "instrumental.txt")
        IO.File.WriteAllLines(file, {"0.5 20 1 1", "0.7 20 1 2", "0.9 20 1 3"})

        For Each repetition In {1, 2}
            Main.OpenInstrumental(file)
            Assert.Equal("1", Columns.TextBox4.Text)
            ' With index 8 chosen, the expected mean 2 can only come from the fourth field (1, 2,
            ' 3); the first field would give 0.7 and the second 20.
            Columns.ComboBox4.SelectedIndex = 8
            Columns.Button2.PerformClick()
            ' The mean of 1, 2, 3, and the root of 2 / (Count - 1), the same every time.
            Assert.Equal(Format(2, "0.0000000"), Main.TextBox1.Text)
            Assert.Equal(Format(1, "0.0000000"), Main.TextBox2.Text)
            AssertReleased(file)
        Next
    End Sub

    ''' <summary>
    ''' Each row gives the fields after the three coordinates and the combo indices the reader
    ''' proposes: -1 leaves a list unselected, a lone field goes to intensity, three to colour, four
    ''' to colour and intensity, and doubled or trailing spaces must not change the split.
    ''' </summary>
    <Theory>
    <InlineData("", -1, -1, -1, -1, 0, 0, 0, 0)>
    <InlineData(" 77", 7, -1, -1, -1, 0, 0, 0, 77)>
    <InlineData(" 10 20 30", 4, 5, 6, -1, 10, 20, 30, 0)>
    <InlineData(" 10 20 30 77", 4, 5, 6, 7, 10, 20, 30, 77)>
    <InlineData(" 10  20 30 ", 4, 5, 6, -1, 10, 20, 30, 0)>
    Public Sub ReferenceCloud_EachLayoutLandsInItsLists(fields As String, combo4 As Integer, combo5 As Integer, combo6 As Integer, combo7 As Integer,
                                                        red As Double, green As Double, blue As Double, intens As Double)
        Dim folder = Start()
        Dim file = Path.Combine(folder, "reference.txt")
        WriteWall(file, False, Nothing, fields)

        Main.OpenReference(file)
        ' The preview shows the first value of the file before the columns are confirmed.
        Assert.Equal("-3.9", Columns.TextBox1.Text)
        Assert.Equal({1, 2, 3, combo4, combo5, combo6, combo7},
                     {Columns.ComboBox1, Columns.ComboBox2, Columns.ComboBox3, Columns.ComboBox4, Columns.ComboBox5, Columns.ComboBox6, Columns.ComboBox7}.Select(Function(c) c.SelectedIndex))
        Confirm()

        ' Every list holds one entry a point: the fields the file lacks are padded with 0.
        For Each values In {cX, cY, cZ, R, G, B, Intensity}
            Assert.Equal(1200, values.Count)
        Next
        Assert.Equal({-3.9, 1.1}, {cX(0), cZ(0)})
        Assert.Equal(20, cY(0), 2)
        Assert.Equal({red, green, blue, intens}, {R(1199), G(1199), B(1199), Intensity(1199)})
        Assert.Equal("1200", Main.Label2.Text)
        ' Label6 shows the product of the cloud's extents, 7.8 by 5.8, with two decimals.
        Assert.Equal(Format(7.8 * 5.8, "0.00"), Main.Label6.Text)
        Assert.True(Main.Button5.Enabled)
    End Sub

    <Fact>
    Public Sub ComparedCloud_MovedByTheMatrix_ReferenceLeftAsItIs()
        Dim folder = Start()
        WriteWall(Path.Combine(folder, "reference.txt"), False)
        WriteWall(Path.Combine(folder, "compared.txt"), True, Nothing, " 1 2 3 2048")
        ' Row r: angle(3r) to angle(3r + 2), then tras(r); readCSVPoints3_1 takes a point as (X, Z, Y).
        IO.File.WriteAllLines(Path.Combine(folder, "matrix.txt"), {"1 0 0 0.5", "0 0 1 -1", "0 1 0 2"})
        Main.OpenReference(Path.Combine(folder, "reference.txt"))
        Confirm()

        ' RadioButton1 makes the compared cloud pass through the matrix; the reference points at
        ' the start of the lists keep their values.
        Main.RadioButton1.Checked = True
        Main.ReadMatrix(Path.Combine(folder, "matrix.txt"))
        Main.OpenCompared(Path.Combine(folder, "compared.txt"))
        Confirm()

        Assert.Equal(2400, cX.Count)
        Assert.Equal({-3.9, 1.1}, {cX(0), cZ(0)})
        Assert.Equal(20, cY(0), 2)
        ' Point 1200 is the first compared point: since each matrix row weights one coordinate by
        ' 1, its values shift only by the translations 0.5, -1 and 2.
        Assert.Equal(-3.85 + 0.5, cX(1200), 9)
        Assert.Equal(20 - 1, cY(1200), 2)
        Assert.Equal(1.12 + 2, cZ(1200), 9)
        ' A compared file of seven fields has its intensity rescaled: 2048 gives 255.
        Assert.Equal({1.0, 2.0, 3.0, 255.0}, {R(1200), G(1200), B(1200), Intensity(1200)})
        Assert.Equal("1200", Main.Label39.Text)
    End Sub
End Class
