''' <summary>基本データ (Form2).</summary>
Public Class Form2Tests

    ''' <summary>
    ''' Button201 is expected to do two things at once: store the entries and close the form. That
    ''' is why IsDisposed is checked before any record.
    ''' </summary>
    <Fact>
    Public Sub BasicDataWritesTheRecordsThatForm4Reads()
        Work.NewProject()
        Dim basic As New Form2
        basic.Show()
        basic.TextBox201.Text = "試験工事"
        basic.RadioButton205.Checked = True     ' 不圧
        basic.RadioButton215.Checked = True     ' 止水壁あり
        basic.ComboBox201.SelectedIndex = 1     ' m/sec
        basic.Button201.PerformClick()
        Assert.True(basic.IsDisposed)
        ' The same 9999 is expected in NEW3, NEW4 and NEW6 after the Form3, Form4 and Form6 steps
        ' in the other tests.
        Assert.Equal(9999, Module1.NEW2)
        Assert.Equal("試験工事", Work.RecText(1))
        Assert.Equal(1.0#, Work.Rec(3))
        Assert.Equal(2.0#, Work.Rec(38))
        Assert.Equal(1, Work.RecInt(70))
        ' Record 79 is the slot the next test compares with TEKIYOU. Here 3 is the value that the
        ' table row 1, 2, 1, 1, 2, 2 expects.
        Assert.Equal(3, Work.RecInt(79))
        Assert.Equal(1.0#, Work.Rec(90))
        Assert.Equal(2.0#, Work.Rec(650))
        Assert.Equal(60.0#, Work.Rec(651))
        ' Record 1000 is expected to stay 0 after this save.
        Assert.Equal(0.0#, Work.Rec(1000))
        ' Form4 opens on the new file with the chosen unit.
        Dim state As New Form4
        state.Show()
        Assert.Equal("透水係数  K(m/sec)", state.Label6.Text)
        ' The form is closed so that it does not stay open while later tests run.
        state.Close()
    End Sub

    <Fact>
    Public Sub EachChoiceGivesItsTekiyou()
        ' The project is reset once for the whole table, and each pass saves over the one before.
        Work.NewProject()
        ' D(0), C(0), MODEL, IDO, FUTO, SOKO → TEKIYOU (../shared/DESIGN.md §4)
        Dim rows = New Integer()() {
            New Integer() {1, 1, 1, 1, 2, 2, 1}, New Integer() {1, 1, 1, 2, 2, 2, 2},
            New Integer() {1, 2, 1, 1, 2, 2, 3}, New Integer() {1, 2, 1, 2, 2, 2, 4},
            New Integer() {1, 2, 1, 2, 2, 1, 5}, New Integer() {1, 1, 2, 1, 2, 2, 6},
            New Integer() {1, 1, 2, 2, 2, 2, 7}, New Integer() {1, 2, 2, 1, 2, 2, 8},
            New Integer() {1, 2, 2, 2, 2, 2, 9}, New Integer() {1, 2, 2, 1, 1, 2, 10},
            New Integer() {2, 1, 1, 2, 2, 2, 11}, New Integer() {3, 2, 2, 1, 1, 1, 12}}
        ' Each row holds the six choices in the column order above, followed by the TEKIYOU they
        ' must give.
        For Each row In rows
            Dim basic As New Form2
            basic.Show()
            ' Every button in a group is assigned, one True and the others False. The row alone
            ' then decides the selection, whatever the form starts with.
            basic.RadioButton201.Checked = (row(0) = 1)
            basic.RadioButton202.Checked = (row(0) = 2)
            basic.RadioButton203.Checked = (row(0) = 3)
            basic.RadioButton205.Checked = (row(1) = 2)
            basic.RadioButton204.Checked = (row(1) = 1)
            basic.RadioButton207.Checked = (row(2) = 2)
            basic.RadioButton206.Checked = (row(2) = 1)
            basic.RadioButton209.Checked = (row(3) = 2)
            basic.RadioButton208.Checked = (row(3) = 1)
            basic.RadioButton211.Checked = (row(4) = 2)
            basic.RadioButton210.Checked = (row(4) = 1)
            basic.RadioButton213.Checked = (row(5) = 2)
            basic.RadioButton212.Checked = (row(5) = 1)
            basic.Button201.PerformClick()
            ' The module value and record 79 are both checked, so the worked-out number and the
            ' saved one must agree.
            Assert.Equal(row(6), Module1.TEKIYOU)
            Assert.Equal(row(6), Work.RecInt(79))
        Next
    End Sub

End Class
