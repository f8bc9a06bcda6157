' Validates the groundwater-lowering layout entered on this form and writes it to the
' random-access file named by savefile. Button601_Click opens the file first, so every early exit
' closes it before leaving. It reads the tier count D(13), from 1 to 5, and for each tier reads
' the planned drawdown into T, the well count into W(0, n), the vertex count into D(31..35) and
' the layout type into D(23..27). It then checks the summed drawdown, reads tier coordinates from
' the grids into X and Y, and derives pipe lengths, the total well count and the tier-1 centroid.
' After a Yes/No confirmation it writes fixed record ranges and closes the form.
Partial Public Class Form6
    Inherits System.Windows.Forms.Form

    Private Sub Button601_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button601.Click


        ' The file is opened before any validation, so each Exit Sub or jump below closes filenum
        ' first; PictureBoxCls runs on every click, including clicks that fail validation.
        filenum = FreeFile()
        FileOpen(filenum, savefile, OpenMode.Random, OpenAccess.Default, OpenShare.Default, -1)
        PictureBoxCls()

        ' TextBox602 is required and read only when D(2) is 2. Records 49, 61 and 64 are written
        ' at this point, before the remaining checks, so they keep the new value even if a later
        ' check rejects the input.
        If D(2) = 2 Then
            If TextBox602.Text = "" Then
                Msg2 = MsgBox("影響範囲が未入力です", 0, "データ入力ミス")
                FileClose(filenum)
                Exit Sub
            End If
            D(11) = TextBox602.Text
            ' D(11) also goes to records 49 and 61 here, and to C(11) and U(11), which Save As
            ' writes from memory. Record 64 is written again by the loop at the end.
            C(11) = D(11)
            U(11) = D(11)
            FilePut(filenum, D(11), 49)
            FilePut(filenum, D(11), 61)
            FilePut(filenum, D(11), 64)
        End If

        If TextBox604.Text = "" Then
            Msg2 = MsgBox("ヘッダーパイプ設置段数が未入力です", 0, "データ入力ミス")
            FileClose(filenum)
            Exit Sub
        End If
        D1 = TextBox604.Text
        ' The tier count must lie between 1 and 5, which matches DataGrid1 to DataGrid5 and D(31)
        ' to D(35). Only the upper-limit failure also clears the text boxes.
        If D1 < 1 Then
            Msg2 = MsgBox("配置段数は1以上です", 0, "配置段数入力ミス")
            FileClose(filenum)
            Exit Sub
        End If
        If D1 > 5 Then
            Msg2 = MsgBox("配置段数は5以下です", 0, "配置段数入力ミス")
            TextBoxCls()
            FileClose(filenum)
            Exit Sub
        End If

        ' T is cleared so tiers beyond D(13) are saved as 0 in records 384 to 391.
        For I = 0 To 7
            T(I) = 0
        Next I
        D(13) = TextBox604.Text

        If TextBox605.Text = "" Then
            Msg2 = MsgBox("第1断目の水位低下計画量が未入力です", 0, "データ入力ミス")
            FileClose(filenum)
            Exit Sub
        End If
        T(0) = TextBox605.Text

        If TextBox606.Text = "" Then
            Msg2 = MsgBox("第1断目のウエル本数が未入力です", 0, "データ入力ミス")
            FileClose(filenum)
            Exit Sub
        End If
        W(0, 0) = TextBox606.Text

        If TextBox607.Text = "" Then
            Msg2 = MsgBox("第1断目の変化点数が未入力です", 0, "データ入力ミス")
            FileClose(filenum)
            Exit Sub
        End If
        ' The vertex count must lie between 2 and 12 because X and Y hold columns 0 to 11 per
        ' tier. A count above 12 closes the file and jumps to J380, which reopens the form instead
        ' of simply exiting.
        If CDbl(TextBox607.Text) > 12 Then
            Msg2 = MsgBox("第1断目の変化点数は12以下です", 0, "変化点数入力ミス")
            FileClose(filenum)
            GoTo J380
        End If
        D(31) = TextBox607.Text
        If D(31) < 2 Then
            Msg2 = MsgBox("第1断目の変化点数は2以上です", 0, "変化点数入力ミス")
            FileClose(filenum)
            Exit Sub
        End If

        ' If none of the three buttons is checked, D(23) keeps whatever value it already held.
        ' Type 3 later requires exactly 4 vertices, and type 2 requires at least 2 wells.
        If RadioButton601.Checked = True Then
            D(23) = 1
        ElseIf RadioButton602.Checked = True Then
            D(23) = 2
        ElseIf RadioButton1.Checked = True Then
            D(23) = 3
        End If

        ' Each tier-count test skips the remaining tiers. The stacked labels J280 to J255 all land
        ' on the same summing step.
        If D(13) = 1 Then GoTo J255

        If TextBox608.Text = "" Then
            Msg2 = MsgBox("第2断目の水位低下計画量が未入力です", 0, "データ入力ミス")
            FileClose(filenum)
            Exit Sub
        End If
        T(1) = TextBox608.Text

        If TextBox609.Text = "" Then
            Msg2 = MsgBox("第2断目のウエル本数が未入力です", 0, "データ入力ミス")
            FileClose(filenum)
            Exit Sub
        End If
        W(0, 1) = TextBox609.Text

        If TextBox610.Text = "" Then
            Msg2 = MsgBox("第2断目の変化点数が未入力です", 0, "データ入力ミス")
            FileClose(filenum)
            Exit Sub
        End If
        If CDbl(TextBox610.Text) > 12 Then
            Msg2 = MsgBox("第2断目の変化点数は12以下です", 0, "変化点数入力ミス")
            FileClose(filenum)
            GoTo J380
        End If
        D(32) = TextBox610.Text
        If D(32) < 2 Then
            Msg2 = MsgBox("第2断目の変化点数は2以上です", 0, "変化点数入力ミス")
            FileClose(filenum)
            Exit Sub
        End If

        If RadioButton603.Checked = True Then
            D(24) = 1
        ElseIf RadioButton604.Checked = True Then
            D(24) = 2
        ElseIf RadioButton2.Checked = True Then
            D(24) = 3
        End If

        If D(13) = 2 Then GoTo J560

        If TextBox611.Text = "" Then
            Msg2 = MsgBox("第3断目の水位低下計画量が未入力です", 0, "データ入力ミス")
            FileClose(filenum)
            Exit Sub
        End If
        T(2) = TextBox611.Text

        If TextBox612.Text = "" Then
            Msg2 = MsgBox("第3断目のウエル本数が未入力です", 0, "データ入力ミス")
            FileClose(filenum)
            Exit Sub
        End If
        W(0, 2) = TextBox612.Text

        If TextBox613.Text = "" Then
            Msg2 = MsgBox("第3断目の変化点数が未入力です", 0, "データ入力ミス")
            FileClose(filenum)
            Exit Sub
        End If
        If CDbl(TextBox613.Text) > 12 Then
            Msg2 = MsgBox("第3断目の変化点数は12以下です", 0, "変化点数入力ミス")
            FileClose(filenum)
            GoTo J380
        End If
        D(33) = TextBox613.Text
        If D(33) < 2 Then
            Msg2 = MsgBox("第3断目の変化点数は2以上です", 0, "変化点数入力ミス")
            FileClose(filenum)
            Exit Sub
        End If

        If RadioButton605.Checked = True Then
            D(25) = 1
        ElseIf RadioButton606.Checked = True Then
            D(25) = 2
        ElseIf RadioButton3.Checked = True Then
            D(25) = 3
        End If

        If D(13) = 3 Then GoTo J270

        If TextBox614.Text = "" Then
            Msg2 = MsgBox("第4断目の水位低下計画量が未入力です", 0, "データ入力ミス")
            FileClose(filenum)
            Exit Sub
        End If
        T(3) = TextBox614.Text

        If TextBox615.Text = "" Then
            Msg2 = MsgBox("第4断目のウエル本数が未入力です", 0, "データ入力ミス")
            FileClose(filenum)
            Exit Sub
        End If
        W(0, 3) = TextBox615.Text

        If TextBox616.Text = "" Then
            Msg2 = MsgBox("第4断目の変化点数が未入力です", 0, "データ入力ミス")
            FileClose(filenum)
            Exit Sub
        End If
        If CDbl(TextBox616.Text) > 12 Then
            Msg2 = MsgBox("第4断目の変化点数は12以下です", 0, "変化点数入力ミス")
            FileClose(filenum)
            GoTo J380
        End If
        D(34) = TextBox616.Text
        If D(34) < 2 Then
            Msg2 = MsgBox("第4断目の変化点数は2以上です", 0, "変化点数入力ミス")
            FileClose(filenum)
            Exit Sub
        End If

        If RadioButton607.Checked = True Then
            D(26) = 1
        ElseIf RadioButton608.Checked = True Then
            D(26) = 2
        ElseIf RadioButton4.Checked = True Then
            D(26) = 3
        End If

        If D(13) = 4 Then GoTo J280

        If TextBox617.Text = "" Then
            Msg2 = MsgBox("第5断目の水位低下計画量が未入力です", 0, "データ入力ミス")
            FileClose(filenum)
            Exit Sub
        End If
        T(4) = TextBox617.Text

        If TextBox618.Text = "" Then
            Msg2 = MsgBox("第5断目のウエル本数が未入力です", 0, "データ入力ミス")
            FileClose(filenum)
            Exit Sub
        End If
        W(0, 4) = TextBox618.Text

        If TextBox619.Text = "" Then
            Msg2 = MsgBox("第5断目の変化点数が未入力です", 0, "データ入力ミス")
            FileClose(filenum)
            Exit Sub
        End If
        If CDbl(TextBox619.Text) > 12 Then
            Msg2 = MsgBox("第5断目の変化点数は12以下です", 0, "変化点数入力ミス")
            FileClose(filenum)
            GoTo J380
        End If
        D(35) = TextBox619.Text
        If D(35) < 2 Then
            Msg2 = MsgBox("第5断目の変化点数は2以上です", 0, "変化点数入力ミス")
            FileClose(filenum)
            Exit Sub
        End If

        If RadioButton609.Checked = True Then
            D(27) = 1
        ElseIf RadioButton610.Checked = True Then
            D(27) = 2
        ElseIf RadioButton5.Checked = True Then
            D(27) = 3
        End If
