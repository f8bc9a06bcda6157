''' <summary>The input forms, filled and saved as a user would, for the later forms' tests.</summary>
Public Module Steps

    ''' <summary>
    ''' 基本データ through Form2: 定常 / 不圧 / 軸対称 / 完全貫入 / 止水壁なし / m/min, unless the
    ''' caller picks other buttons (by number) before OK.
    ''' </summary>
    Public Sub Basic(ByVal ParamArray buttons() As Integer)
        Dim basic As New Form2
        basic.Show()
        basic.RadioButton205.Checked = True
        For Each number In buttons
            DirectCast(basic.Controls.Find("RadioButton" & number, True)(0), RadioButton).Checked = True
        Next
        basic.Button201.PerformClick()
    End Sub

    ''' <summary>
    ''' 地下水状態 through Form4: water at GL-2 m, H = 8 m, S = 3 m, q = 0.02, η = 0.8, f = 1.2,
    ''' layers of 3, 5 and 4 m with k = 0.01, 0.02 and 0.03, and a wall 0.5 m thick, 6 m deep with
    ''' Kw = 0.0005 where Form2 chose one; answers the questions.
    ''' </summary>
    Public Sub Groundwater(ByVal ParamArray replies() As Object)
        Dim state = GroundwaterForm()
        Ui.Run(Sub() state.Button401.PerformClick(), If(replies.Length = 0, New Object() {MsgBoxResult.Yes}, replies))
    End Sub

    ''' <summary>Form4 shown and filled as Groundwater fills it, before OK.</summary>
    Public Function GroundwaterForm() As Form4
        Dim state As New Form4
        state.Show()
        state.TextBox401.Text = "2"
        state.TextBox402.Text = "8"
        state.TextBox404.Text = "3"
        state.TextBox405.Text = "0.02"
        state.TextBox406.Text = "14400"
        state.TextBox407.Text = "0.8"
        state.TextBox409.Text = "0.0001"
        state.TextBox410.Text = "1.2"
        state.TextBox22.Text = "8"
        state.TextBox21.Text = "0"
        state.TextBox23.Text = "0.5"
        state.TextBox24.Text = "6"
        state.TextBox25.Text = "0.0005"
        state.TextBox1.Text = "3"
        state.TextBox2.Text = "0.01"
        state.TextBox3.Text = "5"
        state.TextBox4.Text = "0.02"
        state.TextBox5.Text = "4"
        state.TextBox6.Text = "0.03"
        Return state
    End Function

    ''' <summary>
    ''' 仮想井戸半径・形状 through Form3: a 20 m × 10 m rectangle, r = 5 m, L = 30 m, with the method
    ''' button given (1 入力値 … 4 大きい方; area by default).
    ''' </summary>
    Public Sub Shape(Optional ByVal method As Integer = 2)
        Dim outline As New Form3
        outline.Show()
        DirectCast(outline.GroupBox301.Controls("RadioButton" & (300 + method)), RadioButton).Checked = True
        outline.TextBox301.Text = "5"
        outline.TextBox302.Text = "30"
        outline.TextBox303.Text = "4"
        Dim corners = New Double(,) {{0, 0}, {20, 0}, {20, 10}, {0, 10}}
        For row = 0 To 3
            outline.DataGrid301(row, 1) = corners(row, 0)
            outline.DataGrid301(row, 2) = corners(row, 1)
        Next
        outline.Button301.PerformClick()
    End Sub

    ''' <summary>
    ''' 影響範囲・ヘッダーパイプ設置位置 through Form6: two stages, Ds = 2 and 1.5 m, 20 and 10 wells;
    ''' stage 1 a closed 10 m square, stage 2 an open line of three of its corners. The pipe buttons
    ''' and depths can be changed by the caller before OK.
    ''' </summary>
    Public Function Header(ByVal change As Action(Of Form6), ByVal ParamArray replies() As Object) As Form6
        Dim pipes As New Form6
        pipes.Show()
        pipes.TextBox604.Text = "2"
        pipes.TextBox605.Text = "2"
        pipes.TextBox606.Text = "20"
        pipes.TextBox607.Text = "4"
        pipes.RadioButton601.Checked = True
        pipes.TextBox608.Text = "1.5"
        pipes.TextBox609.Text = "10"
        pipes.TextBox610.Text = "3"
        pipes.RadioButton604.Checked = True
        Dim square = New Double(,) {{0, 0}, {10, 0}, {10, 10}, {0, 10}}
        For row = 0 To 3
            pipes.DataGrid1(row, 1) = square(row, 0).ToString()
            pipes.DataGrid1(row, 2) = square(row, 1).ToString()
            If row < 3 Then
                pipes.DataGrid2(row, 1) = square(row, 0).ToString()
                pipes.DataGrid2(row, 2) = square(row, 1).ToString()
            End If
        Next
        If change IsNot Nothing Then change(pipes)
        Ui.Run(Sub() pipes.Button601.PerformClick(), If(replies.Length = 0, New Object() {MsgBoxResult.Yes}, replies))
        Return pipes
    End Function

    ''' <summary>A new project through every input form, with Form2's buttons and Form6's change given.</summary>
    Public Sub Inputs(ByVal change As Action(Of Form6), ByVal ParamArray basicButtons() As Integer)
        Work.NewProject()
        Basic(basicButtons)
        Shape()
        Groundwater()
        Header(change)
    End Sub

End Module
