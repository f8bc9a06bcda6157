''' <summary>地下水状態 (Form4).</summary>
Public Class Form4Tests

    <Fact>
    Public Sub LayeredSoilSavesWeightedPermeability()
        Work.NewProject()
        Steps.Basic()
        Steps.Groundwater()
        Assert.Equal("透水係数の平均値はOKですか", Ui.Seen.Last())
        Assert.Equal(9999, Module1.NEW4)
        ' k over the aquifer below the water level: (0.01·1 + 0.02·5 + 0.03·4) / 10
        Assert.Equal(0.023, Work.Rec(46), 9)
        Assert.Equal(0.023, Work.Rec(662), 9)
        ' Sichardt: R = 3000 · S · √(k / 60)
        Assert.Equal(3000 * 3 * Math.Sqrt(0.023 / 60), Work.Rec(49), 6)
        Assert.Equal(2.0#, Work.Rec(39))
        Assert.Equal(3.0#, Work.Rec(42))
        Assert.Equal(5.0#, Work.Rec(963))
        Assert.Equal(0.02, Work.Rec(964), 9)
        Assert.Equal(3.0#, Work.Rec(983))       ' H(2): three layers
    End Sub

End Class
