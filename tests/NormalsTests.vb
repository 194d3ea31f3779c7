Imports System.IO

''' <summary>The normals step (Button5) and its vector files read back (Button3).</summary>
Public Class NormalsTests

    <Fact>
    Public Sub Normals_WriteBothVectorFiles_ThatReadBackIntoTheSameValues()
        Dim folder = Start()
        LoadWalls(folder, AddressOf PatchesAB)
        Assert.True(Main.Button5.Enabled)

        Main.Button5.PerformClick()

        Dim referName = ProjectFile("PCM_1_Project_Vector_Refer.txt")
        Dim comparedName = ProjectFile("PCM_2_Project_Vector_Compared.txt")
        Assert.Equal("PCM_1_Project_Vector_Refer.txt", Main.TextBox9.Text)
        Assert.Equal("PCM_2_Project_Vector_Compared.txt", Main.TextBox10.Text)
        Assert.Equal(Format(100, "0.0") & " %", Main.Label30.Text)
        Assert.Equal(Format(100, "0.0") & " %", Main.Label31.Text)
        Assert.True(Main.Button6.Enabled)
        Dim written = IO.File.ReadAllLines(referName)
        Assert.Equal(1200, written.Length)
        Assert.Equal(1200, IO.File.ReadAllLines(comparedName).Length)
        ' x, y, z, the normal, orien, pend, colinear, coplanar and the neighbour count. The wall's
        ' normal is horizontal, towards or away from the scanner.
        Dim first = written(0).Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(11, first.Length)
        Assert.Equal(-3.9, CDbl(first(0)))
        Assert.Equal(1, Math.Abs(CDbl(first(4))), 3)
        Assert.Equal(90, CDbl(first(7)), 0)
        Dim before = PointValues()

        Main.OpenVectorFiles(referName, comparedName)

        Assert.Equal(2400, cX.Count)
        Assert.Equal(before, PointValues())
        Assert.Equal("1200", Main.Label2.Text)
        Assert.Equal("1200", Main.Label39.Text)
        Assert.True(Main.Button6.Enabled)
    End Sub

    ''' <summary>
    ''' Each point's position, normal and dip, in order of position: vectorizing2 writes the
    ''' points in grid order and keeps four decimals of the normal in memory.
    ''' </summary>
    Private Shared Function PointValues() As List(Of String)
        Return Enumerable.Range(0, cX.Count).Select(Function(p) String.Join(" ", Math.Round(cX(p), 4), Math.Round(cY(p), 5), Math.Round(cZ(p), 4),
            Math.Round(vector_i(p), 4), Math.Round(vector_j(p), 4), Math.Round(pend(p), 6))).OrderBy(Function(v) v).ToList()
    End Function
End Class
