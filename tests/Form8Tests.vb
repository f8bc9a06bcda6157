''' <summary>計算処理 (Form8): Form9, Form10 and the per-stage calculation.</summary>
Public Class Form8Tests

    ''' <summary>The input forms, then Form9's 計算処理 as Form8's first button opens it.</summary>
    Private Shared Function Prepared(ByVal change As Action(Of Form6), ByVal ParamArray basicButtons() As Integer) As Form8
        ' Steps.Inputs starts a new project and fills every input form, passing Form2's buttons in
        ' basicButtons and the Form6 change through.
        Steps.Inputs(change, basicButtons)
        Dim calc As New Form8
        calc.Show()
        ' Button801 opens Form9, so the newest Form9 in Application.OpenForms is that one, and its
        ' Button903 runs the pumping calculation before Form8 calculates.
        calc.Button801.PerformClick()
        Dim pumping = Application.OpenForms.OfType(Of Form9)().Last()
        pumping.Button903.PerformClick()
        pumping.Close()
        Return calc
    End Function

    Private Shared Sub Calculate(ByVal calc As Form8)
        calc.TextBox801.Text = "試験ポンプ"
        calc.TextBox802.Text = "2.0"
        ' Ui.Run gets no replies here, so any message box during the calculation leaves an
        ' unmatched answer and fails the test.
        Ui.Run(Sub() calc.Button803.PerformClick())
    End Sub

    <Fact>
    Public Sub SteadyStagesFollowTheFormulas()
        Dim calc = Prepared(Nothing)
        Calculate(calc)
        ' R = 3000·S·√(k/60), with S = 3 m and k = 0.023 in m/min turned into m/s; the radius is
        ' that of a circle with the 20 m × 10 m outline's 200 m².
        Dim R = 3000 * 3 * Math.Sqrt(0.023 / 60)
        Dim radius = Math.Sqrt(200 / Math.PI)
        Dim k1 = 0.023, k2 = (0.02 * 4 + 0.03 * 4) / 8
        ' Stage 1 draws the head from H = 8 m to 8 − 2 = 6 m, stage 2 from 6 to 6 − 1.5 = 4.5 m,
        ' each by π·k·(h0² − h1²)/ln(R/r).
        Dim q1 = Math.PI * k1 * (8 ^ 2 - 6 ^ 2) / Math.Log(R / radius)
        Dim q2 = Math.PI * k2 * (6 ^ 2 - 4.5 ^ 2) / Math.Log(R / radius)
        Assert.Equal(8.0#, Work.Rec(141))
        Assert.Equal(6.0#, Work.Rec(142))
        Assert.Equal(q1, Work.Rec(143), 9)
        Assert.Equal(q1 * 1.2, Work.Rec(144), 9)
        Assert.Equal(q1 * 1.2 / 0.02, Work.Rec(145), 9)
        Assert.Equal(40.0# / 20, Work.Rec(146), 9)          ' closed: L / Dn
        ' f = 1.2 and η = 0.8 come from Form4, and 2.0 is what Calculate typed into TextBox802.
        Assert.Equal(q1 * 1.2 / (0.8 * 2.0), Work.Rec(147), 9)
        Assert.Equal(6.0#, Work.Rec(148))
        Assert.Equal(4.5#, Work.Rec(149))
        Assert.Equal(q2, Work.Rec(150), 9)
        Assert.Equal(20.0# / 9, Work.Rec(153), 9)           ' open: L / (Dn - 1)
        Assert.Equal(k2, Work.Rec(992), 9)
        Assert.Equal(R, Work.Rec(1052), 9)
        Assert.Equal(2.0#, Work.Rec(706))
        Assert.Equal("試験ポンプ", Work.RecText(2))
        Assert.Equal(0.0#, Work.Rec(155))                   ' no third stage
    End Sub

    <Fact>
    Public Sub UnsteadyStagesUseJacob()
        ' Button 202 on Form2 turns stage flows over to the unsteady formula; the transmissivity
        ' is k times H = 8 m.
        Dim calc = Prepared(Nothing, 202)
        Calculate(calc)
        Dim radius = Math.Sqrt(200 / Math.PI)
        Dim trans = 0.023 * 8
        ' u = r²·s/(4·T·t), with s = 0.0001 and t = 14400 from Form4, so 2.25/(4u) equals
        ' 2.25·T·t/(r²·s).
        Dim u = radius ^ 2 * 0.0001 / (4 * trans * 14400)
        Dim q1 = trans * 2 / (0.0796 * Math.Log(2.25 / (4 * u)))
        Assert.Equal(8.0#, Work.Rec(273))
        Assert.Equal(6.0#, Work.Rec(274))
        Assert.Equal(q1, Work.Rec(275), 9)
        Assert.Equal(q1 * 1.2, Work.Rec(276), 9)
        Assert.Equal(q1 * 1.2 / (0.8 * 2.0), Work.Rec(279), 9)
        Assert.Equal(0.0#, Work.Rec(143))                   ' no steady results
    End Sub

    <Fact>
    Public Sub RadiusAndPermeabilityChoices()
        Dim calc = Prepared(Nothing)
        calc.RadioButton802.Checked = True                  ' R per stage
        Calculate(calc)
        Dim k2 = (0.02 * 4 + 0.03 * 4) / 8
        ' Per stage, R takes stage 2's 1.5 m drawdown and its own k2 = 0.025 instead of S = 3 m
        ' and 0.023.
        Assert.Equal(3000 * 1.5 * Math.Sqrt(k2 / 60), Work.Rec(1053), 9)
        Assert.Equal(1.0#, Work.Rec(80))
        ' Both choices are set back before the second run, so Rec(1053) returns to the single R
        ' built from S = 3 m.
        calc.RadioButton801.Checked = True
        calc.RadioButton804.Checked = True                  ' the whole k for every stage
        Calculate(calc)
        Assert.Equal(0.023, Work.Rec(992), 9)
        Assert.Equal(1.0#, Work.Rec(999))
        Assert.Equal(3000 * 3 * Math.Sqrt(0.023 / 60), Work.Rec(1053), 9)
    End Sub

    <Fact>
    Public Sub StageBelowTheAquiferIsNotCalculated()
        ' H = 8 m: stage 1 lowers it to 3 m, stage 2 by 4 m to hi = -1 m.
        Dim calc = Prepared(Sub(pipes)
                                pipes.TextBox605.Text = "5"
                                pipes.TextBox608.Text = "4"
                            End Sub)
        calc.TextBox802.Text = "2.0"
        ' The one OK answers the box that refuses stage 2; a second box would leave the queue
        ' short and fail the run.
        Ui.Run(Sub() calc.Button803.PerformClick(), MsgBoxResult.Ok)
        Assert.Contains("2段目の揚水量が計算できません", Ui.Seen.Single())
        ' Stage 1's flow record stays 0 as well, so the refusal stops the calculation before
        ' anything is written.
        Assert.Equal(0.0#, Work.Rec(143))
    End Sub

    <Fact>
    Public Sub Form10WaitsForForm9()
        Work.NewProject()
        Steps.Basic()
        ' Form9's calculation never ran after this new project, so Button802 must refuse to open
        ' Form10.
        Dim calc As New Form8
        calc.Show()
        Ui.Run(Sub() calc.Button802.PerformClick(), MsgBoxResult.Ok)
        Assert.Contains("未処理", Ui.Seen.Single())
        Assert.Empty(Application.OpenForms.OfType(Of Form10)())
    End Sub

End Class
