Imports System.IO

''' <summary>
''' The differences step (Button6): each reference point's distance to the compared surface
''' along its normal, the limits, and the differences file read back (Button4).
''' </summary>
Public Class DifferencesTests

    <Fact>
    Public Sub Differences_SignedByTheScanner_WrittenAndReadBack()
        Dim folder = Start()
        RunDifferences(folder, AddressOf PatchesAB)

        ' Point 5 * 30 + 5 stands in patch A, 27 * 30 + 20 in patch B, 20 * 30 + 15 in neither.
        Assert.Equal(-0.1, Difyr(155), 2)
        Assert.Equal(0.15, Difyr(830), 2)
        Assert.Equal(0, Difyr(615), 2)
        Assert.Equal(Closest(155), Difyr(155))
        Assert.Equal(1200 + 155, ClusterItem(155))
        Assert.Equal(Format(100, "0.0") & " %", Main.Label32.Text)
        Assert.NotEqual("-", Main.Label54.Text)
        Assert.NotEqual("-", Main.Label55.Text)
        Assert.InRange(Main.NumericUpDown9.Value, -0.1D, -0.002D)
        Assert.InRange(Main.NumericUpDown10.Value, 0.002D, 0.15D)
        Assert.True(Main.Button7.Enabled)
        Dim file = ProjectFile("PCM_3_Project_Differences.txt")
        Assert.Equal("PCM_3_Project_Differences.txt", Main.TextBox11.Text)
        Dim lines = IO.File.ReadAllLines(file)
        ' 13 header lines (the grid, the cell size, redux, the extents, the point counts), then a
        ' row a matched reference point.
        Assert.Equal(13 + 1200, lines.Length)
        Assert.Equal("1200", lines(11).Trim())
        Dim differences = Difyr.ToList(), matches = ClusterItem.ToList()

        ' Each reading is a new process, which leaves nothing of the one before.
        For Each reading In {1, 2}
            Main.OpenDifferences(file)

            Assert.Equal(differences.Select(Function(d) Math.Round(d, 9)), Difyr.Select(Function(d) Math.Round(d, 9)))
            Assert.Equal(matches, ClusterItem)
            Assert.True(Main.Button7.Enabled)
            ' Every reference point read is binned in the grid that the cluster step searches.
            Dim binned = 0
            For i = 0 To amplex
                For j = 0 To ampley
                    binned += contadomax(i)(j).Sum()
                Next
            Next
            Assert.Equal(1200, binned)
            AssertReleased(file)
        Next

        ' A file whose header does not convert stops the reading and is released all the same.
        Dim broken = Path.Combine(folder, "broken.txt")
        IO.File.WriteAllLines(broken, {"grid"})
        Assert.ThrowsAny(Of InvalidCastException)(Sub() Main.OpenDifferences(broken))
        AssertReleased(broken)
    End Sub

    <Fact>
    Public Sub AverageDistance_StoresTheMeanOfTheAcceptedDistances()
        Dim folder = Start()
        Main.RadioButton2.Checked = True
        RunDifferences(folder, AddressOf PatchA)

        For p = 0 To 1199
            Assert.Equal(media_distance(p), Difyr(p))
        Next
        Assert.Contains(Enumerable.Range(0, 1200), Function(p) Difyr(p) <> Closest(p))
    End Sub

    <Fact>
    Public Sub OwnLimits_AreKept()
        Dim folder = Start()
        LoadWalls(folder, AddressOf PatchA)
        Main.RadioButton4.Checked = True
        Main.NumericUpDown9.Value = -0.05D
        Main.NumericUpDown10.Value = 0.04D
        Main.Button5.PerformClick()
        Main.Button6.PerformClick()

        Assert.Equal({-0.05, 0.04}, {LimitInferior, LimitSuperior})
        Assert.Equal(-0.05D, Main.NumericUpDown9.Value)
    End Sub
End Class
