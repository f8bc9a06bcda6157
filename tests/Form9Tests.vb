''' <summary>揚水量・ウェルポイント総本数の決定 (Form9) and 単一井戸 (Form10).</summary>
Public Class Form9Tests

    Private Shared Sub Inputs(ByVal ParamArray basicButtons() As Integer)
        Work.NewProject()
        Steps.Basic(basicButtons)
        Steps.Shape()
        Steps.Groundwater()
        Steps.Header(Nothing)
    End Sub

    <Fact>
    Public Sub ReopenedForm9ShowsWhatItCalculated()
        For Each mode In New Integer() {201, 202}
            Inputs(mode)
            Dim pumping As New Form9
            pumping.Show()
            pumping.Button903.PerformClick()
            Dim shown = New String() {pumping.TextBox908.Text, pumping.TextBox911.Text, pumping.TextBox919.Text, pumping.TextBox922.Text}
            pumping.Close()
            Dim again As New Form9
            again.Show()
            Assert.Equal(shown, New String() {again.TextBox908.Text, again.TextBox911.Text, again.TextBox919.Text, again.TextBox922.Text})
            Assert.Equal("30", If(mode = 201, again.TextBox911.Text, again.TextBox922.Text))
            ' The second copies that Open, Save As and the report read.
            Assert.Equal(Work.Rec(If(mode = 201, 118, 248)), Work.Rec(If(mode = 201, 136, 268)))
            Assert.NotEqual(0.0#, Work.Rec(If(mode = 201, 136, 268)))
            again.Close()
        Next
    End Sub

    <Fact>
    Public Sub Form10ShowsTheUnsteadySDItDrew()
        Inputs(202, 215)
        Dim pumping As New Form9
        pumping.Show()
        pumping.Button903.PerformClick()
        pumping.Close()
        Dim lowering As New Form10
        lowering.Show()
        Assert.Equal(Format(Module1.U(28), "###,##0.000"), lowering.TextBox1008.Text)
        lowering.Close()
    End Sub

End Class