J280:
J270:
J560:
J255:
        SUII = 0


        For I = 0 To D(13) - 1
            ANS1 = Str(I + 1) + "段目の水位低下計画量が未入力です"
            ANS2 = Str(I + 1) + "段目のウエル本数が未入力です"
            ANS3 = Str(I + 1) + "段目のヘッダーパイプ設置変化点数が未入力です"
            ANS4 = Str(I + 1) + "段目の開放型の場合ウエルポイントの本数は2本以上を入力してください"
            ANS5 = Str(I + 1) + "段目の開放並列型の場合ヘッダーパイプ設置変化点数は4点で入力してください"
            If T(I) <= 0 Then
                Msg2 = MsgBox(ANS1, 0, "データ入力ミス")
                GoTo J445
            End If

            If W(0, I) <= 0 Then
                Msg2 = MsgBox(ANS2, 0, "データ入力ミス")
                GoTo J445
            End If

            If D(31 + I) <= 0 Then
                Msg2 = MsgBox(ANS3, 0, "データ入力ミス")
                GoTo J445
            End If

            If D(23 + I) = 3 And (D(31 + I) < 4 Or D(31 + I) > 4) Then
                Msg2 = MsgBox(ANS5, 0, "データ入力ミス")
                GoTo J445
            End If
            If D(23 + I) = 2 Then
                If W(0, I) <= 1 Then
                    Msg2 = MsgBox(ANS4, 0, "データ入力ミス")
                    GoTo J445
                End If
            End If
            SUII = SUII + T(I)
        Next I

        ' The required total drawdown is C(4) when D(0) is 1 and U(2) otherwise. For example,
        ' tiers with 2.0 and 1.5 give SUII 3.5, so a required 4 is rejected.
        If D(0) = 1 Then
            ANS13 = Str(C(4))
            If C(4) > SUII Then
                Msg2 = MsgBox("各段の水位低下量の合計が全体の計画低下量(" + ANS13 + " m)に達していませんので水位低下計画量を変更して下さい", 0, "データ入力ミス")
                FileClose(filenum)
                Exit Sub
            End If
        Else
            ANS13 = Str(U(2))
            If U(2) > SUII Then
                Msg2 = MsgBox("各段の水位低下量の合計が全体の計画低下量(" + ANS13 + " m)に達していませんので水位低下計画量を変更して下さい", 0, "データ入力ミス")
                FileClose(filenum)
                Exit Sub
            End If
        End If

        GoTo J605
