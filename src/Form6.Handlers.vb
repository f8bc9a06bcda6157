' Event handlers and drawing code for a data-entry form. Numeric text boxes are chained so that
' Enter walks focus through them toward five data grids, and a picture box shows a scaled plot of
' an outer polygon and numbered holes. The plot is built in two steps that share form-level state:
' GraphicsCALC derives SSCALE from the largest coordinates and sets drawflag, then GraphicsRedraw
' renders everything into a fresh bitmap. Picking a zoom in the combo box sets GSCALE and reruns
' both steps, and once drawflag is set every form repaint rebuilds the bitmap. A Win32 CBT hook
' callback moves a window once and then unhooks itself, and the Instance property hands out one
' live form at a time.
Option Explicit On 

Partial Public Class Form6
    Inherits System.Windows.Forms.Form
    '--------------------------------------------------------------------------
    '   F o r m 6   変量入力 軸１(P=3)     モード1
    '--------------------------------------------------------------------------
    Dim drawflag As Boolean
    ''' <summary>
    ''' CBTProc passes this value to UnhookWindowsHookEx. It must hold the handle returned by
    ''' SetWindowsHookEx for the unhook to remove the callback.
    ''' </summary>
    Dim intHookProcHandle As Integer ''//hook handle

    Friend WithEvents TextBox602 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox601 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox605 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox606 As System.Windows.Forms.TextBox
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents DataGrid2 As System.Windows.Forms.DataGrid
    Friend WithEvents DataGrid3 As System.Windows.Forms.DataGrid
    Friend WithEvents DataGrid4 As System.Windows.Forms.DataGrid
    Friend WithEvents DataGrid5 As System.Windows.Forms.DataGrid
    Friend WithEvents TextBox604 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox619 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox609 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox608 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox612 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox611 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox615 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox614 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox618 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox617 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox607 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox610 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox613 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox616 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' A No answer closes the file numbered filenum and the form. A Yes answer keeps the form open,
    ''' blanks the 6xx text boxes, refreshes the picture box and sets NEW6 to 999 for code elsewhere
    ''' to read.
    ''' </summary>
    Private Sub Button602_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button602.Click
        Msg = MsgBox("データ再入力", MsgBoxStyle.YesNo, "データ入力")
        If Msg = vbNo Then
            FileClose(filenum)
            Me.Close()
        Else
            Call TextBoxCls()
            Call PictureBoxCls()
            NEW6 = 999
        End If
    End Sub
    '   ================================================
    '      グラフ　描画（スケール反映）  repaint event
    '   ================================================
    Private Sub Form6_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Every repaint after the first calculation rebuilds the whole bitmap with the current
        ' GSCALE and SSCALE, so a zoom change made since the last paint is picked up.
        If drawflag = True Then
            PictureBox601.Refresh()
            Call GraphicsRedraw()
        End If
    End Sub
    '   =========================================
    '      Graph paint（スケール反映）
    '   =========================================
    Private Sub GraphicsRedraw()
        ' The box is resized on every call, so its size always follows GSCALE. For example, at
        ' 200% it becomes 656 by 630 pixels.
        PictureBox601.Width = 328 * GSCALE
        PictureBox601.Height = 315 * GSCALE
        Dim objBmpImg As New Bitmap(PictureBox601.Width, PictureBox601.Height)
        Dim objGraphics As Graphics = Graphics.FromImage(objBmpImg)
        ' The plot origin is (8, 300*GSCALE). Y grows downward on screen, so each point's Y is
        ' subtracted from the baseline to draw it upright.
        X6 = 300 * GSCALE
        Y6 = 300 * GSCALE

        Dim objSolidBrush As New SolidBrush(Color.Black)
        objGraphics.DrawLine(System.Drawing.Pens.Red, 8, Y6, X6, Y6)
        objGraphics.DrawLine(System.Drawing.Pens.Red, 8, Y6, 8, 0)
        objGraphics.DrawString("X", Font, objSolidBrush, X6, Y6 + 2)
        objGraphics.DrawString("Y", Font, objSolidBrush, 2, 2)

        '   外枠描画　外部点数
        For I = 0 To D(5) - 1
            X1 = 8 + X(0, I) * SSCALE
            Y1 = 300 * GSCALE - Y(0, I) * SSCALE
            If I = D(5) - 1 Then
                X2 = 8 + X(0, 0) * SSCALE
                Y2 = 300 * GSCALE - Y(0, 0) * SSCALE
            Else
                X2 = 8 + X(0, I + 1) * SSCALE
                Y2 = 300 * GSCALE - Y(0, I + 1) * SSCALE
            End If
            ' Str puts a leading space before positive numbers, so the label begins with a blank
            ' before the vertex number.
            TBNO = Str(I + 1) & "(" & X(0, I) & "," & Y(0, I) & ")"
            objGraphics.DrawLine(System.Drawing.Pens.Black, X1, Y1, X2, Y2)
            objGraphics.DrawString(TBNO, Font, objSolidBrush, X1, Y1)
        Next I

        '   孔の描画
        For I1 = 1 To D(13)
            For I = 0 To D(30 + I1) - 1
                X1 = 8 + X(I1, I) * SSCALE
                Y1 = 300 * GSCALE - Y(I1, I) * SSCALE
                If I = D(30 + I1) - 1 Then
                    X2 = 8 + X(I1, 0) * SSCALE
                    Y2 = 300 * GSCALE - Y(I1, 0) * SSCALE
                Else
                    X2 = 8 + X(I1, I + 1) * SSCALE
                    Y2 = 300 * GSCALE - Y(I1, I + 1) * SSCALE
                End If
                TBNO = "No." & I1 & "-" & I + 1 & "(" & X(I1, I) & "," & Y(I1, I) & ")"

                ' With a value of 3, only the edges leaving vertex 0 and vertex 2 are drawn. With
                ' four vertices that gives 0→1 and 2→3, two separate strokes with no closing edge.
                If D(22 + I1) = 3 Then  '接近
                    '孔の輪郭の描画
                    If I = 0 Or I = 2 Then
                        objGraphics.DrawLine(System.Drawing.Pens.Blue, X1, Y1, X2, Y2)
                    End If
                ElseIf D(22 + I1) = 2 Then
                    ' With a value of 2, the closing edge from the last vertex back to vertex 0 is
                    ' skipped, so four vertices give the open path 0→1→2→3.
                    If I = D(30 + I1) - 1 Then
                    Else
                        '孔の輪郭の描画
                        objGraphics.DrawLine(System.Drawing.Pens.Blue, X1, Y1, X2, Y2)
                    End If
                Else
                    '孔の輪郭の描画
                    objGraphics.DrawLine(System.Drawing.Pens.Blue, X1, Y1, X2, Y2)
                End If
                '孔の描画
                objGraphics.DrawEllipse(System.Drawing.Pens.Red, X1 - 4, Y1 - 4, 8, 8)
                ' Every hole vertex gets a red circle of radius 4 centred on it, whatever edge
                ' style is used. Its label sits 16 pixels above the point and 6 to the left, so it
                ' clears the circle.
                objGraphics.DrawString(TBNO, Font, objSolidBrush, X1 - 6, Y1 - 16)
            Next I
        Next I1
        ' The drawing objects are released before the bitmap is handed to the picture box. Only
        ' the bitmap outlives this method.
        objGraphics.Dispose()
        objSolidBrush.Dispose()
        ' The bitmap is kept as the Image, so the picture box repaints it without calling
        ' GraphicsRedraw. The one it replaces is freed.
        Dim OLDIMAGE As Image = PictureBox601.Image
        PictureBox601.Image = objBmpImg
        If OLDIMAGE IsNot Nothing Then OLDIMAGE.Dispose()

    End Sub
    '   ============================================================
    '          Graph 計算
    '   ============================================================
    Private Sub GraphicsCALC()
        ' The maxima start at 0, so only positive coordinates raise them. Row 1 of X and Y, the
        ' first hole, is scanned over D(31) points.
        XMAX = 0
        YMAX = 0
        For I = 0 To D(31) - 1
            If XMAX < X(1, I) Then XMAX = X(1, I)
            If YMAX < Y(1, I) Then YMAX = Y(1, I)
        Next I

        ' The outer polygon, row 0, is scanned separately over D(5) points.
        XMAX2 = 0
        YMAX2 = 0
        For I = 0 To D(5) - 1
            If XMAX2 < X(0, I) Then XMAX2 = X(0, I)
            If YMAX2 < Y(0, I) Then YMAX2 = Y(0, I)
        Next I

        SSCALE = 1
        ' In each axis the larger extent of the two shapes is mapped to 200 units before GSCALE is
        ' applied.
        If XMAX > XMAX2 Then XSCALE = 200 / XMAX Else XSCALE = 200 / XMAX2
        If YMAX > YMAX2 Then YSCALE = 200 / YMAX Else YSCALE = 200 / YMAX2

        ' The smaller axis factor is kept so both axes fit. Example: outline maxima (100,50) and
        ' hole maxima (40,80) give XSCALE = 2 and YSCALE = 2.5, so SSCALE = 2*GSCALE.
        If XSCALE > YSCALE Then SSCALE = YSCALE * GSCALE Else SSCALE = XSCALE * GSCALE
        ' Setting the flag here lets later Paint events redraw. The call below draws immediately,
        ' without waiting for a repaint.
        drawflag = True
        Call GraphicsRedraw()
    End Sub
    '-------Keypress
    Private Sub TextBox602_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox602.KeyPress
        ' Only digits, "." and Backspace get through. Enter fails the same test, so it is marked
        ' handled too before focus moves.
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) _
        And CStr(e.KeyChar) <> "." And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
        '--文字がEnterKeyなら次の入力欄へ
        If e.KeyChar = Chr(13) Then
            ' Enter order for the first group: TextBox602, then TextBox2, then TextBox604 through
            ' TextBox607, ending in DataGrid1.
            TextBox2.Focus()
        End If
    End Sub
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Every numeric box below uses the same filter as TextBox602. Each differs only in where
        ' Enter sends focus.
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) _
        And CStr(e.KeyChar) <> "." And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
        '--文字がEnterKeyなら次の入力欄へ
        If e.KeyChar = Chr(13) Then
            TextBox604.Focus()
        End If
    End Sub

    Private Sub TextBox604_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox604.KeyPress
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) _
        And CStr(e.KeyChar) <> "." And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
        '--文字がEnterKeyなら次の入力欄へ
        If e.KeyChar = Chr(13) Then
            TextBox605.Focus()
        End If
    End Sub

    Private Sub TextBox605_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox605.KeyPress
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) _
        And CStr(e.KeyChar) <> "." And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
        '--文字がEnterKeyなら次の入力欄へ
        If e.KeyChar = Chr(13) Then
            TextBox606.Focus()
        End If
    End Sub

    Private Sub TextBox606_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox606.KeyPress
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) _
        And CStr(e.KeyChar) <> "." And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
        '--文字がEnterKeyなら次の入力欄へ
        If e.KeyChar = Chr(13) Then
            TextBox607.Focus()
        End If
    End Sub

    Private Sub TextBox607_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox607.KeyPress
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) _
        And CStr(e.KeyChar) <> "." And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
        '--文字がEnterKeyなら次の入力欄へ
        If e.KeyChar = Chr(13) Then
            ' The last box of each group hands focus to its grid. 608 to 610 lead to DataGrid2,
            ' 611 to 613 to DataGrid3, 614 to 616 to DataGrid4, and 617 to 619 to DataGrid5.
            DataGrid1.Focus()
        End If
    End Sub

    Private Sub TextBox608_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox608.KeyPress
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) _
        And CStr(e.KeyChar) <> "." And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
        '--文字がEnterKeyなら次の入力欄へ
        If e.KeyChar = Chr(13) Then
            TextBox609.Focus()
        End If
    End Sub

    Private Sub TextBox609_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox609.KeyPress
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) _
        And CStr(e.KeyChar) <> "." And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
        '--文字がEnterKeyなら次の入力欄へ
        If e.KeyChar = Chr(13) Then
            TextBox610.Focus()
        End If
    End Sub

    Private Sub TextBox610_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox610.KeyPress
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) _
        And CStr(e.KeyChar) <> "." And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
        '--文字がEnterKeyなら次の入力欄へ
        If e.KeyChar = Chr(13) Then
            DataGrid2.Focus()
        End If
    End Sub

    Private Sub TextBox611_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox611.KeyPress
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) _
        And CStr(e.KeyChar) <> "." And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
        '--文字がEnterKeyなら次の入力欄へ
        If e.KeyChar = Chr(13) Then
            TextBox612.Focus()
        End If
    End Sub

    Private Sub TextBox612_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox612.KeyPress
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) _
        And CStr(e.KeyChar) <> "." And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
        '--文字がEnterKeyなら次の入力欄へ
        If e.KeyChar = Chr(13) Then
            TextBox613.Focus()
        End If
    End Sub

    Private Sub TextBox613_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox613.KeyPress
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) _
        And CStr(e.KeyChar) <> "." And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
        '--文字がEnterKeyなら次の入力欄へ
        If e.KeyChar = Chr(13) Then
            DataGrid3.Focus()
        End If
    End Sub

    Private Sub TextBox614_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox614.KeyPress
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) _
        And CStr(e.KeyChar) <> "." And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
        '--文字がEnterKeyなら次の入力欄へ
        If e.KeyChar = Chr(13) Then
            TextBox615.Focus()
        End If
    End Sub

    Private Sub TextBox615_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox615.KeyPress
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) _
        And CStr(e.KeyChar) <> "." And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
        '--文字がEnterKeyなら次の入力欄へ
        If e.KeyChar = Chr(13) Then
            TextBox616.Focus()
        End If
    End Sub

    Private Sub TextBox616_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox616.KeyPress
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) _
        And CStr(e.KeyChar) <> "." And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
        '--文字がEnterKeyなら次の入力欄へ
        If e.KeyChar = Chr(13) Then
            DataGrid4.Focus()
        End If
    End Sub

    Private Sub TextBox617_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox617.KeyPress
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) _
        And CStr(e.KeyChar) <> "." And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
        '--文字がEnterKeyなら次の入力欄へ
        If e.KeyChar = Chr(13) Then
            TextBox618.Focus()
        End If
    End Sub

    Private Sub TextBox618_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox618.KeyPress
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) _
        And CStr(e.KeyChar) <> "." And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
        '--文字がEnterKeyなら次の入力欄へ
        If e.KeyChar = Chr(13) Then
            TextBox619.Focus()
        End If
    End Sub

    Private Sub TextBox619_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox619.KeyPress
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) _
        And CStr(e.KeyChar) <> "." And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
        '--文字がEnterKeyなら次の入力欄へ
        If e.KeyChar = Chr(13) Then
            DataGrid5.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clears the 6xx input boxes when data is re-entered. It is called from the Yes branch of
    ''' Button602_Click.
    ''' </summary>
    Private Sub TextBoxCls()
        TextBox602.Text = ""
        TextBox604.Text = ""
        TextBox605.Text = ""
        TextBox606.Text = ""
        TextBox607.Text = ""
        TextBox608.Text = ""
        TextBox609.Text = ""
        TextBox610.Text = ""
        TextBox611.Text = ""
        TextBox612.Text = ""
        TextBox613.Text = ""
        TextBox614.Text = ""
        TextBox615.Text = ""
        TextBox616.Text = ""
        TextBox617.Text = ""
        TextBox618.Text = ""
        TextBox619.Text = ""
    End Sub

    Private Sub PictureBoxCls()
        ' This only repaints the control. The bitmap in Image stays until GraphicsRedraw replaces
        ' it.
        PictureBox601.Refresh()
    End Sub

    Private Sub DataGrid1_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles DataGrid1.Navigate

    End Sub

    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged

    End Sub

    Private Sub DataGrid1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGrid1.KeyDown

    End Sub

    Private Sub DataGrid1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGrid1.KeyPress

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub PictureBox602_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox602.Click

    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click

    End Sub

    Private Sub TextBox609_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox611.TextChanged

    End Sub

    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.Click

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Hook callback matching tagCBTProc. When nCode is 5, it moves the window whose handle arrives
    ''' in wParam to screen position (950,550), keeping its size through the flag value 21, and
    ''' removes the hook so later events are not handled.
    ''' </summary>
    Private Function CBTProc(ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As Integer) As Integer

        ' Errors in the hook body are ignored here, so no failure from SetWindowPos or
        ' UnhookWindowsHookEx leaves the callback.
        On Error Resume Next

        Dim ret As Integer
        If nCode = 5 Then
            '//SetWindowPos fucntion moves the windows
            Dim x As Integer = 950
            Dim y As Integer = 550
            SetWindowPos(wParam, IntPtr.Zero, x, y, 0, 0, 21)

            '//must unhook
            UnhookWindowsHookEx(intHookProcHandle)
        End If

        CBTProc = ret

        On Error GoTo 0

    End Function
    ''' <summary>
    ''' Callback signature that SetWindowsHookEx below takes as lpfn. CBTProc has this shape.
    ''' </summary>
    Public Delegate Function tagCBTProc(ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As Integer) As Integer
    Public Declare Function SetWindowPos Lib "user32.dll" _
    (ByVal hWnd As IntPtr, ByVal hWndInsertAfter As IntPtr, ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal uFlags As _
    Integer) As Integer

    Public Declare Function UnhookWindowsHookEx Lib "user32.dll" (ByVal hhk As Integer) As Integer
    Public Declare Function GetWindowLong Lib "user32.dll" Alias "GetWindowLongA" (ByVal hWnd As IntPtr, ByVal nIndex As Integer) As Integer
    Public Declare Function GetCurrentThreadId Lib "kernel32.dll" () As Integer
    Public Declare Function SetWindowsHookEx Lib "user32.dll" Alias "SetWindowsHookExA" (ByVal idHook As Integer, ByVal lpfn As tagCBTProc, ByVal hmod As IntPtr, ByVal dwThreadId As Integer) As Integer
    Const GWL_HINSTANCE As Integer = -6
    Const WH_CBT As Integer = 5

    Private Shared _instance As Form6
    ''' <summary>
    ''' Creates the form lazily and again after it has been disposed, so callers can reopen it after
    ''' a close. Otherwise they get the form that is already open.
    ''' </summary>
    Public Shared ReadOnly Property Instance() As Form6
        Get
            If _instance Is Nothing OrElse _
               _instance.IsDisposed = True Then
                _instance = New Form6
            End If
            Return _instance
        End Get

    End Property
    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
        ' Maps the chosen text to a zoom factor. "自動" counts as 1. Text that matches no case
        ' leaves GSCALE as it was, but the plot is still recomputed and redrawn.
        Select Case ComboBox6.Text
            Case "自動"
                GSCALE = 1
            Case "500%"
                GSCALE = 5
            Case "400%"
                GSCALE = 4
            Case "300%"
                GSCALE = 3
            Case "250%"
                GSCALE = 2.5
            Case "200%"
                GSCALE = 2
            Case "150%"
                GSCALE = 1.5
            Case "125%"
                GSCALE = 1.25
            Case "1000%"
                GSCALE = 10
        End Select
        Call PictureBoxCls()
        ' GraphicsCALC must run after GSCALE changes, because SSCALE multiplies by it. It also
        ' redraws, and the explicit call below redraws once more.
        Call GraphicsCALC()
        Call GraphicsRedraw()
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim containerPanel As New Panel
        containerPanel.Name = "panel1"
        containerPanel.Location = New Point(310, 208)
        containerPanel.Size = New Size(355, 341)
        containerPanel.AutoScroll = True
    End Sub

    Private Sub ComboBox6_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.Enter
        ' Opens the zoom list as soon as the combo box gets focus, so a choice can be made without
        ' clicking the arrow.
        ComboBox6.DroppedDown = True
    End Sub

    Private Sub Label19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
