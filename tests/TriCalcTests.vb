Imports triCalc.triCalc

Public Class TriCalcTests

    ''' <summary>
    ''' Checks one column of calcSize's result: sides a, b, c, then angles A, B, C.
    ''' </summary>
    Private Sub column(ByVal result(,) As Double, ByVal col As Integer, ByVal ParamArray expected() As Double)
        For row As Integer = 1 To 6
            Assert.Equal(expected(row - 1), result(row, col), 6)
        Next
    End Sub

    <Fact>
    Public Sub ThreeSides()
        Dim result(,) As Double = calcSize(3, 4, 5, 0, 0, 0)
        Assert.Equal(1.0, result(0, 0))
        column(result, 0, 3, 4, 5, 36.869898, 53.130102, 90)
    End Sub

    <Fact>
    Public Sub TwoAnglesAndASide()
        Dim result(,) As Double = calcSize(0, 0, 2, 30, 60, 0)
        Assert.Equal(1.0, result(0, 0))
        column(result, 0, 1, Math.Sqrt(3), 2, 30, 60, 90)
    End Sub

    <Fact>
    Public Sub TwoSidesAndTheAngleBetween()
        Dim result(,) As Double = calcSize(0, 3, 4, 90, 0, 0)
        Assert.Equal(1.0, result(0, 0))
        column(result, 0, 5, 3, 4, 90, 36.869898, 53.130102)
    End Sub

    <Fact>
    Public Sub TwoSidesAndAnAngleNotBetweenGiveTwoTrianglesOrOne()
        Dim result(,) As Double = calcSize(3, 4, 0, 30, 0, 0)
        Assert.Equal(2.0, result(0, 0))
        ' The given angle stands unchanged in both, as Main.calcPoints matches it exactly.
        Assert.Equal(30.0, result(4, 0))
        Assert.Equal(30.0, result(4, 1))
        column(result, 0, 3, 4, 1.228034, 30, 138.189685, 11.810315)
        column(result, 1, 3, 4, 5.700170, 30, 41.810315, 108.189685)

        ' With the side opposite the angle the longer, the other root is negative.
        result = calcSize(5, 4, 0, 30, 0, 0)
        Assert.Equal(1.0, result(0, 0))
        Assert.Equal(180.0, result(4, 0) + result(5, 0) + result(6, 0), 9)
        ' Where the side opposite just reaches the base, the two roots are one right triangle.
        result = calcSize(2, 4, 0, 30, 0, 0)
        Assert.Equal(1.0, result(0, 0))
        column(result, 0, 2, 4, Math.Sqrt(12), 30, 90, 60)
    End Sub

    <Fact>
    Public Sub ValuesThatMakeNoTriangleGiveNone()
        Assert.Equal(0.0, calcSize(1, 2, 5, 0, 0, 0)(0, 0))
        Assert.Equal(0.0, calcSize(1, 2, 3, 0, 0, 0)(0, 0))
        Assert.Equal(0.0, calcSize(1, 0, 0, 100, 80, 0)(0, 0))
        Assert.Equal(0.0, calcSize(1, 4, 0, 30, 0, 0)(0, 0))
        Assert.Equal(0.0, calcSize(-3, 4, 5, 0, 0, 0)(0, 0))
        Assert.Equal(0.0, calcSize(0, 0, 0, 30, 60, 90)(0, 0))
    End Sub

    <Fact>
    Public Sub AreaOfTheRightTriangle()
        Assert.Equal(6.0, calcArea(90, 3, 4), 9)
    End Sub
End Class