J445:

        FileClose(filenum)
        Exit Sub

J605:

        ' Rows 1 to 8 and columns 0 to 11 are zeroed, so unused tiers and vertices are saved as 0.
        ' X and Y rows are 1-based by tier, whereas T and W are 0-based.
        For I = 1 To 8
            For I1 = 0 To 11
                X(I, I1) = 0
                Y(I, I1) = 0
            Next I1
        Next I

        For I = 0 To 7
            W(1, I) = 0
        Next I

        For I = 0 To D(31) - 1
            ANS1 = "第1断目No." + Str(I + 1) + "のX座標が未入力でが未入力です"
            ANS2 = "第1断目No." + Str(I + 1) + "のY座標が未入力でが未入力です"
            If DataGrid1.Item(I, 1) = "" Then
                Msg2 = MsgBox(ANS1, 0, "データ入力ミス")
                FileClose(filenum)
                Exit Sub
            End If
            X(1, I) = DataGrid1.Item(I, 1)
            If DataGrid1.Item(I, 2) = "" Then
                Msg2 = MsgBox(ANS2, 0, "データ入力ミス")
                FileClose(filenum)
                Exit Sub
            End If
            Y(1, I) = DataGrid1.Item(I, 2)
        Next I

        If D(13) = 1 Then GoTo J615

        For I = 0 To D(32) - 1
            ANS1 = "第2断目No." + Str(I + 1) + "のX座標が未入力でが未入力です"
            ANS2 = "第2断目No." + Str(I + 1) + "のY座標が未入力でが未入力です"
            If DataGrid2.Item(I, 1) = "" Then
                Msg2 = MsgBox(ANS1, 0, "データ入力ミス")
                FileClose(filenum)
                Exit Sub
            End If
            X(2, I) = DataGrid2.Item(I, 1)
            If DataGrid2.Item(I, 2) = "" Then
                Msg2 = MsgBox(ANS2, 0, "データ入力ミス")
                FileClose(filenum)
                Exit Sub
            End If
            Y(2, I) = DataGrid2.Item(I, 2)
        Next I

        If D(13) = 2 Then GoTo J620

        For I = 0 To D(33) - 1
            ANS1 = "第3断目No." + Str(I + 1) + "のX座標が未入力でが未入力です"
            ANS2 = "第3断目No." + Str(I + 1) + "のY座標が未入力でが未入力です"
            If DataGrid3.Item(I, 1) = "" Then
                Msg2 = MsgBox(ANS1, 0, "データ入力ミス")
                FileClose(filenum)
                Exit Sub
            End If
            X(3, I) = DataGrid3.Item(I, 1)
            If DataGrid3.Item(I, 2) = "" Then
                Msg2 = MsgBox(ANS2, 0, "データ入力ミス")
                FileClose(filenum)
                Exit Sub
            End If
            Y(3, I) = DataGrid3.Item(I, 2)
        Next I

        If D(13) = 3 Then GoTo J625

        For I = 0 To D(34) - 1
            ANS1 = "第4断目No." + Str(I + 1) + "のX座標が未入力でが未入力です"
            ANS2 = "第4断目No." + Str(I + 1) + "のY座標が未入力でが未入力です"
            If DataGrid4.Item(I, 1) = "" Then
                Msg2 = MsgBox(ANS1, 0, "データ入力ミス")
                FileClose(filenum)
                Exit Sub
            End If
            X(4, I) = DataGrid4.Item(I, 1)
            If DataGrid4.Item(I, 2) = "" Then
                Msg2 = MsgBox(ANS2, 0, "データ入力ミス")
                FileClose(filenum)
                Exit Sub
            End If
            Y(4, I) = DataGrid4.Item(I, 2)
        Next I

        If D(13) = 4 Then GoTo J630

        For I = 0 To D(35) - 1
            ANS1 = "第5断目No." + Str(I + 1) + "のX座標が未入力でが未入力です"
            ANS2 = "第5断目No." + Str(I + 1) + "のY座標が未入力でが未入力です"
            If DataGrid5.Item(I, 1) = "" Then
                Msg2 = MsgBox(ANS1, 0, "データ入力ミス")
                FileClose(filenum)
                Exit Sub
            End If
            X(5, I) = DataGrid5.Item(I, 1)
            If DataGrid5.Item(I, 2) = "" Then
                Msg2 = MsgBox(ANS2, 0, "データ入力ミス")
                FileClose(filenum)
                Exit Sub
            End If
            Y(5, I) = DataGrid5.Item(I, 2)
        Next I

