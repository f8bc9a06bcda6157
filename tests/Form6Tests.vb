''' <summary>影響範囲・ヘッダーパイプ設置位置 (Form6).</summary>
Public Class Form6Tests

    ''' <summary>
    ''' Any numbers given are passed on to Steps.Basic, as 217 is below.
    ''' </summary>
    Private Shared Sub Inputs(ByVal ParamArray basicButtons() As Integer)
        Work.NewProject()
        Steps.Basic(basicButtons)
        Steps.Shape()
        Steps.Groundwater()
    End Sub

    <Fact>
    Public Sub TwoStagesSaveDepthsLengthsAndCount()
        Inputs()
        ' Nothing leaves the form's entries unchanged, while the other tests pass a Sub that edits
        ' the form first.
        Dim pipes = Steps.Header(Nothing)
        Assert.Equal("入力終了ＯＫ", Ui.Seen.Last())
        Assert.True(pipes.IsDisposed)
        Assert.Equal(9999, Module1.NEW6)
        Assert.Equal(2.0#, Work.Rec(66))        ' D(13) stages
        Assert.Equal(30.0#, Work.Rec(65))       ' D(12) wells in all
        Assert.Equal(2.0#, Work.Rec(384))
        Assert.Equal(1.5#, Work.Rec(385))
        Assert.Equal(20.0#, Work.Rec(400))
        Assert.Equal(40.0#, Work.Rec(408))      ' closed: four sides
        Assert.Equal(20.0#, Work.Rec(409))      ' open: two sides
        Assert.Equal(1.0#, Work.Rec(608))
        Assert.Equal(2.0#, Work.Rec(609))
        Assert.Equal(10.0#, Work.Rec(418))      ' stage 1, point 2: X
    End Sub

    <Fact>
    Public Sub RulesStopTheSave()
        Inputs()
        ' 開放並列型 needs exactly four points.
        Steps.Header(Sub(pipes) pipes.RadioButton2.Checked = True, MsgBoxResult.Ok)
        Assert.Contains("開放並列型の場合ヘッダーパイプ設置変化点数は4点", Ui.Seen.Single())
        ' Record 66 still at 0 shows that the refused save wrote no stage count.
        Assert.Equal(0.0#, Work.Rec(66))
        ' The stages must lower the water by S = 3 m at least.
        Steps.Header(Sub(pipes) pipes.TextBox608.Text = "0.5", MsgBoxResult.Ok)
        Assert.Contains("全体の計画低下量", Ui.Seen.Single())
        Assert.Equal(0.0#, Work.Rec(66))
    End Sub

    <Fact>
    Public Sub TooManyPointsWarnOverADrawnPlan()
        Inputs()
        Steps.Header(Nothing)
        Module1.NEWF = 9999                                 ' as reopened: the plan is drawn
        Dim again As New Form6
        again.Show()
        ' 13 is one more than the limit of 12 named in the expected warning.
        again.TextBox607.Text = "13"
        ' Past the warning, Form6 opens itself anew as a dialog: close that one.
        Dim closer As New Timer With {.Interval = 500}
        AddHandler closer.Tick, Sub() Application.OpenForms.OfType(Of Form6)().Where(Function(pipes) pipes.Modal).ToList().ForEach(Sub(pipes) pipes.Close())
        closer.Start()
        Ui.Run(Sub() again.Button601.PerformClick(), MsgBoxResult.Ok)
        ' The timer is stopped once the click returns, so it cannot close a later Form6.
        closer.Stop()
        Assert.Contains("変化点数は12以下", Ui.Seen.Single())
    End Sub

    <Fact>
    Public Sub TypedRadiusSurvivesSaveAs()
        Inputs(217)                                         ' 影響半径 入力する
        Steps.Header(Sub(pipes) pipes.TextBox602.Text = "200")
        ' A unique name in the temp folder keeps repeated runs from sharing one file.
        Dim copy = Path.Combine(Path.GetTempPath(), "qsaved" & Guid.NewGuid().ToString("N") & ".WPR")
        Dim main As New Form1
        ' The path is the dialog answer both for saving with MenuItem7 and for opening with
        ' MenuItem4. The records below are therefore read back from the file.
        Ui.Run(Sub() main.MenuItem7.PerformClick(), copy)
        Ui.Run(Sub() main.MenuItem4.PerformClick(), copy)
        ' The typed 200 must replace the Sichardt radius that the groundwater step put in record
        ' 49, and must also appear in record 61.
        Assert.Equal(200.0#, Work.Rec(49))
        Assert.Equal(200.0#, Work.Rec(61))
    End Sub

    <Fact>
    Public Sub NumberBoxesTakeBackspace()
        Dim pipes As New Form6
        For Each key In New Char() {ControlChars.Back, "a"c}
            Dim press As New KeyPressEventArgs(key)
            ' OnKeyPress is protected, so it is called by reflection on a form that is never
            ' shown. TextBox604's handler still sees the key as if it had been typed.
            GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pipes.TextBox604, New Object() {press})
            ' Backspace must pass through with Handled False, and a letter must be blocked with
            ' Handled True.
            Assert.Equal(key = "a"c, press.Handled)
        Next
    End Sub

End Class
