Imports System.IO

''' <summary>
''' The rules the differences step rests on: which compared point distanciaVectorial accepts, the
''' limits NormalDistribution2 draws, and the densities of Module1.Probabilidad and
''' Module2.NormalDistribution, which nothing in the program calls.
''' </summary>
Public Class DistanceRulesTests

    ''' <summary>Point 0 on the wall at y = 20 (or wallY) with the normal (0, 1, 0), point 1 moved by (dx, dy, dz).</summary>
    Private Shared Sub TwoPoints(dx As Double, dy As Double, dz As Double, Optional wallY As Double = 20)
        Start()
        For Each values In {cX, cY, cZ, vector_i, vector_j, vector_k}
            values.Clear()
        Next
        cX.AddRange({1, 1 + dx}) : cY.AddRange({wallY, wallY + dy}) : cZ.AddRange({2, 2 + dz})
        vector_i.AddRange({0, 0}) : vector_j.AddRange({1, 1}) : vector_k.AddRange({0, 0})
        seleccio = -1
    End Sub

    <Theory>
    <InlineData(0, -0.1, 0, True, -0.1)>
    <InlineData(0, 0.2, 0.05, True, 0.2)>
    <InlineData(0, 0.6, 0, False, 0)>
    <InlineData(0.2, 0.4, 0, True, 0.4)>
    <InlineData(0.265, 0.4, 0, False, 0)>
    Public Sub DistanciaVectorial_AcceptsByTheNormalAndLateralLimits(dx As Double, dy As Double, dz As Double, accepted As Boolean, signed As Double)
        ' Defaults: along the normal below 0.5 (NumericUpDown7); sideways up to 0.1
        ' (NumericUpDown5), beyond that up to 0.1 + along * (0.3 - 0.1) / 0.5 (0.26 at 0.4).
        TwoPoints(dx, dy, dz)
        distancesFinal = 0

        distanciaVectorial(0, 1)

        Assert.Equal(accepted, ValidDistance)
        ' Towards the scanner (the origin) the distance is negative.
        Assert.Equal(signed, distancesFinal, 9)
        If accepted Then Assert.Equal(1, candidat)
    End Sub

    <Fact>
    Public Sub DistanciaVectorial_SignsByTheScannerOnAWallBehindIt()
        ' At y = -20 and x = 1 the bearing to the scanner is just below a full turn.
        For Each dy In {0.1, -0.1}
            TwoPoints(0, dy, 0, -20)

            distanciaVectorial(0, 1)

            Assert.Equal(-dy, distancesFinal, 9)
        Next
    End Sub

    <Fact>
    Public Sub NormalDistribution2_LimitsWhereTheTwoDensitiesMeet()
        Dim folder = Start()
        Main.NewProcess(Path.Combine(folder, "differences.txt"))
        Dim root = Math.Sqrt(-4 * 6 * 16 * Math.Log(0.5)) / 12
        ' Mean m and sigma 2 (the exact zero left out), against the instrumental mean m and sigma 1:
        ' the limits lie either side of zero for m = 1, both above it for m = 10.
        For Each m In {1, 10}
            Difyr.Clear()
            Difyr.AddRange({m + 2, m - 2, 0})
            NumberPointsReference = 3
            Main.TextBox1.Text = CStr(m)
            Main.TextBox2.Text = "1"

            NormalDistribution2()

            Assert.Equal(Format(m, "0.000000"), Main.Label54.Text)
            Assert.Equal(Format(2, "0.000000"), Main.Label55.Text)
            Assert.Equal(m - root, CDbl(Main.NumericUpDown9.Value), 6)
            Assert.Equal(m + root, CDbl(Main.NumericUpDown10.Value), 6)
            Assert.Equal(m - root, LimitInferior, 9)
        Next
    End Sub

    <Fact>
    Public Sub Densities_OfAPatchMeanUnderTheInstrumentalDistribution()
        Start()
        Main.TextBox1.Text = "0"
        Main.TextBox2.Text = "1"
        averageDif.Clear() : ProbabilityPatch.Clear()
        averageDif.Add(0) : ProbabilityPatch.Add(0)
        n = 0

        Probabilidad()
        Assert.Equal(1 / Math.Sqrt(2 * Math.PI), ProbabilityPatch(0), 9)

        ' Below 0.06 the mean is kept: the largest below the mean in difyneg, above it in difypos.
        difyneg = -1000 : difypos = -1000
        For Each mean In {-3.0, -5.0, 3.0, -0.5}
            averageDif(0) = mean
            Assert.Equal(Math.Exp(-mean * mean / 2) / Math.Sqrt(2 * Math.PI), NormalDistribution(0, 1, mean), 9)
        Next
        Assert.Equal(-3, difyneg)
        Assert.Equal(3, difypos)
    End Sub
End Class
