' Loads a job's saved inputs and earlier results from the random-access file named by savefile
' into the shared arrays D, C, U, T and KEISU. It computes a pumping volume and the number of well
' points that volume needs, shows both on one of two tab pages, and writes the results back. D(0)
' picks the path: 1 uses TEIZYOU and the first page, 2 uses HITEIZYOU and the second page, and 3
' runs TEIZYOU and then HITEIZYOU from the calculate button. The shared filenum holds the open
' file number, so each procedure opens the file, reads or writes fixed record numbers, and closes
' it before the next one opens it. Load reads C(12) to C(22) from records 118 to 128 and U(14) to
' U(24) from 248 to 258, the same slots the calculations and the tab clicks write.
Imports System.Math

Public Class Form9

    Private Sub Form9_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An NEWF of 999 skips every read and display, so the title is unchanged and no values are
        ' shown.
        If NEWF <> 999 Then
            Me.Text = "揚水量・ウェルポイント総本数の決定" & " " & "(" & FilenameDir & ")"

            ' FreeFile gives the next unused file number; it is kept in the shared filenum, which
            ' the return button also closes.
            filenum = FreeFile()
            FileOpen(filenum, savefile, OpenMode.Random)

            'INPUTファイルよりＤＡＴＡ読込（シートボックス入力項目）
            FileGet(filenum, TITLE, 1)
            FileGet(filenum, PONP, 2)

            ' Record layout: D(0) to D(10) are in records 3 to 13, C(0) to C(11) in 38 to 49, U(0)
            ' to U(13) in 50 to 63, and D(11) to D(15) in 64 to 68.
            For I = 0 To 10

                J = I + 3

                FileGet(filenum, D(I), J)

            Next I

            For I = 0 To 11

                J = I + 38

                FileGet(filenum, C(I), J)

            Next I

            For I = 0 To 13

                J = I + 50

                FileGet(filenum, U(I), J)

            Next I

            '残り

            For I = 11 To 15

                J = I + 53

                FileGet(filenum, D(I), J)

            Next I

            'PAGE8

            FileGet(filenum, D(21), 708)
            FileGet(filenum, D(22), 709)

            'PAGE9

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
            FileGet(filenum, MIKAKE, 91)
            FileGet(filenum, MIKAKER, 92)

            FileGet(filenum, TOUSUI, 650)
            FileGet(filenum, KANZAN, 651)

            ' C(12) to C(22) are the results TEIZYOU last saved, and U(14) to U(24) below are the
            ' ones HITEIZYOU saved, so the boxes show the previous run without recalculating.
            For I = 12 To 22

                J = I + 106

                FileGet(filenum, C(I), J)

            Next I

            For I = 14 To 24

                J = I + 234

                FileGet(filenum, U(I), J)

            Next I


            ' KEISU(1) to KEISU(20) come from records 652 to 671; KEISU(13) and KEISU(14) feed the
            ' MIKAKE factor in both calculations.
            For I = 1 To 20

                J = I + 651

                FileGet(filenum, KEISU(I), J)

            Next I

            FileGet(filenum, C(33), 704)
            FileGet(filenum, U(38), 705)
            FileGet(filenum, D(17), 706)
            FileGet(filenum, U(39), 707)

            FileGet(filenum, D(21), 708)
            FileGet(filenum, D(22), 709)

            FileGet(filenum, T(51), 710)

            FileClose(filenum)

            ' Only a D(0) of 1 keeps the first page usable; 2 and 3 disable it and select the
            ' second page, and a disabled page raises no Click, so TabPage901_Click cannot run in
            ' those cases.
            If D(0) = 1 Then

                TabPage902.Enabled = False

                TabControl901.SelectedIndex = 0

            Else

                TabPage901.Enabled = False

                TabControl901.SelectedIndex = 1

            End If

            ' Clears the boxes of the page not in use before the saved values are filled in.
            TextBoxCls()

            If D(0) = 1 Then
                ' TextBox904 and TextBox909 both show C(5), and TextBox911 shows the installed
                ' count D(12), not the chosen count C(22).
                TextBox901.Text = Format(C(12), "###,##0.000")
                TextBox902.Text = Format(C(13), "###,##0.000")
                TextBox903.Text = Format(C(14), "###,##0.000")
                TextBox904.Text = Format(C(5), "###,##0.000")
                TextBox905.Text = Format(C(16), "###,##0.000")
                TextBox906.Text = Format(C(17), "###,##0.000")
                TextBox907.Text = Format(C(18), "###,##0.000")
                TextBox908.Text = Format(C(20), "###,##0.000")
                TextBox909.Text = Format(C(5), "###,##0.000")
                TextBox910.Text = Format(C(21), "###,##0")
                TextBox911.Text = Format(D(12), "###,##0")

                ' When SISUI is not 1, MIKAKE is 1 in the calculations, so dashes are shown
                ' instead of a value.
                If SISUI = 1 Then
                    TextBox4.Text = Format(MIKAKER, "0.00000E+00")
                    TextBox3.Text = Format(MIKAKER, "0.00000E+00")

                Else
                    TextBox4.Text = "---------"
                    TextBox3.Text = "---------"
                End If

            End If

            If D(0) = 2 Then

                ' Same layout as the first page, with U(3) as the divisor of the count and U(23)
                ' as the required count.
                TextBox912.Text = Format(U(14), "###,##0.000")
                TextBox913.Text = Format(U(15), "###,##0.000")
                TextBox914.Text = Format(U(16), "###,##0.000")
                TextBox915.Text = Format(U(3), "###,##0.000")
                TextBox916.Text = Format(U(18), "###,##0.000")
                TextBox917.Text = Format(U(19), "###,##0.000")
                TextBox918.Text = Format(U(20), "###,##0.000")
                TextBox919.Text = Format(U(22), "###,##0.000")
                TextBox920.Text = Format(U(3), "###,##0.000")
                TextBox921.Text = Format(U(23), "###,##0")
                TextBox922.Text = Format(D(12), "###,##0")

                If SISUI = 1 Then
                    TextBox6.Text = Format(MIKAKER, "0.00000E+00")
                    TextBox5.Text = Format(MIKAKER, "0.00000E+00")

                Else
                    TextBox6.Text = "---------"
                    TextBox5.Text = "---------"
                End If


            End If

        End If

    End Sub


    ''' <summary>
    ''' Lets the user raise the chosen count C(22). The file is opened before the question, so
    ''' record 128 is written even when the user answers No, and it then stores the C(22) already in
    ''' memory.
    ''' </summary>
    Private Sub TabPage901_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage901.Click

        filenum = FreeFile()
        FileOpen(filenum, savefile, OpenMode.Random)

        Msg = MsgBox("ウェルポイント設置本数を変更しますか？", MsgBoxStyle.YesNo, "ウェルポイント設置本数の変更")

        ' 6 is the Yes result of MsgBox.
        If Msg = 6 Then

            Do

                DAT1 = InputBox("ウェルポイント設置本数を入力してください", "ウェルポイント設置本数を入力", "", 384, 344)
                ' Cancel, or OK on an empty box, keeps the count; text that is no number counts as 0.
                If DAT1 = "" Then Exit Do
                C(22) = Val(DAT1)

                ' The loop repeats until the entry reaches the required count C(21); with C(21) =
                ' 4, an entry of 3 shows the error and asks again, and an entry of 5 ends the
                ' loop.
                If C(22) < C(21) Then
                    MsgBox("ウェルポイント設置本数は決定値以上を入力", + MsgBoxStyle.OkOnly, "ウェルポイント設置本数の入力ミス")

                End If

            Loop Until C(22) >= C(21)

            TextBox911.Text = Format(C(22), "###,##0")
        Else

        End If

        ' Record 128 is the slot Load reads C(22) from.
        FilePut(filenum, C(22), 128)

        FileClose(filenum)

    End Sub


    ''' <summary>
    ''' Recomputes the first-page results from the inputs in the file, shows them and saves them,
    ''' keeping the file open from the first read to the last write. Values not reread here, such as
    ''' C(33), keep what Load read.
    ''' </summary>
    Private Sub TEIZYOU()

        filenum = FreeFile()
        FileOpen(filenum, savefile, OpenMode.Random)

        'INPUTファイルよりＤＡＴＡ読込（シートボックス入力項目）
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

        'PAGE9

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
        FileGet(filenum, MIKAKE, 91)
        FileGet(filenum, MIKAKER, 92)
        FileGet(filenum, TOUSUI, 650)
        FileGet(filenum, KANZAN, 651)

        For I = 1 To 20

            J = I + 651

            FileGet(filenum, KEISU(I), J)

        Next I

        ' When D(1) is 1, D(8), D(9) and D(10) all take D(4), and D(10) then becomes C(12) and
        ' C(17).
        If D(1) = 1 Then

            D(8) = D(4)
            D(9) = D(4)
            D(10) = D(4)

        End If


        C(12) = D(10)
        C(17) = D(10)

        '揚水量の計算

        If D(2) = 1 Then

            ' C(11) is derived only when D(2) is 1; otherwise the stored C(11) from record 49 is
            ' used. With C(4) = 2 and C(8) = 0.06, C(11) = 3000 × 2 × √0.001 ≈ 189.7.
            C(11) = 3000 * C(4) * Sqrt(C(8) / 60)

        End If

        ' MIKAKE is S6 raised to the power S7. With D(4) = 1, KEISU(14) = 1, C(8) = 0.2 and
        ' KEISU(13) = 0.1, S6 = 2, S7 = 1 and MIKAKE = 2, which doubles C(11) into MIKAKER. D(4)
        ' and KEISU(13) must not be zero.
        If SISUI = 1 Then
            S6 = (D(4) + KEISU(14)) / D(4)
            S7 = (C(8) - KEISU(13)) / KEISU(13)
            MIKAKE = S6 ^ S7

        Else
            MIKAKE = 1
        End If

        ' MIKAKER, not C(11), feeds every formula below, while C(13) and C(18) keep the
        ' uncorrected C(11).
        MIKAKER = C(11) * MIKAKE

        C(13) = C(11)

        C(18) = C(11)

        ' H0 is C(2) less C(4), so C(2) - H0 in the formulas equals C(4).
        H0 = C(2) - C(4)

        ' MODEL, C(0) and IDO, and then SOKO or FUTO, pick one formula for C(14), and TEKIYOU
        ' records which one with a number from 1 to 10.
        If MODEL = 1 Then

            If C(0) = 2 Then

                ' The Log forms need MIKAKER to be greater than C(12); equal values make the
                ' divisor zero, and a smaller MIKAKER turns the result negative.
                If IDO = 1 Then

                    '理論式1

                    C(14) = 3.141592653589793 * C(8) * (C(2) ^ 2 - H0 ^ 2) / Log(MIKAKER / C(12))

                    TEKIYOU = 3


                ElseIf SOKO = 1 Then

                    '理論式3

                    C(14) = 4 * C(8) * C(12) * (C(2) - H0)

                    TEKIYOU = 5

                Else

                    '理論式2

                    RAMDA1 = Sqrt((NAISUI + 0.5 * C(12)) / H0) * ((2 * H0 - NAISUI) / H0) ^ 0.25


                    ' RAMDA1 keeps the factor alone while this line multiplies the same expression
                    ' into the first formula; H0 must be positive and 2·H0 must exceed NAISUI, or
                    ' the fourth root gives NaN.
                    C(14) = 3.141592653589793 * C(8) * (C(2) ^ 2 - H0 ^ 2) / Log(MIKAKER / C(12)) * Sqrt((NAISUI + 0.5 * C(12)) / H0) * ((2 * H0 - NAISUI) / H0) ^ 0.25

                    TEKIYOU = 4

                End If

            Else

                If IDO = 1 Then

                    '理論式1

                    C(14) = 6.283185307179586 * C(8) * C(3) * (C(2) - H0) / Log(MIKAKER / C(12))

                    TEKIYOU = 1

                Else

                    '理論式2

                    GKAN = NAISUI / C(3) * (1 + 7 * Sqrt(C(12) / (2 * NAISUI)) * Cos(3.141592653589793 * NAISUI / (2 * C(3))))


                    ' GKAN scales the first formula; NAISUI must not be zero, because it divides
                    ' inside the square root.
                    C(14) = 6.283185307179586 * C(8) * C(3) * (C(2) - H0) / Log(MIKAKER / C(12)) * GKAN

                    TEKIYOU = 2

                End If

            End If
        Else

            If C(0) = 2 Then

                ' Every formula in this MODEL branch is scaled by LL. FUTO chooses between a Log
                ' form that uses 2 × MIKAKER and a form divided by MIKAKER directly.
                If IDO = 1 Then

                    '理論式4
                    If FUTO = 1 Then
                        C(14) = 3.141592653589793 * C(8) * C(4) / Log(2 * MIKAKER / C(12)) * LL

                        TEKIYOU = 10
                    Else
                        C(14) = C(8) * (C(2) ^ 2 - H0 ^ 2) / MIKAKER * LL
                        TEKIYOU = 8
                    End If


                Else

                    '理論式5

                    C(14) = C(8) * (C(2) ^ 2 - H0 ^ 2) / MIKAKER * (0.73 + 0.27 * (C(4) / C(2))) * LL

                    TEKIYOU = 9

                End If

            Else

                If IDO = 1 Then

                    '理論式4

                    C(14) = 2 * C(8) * C(3) * (C(2) - H0) / MIKAKER * LL

                    TEKIYOU = 6

                Else

                    '理論式5

                    RAMDA2 = NAISUI / C(3)

                    ' RAMDA1 is read off a table by straight-line interpolation between the points
                    ' (0, 2), (0.04, 1.5), (0.06, 1.25), (0.1, 1), (0.2, 0.7), (0.28, 0.5), (0.4,
                    ' 0.35), (0.6, 0.15), (0.8, 0.05) and (1, 0). A shared end matches the earlier
                    ' Case, which gives the same value as the next one, so the curve has no jumps.
                    ' For RAMDA2 = 0.15, RAMDA1 = 1 - 0.3 × 0.5 = 0.85. Outside 0 to 1 no Case
                    ' matches, and RAMDA1 keeps the value read from record 77.
                    Select Case RAMDA2

                        Case 0 To 0.04
                            RAMDA1 = 2 - 0.5 * (RAMDA2) / (0.04)

                        Case 0.04 To 0.06
                            RAMDA1 = 1.5 - 0.25 * (RAMDA2 - 0.04) / (0.02)

                        Case 0.06 To 0.1
                            RAMDA1 = 1.25 - 0.25 * (RAMDA2 - 0.06) / (0.04)

                        Case 0.1 To 0.2
                            RAMDA1 = 1.0# - 0.3 * (RAMDA2 - 0.1) / (0.1)

                        Case 0.2 To 0.28
                            RAMDA1 = 0.7 - 0.2 * (RAMDA2 - 0.2) / (0.08)


                        Case 0.28 To 0.4
                            RAMDA1 = 0.5 - 0.15 * (RAMDA2 - 0.28) / (0.12)

                        Case 0.4 To 0.6
                            RAMDA1 = 0.35 - 0.2 * (RAMDA2 - 0.4) / (0.2)

                        Case 0.6 To 0.8
                            RAMDA1 = 0.15 - 0.1 * (RAMDA2 - 0.6) / (0.2)

                        Case 0.8 To 1.0
                            RAMDA1 = 0.05 - 0.05 * (RAMDA2 - 0.8) / (0.2)


                    End Select

                    C(14) = 2 * C(8) * C(3) * (C(2) - H0) / (MIKAKER + RAMDA1 * C(3)) * LL

                    TEKIYOU = 7

                End If

            End If

        End If

        ' C(15) is C(14) scaled by C(10), and C(20) carries it to the count. With C(14) = 40,
        ' C(10) = 1.25 and C(5) = 15, C(16) = 50 / 15 ≈ 3.33 and C(21) = 4.
        C(19) = C(14)

        C(15) = C(14) * C(10)

        C(20) = C(15)

        ' The required count is the design pumping volume divided by the per-galrivio capacity
        ' C(5). C(5) must not be zero.
        C(16) = C(20) / C(5)

        ' A part of a well point counts as one more: 3.2 gives 4, and a whole 3.0 stays at 3.
        C(21) = Math.Ceiling(C(16))


        ' Both branches set C(22) to the installed count D(12), and only the message differs, so a
        ' shortfall is reported but D(12) is used until the user enters a count on the page.
        If C(21) <= D(12) Then
            C(22) = D(12)
            TextBox1.Text = "ウェルポイント総設置数を変更する必要はありません"
        Else

            C(22) = D(12)
            TextBox1.Text = "ウェルポイント総設置数又は揚水能力を変更してください。変更しない場合は設置本数で仮計算されます。"

        End If


        TextBox901.Text = Format(C(12), "###,##0.000")
        TextBox902.Text = Format(C(13), "###,##0.000")
        TextBox903.Text = Format(C(14), "###,##0.000")
        TextBox904.Text = Format(C(5), "###,##0.000")
        TextBox905.Text = Format(C(16), "###,##0.000")
        TextBox906.Text = Format(C(17), "###,##0.000")
        TextBox907.Text = Format(C(18), "###,##0.000")
        TextBox908.Text = Format(C(20), "###,##0.000")
        TextBox909.Text = Format(C(5), "###,##0.000")
        TextBox910.Text = Format(C(21), "###,##0")
        TextBox911.Text = Format(D(12), "###,##0")


        If SISUI = 1 Then
            TextBox4.Text = Format(MIKAKER, "0.00000E+00")
            TextBox3.Text = Format(MIKAKER, "0.00000E+00")

        Else
            TextBox4.Text = "---------"
            TextBox3.Text = "---------"
        End If


        ' C(12) to C(22) go to records 118 to 128 in order. C(11) is not written back, even when
        ' it was recomputed above.
        J = 118

        For I = 12 To 22

            FilePut(filenum, C(I), J)

            J = J + 1

        Next I
        ' Open, Save As and the report read C(12) to C(15) again from records 136 to 139.
        For I = 12 To 15
            FilePut(filenum, C(I), I + 124)
        Next I

        ' MODEL, IDO, FUTO, NAISUI, SOKO and LL are only read in this procedure, so their records
        ' keep their stored values.
        FilePut(filenum, GKAN, 76)
        FilePut(filenum, RAMDA1, 77)
        FilePut(filenum, RAMDA2, 78)
        FilePut(filenum, TEKIYOU, 79)
        FilePut(filenum, EIKYO, 80)
        FilePut(filenum, SISUI, 90)
        FilePut(filenum, MIKAKE, 91)
        FilePut(filenum, MIKAKER, 92)
        FilePut(filenum, TOUSUI, 650)
        FilePut(filenum, KANZAN, 651)

        FileClose(filenum)

    End Sub

    ''' <summary>
    ''' Runs the same count check as the first page, for U(24) against the required U(23). It is
    ''' guarded by D(0) because this page stays enabled for 2 and 3, and U(24) goes to record 258
    ''' even after a No.
    ''' </summary>
    Private Sub TabPage902_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage902.Click

        If D(0) <> 1 Then

            filenum = FreeFile()
            FileOpen(filenum, savefile, OpenMode.Random)

            Msg = MsgBox("ウェルポイント設置本数を変更しますか？", MsgBoxStyle.YesNo, "ウェルポイント設置本数の変更")

            If Msg = 6 Then

                Do

                    DAT1 = InputBox("ウェルポイント設置本数を入力してください", "ウェルポイント設置本数を入力", "", 384, 344)
                    If DAT1 = "" Then Exit Do
                    U(24) = Val(DAT1)

                    If U(24) < U(23) Then
                        MsgBox("ウェルポイント設置本数は決定値以上を入力", + MsgBoxStyle.OkOnly, "ウェルポイント設置本数の入力ミス")

                    End If

                Loop Until U(24) >= U(23)

                TextBox922.Text = Format(U(24), "###,##0")
            Else

            End If

            FilePut(filenum, U(24), 258)

            FileClose(filenum)

        End If

    End Sub


    ''' <summary>
    ''' Recomputes the second-page results from U, T(18), T(19) and KEISU read from the file, shows
    ''' them and saves them. SISUI is not reread here, so it keeps the value from Load or from
    ''' TEIZYOU, which runs first when D(0) is 3.
    ''' </summary>
    Private Sub HITEIZYOU()

        filenum = FreeFile()
        FileOpen(filenum, savefile, OpenMode.Random)

        'INPUTファイルよりＤＡＴＡ読込（シートボックス入力項目）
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

        'PAGE7

        FileGet(filenum, T(18), 398)
        FileGet(filenum, T(19), 399)

        FileGet(filenum, U(39), 707)

        For I = 1 To 20

            J = I + 651

            FileGet(filenum, KEISU(I), J)

        Next I

        ' With D(10) = 0.5, U(8) = 0.001, T(19) = 10 and U(9) = 3600, U1 ≈ 1.74E-09 and Q11 =
        ' Log(2.25 / (4 × U1)) ≈ 19.6. The divisor terms must not be zero, and U1 must be positive
        ' for the Log.
        U1 = (D(10) ^ 2 * U(8)) / (4 * T(19) * U(9))

        Q11 = Log(2.25 / (4 * U1))

        ' Q, U(13) and U(12) lead to U(11) only when D(2) is 1; otherwise U(11) is the stored
        ' value from record 61.
        Q = T(19) * U(2) / (0.0796 * Q11)

        U(13) = T(19) * 0.001 / (0.0796 * Q)

        U(12) = Exp(-U(13) - 0.5772)

        '揚水量の計算

        If D(2) = 1 Then

            U(11) = Sqrt(4 * T(19) * U(9) * U(12) / U(8))

        End If

        If SISUI = 1 Then
            S6 = (D(4) + KEISU(14)) / D(4)
            S7 = (U(7) - KEISU(13)) / KEISU(13)
            MIKAKE = S6 ^ S7
        Else
            MIKAKE = 1
        End If


        ' MIKAKER is only shown and saved here, since no formula below uses it; U(15) and U(20)
        ' keep the uncorrected U(11).
        MIKAKER = U(11) * MIKAKE

        U(15) = U(11)

        U(20) = U(11)

        ' U(25) and U(26) equal U1 and Q11 and are saved in records 259 and 260.
        U(25) = (D(10) ^ 2 * U(8)) / (4 * T(19) * U(9))

        U(26) = Log(2.25 / (4 * U(25)))

        U1 = (D(10) ^ 2 * U(8)) / (4 * T(19) * U(9))

        Q11 = Log(2.25 / (4 * U1))


        U(14) = D(10)

        U(19) = D(10)

        ' U(1) - (U(1) - U(2)) reduces to U(2), so with the example above and U(2) = 2, U(16) = 10
        ' × 2 / (0.0796 × 19.6) ≈ 12.8.
        U(16) = T(19) * (U(1) - (U(1) - U(2))) / (0.0796 * U(26))

        U(21) = U(16)

        ' U(17) is U(16) scaled by U(10), and the count U(18) divides U(22) by U(3), which must
        ' not be zero.
        U(17) = U(16) * U(10)

        U(22) = U(17)

        U(18) = U(22) / U(3)

        ' This rounds up as the steady count does: 3.2 gives 4, and 4.0 stays at 4.
        U(23) = Math.Ceiling(U(18))


        ' U(24) takes D(12) on both branches, as C(22) does in TEIZYOU.
        If U(23) <= D(12) Then
            U(24) = D(12)
            TextBox2.Text = "ウェルポイント総設置数を変更する必要はありません"
        Else

            U(24) = D(12)
            TextBox2.Text = "ウェルポイント総設置数又は揚水能力を変更してください。変更しない場合は設置本数で仮計算されます。"

        End If


        TextBox912.Text = Format(U(14), "###,##0.000")
        TextBox913.Text = Format(U(15), "###,##0.000")
        TextBox914.Text = Format(U(16), "###,##0.000")
        TextBox915.Text = Format(U(3), "###,##0.000")
        TextBox916.Text = Format(U(18), "###,##0.000")
        TextBox917.Text = Format(U(19), "###,##0.000")
        TextBox918.Text = Format(U(20), "###,##0.000")
        TextBox919.Text = Format(U(22), "###,##0.000")
        TextBox920.Text = Format(U(3), "###,##0.000")
        TextBox921.Text = Format(U(23), "###,##0")
        TextBox922.Text = Format(D(12), "###,##0")

        If SISUI = 1 Then
            TextBox6.Text = Format(MIKAKER, "0.00000E+00")
            TextBox5.Text = Format(MIKAKER, "0.00000E+00")

        Else
            TextBox6.Text = "---------"
            TextBox5.Text = "---------"
        End If


        ' U(14) to U(26) fill records 248 to 260, while U(11) to U(13) change only in memory.
        J = 248
        For I = 14 To 26

            FilePut(filenum, U(I), J)
            J = J + 1
        Next I
        ' Open, Save As and the report read U(14) to U(18) again from records 268 to 272.
        For I = 14 To 18
            FilePut(filenum, U(I), I + 254)
        Next I

        ' Record 92 holds a single MIKAKER, so when D(0) is 3 this value, built from U(11),
        ' replaces the one TEIZYOU has just saved.
        FilePut(filenum, MIKAKE, 91)

        FilePut(filenum, MIKAKER, 92)


        FileClose(filenum)

    End Sub

    Private Sub Button901_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button901.Click

        ' Opens a new Form8 without waiting for it, and this form stays open.
        Dim frm8 As New Form8
        frm8.Show()

    End Sub

    Private Sub Button902_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button902.Click

        Msg = MsgBox("入出力選択画面に戻りますか", MsgBoxStyle.YesNo, "選択画面に戻る")

        If Msg = 6 Then

            ' Closes the file number this form last used before the form itself closes.
            FileClose(filenum)

            Me.Close()

        Else

            ' Answering No clears the boxes of the page not in use.
            TextBoxCls()

        End If


    End Sub

    Private Sub Button903_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button903.Click

        ' A D(0) of 3 runs both procedures in this order, and each one opens and closes the file
        ' itself.
        TextBoxCls()

        If D(0) = 1 Or D(0) = 3 Then

            Call TEIZYOU()
        End If

        If D(0) = 2 Or D(0) = 3 Then

            Call HITEIZYOU()
        End If

    End Sub

    Private Sub TextBoxCls()
        ' Each mode clears the other page's boxes and message; a D(0) of 3 clears none, so values
        ' already shown stay until they are overwritten.
        If D(0) = 1 Then

            TextBox2.Text = ""
            TextBox912.Text = ""
            TextBox913.Text = ""
            TextBox914.Text = ""
            TextBox915.Text = ""
            TextBox916.Text = ""
            TextBox917.Text = ""
            TextBox918.Text = ""
            TextBox919.Text = ""
            TextBox920.Text = ""
            TextBox921.Text = ""
            TextBox922.Text = ""
            TextBox5.Text = ""
            TextBox6.Text = ""

        End If
        If D(0) = 2 Then

            TextBox1.Text = ""
            TextBox901.Text = ""
            TextBox902.Text = ""
            TextBox903.Text = ""
            TextBox904.Text = ""
            TextBox905.Text = ""
            TextBox906.Text = ""
            TextBox907.Text = ""
            TextBox908.Text = ""
            TextBox909.Text = ""
            TextBox910.Text = ""
            TextBox911.Text = ""
            TextBox3.Text = ""
            TextBox4.Text = ""

        End If

    End Sub

    Private Sub TabControl901_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl901.SelectedIndexChanged

    End Sub


    Private Sub Label919_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label919.Click

    End Sub


    Private Sub Label909_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label909.Click
        ' Yes opens a new Form6 without a modal wait, and nothing here rereads the file afterward,
        ' so its changes appear only after the next calculation or reload.
        Msg = MsgBox("ウェルポイント設置本数を変更しますか？", MsgBoxStyle.YesNo, "ウェルポイント設置本数の変更")

        If Msg = 6 Then

            Dim frm6 As New Form6
            frm6.Show()
        End If
    End Sub

    Private Sub Label918_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label918.Click
        ' Acts only when D(0) is not 1, the same guard as TabPage902_Click.
        If D(0) <> 1 Then

            Msg = MsgBox("ウェルポイント設置本数を変更しますか？", MsgBoxStyle.YesNo, "ウェルポイント設置本数の変更")

            If Msg = 6 Then

                Dim frm6 As New Form6
                frm6.Show()
            Else

            End If

        End If

    End Sub

    Private Sub Button904_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button904.Click
        Msg = MsgBox("ウェルポイント設置本数を変更しますか？", MsgBoxStyle.YesNo, "ウェルポイント設置本数の変更")

        If Msg = 6 Then

            Dim frm6 As New Form6
            frm6.Show()
        End If
    End Sub

End Class