J630:

J625:

J620:

J615:
        ' W(1, n) is the pipe length for tier n + 1. Type 3 adds only segments 0–1 and 2–3, so the
        ' four points form two separate runs. Other types sum consecutive segments, and on the
        ' last step only type 1 adds a closing segment back to vertex 0. For the square (0,0),
        ' (10,0), (10,10), (0,10), type 1 gives 40, type 2 gives 30 and type 3 gives 20.
        For I = 1 To D(13)
            W(1, I - 1) = 0
            If D(22 + I) = 3 Then
                L11 = Math.Sqrt((X(I, 1) - X(I, 0)) ^ 2 + (Y(I, 1) - Y(I, 0)) ^ 2)
                L22 = Math.Sqrt((X(I, 2) - X(I, 3)) ^ 2 + (Y(I, 2) - Y(I, 3)) ^ 2)
                W(1, I - 1) = L11 + L22
            Else
                For I1 = 1 To D(30 + I)
                    If I1 = D(30 + I) Then
                        If D(22 + I) = 1 Then
                            L11 = Math.Sqrt((X(I, I1 - 1) - X(I, 0)) ^ 2 + (Y(I, I1 - 1) - Y(I, 0)) ^ 2)
                        Else
                            L11 = 0
                        End If
                    Else
                        L11 = Math.Sqrt((X(I, I1 - 1) - X(I, I1)) ^ 2 + (Y(I, I1 - 1) - Y(I, I1)) ^ 2)
                    End If
                    W(1, I - 1) = W(1, I - 1) + L11
                Next I1
            End If
        Next I
        ' D(12) is the total well count over the active tiers only.
        D(12) = 0
        For I = 0 To D(13) - 1
            D(12) = D(12) + W(0, I)
        Next I

        ' D(14) and D(15) are the mean X and Y of the tier-1 vertices. D(31) is at least 2 here,
        ' so the division is never by zero. D1 and C1 are reused as accumulators.
        D1 = 0
        C1 = 0
        For I = 0 To D(31) - 1
            D1 = D1 + X(1, I)
            C1 = C1 + Y(1, I)
        Next I
        D(14) = D1 / D(31)
        D(15) = C1 / D(31)

        ' A WH_CBT hook is installed on this thread so that CBTProc receives notifications for
        ' windows this thread creates, including the confirmation box. If SetWindowsHookEx returns
        ' 0, no confirmation is shown and Msg1 keeps its earlier value.
        Dim hInstance As IntPtr, hThread As Integer
        hInstance = GetWindowLong(Me.Handle, GWL_HINSTANCE)
        hThread = GetCurrentThreadId()
        intHookProcHandle = SetWindowsHookEx(WH_CBT, AddressOf CBTProc, hInstance, hThread)
        If (intHookProcHandle <> 0) Then
            GraphicsCALC()
            Msg1 = MsgBox("入力終了ＯＫ", MsgBoxStyle.YesNo)
        End If
        GraphicsCALC()
        GraphicsCALC()
        ' A result of 7 is No. In that case the file is closed and the text boxes and pictures are
        ' cleared without saving anything further.
        If Msg1 = 7 Then
            FileClose(filenum)
            TextBoxCls()
            PictureBoxCls()
            Exit Sub
        End If

        GraphicsCALC()


        ' D(11) to D(15) go to records 64 to 68, overwriting record 64 written earlier with the
        ' same D(11) value.
        J = 64
        For I = 11 To 15
            FilePut(filenum, D(I), J)
            J = J + 1
        Next I

        J = 384
        For I = 0 To 7
            FilePut(filenum, T(I), J)
            J = J + 1
        Next I

        ' W(0, n), the well counts, occupy records 400 to 407, and W(1, n), the pipe lengths,
        ' occupy 408 to 415.
        J = 400
        For I = 0 To 7
            FilePut(filenum, W(0, I), J)
            J = J + 1
        Next I

        J = 408
        For I = 0 To 7
            FilePut(filenum, W(1, I), J)
            J = J + 1
        Next I

        ' X and Y are interleaved, with X at J and Y at J + 1. Eight tiers of 12 vertices give 192
        ' records, 416 to 607, which end exactly where the type and count block starts.
        J = 416
        For I1 = 1 To 8
            For I = 0 To 11
                FilePut(filenum, X(I1, I), J)
                FilePut(filenum, Y(I1, I), J + 1)
                J = J + 2
            Next I
        Next I1

        ' D(23) to D(38) fill records 608 to 623, covering the layout types and the vertex counts.
        J = 608
        For I = 23 To 38
            FilePut(filenum, D(I), J)
            J = J + 1
        Next I

        FileClose(filenum)
        ' NEW6 is set to 9999 only on this completed-save path, just before the form closes.
        NEW6 = 9999
        Me.Close()

        Exit Sub
' This path is reached only after a vertex count over 12, with the file already closed. The form
' closes and a new Form6 is shown modally, so entry restarts on a fresh instance.
J380:
        Me.Close()
        Me.DialogResult = DialogResult.OK
        Dim frm6 As New QUADEMEX.Form6
        frm6.ShowDialog()

    End Sub
End Class
