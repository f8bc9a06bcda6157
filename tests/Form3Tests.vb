''' <summary>仮想井戸半径・形状 (Form3).</summary>
Public Class Form3Tests

    <Fact>
    Public Sub RectangleGivesAreaPerimeterRadiiAndCentre()
        Work.NewProject()
        Steps.Shape()
        ' The expected values fit a 20 by 10 rectangle: area 200, perimeter 60, √(200/π) = 7.979,
        ' 60/(2π) = 9.549 and centre (10, 5).
        Assert.Equal(200.0#, Work.Rec(9), 6)
        Assert.Equal(60.0#, Work.Rec(10), 6)
        Assert.Equal(7.979, Work.Rec(11), 3)
        Assert.Equal(9.549, Work.Rec(12), 3)
        Assert.Equal(7.979, Work.Rec(13), 3)
        Assert.Equal(20.0#, Work.Rec(16))   ' X(0,1)
        Assert.Equal(10.0#, Work.Rec(19))   ' Y(0,2)
        Assert.Equal(10.0#, Work.Rec(708))
        Assert.Equal(5.0#, Work.Rec(709))
        Assert.Equal(9999, Module1.NEW3)
    End Sub

    <Fact>
    Public Sub EachMethodAdoptsItsRadius()
        Work.NewProject()
        Dim expected = New Double() {5.0#, 7.979, 9.549, 9.549}
        ' Record 4 stores the method. Record 13 must then hold 5, the area radius, or the
        ' perimeter radius.
        For method = 1 To 4
            Steps.Shape(method)
            Assert.Equal(CDbl(method), Work.Rec(4))
            Assert.Equal(expected(method - 1), Work.Rec(13), 3)
        Next
    End Sub

End Class
