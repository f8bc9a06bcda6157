' Reads inputs from the random-access file savefile into shared globals, computes drawdown results
' for one or two calculation paths selected by D(0), shows them in two groups of text boxes and
' draws a cross-section on a picture box. FORM10TEIZYOU works on C() and fills TextBox1001-1006,
' drawing on PictureBox1001 through GraphicsRedraw1. FORM10HITEIZYOU works on U() and T() and
' fills TextBox1007-1012, drawing on PictureBox1002 through GraphicsRedraw2. Each calculation
' reopens the file, reads its inputs, writes its results and its 40-point L/SX profile back to
' fixed record numbers, then closes it, so the file is both input and output. D(0)=1 runs only the
' first path, 2 runs only the second and 3 runs both. Drawings are made with CreateGraphics, so
' Paint redraws them once GraphicsP has set drawflag.
Option Explicit On
Public Class Form10
    ''' <summary>
    ''' When NEWF is 999 nothing runs and the form keeps its designer defaults. Otherwise it
    ''' restores the saved state, including results and profiles from earlier runs, then recomputes,
    ''' fills the boxes and draws.
    ''' </summary>
    Private Sub Form10_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If NEWF <> 999 Then
            Me.Text = "単一井戸とみなした場合の水位低下量" & " (" & FilenameDir & ")"
            ' FreeFile returns an unused file number, but filenum is shared. Every routine here
            ' that opens the file overwrites it, so later FilePut and FileClose calls act on
            ' whichever file was opened last.
            filenum = FreeFile()
            ' Random mode reads and writes numbered records starting at 1. Each FileGet below
            ' reads the record given as its last argument into a global of matching type.
            FileOpen(filenum, savefile, OpenMode.Random)
            FileGet(filenum, TITLE, 1)
            FileGet(filenum, PONP, 2)
            ' D(0)..D(10) sit in records 3-13 (J = I + 3).
            For I = 0 To 10
                J = I + 3
                FileGet(filenum, D(I), J)
            Next I
            ' C(0)..C(11) are records 38-49, so C(4), for example, is record 42.
            For I = 0 To 11
                J = I + 38
                FileGet(filenum, C(I), J)
            Next I
            ' U(0)..U(13) are records 50-63.
            For I = 0 To 13
                J = I + 50
                FileGet(filenum, U(I), J)
            Next I
            ' D(11)..D(15) continue at records 64-68.
            For I = 11 To 15
                J = I + 53
                FileGet(filenum, D(I), J)
            Next I
            FileGet(filenum, D(21), 708)
            FileGet(filenum, D(22), 709)
            FileGet(filenum, C(4), 42)
            FileGet(filenum, U(2), 52)
            FileGet(filenum, C(11), 49)
            FileGet(filenum, U(11), 61)
            FileGet(filenum, MODEL, 70)
            FileGet(filenum, IDO, 71)
            FileGet(filenum, FUTO, 72)
            FileGet(filenum, NAISUI, 73)
            FileGet(filenum, SOKO, 74)
            FileGet(filenum, LL, 75)
            FileGet(filenum, GKAN, 76)
            FileGet(filenum, RAMDA1, 77)
            FileGet(filenum, RAMDA2, 78)
            FileGet(filenum, TEKIYOU, 79)
            FileGet(filenum, EIKYO, 80)
            ' GraphicsRedraw1 may recompute SQW, and FORM10TEIZYOU writes it back to this same
            ' record 88.
            FileGet(filenum, SQW, 88)
            FileGet(filenum, SISUI, 90)
            FileGet(filenum, MIKAKE, 91)
            FileGet(filenum, MIKAKER, 92)
            FileGet(filenum, TEIKA, 93)
            FileGet(filenum, T(12), 396)
            FileGet(filenum, TOUSUI, 650)
            FileGet(filenum, KANZAN, 651)
            FileGet(filenum, T(14), 380)
            FileGet(filenum, T(15), 381)
            FileGet(filenum, LWPL, 675)
            FileGet(filenum, LWPL1, 676)
            FileGet(filenum, T(18), 398)
            FileGet(filenum, T(19), 399)
            FileGet(filenum, U(39), 707)
            ' C(12)..C(29) are records 118-135. C(23)..C(29), at 129-135, are the results a
            ' previous FORM10TEIZYOU stored.
            For I = 12 To 29
                J = I + 106
                FileGet(filenum, C(I), J)
            Next I
            ' U(14)..U(33) are records 248-267, with the stored FORM10HITEIZYOU results
            ' U(27)..U(33) at 261-267.
            For I = 14 To 33
                J = I + 234
                FileGet(filenum, U(I), J)
            Next I
            ' The four 40-element profiles occupy consecutive blocks: L(0,*) at 801-840, SX(0,*)
            ' at 841-880, L(1,*) at 881-920 and SX(1,*) at 921-960.
            J = 801
            For I = 0 To 39
                FileGet(filenum, L(0, I), J)
                J = J + 1
            Next I
            J = 841
            For I = 0 To 39
                FileGet(filenum, SX(0, I), J)
                J = J + 1
            Next I
            J = 881
            For I = 0 To 39
                FileGet(filenum, L(1, I), J)
                J = J + 1
            Next I
            J = 921
            For I = 0 To 39
                FileGet(filenum, SX(1, I), J)
                J = J + 1
            Next I
            ' The file is closed here because each calculation below opens it again under a fresh
            ' number.
            FileClose(filenum)
            ' Only D(0)=1 keeps TabPage1001 usable. Every other value, including 3 where both
            ' calculations run, disables TabPage1001 and selects tab index 1.
            If D(0) = 1 Then
                TabPage1002.Enabled = False
                TabControl1001.SelectedIndex = 0
            Else
                TabPage1001.Enabled = False
                TabControl1001.SelectedIndex = 1
            End If

            ' For D(0)=3, TextBoxCls clears nothing, so both groups keep their text.
            TextBoxCls()
            ' Order matters when D(0)=3: FORM10TEIZYOU runs first and leaves TEIKA in record 93
            ' and LWPL in the global, and FORM10HITEIZYOU then writes both back.
            If (D(0) = 1 Or D(0) = 3) Then
                FORM10TEIZYOU()
            End If
            If (D(0) = 2 Or D(0) = 3) Then
                FORM10HITEIZYOU()
            End If
            ' C(23)..C(28), LWPL and MIKAKER still hold what FORM10TEIZYOU computed or read, so
            ' these boxes receive the text it already set.
            If (D(0) = 1 Or D(0) = 3) Then
                TextBox1001.Text = Format(C(23), "###,##0.000") '1001
                If (SISUI = 1) Then
                    TextBox1002.Text = Format(LWPL, "###,##0.000")
                    TextBox1003.Text = Format(MIKAKER, "0.00000E+00")
                Else
                    TextBox1002.Text = Format(C(24), "###,##0.000")
                    TextBox1003.Text = "--------"
                End If
                TextBox1004.Text = Format(C(26), "###,##0.000")
                TextBox1005.Text = Format(C(27), "###,##0.000")
                TextBox1006.Text = Format(C(28), "###,##0.000")
            End If
            ' This repeats what FORM10HITEIZYOU displayed.
            If (D(0) = 2 Or D(0) = 3) Then
                TextBox1007.Text = Format(U(27), "###,##0.000") '1007
                TextBox1008.Text = Format(U(28), "###,##0.000")
                If (SISUI = 1) Then
                    TextBox1009.Text = Format(MIKAKER, "0.00000E+00")
                Else
                    TextBox1009.Text = "--------"
                End If
                TextBox1010.Text = Format(U(30), "###,##0.000")
                TextBox1011.Text = Format(U(31), "###,##0.000")
                TextBox1012.Text = Format(U(32), "###,##0.000")
            End If
            ' GraphicsP sets drawflag so later Paint events repeat the drawing. Only D(0)=1 draws
            ' on PictureBox1001; values 2 and 3 draw PictureBox1002 through GraphicsRedraw2.
            GraphicsP()
            If (D(0) = 1) Then
                GraphicsRedraw1()
            Else
                GraphicsRedraw2()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each click creates and shows another modeless Form8 instance without waiting for it to
    ''' close.
    ''' </summary>
    Private Sub Button1001_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1001.Click
        Dim frm8 As Form8
        frm8 = New Form8
        frm8.Show()
        Exit Sub
    End Sub

    Private Sub Button1002_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1002.Click
        ' On Yes the file number is closed and the form closes. On No, TextBoxCls clears only the
        ' boxes of the path D(0) does not run, so the shown results stay.
        msg = MsgBox("入出力選択画面に戻りますか", MsgBoxStyle.YesNo, "選択画面に戻る")
        If msg = MsgBoxResult.Yes Then
            FileClose(filenum)
            Me.Close()
        Else
            TextBoxCls()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Recomputes from the file's current contents. The picture boxes are refreshed first to erase
    ''' the previous drawing, then each applicable calculation re-reads its inputs, redraws and
    ''' saves.
    ''' </summary>
    Private Sub Button1003_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1003.Click
        TextBoxCls()

        PictureBox1001.Refresh()
        PictureBox1002.Refresh()
        If (D(0) = 1 Or D(0) = 3) Then
            FORM10TEIZYOU()
        End If
        If (D(0) = 2 Or D(0) = 3) Then
            FORM10HITEIZYOU()
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' Reads the first path's inputs and copies C(4), C(19), C(12) and C(13) into C(23), C(26),
    ''' C(27) and C(28). It then computes C(24) and, when SISUI=1, LWPL with the formula chosen by
    ''' TEKIYOU, and derives T(14), T(15) and C(25). Results are shown, written to records 129-135
    ''' and others, drawn with GraphicsRedraw1, and the resulting profile is saved. The file stays
    ''' open across the drawing and closes at the end.
    ''' </summary>
    Sub FORM10TEIZYOU()
        ' Uses its own file number, so it works both from Load, after Load's file is closed, and
        ' from Button1003.
        filenum = FreeFile()
        FileOpen(filenum, savefile, OpenMode.Random)
        FileGet(filenum, TITLE, 1)
        FileGet(filenum, PONP, 2)
        For I = 0 To 10
            J = I + 3
            FileGet(filenum, D(I), J)
        Next I
        For I = 0 To 11
            J = I + 38
            FileGet(filenum, C(I), J)
        Next I
        For I = 11 To 15
            J = I + 53
            FileGet(filenum, D(I), J)
        Next I
        ' Only C(12)..C(22) (records 118-128) are read as inputs here; C(23)..C(29) are produced
        ' below.
        For I = 12 To 22
            J = I + 106
            FileGet(filenum, C(I), J)
        Next I
        FileGet(filenum, D(21), 708)
        FileGet(filenum, D(22), 709)
        FileGet(filenum, C(4), 42)
        FileGet(filenum, U(2), 52)
        FileGet(filenum, C(11), 49)
        FileGet(filenum, U(11), 61)
        FileGet(filenum, MODEL, 70)
        FileGet(filenum, IDO, 71)
        FileGet(filenum, FUTO, 72)
        FileGet(filenum, NAISUI, 73)
        FileGet(filenum, SOKO, 74)
        FileGet(filenum, LL, 75)
        FileGet(filenum, GKAN, 76)
        FileGet(filenum, RAMDA1, 77)
        FileGet(filenum, RAMDA2, 78)
        FileGet(filenum, TEKIYOU, 79)
        FileGet(filenum, EIKYO, 80)
        FileGet(filenum, SQW, 88)
        FileGet(filenum, SISUI, 90)
        FileGet(filenum, MIKAKE, 91)
        FileGet(filenum, MIKAKER, 92)
        FileGet(filenum, TEIKA, 93)
        FileGet(filenum, T(12), 396)

        FileGet(filenum, TOUSUI, 650)
        FileGet(filenum, KANZAN, 651)

        'DATA SETTING 1001-1006
        C(23) = C(4)
        C(26) = C(19)
        C(27) = C(12)
        C(28) = C(13)

        ' H0 is C(2) minus C(4) and is used in cases 4, 8 and 9. For example, C(2)=10 and C(4)=3
        ' give H0=7.
        H0 = C(2) - C(4)
        ' TEKIYOU picks the formula. Where a case takes a distance, C(24) uses C(28) and LWPL uses
        ' MIKAKER when SISUI=1. With SISUI not 1, LWPL copies C(24). A TEKIYOU outside 1-10 leaves
        ' C(24), LWPL and TEIKA as they were.
        Select Case TEKIYOU
            Case 1
                If (SISUI = 1) Then
                    TEIKA = 0.0#
                    ' Example: C(26)=6.2832, C(8)=1, C(3)=1, C(27)=1 and a distance of 2.71828
                    ' give 6.2832/(2π)·ln(2.71828) ≈ 1.0. A distance below C(27) makes the log and
                    ' the result negative.
                    LWPL = C(26) / (2 * Math.PI * C(8) * C(3)) * Math.Log(MIKAKER / C(27))
                    C(24) = C(26) / (2 * Math.PI * C(8) * C(3)) * Math.Log(C(28) / C(27))
                Else
                    TEIKA = 0.0#
                    C(24) = C(26) / (2 * Math.PI * C(8) * C(3)) * Math.Log(C(28) / C(27))
                    LWPL = C(24)
                End If
            Case 2
                If (SISUI = 1) Then
                    TEIKA = 0.0#
                    ' Case 1's result divided by GKAN, so GKAN=2 halves each value.
                    LWPL = C(26) / (2 * Math.PI * C(8) * C(3)) * (1 / GKAN) * Math.Log(MIKAKER / C(27))
                    C(24) = C(26) / (2 * Math.PI * C(8) * C(3)) * (1 / GKAN) * Math.Log(C(28) / C(27))
                Else
                    TEIKA = 0.0#
                    C(24) = C(26) / (2 * Math.PI * C(8) * C(3)) * (1 / GKAN) * Math.Log(C(28) / C(27))
                    LWPL = C(24)
                End If
            Case 3
                If (SISUI = 1) Then
                    ' S3 is the radicand at MIKAKER. When it is negative, TEIKA is set to 1 and
                    ' LWPL takes the full value C(2) instead of a square root.
                    S3 = C(2) ^ 2 - C(26) / (Math.PI * C(8)) * Math.Log(MIKAKER / C(27))
                    If (S3 < 0.0#) Then
                        TEIKA = 1
                        LWPL = C(2)
                    Else
                        TEIKA = 0.0#
                        LWPL = C(2) - Math.Sqrt(C(2) ^ 2 - C(26) / (Math.PI * C(8)) * _
                                                Math.Log(MIKAKER / C(27)))
                    End If
                    ' TEIKA in this branch reflects only the radicand at MIKAKER, not the one at
                    ' C(28).
                    C(24) = C(2) - Math.Sqrt(C(2) ^ 2 - C(26) / (Math.PI * C(8)) * _
                                            Math.Log(C(28) / C(27)))
                Else
                    ' Without a wall the radicand is taken at R, with the same cap.
                    S3 = C(2) ^ 2 - C(26) / (Math.PI * C(8)) * Math.Log(C(28) / C(27))
                    ' Example: C(2)=10 and a log term of 36 give S3=64 and C(24)=10−8=2. A log
                    ' term of 150 gives S3=−50, so TEIKA=1 and C(24)=10.
                    If (S3 < 0.0#) Then
                        TEIKA = 1
                        C(24) = C(2)
                    Else
                        TEIKA = 0.0#
                        C(24) = C(2) - Math.Sqrt(C(2) ^ 2 - C(26) / (Math.PI * C(8)) * _
                                                Math.Log(C(28) / C(27)))
                    End If
                    LWPL = C(24)
                End If
            Case 4
                ' FORU divides the log term below. Example: H0=8, NAISUI=4 and C(27)=0 give
                ' sqrt(4/8)·(12/8)^0.25 ≈ 0.7071·1.1067 ≈ 0.7826. The square root needs
                ' (NAISUI+C(27)/2)/H0 to be zero or more.
                FORU = Math.Sqrt((NAISUI + C(27) / 2) / H0) * ((2 * H0 - NAISUI) / H0) ^ 0.25
                ' This S3 is taken at MIKAKER whatever SISUI is; the branch for SISUI other than 1
                ' recomputes it at C(28).
                S3 = C(2) ^ 2 - C(26) * Math.Log(MIKAKER / C(27)) / (Math.PI * C(8) * FORU)
                If (SISUI = 1) Then
                    If (S3 < 0.0#) Then
                        TEIKA = 1
                        LWPL = C(2)
                    Else
                        TEIKA = 0.0#
                        LWPL = C(2) - Math.Sqrt(C(2) ^ 2 - C(26) / (Math.PI * C(8) * FORU) * _
                                                Math.Log(MIKAKER / C(27)))
                    End If
                    C(24) = C(2) - Math.Sqrt(C(2) ^ 2 - C(26) / (Math.PI * C(8) * FORU) * _
                                                Math.Log(C(28) / C(27)))
                Else
                    ' Without a wall the radicand is taken at R.
                    S3 = C(2) ^ 2 - C(26) * Math.Log(C(28) / C(27)) / (Math.PI * C(8) * FORU)
                    If (S3 < 0.0#) Then
                        TEIKA = 1
                        LWPL = C(2)
                        C(24) = C(2)
                    Else
                        TEIKA = 0.0#
                        C(24) = C(2) - Math.Sqrt(C(2) ^ 2 - C(26) / (Math.PI * C(8) * FORU) * _
                                                Math.Log(C(28) / C(27)))
                        LWPL = C(24)
                    End If
                End If
            Case 5
                TEIKA = 0.0#
                If (SISUI = 1) Then
                    TEIKA = 0.0#
                    ' Case 5 takes no distance, so LWPL and C(24) are always equal. Example:
                    ' C(26)=8, C(8)=1 and C(12)=0.5 give 8/(4·1·0.5)=4. C(12) holds the same value
                    ' as C(27) after the copy above.
                    LWPL = C(26) / (4 * C(8) * C(12))
                    C(24) = C(26) / (4 * C(8) * C(12))
                Else
                    TEIKA = 0.0#
                    C(24) = C(26) / (4 * C(8) * C(12))
                    LWPL = C(24)
                End If
            Case 6
                If (SISUI = 1) Then
                    TEIKA = 0.0#
                    ' The result is linear in distance, so doubling MIKAKER doubles LWPL. Example:
                    ' C(26)=2, C(28)=50, C(8)=1, C(3)=1 and LL=10 give C(24)=2·50/20=5.
                    LWPL = C(26) * MIKAKER / (2 * C(8) * C(3) * LL)
                    C(24) = C(26) * C(28) / (2 * C(8) * C(3) * LL)
                Else
                    TEIKA = 0.0#
                    C(24) = C(26) * C(28) / (2 * C(8) * C(3) * LL)
                    LWPL = C(24)
                End If
            Case 7
                If (SISUI = 1) Then
                    TEIKA = 0.0#
                    ' Same as case 6 with RAMDA1·C(3) added to the distance. For example, RAMDA1=2
                    ' and C(3)=5 add 10 to MIKAKER or C(28).
                    LWPL = C(26) * (MIKAKER + RAMDA1 * C(3)) / (2 * C(8) * C(3) * LL)
                    C(24) = C(26) * (C(28) + RAMDA1 * C(3)) / (2 * C(8) * C(3) * LL)
                Else
                    TEIKA = 0.0#
                    C(24) = C(26) * (C(28) + RAMDA1 * C(3)) / (2 * C(8) * C(3) * LL)
                    LWPL = C(24)
                End If
            Case 8
                ' (x−0)/x is 1 for any nonzero x, so the radicand reduces to H0^2 and S3 =
                ' C(2)−|H0|, whatever MIKAKER is. Example: C(2)=10 and C(4)=3 give H0=7 and S3=3.
                ' S3 is negative only when |H0| exceeds C(2).
                S3 = C(2) - Math.Sqrt(C(2) ^ 2 - (C(2) ^ 2 - H0 ^ 2) * _
                                    ((MIKAKER - 0.0#) / MIKAKER))
                If (SISUI = 1) Then
                    If (S3 < 0.0#) Then
                        TEIKA = 1
                        LWPL = C(2)
                        C(24) = C(2) - Math.Sqrt(C(2) ^ 2 - (C(2) ^ 2 - H0 ^ 2) * _
                                            ((C(28) - 0.0#) / C(28)))
                    Else
                        TEIKA = 0.0#
                        LWPL = C(2) - Math.Sqrt(C(2) ^ 2 - (C(2) ^ 2 - H0 ^ 2) * _
                                            ((MIKAKER - 0.0#) / MIKAKER))
                        ' By the same reduction, C(24) is also C(2)−|H0|, so it matches LWPL
                        ' whenever S3 is not negative.
                        C(24) = C(2) - Math.Sqrt(C(2) ^ 2 - (C(2) ^ 2 - H0 ^ 2) * _
                                    ((C(28) - 0.0#) / C(28)))
                    End If
                Else
                    TEIKA = 0.0#
                    C(24) = C(2) - Math.Sqrt(C(2) ^ 2 - (C(2) ^ 2 - H0 ^ 2) * _
                                    ((C(28) - 0.0#) / C(28)))
                    LWPL = C(24)
                End If
            Case 9
                ' Case 9 repeats case 8's formulas. FORU comes from C(4)/C(2): C(4)=3 and C(2)=10
                ' give 0.73+0.27·0.3=0.811.
                FORU = 0.73 + 0.27 * (C(4) / C(2))
                S3 = C(2) - Math.Sqrt(C(2) ^ 2 - (C(2) ^ 2 - H0 ^ 2) * _
                                      ((MIKAKER - 0.0#) / MIKAKER))
                If (SISUI = 1) Then
                    If (S3 < 0.0#) Then
                        TEIKA = 1
                        LWPL = C(2)
                        C(24) = C(2) - Math.Sqrt(C(2) ^ 2 - (C(2) ^ 2 - H0 ^ 2) * _
                                            ((C(28) - 0.0#) / C(28)))
                    Else
                        TEIKA = 0.0#
                        LWPL = C(2) - Math.Sqrt(C(2) ^ 2 - (C(2) ^ 2 - H0 ^ 2) * _
                                            ((MIKAKER - 0.0#) / MIKAKER))
                        C(24) = C(2) - Math.Sqrt(C(2) ^ 2 - (C(2) ^ 2 - H0 ^ 2) * _
                                    ((C(28) - 0.0#) / C(28)))
                    End If
                Else
                    TEIKA = 0.0#
                    C(24) = C(2) - Math.Sqrt(C(2) ^ 2 - (C(2) ^ 2 - H0 ^ 2) * _
                                    ((C(28) - 0.0#) / C(28)))
                    LWPL = C(24)
                End If
            Case 10
                ' S3 is negative when 2·MIKAKER is below C(27) and the divisor is positive. Then
                ' TEIKA=1 and LWPL becomes C(2), while C(24) is still computed at C(28).
                S3 = C(26) * Math.Log(2 * MIKAKER / C(27)) / (Math.PI * C(8) * LL)
                If (SISUI = 1) Then
                    If (S3 < 0.0#) Then
                        TEIKA = 1
                        LWPL = C(2)
                        C(24) = C(26) * Math.Log(2 * C(28) / C(27)) / (Math.PI * C(8) * LL)
                    Else
                        TEIKA = 0.0#
                        LWPL = C(26) * Math.Log(2 * MIKAKER / C(27)) / (Math.PI * C(8) * LL)
                        C(24) = C(26) * Math.Log(2 * C(28) / C(27)) / (Math.PI * C(8) * LL)
                    End If
                Else
                    TEIKA = 0.0#
                    C(24) = C(26) * Math.Log(2 * C(28) / C(27)) / (Math.PI * C(8) * LL)
                    LWPL = C(24)
                End If
        End Select
        ' T(15)=4π·C(8)·C(3)·C(4)/C(26) and T(14)=exp(−T(15)−0.5772). Example: C(8)=C(3)=C(4)=1
        ' and C(26)=4π give T(15)=1 and T(14)≈0.2065.
        T(15) = 4 * Math.PI * C(8) * C(3) / C(26) * C(4)
        T(14) = Math.Exp(-T(15) - 0.5772)
        ' Continuing that example with D(10)=1 and C(9)=1, C(25) = 1/(4·0.2065) ≈ 1.21.
        C(25) = (D(10) ^ 2) * C(9) / (4 * C(8) * C(3) * T(14))
        TextBox1001.Text = Format(C(23), "###,##0.000") '1001
        ' With SISUI=1 the second box shows LWPL and the third shows MIKAKER in exponent form.
        ' Otherwise they show C(24) and dashes.
        If (SISUI = 1) Then
            TextBox1002.Text = Format(LWPL, "###,##0.000")
            TextBox1003.Text = Format(MIKAKER, "0.00000E+00")
        Else
            TextBox1002.Text = Format(C(24), "###,##0.000")
            TextBox1003.Text = "--------"
        End If
        TextBox1004.Text = Format(C(26), "###,##0.000")
        TextBox1005.Text = Format(C(27), "###,##0.000")
        TextBox1006.Text = Format(C(28), "###,##0.000")
        ' C(29) is stored as zero so records 129-135 hold C(23)..C(29) in order, with C(24) at
        ' 130.
        C(29) = 0.0#
        J = 129
        For I = 23 To 29
            FilePut(filenum, C(I), J)
            J = J + 1
        Next I

        ' Records 93, 380, 381, 675 and 676 are the ones Load reads, so the next Load sees these
        ' values. LWPL1 is written back as it was read.
        FilePut(filenum, TEIKA, 93)
        FilePut(filenum, T(14), 380)
        FilePut(filenum, T(15), 381)
        FilePut(filenum, LWPL, 675)
        FilePut(filenum, LWPL1, 676)

        ' Drawing must come before the writes below, because GraphicsRedraw1 computes SQW and the
        ' L(0,*) and SX(0,*) arrays that are then saved.
        GraphicsP()
        GraphicsRedraw1()

        ' In cases other than 6-10, GraphicsRedraw1 leaves SQW alone, so the value just read from
        ' record 88 goes back unchanged.
        FilePut(filenum, SQW, 88)

        ' Only the first profile block (801-880) is written here; the L(1,*)/SX(1,*) blocks belong
        ' to FORM10HITEIZYOU.
        J = 801
        For I = 0 To 39
            FilePut(filenum, L(0, I), J)
            J = J + 1
        Next I
        J = 841
        For I = 0 To 39
            FilePut(filenum, SX(0, I), J)
            J = J + 1
        Next I
        FileClose(filenum)

    End Sub

    ''' <summary>
    ''' Reads the second path's inputs and copies U(2), U(21), U(14) and U(15) into U(27), U(30),
    ''' U(31) and U(32). It computes U(28), U(29), T(16) and T(17), shows them in TextBox1007-1012
    ''' and writes U(27)..U(33) to records 261-267 along with TEIKA, T(16), T(17), LWPL and LWPL1.
    ''' It then draws with GraphicsRedraw2 and saves the L(1,*)/SX(1,*) profile before closing.
    ''' </summary>
    Sub FORM10HITEIZYOU()
        filenum = FreeFile()
        FileOpen(filenum, savefile, OpenMode.Random)
        FileGet(filenum, TITLE, 1)
        FileGet(filenum, PONP, 2)
        For I = 0 To 10
            J = I + 3
            FileGet(filenum, D(I), J)
        Next I
        For I = 0 To 13
            J = I + 50
            FileGet(filenum, U(I), J)
        Next I

        For I = 11 To 15
            J = I + 53
            FileGet(filenum, D(I), J)
        Next I
        ' Only U(14)..U(26) (records 248-260) are read; U(27)..U(33) are produced below.
        For I = 14 To 26
            J = I + 234
            FileGet(filenum, U(I), J)
        Next I

        FileGet(filenum, D(21), 708)
        FileGet(filenum, D(22), 709)
        FileGet(filenum, C(4), 42)
        FileGet(filenum, U(2), 52)
        FileGet(filenum, C(11), 49)
        FileGet(filenum, U(11), 61)
        FileGet(filenum, MODEL, 70)
        FileGet(filenum, IDO, 71)
        FileGet(filenum, FUTO, 72)
        FileGet(filenum, NAISUI, 73)
        FileGet(filenum, SOKO, 74)
        FileGet(filenum, LL, 75)
        FileGet(filenum, GKAN, 76)
        FileGet(filenum, RAMDA1, 77)
        FileGet(filenum, RAMDA2, 78)
        FileGet(filenum, TEKIYOU, 79)
        FileGet(filenum, EIKYO, 80)
        FileGet(filenum, SISUI, 90)
        FileGet(filenum, MIKAKE, 91)    '2002/05/09
        FileGet(filenum, MIKAKER, 92)
        ' TEIKA is only read here and written back. Its value comes from the last FORM10TEIZYOU or
        ' from whatever record 93 held.
        FileGet(filenum, TEIKA, 93)
        FileGet(filenum, TOUSUI, 650)
        FileGet(filenum, KANZAN, 651)
        FileGet(filenum, T(12), 396)
        FileGet(filenum, T(18), 398)
        FileGet(filenum, T(19), 399)
        FileGet(filenum, U(39), 707)

        'DATA SETTING 1007-1012
        U(27) = U(2)
        U(30) = U(21)
        U(31) = U(14)
        U(32) = U(15)
        ' U1 = U(31)^2·U(8)/(4·T(19)·U(9)). U(28) grows with ln(2.25/(4·U1)), so for U1 of 0.5625
        ' or more the log is not positive.
        U1 = (U(31) ^ 2) * U(8) / (4 * T(19) * U(9))
        Q11 = Math.Log(2.25 / (4 * U1))
        ' Example: U1=0.05625 gives ln(10) ≈ 2.3026, so U(30)=10 and T(19)=1 give U(28) ≈
        ' 0.0796·10·2.3026 ≈ 1.833.
        U(28) = 0.0796 * U(30) * Q11 / T(19)
        ' T(17) and T(16) follow the same pattern as T(15) and T(14) in the first path, using
        ' U(7), T(18), U(30) and U(2); U(29) likewise follows C(25).
        T(17) = 4 * Math.PI * U(7) * T(18) / U(30) * U(2)
        T(16) = Math.Exp(-T(17) - 0.5772)
        U(29) = (D(10) ^ 2) * U(8) / (4 * U(7) * T(18) * T(16))
        TextBox1007.Text = Format(U(27), "###,##0.000") '1007
        TextBox1008.Text = Format(U(28), "###,##0.000")
        If (SISUI = 1) Then
            TextBox1009.Text = Format(MIKAKER, "0.00000E+00")
        Else
            TextBox1009.Text = "--------"
        End If
        TextBox1010.Text = Format(U(30), "###,##0.000")
        TextBox1011.Text = Format(U(31), "###,##0.000")
        TextBox1012.Text = Format(U(32), "###,##0.000")
        ' U(33) is stored as zero so records 261-267 hold U(27)..U(33) in order.
        U(33) = 0.0#
        J = 261
        For I = 27 To 33
            FilePut(filenum, U(I), J)
            J = J + 1
        Next I
        FilePut(filenum, TEIKA, 93)
        ' T(16) and T(17) go to 382 and 383, next to the first path's 380 and 381. LWPL and LWPL1
        ' are not read in this routine. Records 675 and 676 therefore get the globals as
        ' FORM10TEIZYOU left them when D(0)=3, and as Load read them otherwise.
        FilePut(filenum, T(16), 382)
        FilePut(filenum, T(17), 383)
        FilePut(filenum, LWPL, 675)
        FilePut(filenum, LWPL1, 676)

        ' As in FORM10TEIZYOU, the arrays are written only after GraphicsRedraw2 has filled them.
        GraphicsP()
        GraphicsRedraw2()
        J = 881
        For I = 0 To 39
            FilePut(filenum, L(1, I), J)
            J = J + 1
        Next I
        J = 921
        For I = 0 To 39
            FilePut(filenum, SX(1, I), J)
            J = J + 1
        Next I

        FileClose(filenum)

    End Sub

    ''' <summary>
    ''' Clears the box group of the path D(0) does not run: TextBox1007-1012 for 1 and
    ''' TextBox1001-1006 for 2. For 3 or any other value nothing is cleared.
    ''' </summary>
    Private Sub TextBoxCls()
        If (D(0) = 1) Then
            TextBox1007.Text = ""
            TextBox1008.Text = ""
            TextBox1009.Text = ""
            TextBox1010.Text = ""
            TextBox1011.Text = ""
            TextBox1012.Text = ""
        ElseIf (D(0) = 2) Then
            TextBox1001.Text = ""
            TextBox1002.Text = ""
            TextBox1003.Text = ""
            TextBox1004.Text = ""
            TextBox1005.Text = ""
            TextBox1006.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Only raises drawflag. Nothing in this form clears it, so every later Paint redraws.
    ''' </summary>
    Private Sub GraphicsP()
        drawflag = True
        Exit Sub
    End Sub
    ''' <summary>
    ''' Lines drawn through CreateGraphics are lost on repaint, so this handler erases the picture
    ''' boxes with Refresh and draws again. D(0)=1 redraws PictureBox1001, and any other value,
    ''' including 3, redraws only PictureBox1002. Each redraw also recomputes the L/SX arrays and
    ''' SQW in memory without saving them.
    ''' </summary>
    Private Sub Form10_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If (drawflag) Then
            PictureBox1001.Refresh()
            PictureBox1002.Refresh()

            If (D(0) = 1) Then
                GraphicsRedraw1()
            Else
                GraphicsRedraw2()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws the first path's cross-section on PictureBox1001: the C(28) span, the ground line and
    ''' the C(1) level, the S, SD and H arrows with rotated labels, the walls 2·C(27) apart, and a
    ''' mirrored drawdown curve. It also fills L(0,*) and SX(0,*) with 40 points from C(27) to C(28)
    ''' and, for TEKIYOU 6-10, sets SQW, which FORM10TEIZYOU saves after the call.
    ''' </summary>
    Private Sub GraphicsRedraw1()

        Dim g As Graphics = PictureBox1001.CreateGraphics()
        Dim myBrush As New SolidBrush(Color.Black)
        Dim MyPen As New Pen(Color.Black)  '実線の設定
        Dim sf As New StringFormat(StringFormatFlags.DirectionVertical)

        MyPen.DashStyle = Drawing2D.DashStyle.DashDot 'ペンのタイプを鎖線に設定
        sf.FormatFlags = StringFormatFlags.DirectionVertical

        ' The span C(28) is fitted to 200 pixels and the depth C(1)+C(2) to 140. Whichever branch
        ' each If takes, the scale ends equal to the computed one. Example: C(28)=100 gives
        ' XSSCALE=2, and C(1)=2 with C(2)=12 gives YSSCALE=10, putting the bottom line at
        ' 60+140=200.
        XMAX = C(28)
        YMAX = C(1) + C(2)
        XSSCALE = 1.0#
        YSSCALE = 1.0#
        XSCALE = 200 / XMAX
        YSCALE = 140 / YMAX
        If (XSSCALE > XSCALE) Then
            XSSCALE = XSCALE
        Else
            XSSCALE = XSCALE
        End If
        If (YSSCALE < YSCALE) Then
            YSSCALE = YSCALE
        Else
            YSSCALE = YSCALE
        End If
        drawflag = True
        ' X3 and Y3 size the arrowheads on horizontal arrows, and X4 and Y4 those on vertical
        ' arrows.
        X3 = 4
        Y3 = 2
        X4 = 2
        Y4 = 4

        'R DISPLAY
        X1 = 240 + C(28) * XSSCALE
        Y1 = 40
        g.DrawLine(Pens.Black, 240, Y1, X1, Y1)
        g.DrawLine(Pens.Black, 240, Y1, 240 + X3, Y1 - Y3)
        g.DrawLine(Pens.Black, 240, Y1, 240 + X3, Y1 + Y3)
        g.DrawLine(Pens.Black, X1, Y1, X1 - X3, Y1 - Y3)
        g.DrawLine(Pens.Black, X1, Y1, X1 - X3, Y1 + Y3)

        g.DrawLine(Pens.Black, 240, Y1, 240, 60)
        g.DrawLine(Pens.Black, X1, Y1, X1, 60)

        TBNO = "R= " + Str(Math.Round(C(28), 3)) + "m"
        g.DrawString(TBNO, Me.Font, myBrush, (240 + X1) / 2 - 16, Y1 - 10)

        g.DrawLine(Pens.Black, 30, 60, 520, 60)

        ' Y5 keeps the y of this dash-dot line because the profile curve is measured down from it
        ' after Y1 is reused.
        Y1 = 60 + C(1) * YSSCALE
        Y5 = Y1
        g.DrawLine(MyPen, 30, Y1, 520, Y1)   'RIYU

        'RIYU ZISOU LINE
        X5 = 4
        ' These strokes form a small inverted triangle with two short bars beneath it at x=100.
        ' The same symbol is drawn at x=240 for the lowered level.
        g.DrawLine(Pens.Black, 100, Y1, 100 - X5, Y1 - X5)
        g.DrawLine(Pens.Black, 100 - X5, Y1 - X5, 100 + X5, Y1 - X5)
        g.DrawLine(Pens.Black, 100 + X5, Y1 - X5, 100, Y1)
        g.DrawLine(Pens.Black, 90, Y1 + 5, 110, Y1 + 5)
        g.DrawLine(Pens.Black, 95, Y1 + 10, 105, Y1 + 10)

        'SISUI NO DOSUI
        Y2 = 60 + (C(1) + C(4)) * YSSCALE
        g.DrawLine(Pens.Black, 240, Y2, 465, Y2)
        g.DrawLine(Pens.Black, 465, Y1, 465, Y2)
        g.DrawLine(Pens.Black, 465, Y1, 465 - X4, Y1 + Y4)
        g.DrawLine(Pens.Black, 465, Y1, 465 + X4, Y1 + Y4)
        g.DrawLine(Pens.Black, 465, Y2, 465 - X4, Y2 - Y4)
        g.DrawLine(Pens.Black, 465, Y2, 465 + X4, Y2 - Y4)

        TBNO = "S= " + Str(Math.Round(C(4), 3)) + "m"
        LINE1 = Len(TBNO) * 4

        ' After the −90° rotation the text runs upward from the origin. The origin is therefore
        ' pushed down about 4 pixels per character (LINE1) to centre the label between Y1 and Y2,
        ' and ResetTransform restores normal coordinates for the next drawing.
        g.TranslateTransform(450, (Y1 + Y2) / 2 - 6 + LINE1)
        g.RotateTransform(-90)
        g.DrawString(TBNO, Me.Font, myBrush, 0, 0)
        g.ResetTransform()

        ' MIKAKER
        If (SISUI = 1) Then
            Y2 = 60 + (C(1) + LWPL) * YSSCALE
            TBNO = "SD= " + Str(Math.Round(LWPL, 3)) + "m"
        Else
            Y2 = 60 + (C(1) + C(24)) * YSSCALE
            TBNO = "SD= " + Str(Math.Round(C(24), 3)) + "m"
        End If

        g.DrawLine(Pens.Black, 230, Y2, 490, Y2)
        g.DrawLine(Pens.Black, 490, Y1, 490, Y2)
        g.DrawLine(Pens.Black, 490, Y1, 490 - X4, Y1 + Y4)
        g.DrawLine(Pens.Black, 490, Y1, 490 + X4, Y1 + Y4)
        g.DrawLine(Pens.Black, 490, Y2, 490 - X4, Y2 - Y4)
        g.DrawLine(Pens.Black, 490, Y2, 490 + X4, Y2 - Y4)

        LINE1 = Len(TBNO) * 4

        g.TranslateTransform(475, (Y1 + Y2) / 2 - 6 + LINE1)
        g.RotateTransform(-90)
        g.DrawString(TBNO, Me.Font, myBrush, 0, 0)
        g.ResetTransform()

        g.DrawLine(Pens.Black, 240, Y2, 240 - X5, Y2 - X5)
        g.DrawLine(Pens.Black, 240 - X5, Y2 - X5, 240 + X5, Y2 - X5)
        g.DrawLine(Pens.Black, 240 + X5, Y2 - X5, 240, Y2)
        g.DrawLine(Pens.Black, 230, Y2 + 5, 250, Y2 + 5)
        g.DrawLine(Pens.Black, 235, Y2 + 10, 245, Y2 + 10)

        Y2 = 60 + (C(1) + C(2)) * YSSCALE
        g.DrawLine(Pens.Black, 30, Y2, 520, Y2)
        g.DrawLine(Pens.Black, 515, Y1, 515, Y2)
        g.DrawLine(Pens.Black, 515, Y1, 515 - X4, Y1 + Y4)
        g.DrawLine(Pens.Black, 515, Y1, 515 + X4, Y1 + Y4)
        g.DrawLine(Pens.Black, 515, Y2, 515 - X4, Y2 - Y4)
        g.DrawLine(Pens.Black, 515, Y2, 515 + X4, Y2 - Y4)

        TBNO = "H= " + Str(Math.Round(C(2), 3)) + "m"
        LINE1 = Len(TBNO) * 4

        g.TranslateTransform(500, (Y1 + Y2) / 2 - 6 + LINE1)
        g.RotateTransform(-90)
        g.DrawString(TBNO, Me.Font, myBrush, 0, 0)
        g.ResetTransform()

        ' The wall lines run from the ground at y=60 to 20 pixels below the bottom line, where the
        ' 2r arrow sits.
        X1 = 240 - C(27) * XSSCALE
        X2 = 240 + C(27) * XSSCALE

        Y1 = 60
        Y2 = 80 + (C(1) + C(2)) * YSSCALE

        g.DrawLine(Pens.Black, X1, Y1, X1, Y2)
        g.DrawLine(Pens.Black, X2, Y1, X2, Y2)
        g.DrawLine(Pens.Black, X1, Y2, X2, Y2)
        g.DrawLine(Pens.Black, X1, Y2, X1 + X3, Y2 - Y3)
        g.DrawLine(Pens.Black, X1, Y2, X1 + X3, Y2 + Y3)
        g.DrawLine(Pens.Black, X2, Y2, X2 - X3, Y2 - Y3)
        g.DrawLine(Pens.Black, X2, Y2, X2 - X3, Y2 + Y3)

        TBNO = "2r= " + Str(Math.Round(C(27) * 2, 3)) + "m"
        g.DrawString(TBNO, Me.Font, myBrush, (240 + X1) / 2 - 16, Y2 - 15)

        ' L11 splits C(27)..C(28) into 39 steps, so points 0 and 39 fall on C(27) and C(28);
        ' C(27)=1 and C(28)=40 give L(0,I)=1+I. Negative SX values are set to zero in every case.
        L11 = (C(28) - C(27)) / 39.0#
        H0 = C(2) - C(4)
        Select Case TEKIYOU
            Case 1
                For I = 0 To 39
                    L(0, I) = C(27) + L11 * I
                    SX(0, I) = C(26) / (2 * Math.PI * C(8) * C(3)) * Math.Log(C(28) / L(0, I))
                    If (SX(0, I) < 0) Then SX(0, I) = 0.0#
                Next I
            Case 2
                For I = 0 To 39
                    L(0, I) = C(27) + L11 * I
                    SX(0, I) = C(26) / (2 * Math.PI * C(8) * C(3)) * (1 / GKAN) * Math.Log(C(28) / L(0, I))
                    If (SX(0, I) < 0) Then SX(0, I) = 0.0#
                Next I
            Case 3
                For I = 0 To 39
                    L(0, I) = C(27) + L11 * I
                    ' Q33 is capped at C(2)^2 so the radicand never goes negative, which keeps SX
                    ' at most C(2).
                    Q33 = C(26) / (Math.PI * C(8)) * Math.Log(C(28) / L(0, I))
                    If (C(2) ^ 2 < Q33) Then Q33 = C(2) ^ 2
                    SX(0, I) = C(2) - Math.Sqrt(C(2) ^ 2 - Q33)
                    If (SX(0, I) < 0.0#) Then SX(0, I) = 0.0#
                Next I
            Case 4
                ' This FORU uses C(12)/2. Once FORM10TEIZYOU has copied C(12) into C(27), it
                ' equals the FORU computed there.
                FORU = Math.Sqrt((NAISUI + C(12) / 2) / H0) * ((2 * H0 - NAISUI) / H0) ^ 0.25
                For I = 0 To 39
                    L(0, I) = C(27) + L11 * I
                    ' Q33 is the radicand at this point; as in case 3, the drawdown tops out at the
                    ' full thickness C(2).
                    Q33 = C(2) ^ 2 - C(26) * Math.Log(C(28) / L(0, I)) / (Math.PI * C(8) * FORU)
                    If (Q33 < 0.0#) Then Q33 = 0.0#
                    SX(0, I) = C(2) - Math.Sqrt(Q33)
                    If (SX(0, I) < 0.0#) Then SX(0, I) = 0.0#
                Next I
            Case 5
                For I = 0 To 39
                    L(0, I) = C(27) + L11 * I
                    ' Interpolates on the log of distance. At L=C(27) the log is 0 and
                    ' SX=C(2)−H0=C(4); at L=C(28) the ratio is 1 and SX=0. Neither C(24) nor SQW
                    ' is used.
                    SX(0, I) = C(2) - (H0 + (C(2) - H0) * Math.Log(L(0, I) / C(27)) / _
                            Math.Log(C(28) / C(27)))
                    If (SX(0, I) < 0.0#) Then SX(0, I) = 0.0#
                Next I
            Case 6
                ' Both branches give the same value C(24) holds after FORM10TEIZYOU's case 6. The
                ' profile then falls linearly to zero at C(28); SQW=5 and C(28)=50 give
                ' 5·49/50=4.9 at L=1.
                If (SISUI = 1) Then
                    SQW = C(26) * C(28) / (2 * C(8) * C(3) * LL)
                Else
                    SQW = C(24)
                End If
                For I = 0 To 39
                    L(0, I) = C(27) + L11 * I
                    SX(0, I) = SQW * ((C(28) - L(0, I)) / C(28))
                    If (SX(0, I) < 0.0#) Then SX(0, I) = 0.0#
                Next I
            Case 7
                If (SISUI = 1) Then
                    SQW = C(26) * (C(28) + RAMDA1 * C(3)) / (2 * C(8) * C(3) * LL)
                Else
                    SQW = C(24)
                End If
                For I = 0 To 39
                    L(0, I) = C(27) + L11 * I
                    ' The divisor includes RAMDA1·C(3), so the value at C(27) is less than SQW
                    ' while the profile still reaches zero at C(28).
                    SX(0, I) = SQW * ((C(28) - L(0, I)) / (C(28) + RAMDA1 * C(3)))
                    If (SX(0, I) < 0.0#) Then SX(0, I) = 0.0#
                Next I
            Case 8
                If (SISUI = 1) Then
                    ' With SISUI=1, SQW has its own formula here instead of C(24), which case 8 in
                    ' FORM10TEIZYOU reduces to C(2)−|H0|.
                    SQW = C(2) - Math.Sqrt(C(2) ^ 2 - C(26) * C(28) / (C(8) * LL))
                Else
                    SQW = C(24)
                End If
                For I = 0 To 39
                    L(0, I) = C(27) + L11 * I
                    ' The last point is forced to zero so the curve ends on the C(1) line at
                    ' C(28).
                    If (I = 39) Then
                        SX(0, I) = 0.0#
                    Else
                        ' The factor is 0 at L=C(28), giving SX=0, and nears 1 as L shrinks,
                        ' bringing SX toward SQW. Example: C(2)=10, SQW=4, C(28)=50 and L=25 give
                        ' 10−sqrt(100−64·0.5)=10−sqrt(68) ≈ 1.754.
                        SX(0, I) = C(2) - Math.Sqrt(C(2) ^ 2 - (C(2) ^ 2 - (C(2) - SQW) ^ 2) * _
                                                (C(28) - L(0, I)) / C(28))
                        If (SX(0, I) < 0.0#) Then SX(0, I) = 0.0#
                    End If
                    A = SX(0, I)
                Next I
            Case 9
                ' Same as case 8 except that FORU divides the term inside SQW's root when SISUI=1.
                FORU = 0.73 + 0.27 * (C(4) / C(2))
                If (SISUI = 1) Then
                    SQW = C(2) - Math.Sqrt(C(2) ^ 2 - C(26) * C(28) / (C(8) * LL * FORU))
                Else
                    SQW = C(24)
                End If
                For I = 0 To 39
                    L(0, I) = C(27) + L11 * I
                    If (I = 39) Then
                        SX(0, I) = 0.0#
                    Else
                        SX(0, I) = C(2) - Math.Sqrt(C(2) ^ 2 - (C(2) ^ 2 - (C(2) - SQW) ^ 2) * _
                                            (C(28) - L(0, I)) / C(28))
                        If (SX(0, I) < 0.0#) Then SX(0, I) = 0.0#
                    End If
                    A = SX(0, I)
                Next I
            Case 10
                If (SISUI = 1) Then
                    ' SQW uses 2·C(28) in the log. The profile is a straight line from
                    ' SQW·(C(28)−C(27))/C(28) down to zero at C(28).
                    SQW = C(26) * Math.Log(2 * C(28) / C(27)) / (Math.PI * C(8) * LL)
                Else
                    SQW = C(24)
                End If
                For I = 0 To 39
                    L(0, I) = C(27) + L11 * I
                    If (I = 39) Then
                        SX(0, I) = 0.0#
                    Else
                        SX(0, I) = SQW * (C(28) - L(0, I)) / C(28)
                        If (SX(0, I) < 0.0#) Then SX(0, I) = 0.0#
                    End If
                    A = SX(0, I)
                Next I
        End Select
        ' The curve is a cubic Bézier between points 39 and 0 with points 26 and 13 as control
        ' points, so it passes only through the two ends. The left half mirrors x about 240, and y
        ' is measured down from Y5.
        X1 = 240 - L(0, 39) * XSSCALE
        Y1 = Y5 + SX(0, 39) * YSSCALE
        X2 = 240 - L(0, 26) * XSSCALE
        Y2 = Y5 + SX(0, 26) * YSSCALE
        X3 = 240 - L(0, 13) * XSSCALE
        Y3 = Y5 + SX(0, 13) * YSSCALE
        X4 = 240 - L(0, 0) * XSSCALE
        Y4 = Y5 + SX(0, 0) * YSSCALE
        g.DrawBezier(Pens.Black, X1, Y1, X2, Y2, X3, Y3, X4, Y4)
        X1 = 240 + L(0, 39) * XSSCALE
        Y1 = Y5 + SX(0, 39) * YSSCALE
        X2 = 240 + L(0, 26) * XSSCALE
        Y2 = Y5 + SX(0, 26) * YSSCALE
        X3 = 240 + L(0, 13) * XSSCALE
        Y3 = Y5 + SX(0, 13) * YSSCALE
        X4 = 240 + L(0, 0) * XSSCALE
        Y4 = Y5 + SX(0, 0) * YSSCALE
        g.DrawBezier(Pens.Black, X1, Y1, X2, Y2, X3, Y3, X4, Y4)
        ' Disposes the Graphics from CreateGraphics along with the pen, brush and format,
        ' releasing their GDI+ resources on each call.
        sf.Dispose() : MyPen.Dispose() : myBrush.Dispose() : g.Dispose()
    End Sub

    ''' <summary>
    ''' Counterpart of GraphicsRedraw1 for the second path on PictureBox1002, scaled by U(32) across
    ''' and U(0)+U(1) down. It uses U(2), U(28), U(1) and U(31) in place of C(4), C(24), C(2) and
    ''' C(27), and fills L(1,*) and SX(1,*) with one formula regardless of TEKIYOU.
    ''' </summary>
    Private Sub GraphicsRedraw2()

        Dim g As Graphics = PictureBox1002.CreateGraphics()
        Dim myBrush As New SolidBrush(Color.Black)
        Dim MyPen As New Pen(Color.Black)  '実線の設定
        Dim sf As New StringFormat(StringFormatFlags.DirectionVertical)

        MyPen.DashStyle = Drawing2D.DashStyle.DashDot 'ペンのタイプを鎖線に設定
        sf.FormatFlags = StringFormatFlags.DirectionVertical

        XMAX = U(32)
        YMAX = U(0) + U(1)

        XSSCALE = 1.0#
        YSSCALE = 1.0#
        XSCALE = 200 / XMAX
        YSCALE = 140 / YMAX
        If (XSSCALE > XSCALE) Then
            XSSCALE = XSCALE
        Else
            XSSCALE = XSCALE
        End If
        If (YSSCALE < YSCALE) Then
            YSSCALE = YSCALE
        Else
            YSSCALE = YSCALE
        End If
        drawflag = True
        X3 = 4
        Y3 = 2
        X4 = 2
        Y4 = 4

        'R DISPLAY
        X1 = 240 + U(32) * XSSCALE
        Y1 = 40
        g.DrawLine(Pens.Black, 240, Y1, X1, Y1)
        g.DrawLine(Pens.Black, 240, Y1, 240 + X3, Y1 - Y3)
        g.DrawLine(Pens.Black, 240, Y1, 240 + X3, Y1 + Y3)
        g.DrawLine(Pens.Black, X1, Y1, X1 - X3, Y1 - Y3)
        g.DrawLine(Pens.Black, X1, Y1, X1 - X3, Y1 + Y3)

        g.DrawLine(Pens.Black, 240, Y1, 240, 60)
        g.DrawLine(Pens.Black, X1, Y1, X1, 60)

        ' With SISUI=1 the label shows MIKAKER, while the arrow length stays U(32)·XSSCALE.
        If (SISUI = 1) Then
            TBNO = "R'= " + Str(Math.Round(MIKAKER, 3)) + "m"
        Else
            TBNO = "R= " + Str(Math.Round(U(32), 3)) + "m"
        End If

        g.DrawString(TBNO, Me.Font, myBrush, (240 + X1) / 2 - 16, Y1 - 10)

        g.DrawLine(Pens.Black, 30, 60, 520, 60)

        Y1 = 60 + U(0) * YSSCALE
        Y5 = Y1
        g.DrawLine(MyPen, 30, Y1, 520, Y1)   'RIYU

        'RIYU ZISOU LINE
        X5 = 4
        g.DrawLine(Pens.Black, 100, Y1, 100 - X5, Y1 - X5)
        g.DrawLine(Pens.Black, 100 - X5, Y1 - X5, 100 + X5, Y1 - X5)
        g.DrawLine(Pens.Black, 100 + X5, Y1 - X5, 100, Y1)
        g.DrawLine(Pens.Black, 90, Y1 + 5, 110, Y1 + 5)
        g.DrawLine(Pens.Black, 95, Y1 + 10, 105, Y1 + 10)

        'SISUI NO DOSUI
        Y2 = 60 + (U(0) + U(2)) * YSSCALE
        g.DrawLine(Pens.Black, 240, Y2, 465, Y2)
        g.DrawLine(Pens.Black, 465, Y1, 465, Y2)
        g.DrawLine(Pens.Black, 465, Y1, 465 - X4, Y1 + Y4)
        g.DrawLine(Pens.Black, 465, Y1, 465 + X4, Y1 + Y4)
        g.DrawLine(Pens.Black, 465, Y2, 465 - X4, Y2 - Y4)
        g.DrawLine(Pens.Black, 465, Y2, 465 + X4, Y2 - Y4)

        TBNO = "S= " + Str(Math.Round(U(2), 3)) + "m"
        LINE1 = Len(TBNO) * 4

        g.TranslateTransform(450, (Y1 + Y2) / 2 - 6 + LINE1)
        g.RotateTransform(-90)
        g.DrawString(TBNO, Me.Font, myBrush, 0, 0)
        g.ResetTransform()

        ' MIKAKER
        Y2 = 60 + (U(0) + U(28)) * YSSCALE
        g.DrawLine(Pens.Black, 230, Y2, 490, Y2)
        g.DrawLine(Pens.Black, 490, Y1, 490, Y2)
        g.DrawLine(Pens.Black, 490, Y1, 490 - X4, Y1 + Y4)
        g.DrawLine(Pens.Black, 490, Y1, 490 + X4, Y1 + Y4)
        g.DrawLine(Pens.Black, 490, Y2, 490 - X4, Y2 - Y4)
        g.DrawLine(Pens.Black, 490, Y2, 490 + X4, Y2 - Y4)

        TBNO = "SD= " + Str(Math.Round(U(28), 3)) + "m"
        LINE1 = Len(TBNO) * 4

        g.TranslateTransform(475, (Y1 + Y2) / 2 - 6 + LINE1)
        g.RotateTransform(-90)
        g.DrawString(TBNO, Me.Font, myBrush, 0, 0)
        g.ResetTransform()

        g.DrawLine(Pens.Black, 240, Y2, 240 - X5, Y2 - X5)
        g.DrawLine(Pens.Black, 240 - X5, Y2 - X5, 240 + X5, Y2 - X5)
        g.DrawLine(Pens.Black, 240 + X5, Y2 - X5, 240, Y2)
        g.DrawLine(Pens.Black, 230, Y2 + 5, 250, Y2 + 5)
        g.DrawLine(Pens.Black, 235, Y2 + 10, 245, Y2 + 10)

        Y2 = 60 + (U(0) + U(1)) * YSSCALE
        g.DrawLine(Pens.Black, 30, Y2, 520, Y2)
        g.DrawLine(Pens.Black, 515, Y1, 515, Y2)
        g.DrawLine(Pens.Black, 515, Y1, 515 - X4, Y1 + Y4)
        g.DrawLine(Pens.Black, 515, Y1, 515 + X4, Y1 + Y4)
        g.DrawLine(Pens.Black, 515, Y2, 515 - X4, Y2 - Y4)
        g.DrawLine(Pens.Black, 515, Y2, 515 + X4, Y2 - Y4)

        TBNO = "H= " + Str(Math.Round(U(1), 3)) + "m"
        LINE1 = Len(TBNO) * 4

        g.TranslateTransform(500, (Y1 + Y2) / 2 - 6 + LINE1)
        g.RotateTransform(-90)
        g.DrawString(TBNO, Me.Font, myBrush, 0, 0)
        g.ResetTransform()

        X1 = 240 - U(31) * XSSCALE
        X2 = 240 + U(31) * XSSCALE

        Y1 = 60
        Y2 = 80 + (U(0) + U(1)) * YSSCALE

        g.DrawLine(Pens.Black, X1, Y1, X1, Y2)
        g.DrawLine(Pens.Black, X2, Y1, X2, Y2)
        g.DrawLine(Pens.Black, X1, Y2, X2, Y2)
        g.DrawLine(Pens.Black, X1, Y2, X1 + X3, Y2 - Y3)
        g.DrawLine(Pens.Black, X1, Y2, X1 + X3, Y2 + Y3)
        g.DrawLine(Pens.Black, X2, Y2, X2 - X3, Y2 - Y3)
        g.DrawLine(Pens.Black, X2, Y2, X2 - X3, Y2 + Y3)

        TBNO = "2r= " + Str(Math.Round(U(31) * 2, 3)) + "m"
        g.DrawString(TBNO, Me.Font, myBrush, (240 + X1) / 2 - 16, Y2 - 15)

        ' Uses the same 40-point spacing from U(31) to U(32). Each SX(1,I) is U(28)'s formula with
        ' L(1,I) in place of U(31), so SX(1,0) equals U(28).
        L11 = (U(32) - U(31)) / 39.0#
        For I = 0 To 39
            L(1, I) = U(31) + L11 * I
            U1 = (L(1, I) ^ 2) * U(8) / (4 * T(19) * U(9))
            Q11 = Math.Log(2.25 / (4 * U1))
            SX(1, I) = 0.0796 * U(30) * Q11 / T(19)
        Next I
        ' Only the last point is forced to zero. Because the log turns negative once U1 exceeds
        ' 0.5625, earlier points can be negative and are then drawn above the Y5 line.
        SX(1, 39) = 0.0#

        ' As in GraphicsRedraw1, points 39 and 0 are the curve's ends and 26 and 13 only pull its
        ' shape.
        X1 = 240 - L(1, 39) * XSSCALE
        Y1 = Y5 + SX(1, 39) * YSSCALE
        X2 = 240 - L(1, 26) * XSSCALE
        Y2 = Y5 + SX(1, 26) * YSSCALE
        X3 = 240 - L(1, 13) * XSSCALE
        Y3 = Y5 + SX(1, 13) * YSSCALE
        X4 = 240 - L(1, 0) * XSSCALE
        Y4 = Y5 + SX(1, 0) * YSSCALE
        g.DrawBezier(Pens.Black, X1, Y1, X2, Y2, X3, Y3, X4, Y4)
        X1 = 240 + L(1, 39) * XSSCALE
        Y1 = Y5 + SX(1, 39) * YSSCALE
        X2 = 240 + L(1, 26) * XSSCALE
        Y2 = Y5 + SX(1, 26) * YSSCALE
        X3 = 240 + L(1, 13) * XSSCALE
        Y3 = Y5 + SX(1, 13) * YSSCALE
        X4 = 240 + L(1, 0) * XSSCALE
        Y4 = Y5 + SX(1, 0) * YSSCALE
        g.DrawBezier(Pens.Black, X1, Y1, X2, Y2, X3, Y3, X4, Y4)
        sf.Dispose() : MyPen.Dispose() : myBrush.Dispose() : g.Dispose()
    End Sub
    Private Sub GraphicsCALC()
    End Sub

    Private Sub Label1010_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1010.Click

    End Sub

    Private Sub Label1013_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1013.Click

    End Sub

    ''' <summary>
    ''' Changing tabs starts no calculation or redraw; those happen only in Load, Button1003 and
    ''' Paint.
    ''' </summary>
    Private Sub TabControl1001_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1001.SelectedIndexChanged

    End Sub
End Class
