' Sets up and draws the print preview for the GOPRI form, including paper setup, font choice,
' zoom, a frame, a numbered grid and a date stamp. The page, font and button handlers share one
' path: they copy the shared PPrintSetting into the PrintDocument objects, then call PageSet and
' Show. PrintArea, GridLine and DateTime each take a Graphics object and draw from shared form
' fields (XXTOP, YYTOP, XXWIDTH, YYHEIGHT, PAPERSIZEWIDTH, XXBOTTOM and the fonts). Checkbox
' handlers only enable or disable the inputs that DateTime later reads.
Imports System.Drawing.Printing
Imports System.Drawing

Partial Public Class GOPRI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ticking CheckBoxA enables both group boxes for item A; unticking disables them, keeping
    ''' their values but making them uneditable.
    ''' </summary>
    Private Sub CheckBoxA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxA.CheckedChanged
        GroupBoxA.Enabled = CheckBoxA.Checked
        GroupBoxA2.Enabled = CheckBoxA.Checked
    End Sub

    Private Sub CheckBoxB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxB.CheckedChanged
        GroupBoxB.Enabled = CheckBoxB.Checked
        GroupBoxB2.Enabled = CheckBoxB.Checked
    End Sub

    Private Sub CheckBoxC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxC.CheckedChanged
        GroupBoxC.Enabled = CheckBoxC.Checked
        GroupBoxC2.Enabled = CheckBoxC.Checked
    End Sub

    ''' <summary>
    ''' Enables the X/Y offset inputs only while CheckBoxAS is ticked; DateTime reads this checkbox
    ''' too and uses offset 0 when it is clear.
    ''' </summary>
    Private Sub CheckBoxAS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAS.CheckedChanged
        NumericUpDownAX.Enabled = CheckBoxAS.Checked
        NumericUpDownAY.Enabled = CheckBoxAS.Checked
    End Sub

    Private Sub CheckBoxBS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxBS.CheckedChanged
        NumericUpDownBX.Enabled = CheckBoxBS.Checked
        NumericUpDownBY.Enabled = CheckBoxBS.Checked
    End Sub

    Private Sub CheckBoxCS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxCS.CheckedChanged
        NumericUpDownCX.Enabled = CheckBoxCS.Checked
        NumericUpDownCY.Enabled = CheckBoxCS.Checked
    End Sub

    ''' <summary>
    ''' Opens the list as soon as the box gets focus, so the choices show without a click on the
    ''' arrow.
    ''' </summary>
    Private Sub ComboBoxA1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxA1.Enter
        ComboBoxA1.DroppedDown = True
    End Sub

    Private Sub ComboBoxA2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxA2.Enter
        ComboBoxA2.DroppedDown = True
    End Sub

    Private Sub ComboBoxB1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxB1.Enter
        ComboBoxB1.DroppedDown = True
    End Sub

    Private Sub ComboBoxB2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxB2.Enter
        ComboBoxB2.DroppedDown = True
    End Sub

    Private Sub ComboBoxC_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxC.Enter
        ComboBoxC.DroppedDown = True
    End Sub

    Private Sub ComboBox6_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.Enter
        ComboBox6.DroppedDown = True
    End Sub

    ''' <summary>
    ''' Detaching from the owner before closing leaves the owner without a reference to this closed
    ''' form.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' ボタンが押されたとき
        If (Not Owner Is Nothing) Then
            Owner.RemoveOwnedForm(Me)
        End If
        Close()
    End Sub

    ''' <summary>
    ''' PageSet recomputes the layout, and InvalidatePreview makes the preview control regenerate
    ''' its pages so the new value shows.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        Call PageSet()
        Call PrintPreviewControl1.InvalidatePreview()
    End Sub

    ''' <summary>
    ''' The two Try blocks are separate, so an error from the dialog still lets the page settings be
    ''' reapplied, and the second block runs whatever button closes the dialog.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' 印刷設定ダイアログを表示する
        Try
            ' The dialog is given PPrintSetting itself, so choices confirmed in it go into that
            ' shared object, which the next block hands to the documents.
            PageSetupDialog1.PageSettings = PPrintSetting
            PageSetupDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Try
            ' Only PrintDocument1 and PrintDocument13 get the settings here; ButtonB and ButtonC
            ' also update the other documents.
            PrintDocument1.DefaultPageSettings = PPrintSetting
            PrintDocument13.DefaultPageSettings = PPrintSetting
            Call PageSet()
            Call Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Clicking the form or the preview reapplies the shared page settings and redraws, with the
    ''' same steps as ButtonA.
    ''' </summary>
    Private Sub GOPRI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click, PrintPreviewControl1.Click
        Try
            PrintDocument1.DefaultPageSettings = PPrintSetting
            PrintDocument13.DefaultPageSettings = PPrintSetting
            Call PageSet()
            Call Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ButtonA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonA.Click
        Try
            PrintDocument1.DefaultPageSettings = PPrintSetting
            PrintDocument13.DefaultPageSettings = PPrintSetting
            Call PageSet()
            Call Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Pushes PPrintSetting to all fourteen documents (1 to 13 and 19) before relaying out, so each
    ''' keeps the same paper and margins.
    ''' </summary>
    Private Sub ButtonB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonB.Click
        Try
            PrintDocument1.DefaultPageSettings = PPrintSetting
            PrintDocument2.DefaultPageSettings = PPrintSetting
            PrintDocument3.DefaultPageSettings = PPrintSetting
            PrintDocument4.DefaultPageSettings = PPrintSetting
            PrintDocument5.DefaultPageSettings = PPrintSetting
            PrintDocument6.DefaultPageSettings = PPrintSetting
            PrintDocument7.DefaultPageSettings = PPrintSetting
            PrintDocument8.DefaultPageSettings = PPrintSetting
            PrintDocument9.DefaultPageSettings = PPrintSetting
            PrintDocument10.DefaultPageSettings = PPrintSetting
            PrintDocument11.DefaultPageSettings = PPrintSetting
            PrintDocument12.DefaultPageSettings = PPrintSetting
            PrintDocument13.DefaultPageSettings = PPrintSetting
            PrintDocument19.DefaultPageSettings = PPrintSetting
            Call PageSet()
            Call Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' FreeFile returns an unused file number, so this open does not clash with other files open in
    ''' the program.
    ''' </summary>
    Private Sub ButtonC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonC.Click
        filenum = FreeFile()
        FileOpen(filenum, savefile, OpenMode.Random)
        ComName = TextBoxC.Text

        ' Writes the text as record 800 of the random-access file; only that record is replaced
        ' and the other records stay as they were. This runs outside the Try, so an error opening
        ' or writing the file skips the page update below.
        FilePut(filenum, ComName, 800)
        FileClose(filenum)
        Try
            PrintDocument1.DefaultPageSettings = PPrintSetting
            PrintDocument2.DefaultPageSettings = PPrintSetting
            PrintDocument3.DefaultPageSettings = PPrintSetting
            PrintDocument4.DefaultPageSettings = PPrintSetting
            PrintDocument5.DefaultPageSettings = PPrintSetting
            PrintDocument6.DefaultPageSettings = PPrintSetting
            PrintDocument7.DefaultPageSettings = PPrintSetting
            PrintDocument8.DefaultPageSettings = PPrintSetting
            PrintDocument9.DefaultPageSettings = PPrintSetting
            PrintDocument10.DefaultPageSettings = PPrintSetting
            PrintDocument11.DefaultPageSettings = PPrintSetting
            PrintDocument12.DefaultPageSettings = PPrintSetting
            PrintDocument13.DefaultPageSettings = PPrintSetting
            PrintDocument19.DefaultPageSettings = PPrintSetting
            Call PageSet()
            Call Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Matching is by exact text: two-digit choices carry a leading space, and text that matches no
    ''' case leaves the zoom as it was.
    ''' </summary>
    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
        Select Case ComboBox6.Text
            Case "自動"
                ' Automatic mode lets the control fit the page to its size; every other case turns
                ' it off and sets a fixed factor, 1.0 being 100%.
                PrintPreviewControl1.AutoZoom() = True
            Case "500%"
                PrintPreviewControl1.AutoZoom = False
                PrintPreviewControl1.Zoom = 5.0
            Case "200%"
                PrintPreviewControl1.AutoZoom = False
                PrintPreviewControl1.Zoom = 2.0
            Case "150%"
                PrintPreviewControl1.AutoZoom = False
                PrintPreviewControl1.Zoom = 1.5
            Case "100%"
                PrintPreviewControl1.AutoZoom = False
                PrintPreviewControl1.Zoom = 1.0
            Case " 75%"
                PrintPreviewControl1.AutoZoom = False
                PrintPreviewControl1.Zoom = 0.75
            Case " 50%"
                PrintPreviewControl1.AutoZoom = False
                PrintPreviewControl1.Zoom = 0.5
            Case " 25%"
                PrintPreviewControl1.AutoZoom = False
                PrintPreviewControl1.Zoom = 0.25
            Case " 10%"
                PrintPreviewControl1.AutoZoom = False
                PrintPreviewControl1.Zoom = 0.1
        End Select

    End Sub

    ''' <summary>
    ''' ShowEffects adds the underline, strikeout and colour choices to the dialog; the layout is
    ''' then recomputed and redrawn in a separate Try so a dialog error does not stop it.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' フォント設定ダイアログを表示する
        Try
            FontDialog1.ShowEffects = True
            FontDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Try
            Call PageSet()
            Call Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the frame of the printing area only when WAKUSEN is 1; any other value draws nothing.
    ''' XXTOP is the left edge and YYTOP the top.
    ''' </summary>
    Private Sub PrintArea(ByVal PA As System.Drawing.Graphics)
        With PA
            If WAKUSEN = 1 Then
                .DrawRectangle(Pens.Black, XXTOP, YYTOP, XXWIDTH, YYHEIGHT)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Draws a dotted grid over the printing area, with column numbers above it and row numbers to
    ''' its left, so positions on the page can be read off the preview.
    ''' </summary>
    Private Sub GridLine(ByVal GL As System.Drawing.Graphics)
        With GL
            Dim Pen1 As New Pen(Color.Black)
            Pen1.Width = 0.2
            Pen1.DashStyle = Drawing2D.DashStyle.Dot
            '縦線の場合

            NYYB = 20
            ' Column pitch is fixed at 20 units, and the count is the width divided by 20, rounded
            ' by the format. Example: XXWIDTH 500 gives 25, so 26 lines run from XXTOP to
            ' XXTOP+500.
            NYYA = Format(XXWIDTH / NYYB, "##0")
            ' The counter reuses NYYA, but the upper bound is read once before the loop starts, so
            ' it keeps the count just computed.
            For NYYA = 0 To NYYA
                .DrawLine(Pen1, NYYA * NYYB + XXTOP, YYTOP, NYYA * NYYB + XXTOP, YYTOP + YYHEIGHT)
                ' Each number is placed above the top edge, one text height up, and shifted half a
                ' pitch toward the middle of its column.
                .DrawString(NYYA, FONTST, Brushes.Black, (NYYA * NYYB + XXTOP + NYYB / 2) - .MeasureString(NYYA, FONTST).Height / 2, YYTOP - .MeasureString(NYYA, FONTST).Height)
            Next
            ' Row pitch is the rounded height of a sample string in FONTAP, so rows line up with
            ' lines of that font.
            NXXB = Format(.MeasureString("対数らせんの計算", FONTAP).Height, "##0")
            NXXA = Format(YYHEIGHT / NXXB, "##0")
            For NXXA = 0 To NXXA
                .DrawLine(Pen1, XXTOP, NXXA * NXXB + YYTOP, XXTOP + XXWIDTH, NXXA * NXXB + YYTOP)
                ' Row numbers end at the left edge, because their measured width is subtracted
                ' from XXTOP, and are centred vertically in their row.
                .DrawString(NXXA, FONTST, Brushes.Black, XXTOP - .MeasureString(NXXA, FONTST).Width, (NXXA * NXXB + YYTOP + NXXB / 2) - .MeasureString(NXXA, FONTST).Height / 2)
            Next
            ' The pen is created on each call, so it is disposed here; the shared Pens.Black is
            ' not.
            Pen1.Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Draws the date from DateTimePickerA at a corner chosen in ComboBoxA2, with an optional
    ''' underline and box, moved by the user's X/Y offset.
    ''' </summary>
    Private Sub DateTime(ByVal DT As System.Drawing.Graphics)
        With DT
            ' Coordinates are stored as Integer, so fractional positions are rounded before
            ' drawing. Each corner case uses its own pair of slots.
            Dim ZXXX(9) As Integer

            If CheckBoxAS.Checked = True Then
                ' The displayed text of each numeric box is converted to the offset.
                AXXX = NumericUpDownAX.Text
                AYYY = NumericUpDownAY.Text
            Else
                AXXX = 0
                AYYY = 0
            End If

            ' A
            If CheckBoxA.Checked = True Then
                Dim Datemoji As String

                ' An empty choice is treated exactly like top right. Any text not listed falls
                ' through every case and draws nothing.
                Select Case ComboBoxA2.Text
                    Case ""
                        ' Right corners start from the paper width minus XXBOTTOM. The underline
                        ' and box run from this x minus the text width up to x, matching text that
                        ' ends at x.
                        ZXXX(0) = PAPERSIZEWIDTH - XXBOTTOM + AXXX
                        ' Top corners sit three line heights above the area. Example: YYTOP 100
                        ' and line height 12 give y = 100 - 36 = 64, before the Y offset.
                        ZXXX(1) = YYTOP - .MeasureString(DateTimePickerA.Value, FONTA).Height * 3 + AYYY

                        If ComboBoxA1.Text = "" Then
                            ' An empty format box falls back to a fixed year-month-day pattern;
                            ' otherwise its text is used as the Format pattern.
                            Datemoji = Format(DateTimePickerA.Value, "yyyy年M月d日")
                        Else
                            Datemoji = Format(DateTimePickerA.Value, ComboBoxA1.Text)
                        End If

                        .DrawString(Datemoji, FONTA, Brushes.Black, ZXXX(0), ZXXX(1), stringFormat02)

                        If CheckBoxAU.Checked = True Then
                            ' The underline is drawn at the bottom of the text box, y plus one
                            ' text height, spanning the text width.
                            .DrawLine(Pens.Black, (ZXXX(0) - .MeasureString(Datemoji, FONTA).Width), ZXXX(1) + .MeasureString(Datemoji, FONTA).Height, ZXXX(0), ZXXX(1) + .MeasureString(Datemoji, FONTA).Height)
                        End If

                        If CheckBoxAB.Checked = True Then
                            .DrawRectangle(Pens.Black, (ZXXX(0) - .MeasureString(Datemoji, FONTA).Width), ZXXX(1), .MeasureString(Datemoji, FONTA).Width, .MeasureString(Datemoji, FONTA).Height)
                        End If

                    Case "右上"
                        ZXXX(2) = PAPERSIZEWIDTH - XXBOTTOM + AXXX
                        ZXXX(3) = YYTOP - .MeasureString(DateTimePickerA.Value, FONTA).Height * 3 + AYYY

                        If ComboBoxA1.Text = "" Then
                            Datemoji = Format(DateTimePickerA.Value, "yyyy年M月d日")
                        Else
                            Datemoji = Format(DateTimePickerA.Value, ComboBoxA1.Text)
                        End If

                        .DrawString(Datemoji, FONTA, Brushes.Black, ZXXX(2), ZXXX(3), stringFormat02)

                        If CheckBoxAU.Checked = True Then
                            .DrawLine(Pens.Black, (ZXXX(2) - .MeasureString(Datemoji, FONTA).Width), ZXXX(3) + .MeasureString(Datemoji, FONTA).Height, ZXXX(2), ZXXX(3) + .MeasureString(Datemoji, FONTA).Height)
                        End If

                        If CheckBoxAB.Checked = True Then
                            .DrawRectangle(Pens.Black, (ZXXX(2) - .MeasureString(Datemoji, FONTA).Width), ZXXX(3), .MeasureString(Datemoji, FONTA).Width, .MeasureString(Datemoji, FONTA).Height)
                        End If

                    Case "左上"
                        ' Left corners start at XXTOP and use stringFormat03. The underline and
                        ' box extend rightward from x by the text width.
                        ZXXX(4) = XXTOP + AXXX
                        ZXXX(5) = YYTOP - .MeasureString(DateTimePickerA.Value, FONTA).Height * 3 + AYYY

                        If ComboBoxA1.Text = "" Then
                            Datemoji = Format(DateTimePickerA.Value, "yyyy年M月d日")
                        Else
                            Datemoji = Format(DateTimePickerA.Value, ComboBoxA1.Text)
                        End If

                        .DrawString(Datemoji, FONTA, Brushes.Black, ZXXX(4), ZXXX(5), stringFormat03)

                        If CheckBoxAU.Checked = True Then
                            .DrawLine(Pens.Black, ZXXX(4), ZXXX(5) + .MeasureString(Datemoji, FONTA).Height, ZXXX(4) + .MeasureString(Datemoji, FONTA).Width, ZXXX(5) + .MeasureString(Datemoji, FONTA).Height)
                        End If

                        If CheckBoxAB.Checked = True Then
                            .DrawRectangle(Pens.Black, ZXXX(4), ZXXX(5), .MeasureString(Datemoji, FONTA).Width, .MeasureString(Datemoji, FONTA).Height)
                        End If


                    Case "右下"
                        ZXXX(6) = PAPERSIZEWIDTH - XXBOTTOM + AXXX
                        ' Bottom corners sit three line heights below the bottom edge, YYTOP +
                        ' YYHEIGHT; the offsets still apply.
                        ZXXX(7) = (YYTOP + YYHEIGHT) + .MeasureString(DateTimePickerA.Value, FONTA).Height * 3 + AYYY

                        If ComboBoxA1.Text = "" Then
                            Datemoji = Format(DateTimePickerA.Value, "yyyy年M月d日")
                        Else
                            Datemoji = Format(DateTimePickerA.Value, ComboBoxA1.Text)
                        End If

                        .DrawString(Datemoji, FONTA, Brushes.Black, ZXXX(6), ZXXX(7), stringFormat02)

                        If CheckBoxAU.Checked = True Then
                            .DrawLine(Pens.Black, (ZXXX(6) - .MeasureString(Datemoji, FONTA).Width), ZXXX(7) + .MeasureString(Datemoji, FONTA).Height, ZXXX(6), ZXXX(7) + .MeasureString(Datemoji, FONTA).Height)
                        End If

                        If CheckBoxAB.Checked = True Then
                            .DrawRectangle(Pens.Black, (ZXXX(6) - .MeasureString(Datemoji, FONTA).Width), ZXXX(7), .MeasureString(Datemoji, FONTA).Width, .MeasureString(Datemoji, FONTA).Height)
                        End If

                    Case "左下"
                        ZXXX(8) = XXTOP + AXXX
                        ZXXX(9) = (YYTOP + YYHEIGHT) + .MeasureString(DateTimePickerA.Value, FONTA).Height * 3 + AYYY

                        If ComboBoxA1.Text = "" Then
                            Datemoji = Format(DateTimePickerA.Value, "yyyy年M月d日")
                        Else
                            Datemoji = Format(DateTimePickerA.Value, ComboBoxA1.Text)
                        End If

                        .DrawString(Datemoji, FONTA, Brushes.Black, ZXXX(8), ZXXX(9), stringFormat03)

                        If CheckBoxAU.Checked = True Then
                            .DrawLine(Pens.Black, ZXXX(8), ZXXX(9) + .MeasureString(Datemoji, FONTA).Height, ZXXX(8) + .MeasureString(Datemoji, FONTA).Width, ZXXX(9) + .MeasureString(Datemoji, FONTA).Height)
                        End If

                        If CheckBoxAB.Checked = True Then
                            .DrawRectangle(Pens.Black, ZXXX(8), ZXXX(9), .MeasureString(Datemoji, FONTA).Width, .MeasureString(Datemoji, FONTA).Height)
                        End If


                End Select
            End If

        End With
    End Sub

End Class
