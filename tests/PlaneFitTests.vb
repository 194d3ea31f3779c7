''' <summary>
''' The plane fit of the normals step: calculvectors on the points escollits(1) to
''' escollits(seleccio), then calculdips for the dip and dip direction of point n.
''' </summary>
Public Class PlaneFitTests

    ''' <summary>Fits the points and returns what calculdips returns.</summary>
    Private Shared Function Fit(points As List(Of Double())) As Double
        cX.Clear() : cY.Clear() : cZ.Clear() : orien.Clear() : pend.Clear()
        seleccio = points.Count
        ReDim escollits(seleccio)
        For i = 0 To seleccio - 1
            cX.Add(points(i)(0)) : cY.Add(points(i)(1)) : cZ.Add(points(i)(2))
            escollits(i + 1) = i
        Next
        orien.Add(0) : pend.Add(0)
        n = 0
        calculvectors()
        Return calculdips()
    End Function

    ''' <summary>A 5 x 5 grid of points i * axis1 + j * axis2, i and j from -2 to 2.</summary>
    Private Shared Function Grid(axis1 As Double(), axis2 As Double()) As List(Of Double())
        Dim points As New List(Of Double())
        For i = -2 To 2
            For j = -2 To 2
                points.Add({i * axis1(0) + j * axis2(0), i * axis1(1) + j * axis2(1), i * axis1(2) + j * axis2(2)})
            Next
        Next
        Return points
    End Function

    <Theory>
    <InlineData(45)>
    <InlineData(135)>
    <InlineData(225)>
    <InlineData(315)>
    Public Sub TiltedPlane_GivesNormalDipAndDipDirectionInEachQuadrant(direction As Double)
        Dim d = direction * Math.PI / 180, dip = 30 * Math.PI / 180
        ' The normal, and two axes in its plane.
        Dim A = Math.Sin(dip) * Math.Sin(d), B = Math.Sin(dip) * Math.Cos(d), C = Math.Cos(dip)
        Dim U = {Math.Cos(d), -Math.Sin(d), 0.0}
        Dim V = {B * U(2) - C * U(1), C * U(0) - A * U(2), A * U(1) - B * U(0)}

        Dim rounded = Fit(Grid(U, V))

        Assert.Equal(A, Avector, 6)
        Assert.Equal(B, Bvector, 6)
        Assert.Equal(C, Cvector, 6)
        Assert.Equal(30, pend(0), 6)
        Assert.Equal(direction, orien(0), 6)
        Assert.Equal(30, rounded)
    End Sub

    <Theory>
    <InlineData(1, 90)>
    <InlineData(-1, 270)>
    Public Sub PlaneFacingAlongX_DipDirectionIs90Or270_ColinearCapped(sign As Integer, direction As Double)
        ' z = -x (times the sign): the y spread is independent, so Bvector stays exactly 0.
        Fit(Grid({1, 0, -sign}, {0, 1, 0}))
        Assert.Equal(0, Bvector)
        Assert.Equal(direction, orien(0), 6)
        Assert.Equal(45, pend(0), 6)
        ' The smallest eigenvalue is exactly 0 and the normal is no axis: +Infinity becomes 1035.
        Assert.Equal(1035, colinear)
    End Sub

    <Fact>
    Public Sub HorizontalPlane_DipAndDirectionZero_ColinearSetTo10()
        Dim rounded = Fit(Grid({1, 0, 0}, {0, 1, 0}))
        Assert.Equal({0.0, 0.0, 1.0}, {Avector, Bvector, Cvector})
        Assert.Equal(0, orien(0))
        Assert.Equal(0, pend(0))
        Assert.Equal(0, rounded)
        ' The smallest eigenvalue is 0, but an exact +Z normal reports 10, not 1035.
        Assert.Equal(10, colinear)
        Assert.Equal(0, coplanar)
    End Sub

    <Theory>
    <InlineData(100, 10, 4.60517, 1)>
    <InlineData(100, 50, 4.60517, 0.17718)>
    Public Sub ShapeMeasures_FollowTheEigenvalues(l1 As Double, l2 As Double, expectedColinear As Double, expectedCoplanar As Double)
        ' Six points on three axes, turned 30 degrees about X so the normal is not an axis:
        ' the scatter matrix has the eigenvalues l1, l2 and 1.
        Dim a = Math.Sqrt(l1 / 2), b = Math.Sqrt(l2 / 2), c = Math.Sqrt(0.5)
        Dim cs = Math.Cos(Math.PI / 6), sn = Math.Sin(Math.PI / 6)
        Dim points As New List(Of Double())
        For Each p In {({a, 0.0, 0.0}), ({-a, 0.0, 0.0}), ({0.0, b, 0.0}), ({0.0, -b, 0.0}), ({0.0, 0.0, c}), ({0.0, 0.0, -c})}
            points.Add({p(0), p(1) * cs - p(2) * sn, p(1) * sn + p(2) * cs})
        Next

        Fit(points)

        Assert.Equal(expectedColinear, colinear, 4)
        Assert.Equal(expectedCoplanar, coplanar, 4)
        Assert.Equal(0, Avector, 9)
        Assert.Equal(-sn, Bvector, 9)
        Assert.Equal(cs, Cvector, 9)
    End Sub

    <Fact>
    Public Sub PointsOnALine_ShapeMeasuresAreNaN()
        Fit(New List(Of Double()) From {({1.0, 2.0, 3.0}), ({2.0, 4.0, 6.0}), ({3.0, 6.0, 9.0}), ({4.0, 8.0, 12.0})})
        Assert.True(Double.IsNaN(coplanar))
    End Sub
End Class
