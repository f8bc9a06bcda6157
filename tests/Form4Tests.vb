''' <summary>地下水状態 (Form4).</summary>
Public Class Form4Tests

    <Fact>
    Public Sub LayeredSoilSavesWeightedPermeability()
        Work.NewProject()
        Steps.Basic()
        Steps.Groundwater()
        ' Ui.Seen collects the message texts. The last one must be the question asking whether the
        ' average permeability is acceptable.
        Assert.Equal("透水係数の平均値はOKですか", Ui.Seen.Last())
        Assert.Equal(9999, Module1.NEW4)
        ' k over the aquifer below the water level: (0.01·1 + 0.02·5 + 0.03·4) / 10
        Assert.Equal(0.023, Work.Rec(46), 9)
        ' The same 0.023 must also be kept in record 662.
        Assert.Equal(0.023, Work.Rec(662), 9)
        ' Sichardt: R = 3000 · S · √(k / 60)
        Assert.Equal(3000 * 3 * Math.Sqrt(0.023 / 60), Work.Rec(49), 6)
        Assert.Equal(2.0#, Work.Rec(39))
        Assert.Equal(3.0#, Work.Rec(42))
        Assert.Equal(5.0#, Work.Rec(963))
        Assert.Equal(0.02, Work.Rec(964), 9)
        Assert.Equal(3.0#, Work.Rec(983))       ' H(2): three layers
    End Sub

    <Fact>
    Public Sub BlankEntriesAreAskedForAndLeaveTheFileFree()
        Work.NewProject()
        Steps.Basic()
        Dim state = Steps.GroundwaterForm()
        state.TextBox404.Text = ""
        ' Ui.Run gets the click and the reply to each message it raises. Seen.Single proves that
        ' only one message appeared.
        Ui.Run(Sub() state.Button401.PerformClick(), MsgBoxResult.Ok)
        Assert.Equal("水位低下量を入力して確定してください", Ui.Seen.Single())
        state.TextBox404.Text = "3"
        ' With the drawdown filled in, the blank second-layer permeability is the next entry
        ' refused.
        state.TextBox4.Text = ""
        Ui.Run(Sub() state.Button401.PerformClick(), MsgBoxResult.Ok)
        Assert.Equal("第2層の透水係数は数値を入力してください", Ui.Seen.Single())
        state.TextBox4.Text = "0.02"
        ' Replying Yes to the permeability question lets the save go through.
        Ui.Run(Sub() state.Button401.PerformClick(), MsgBoxResult.Yes)
        Assert.Equal(9999, Module1.NEW4)
        ' Record 42 keeps the 3 m drawdown typed into TextBox404.
        Assert.Equal(3.0#, Work.Rec(42))
    End Sub

    <Fact>
    Public Sub LayersEndingAtTheLoweredLevel()
        Work.NewProject()
        Steps.Basic(219)                                    ' k over the lowered range only
        Dim state = Steps.GroundwaterForm()
        state.TextBox3.Text = "2"                           ' layers of 3 and 2 m end at GL-5 m, the lowered level
        state.TextBox5.Text = ""
        state.TextBox6.Text = ""
        ' Two questions come up before the save completes, and each is answered Yes.
        Ui.Run(Sub() state.Button401.PerformClick(), MsgBoxResult.Yes, MsgBoxResult.Yes)
        ' Only the 1 m and 2 m parts above the lowered level count, so 0.05 / 3 ≈ 0.01667.
        Assert.Equal((0.01 * 1 + 0.02 * 2) / 3, Work.Rec(46), 9)
    End Sub

End Class
