Imports System.IO

''' <summary>
''' The cluster step (Button7), the classification (Button8) and the cluster viewer (Button9).
''' </summary>
Public Class ClusterTests

    ''' <summary>
    ''' Runs the cluster step twice on the same differences and asserts identical figures both
    ''' times, so nothing the step keeps between clicks may change a second result.
    ''' </summary>
    <Fact>
    Public Sub TwoPatches_GiveTwoClusters_TheSameOnASecondRun()
        Dim folder = Start()
        RunDifferences(folder, AddressOf PatchesAB)

        For Each run In {1, 2}
            Main.Button7.PerformClick()

            ' Patch A: 7 x 7 reference points, moved towards the scanner; patch B: 7 x 8, away.
            Assert.Equal("2", Main.Label57.Text)
            ' MLNumberCluster holds each cluster's point count in order, patch A's 49 first and
            ' patch B's 56 second, and PuntosFinales is expected to hold exactly their sum.
            Assert.Equal({49, 56}, MLNumberCluster)
            Assert.Equal(49 + 56, PuntosFinales.Count)
            Assert.All(ClusterPoints(0), Sub(p) Assert.Equal(1, Predomini1(p)))
            ' Centroids are compared after rounding to two decimals, which absorbs floating error
            ' in the averaged values.
            Assert.Equal({-2.3, 20, 2.7}, {MLCx(0), MLCy(0), MLCz(0)}.Select(Function(v) Math.Round(v, 2)))
            Assert.Equal({1.7, 20, 5.2}, {MLCx(1), MLCy(1), MLCz(1)}.Select(Function(v) Math.Round(v, 2)))
            ' PointdensityReference squared serves as the area a point covers, so a cluster's
            ' volume is its count times that area times its patch's difference: 49 at 0.1 for A,
            ' 56 at 0.15 for B.
            Dim a = PointdensityReference ^ 2
            Assert.Equal(a * 49 * 0.1, MLNegativeVol(0), 2)
            Assert.Equal(0, MLPositiveVol(0))
            Assert.Equal(a * 56 * 0.15, MLPositiveVol(1), 2)
            ' The negative volume is stored as a positive magnitude, so cluster A's total volume
            ' is its negation.
            Assert.Equal(-MLNegativeVol(0), MLTotalVolume(0))
            Assert.Equal(a * 56, MLArea(1), 9)
            ' Before classification each cluster's code is "0"; the classification test expects a
            ' passing cluster's code to become "4".
            Assert.Equal({"0", "0"}, MLCodi)
            ' A point's neighbour statistics: the mean and deviation of its neighbours' differences.
            Dim c = ClusterPoints(0)(0)
            ' Recomputes the neighbours by brute force over all 1200 points: every other point
            ' whose Euclidean distance, built from cX, cY and cZ, is below the NumericUpDown3
            ' radius, then takes their differences.
            Dim near = Enumerable.Range(0, 1200).Where(Function(q) q <> c AndAlso Math.Sqrt((cX(c) - cX(q)) ^ 2 + (cY(c) - cY(q)) ^ 2 + (cZ(c) - cZ(q)) ^ 2) < Main.NumericUpDown3.Value).Select(Function(q) Difyr(q)).ToList()
            Assert.Equal(near.Average(), averageDif(c), 9)
            ' The deviation divides by the neighbour count, not by the count minus one.
            Assert.Equal(Math.Sqrt(near.Average(Function(d) (d - near.Average()) ^ 2)), standart(c), 9)
            ' Every list that the viewer and the classification read has one entry a cluster.
            For Each values In {MLPredo_1_Mean, MLPredo_4_Sigma, MLOrientationSetsRef, MLOrientationSetsCom, MLr, MLIcMean, MLBcSigma, MLang_Sigma, MLConfi, MLSloCom_Mean, MLCopCom_Sigma}
                ' Checked on both runs, so a list that grows on the second click instead of being
                ' rebuilt fails here.
                Assert.Equal(2, values.Count)
            Next
        Next
        Assert.True(Main.Button8.Enabled)
        Assert.True(Main.Button9.Enabled)
    End Sub

    <Fact>
    Public Sub DifferencesFile_GivesTheLimitsAndClustersOfTheStepThatWroteIt()
        Dim folder = Start()
        RunDifferences(folder, AddressOf PatchesAB)
        Main.Button7.PerformClick()
        ' The limits, shown values and cluster sizes of this first run are the baseline that each
        ' reopening of its file must reproduce.
        Dim file = ProjectFile("PCM_3_Project_Differences.txt")
        Dim limits = {LimitInferior, LimitSuperior}
        Dim shown = {Main.NumericUpDown9.Value, Main.NumericUpDown10.Value, Main.Label54.Text, Main.Label55.Text}
        Dim clusters = MLNumberCluster.ToList()
        ' A second project folder, whose differences put other limits in place before the first
        ' file is reopened.
        Dim other = Path.Combine(folder, "other")
        Directory.CreateDirectory(other)

        ' Loaded after another project's differences, whose limits differ, then first thing after
        ' a fresh start, whose limits are 0 and 0.
        For Each fresh In {False, True}
            If fresh Then Start() Else RunDifferences(other, AddressOf PatchA)
            ' The limits must differ before loading, otherwise the equality checks after it would
            ' pass without the file supplying them.
            Assert.NotEqual(limits(0), LimitInferior)

            Main.OpenDifferences(file)
            Main.Button7.PerformClick()

            Assert.Equal(limits(0), LimitInferior, 9)
            Assert.Equal(limits(1), LimitSuperior, 9)
            Assert.Equal(shown, {Main.NumericUpDown9.Value, Main.NumericUpDown10.Value, Main.Label54.Text, Main.Label55.Text})
            Assert.Equal(clusters, MLNumberCluster)
        Next
    End Sub

    <Fact>
    Public Sub LimitsChosenAfterLoading_AreTaken_AndNoClusterLeavesTheViewerDisabled()
        Dim folder = Start()
        RunDifferences(folder, AddressOf PatchesAB)
        Main.Button7.PerformClick()
        Assert.True(Main.Button9.Enabled)

        ' A new process clears the clusters.
        Main.OpenDifferences(ProjectFile("PCM_3_Project_Differences.txt"))
        Assert.False(Main.Button9.Enabled)
        Main.Button7.PerformClick()
        Assert.True(Main.Button9.Enabled)
        ' RadioButton4 makes the step take the limits typed into NumericUpDown9 and
        ' NumericUpDown10.
        Main.RadioButton4.Checked = True
        Main.NumericUpDown9.Value = -1D
        Main.NumericUpDown10.Value = 1D
        Main.Button7.PerformClick()

        ' Both patches' differences, -0.1 and 0.15, lie between -1 and 1, and the step then
        ' reports no cluster and leaves the viewer disabled.
        Assert.Equal({-1.0, 1.0}, {LimitInferior, LimitSuperior})
        Assert.Equal("0", Main.Label57.Text)
        Assert.False(Main.Button9.Enabled)
        ' RadioButton6 brings back limits under which the two patches are clusters again.
        Main.RadioButton6.Checked = True
        Main.Button7.PerformClick()
        Assert.Equal("2", Main.Label57.Text)
    End Sub

    ''' <summary>
    ''' A radius of 0.5 reaches across the gap between the two column pairs and joins them; 0.3 does
    ''' not.
    ''' </summary>
    <Theory>
    <InlineData(0.5, 1)>
    <InlineData(0.3, 2)>
    Public Sub NeighbourDistance_JoinsOrSplitsTwoChanges(neighbour As Decimal, clusters As Integer)
        Dim folder = Start()
        ' Two pairs of changed columns, 0.4 apart.
        RunDifferences(folder, Function(x, z) If((x > -2 And x < -1.6 Or x > -1.4 And x < -1) And z > 2 And z < 3.5, -0.1, 0))
        Main.NumericUpDown3.Value = neighbour

        Main.Button7.PerformClick()

        Assert.Equal(clusters, MLNumberCluster.Count)
        ' The same 4 x 7 points are clustered for either radius: the radius changes only how they
        ' are grouped.
        Assert.Equal(4 * 7, MLNumberCluster.Sum())
    End Sub

    <Fact>
    Public Sub Classification_PrintsAPassingClusterWithItsOwnPoints()
        Dim folder = Start()
        RunDifferences(folder, AddressOf PatchesAB)
        Main.Button7.PerformClick()
        ' Cluster 2 (patch B) passes all fourteen concordance rules.
        For Each rule In {(MLPredo_2_Mean, 30.0), (MLPredo_2_Sigma, 20.0), (MLPredo_4_Mean, 60.0), (MLPredo_4_Sigma, 20.0),
                          (MLOrientationSetsRef, 10.0), (MLOrientationSetsCom, 10.0), (MLIrMean, 150.0), (MLIrSigma, 30.0),
                          (MLIcMean, 150.0), (MLIcSigma, 30.0), (MLr, -0.5), (MLAziRef_Mean, 0.0), (MLAziCom_Mean, 0.0),
                          (MLSloRef_Mean, 0.0), (MLSloCom_Mean, 0.0), (MLCopRef_Mean, 0.0), (MLCopCom_Mean, 0.0),
                          (MLCopRef_Sigma, 0.0), (MLCopCom_Sigma, 0.0), (MLColRef_Mean, 0.0), (MLColCom_Mean, 0.0),
                          (MLColRef_Sigma, 0.0), (MLColCom_Sigma, 0.0), (MLang_Mean, 0.1), (MLang_Sigma, 0.01)}
            ' Only index 1 (patch B) of each list is overwritten; cluster A keeps its computed
            ' values and must fail.
            rule.Item1(1) = rule.Item2
        Next

        AnswerNextMessage()
        Main.Button8.PerformClick()

        ' The file gets a line for each point of the passing cluster only; cluster A's points do
        ' not appear.
        Dim lines = IO.File.ReadAllLines(Path.Combine(folder, "Clasificacio.txt"))
        Dim points = ClusterPoints(1)
        Assert.Equal(points.Count, lines.Length)
        For k = 0 To points.Count - 1
            Dim fields = lines(k).Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            ' Each line holds the point's cX, cY and cZ values, the one-based cluster number 2 and
            ' the confidence 100, then the code 4 as the sixth field.
            Assert.Equal({cX(points(k)), cY(points(k)), cZ(points(k)), 2, 100}, fields.Take(5).Select(Function(f) CDbl(f)))
            Assert.Equal("4", fields(5))
        Next
        ' Codes and confidences are updated per cluster: cluster A stays at code 0 with confidence
        ' 0.
        Assert.Equal({"0", "4"}, MLCodi)
        Assert.Equal({0.0, 100.0}, MLConfi)
    End Sub

    <Fact>
    Public Sub Viewer_ShowsTheSelectedClusterAndPoint_ThenGoesBack()
        Dim folder = Start()
        RunDifferences(folder, AddressOf PatchesAB)
        Main.Button7.PerformClick()

        Main.Button9.PerformClick()

        ' The viewer replaces the main form instead of opening over it.
        Assert.False(Main.Visible)
        Assert.True(Viewer.Visible)
        ' NumericUpDown1 is one-based, its maximum the cluster count, so its value 2 selects index
        ' 1 of the lists and NumericUpDown2 at 3 selects ClusterPoints(1)(2).
        Assert.Equal(2, Viewer.NumericUpDown1.Maximum)
        Assert.Equal("49", Viewer.TextBox4.Text)
        Viewer.NumericUpDown1.Value = 2
        Viewer.NumericUpDown2.Value = 3
        Dim p = ClusterPoints(1)(2)
        ' The values are checked before and after Button2, which must leave the same selection
        ' shown.
        For Each show In {False, True}
            If show Then Viewer.Button2.PerformClick()
            Assert.Equal("56", Viewer.TextBox4.Text)
            ' Coordinates and differences are shown with three decimals, volumes with five.
            Assert.Equal(Format(MLCx(1), "0.000"), Viewer.TextBox1.Text)
            Assert.Equal(Format(MLPositiveVol(1), "0.00000"), Viewer.TextBox6.Text)
            Assert.Equal(Format(cX(p), "0.000"), Viewer.TextBox9.Text)
            Assert.Equal(Format(cZ(p), "0.000"), Viewer.TextBox11.Text)
            Assert.Equal(Format(Difyr(p), "0.000"), Viewer.TextBox23.Text)
            ' TextBox21 shows a value of the matched point from ClusterItem, not of the reference
            ' point itself.
            Assert.Equal(Format(cY(ClusterItem(p)), "0.000"), Viewer.TextBox21.Text)
        Next
        ' Checking CheckBox1 shows Label50, and the selection still follows NumericUpDown1 back to
        ' cluster 1 and its 49 points.
        Viewer.CheckBox1.Checked = True
        Assert.True(Viewer.Label50.Visible)
        Viewer.NumericUpDown1.Value = 1
        Assert.Equal("49", Viewer.TextBox4.Text)

        Viewer.Button3.PerformClick()

        Assert.True(Main.Visible)
    End Sub
End Class
