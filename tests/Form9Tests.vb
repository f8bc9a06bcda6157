''' <summary>揚水量・ウェルポイント総本数の決定 (Form9) and 単一井戸 (Form10).</summary>
Public Class Form9Tests

    ''' <summary>The input forms with Form2's buttons given, then Form9's 計算処理.</summary>
    Private Shared Function Calculated(ByVal ParamArray basicButtons() As Integer) As Form9
        ' No Form6 change is passed, and the form stays open after Button903 so callers can read
        ' its boxes.
        Steps.Inputs(Nothing, basicButtons)
        Dim pumping As New Form9
        pumping.Show()
        pumping.Button903.PerformClick()
        Return pumping
    End Function

    <Fact>
    Public Sub ReopenedForm9ShowsWhatItCalculated()
        ' Mode 201 shows its results in TextBox911 and records 118 and 136, mode 202 in TextBox922
        ' and records 248 and 268.
        For Each mode In New Integer() {201, 202}
            Dim pumping = Calculated(mode)
            Dim shown = New String() {pumping.TextBox908.Text, pumping.TextBox911.Text, pumping.TextBox919.Text, pumping.TextBox922.Text}
            pumping.Close()
            ' A fresh Form9 has calculated nothing, so whatever its boxes show can only come from
            ' what the first form stored.
            Dim again As New Form9
            again.Show()
            Assert.Equal(shown, New String() {again.TextBox908.Text, again.TextBox911.Text, again.TextBox919.Text, again.TextBox922.Text})
            Assert.Equal("30", If(mode = 201, again.TextBox911.Text, again.TextBox922.Text))
            ' The second copies that Open, Save As and the report read.
            Assert.Equal(Work.Rec(If(mode = 201, 118, 248)), Work.Rec(If(mode = 201, 136, 268)))
            ' The value is nonzero, so the equality above cannot pass with both records still
            ' empty.
            Assert.NotEqual(0.0#, Work.Rec(If(mode = 201, 136, 268)))
            again.Close()
        Next
    End Sub

    <Fact>
    Public Sub SteadyAndUnsteadyKeepTypedStorageAndThickness()
        Calculated(203, 204).Close()                                       ' 定常・非定常, 被圧
        Dim R = 3000 * 3 * Math.Sqrt(0.023 / 60), radius = Math.Sqrt(200 / Math.PI), trans = 0.023 * 8
        Dim u = radius ^ 2 * 0.0001 / (4 * trans * 14400)
        Assert.Equal(0.0001, Work.Rec(58), 9)               ' s as typed
        ' Confined flow 2π·T·S/ln(R/r) with T = 0.023 × 8 and a 3 m drawdown, set against the
        ' Jacob form below with the same T and drawdown.
        Assert.Equal(2 * Math.PI * trans * 3 / Math.Log(R / radius), Work.Rec(120), 9)
        Assert.Equal(trans * 3 / (0.0796 * Math.Log(2.25 / (4 * u))), Work.Rec(250), 9)
    End Sub

    <Fact>
    Public Sub Form10ShowsTheUnsteadySDItDrew()
        Calculated(202, 215).Close()
        Dim lowering As New Form10
        lowering.Show()
        ' The expected value is formatted to three decimals with thousands separators, because the
        ' comparison is of text.
        Assert.Equal(Format(Module1.U(28), "###,##0.000"), lowering.TextBox1008.Text)
        lowering.Close()
    End Sub

    <Fact>
    Public Sub InstalledCountTakesCountsOnly()
        For Each mode In New Integer() {201, 202}
            Dim pumping = Calculated(mode)
            Dim page = If(mode = 201, pumping.TabPage901, pumping.TabPage902)
            ' OnClick is protected, so reflection raises the tab page's Click as a user's click on
            ' it would.
            Dim click As Action = Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(page, New Object() {EventArgs.Empty})
            ' Text that is no count is refused as a count below the design value is.
            Ui.Run(click, MsgBoxResult.Yes, "abc", MsgBoxResult.Ok, "400")
            ' Cancel keeps the count.
            Ui.Run(click, MsgBoxResult.Yes, Nothing)
            ' After the refused "abc" the second input box took "400", and the cancelled box after
            ' it left both the text and the record at 400.
            Assert.Equal("400", If(mode = 201, pumping.TextBox911, pumping.TextBox922).Text)
            Assert.Equal(400.0#, Work.Rec(If(mode = 201, 128, 258)))
            pumping.Close()
        Next
    End Sub

    <Fact>
    Public Sub Form10TakesTheWholeThicknessWhenTheHeadFallsBelowTheBase()
        Calculated(209, 213).Close()                        ' 不完全貫入, 排水しない: TEKIYOU 4
        ' FreeFile gives an unused file number; record 125 of the working file is then overwritten
        ' directly, outside any form.
        Dim unit = FreeFile()
        FileOpen(unit, Module1.savefile, OpenMode.Random)
        FilePut(unit, 1000.0#, 125)                         ' a design Q that the aquifer cannot give
        FileClose(unit)
        Dim lowering As New Form10
        lowering.Show()
        ' With the design Q at 1000, Form10 shows the whole 8 m of H from Form4 rather than a
        ' lowered head.
        Assert.Equal("8.000", lowering.TextBox1002.Text)    ' H
        lowering.Close()
    End Sub

End Class
