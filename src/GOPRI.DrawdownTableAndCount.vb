' Prints two report pages, each through its own PrintPage handler on the form, and both start by
' raising the shared page counter PNO and drawing the page frame, date, page number and footer.
' The first page sets the LINEX/LINEY grid and draws the table through SUIIHYOU. It then labels
' the rows from PR and fills SVIEW and PTEXT from C when D(0) is 1, or from U otherwise, before
' GraphicsCALCSUII and SUII run. Those two calls depend on SVIEW and PTEXT being filled first. The
' second page explains how wellpoint counts and spacing are found, then tabulates each stage from
' K or G and W, writing the totals into PR(980) to PR(983).
Imports System.Drawing.Printing

Partial Public Class GOPRI
    Inherits System.Windows.Forms.Form

    '--------------------------------------------------------------------------------
    '　行列印刷処理
    '--------------------------------------------------------------------------------
    Private Sub PrintDocument10_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument10.PrintPage

        ' PNO counts pages across every handler, so it is raised before the header and footer
        ' helpers draw.
        PNO = PNO + 1
        PrintArea(e.Graphics)
        DateTime(e.Graphics)
        PageNomber(e.Graphics)
        PageFootor(e.Graphics)


        With e.Graphics


            ' Str puts a leading space before a non-negative number, and the value is placed near
            ' the bottom-left corner at (20, 1100).
            .DrawString(Str(BPNON), FONTAP, System.Drawing.Brushes.Black, 20, 1100)

            ' These shared coordinates must be set before SUIIHYOU runs just below. The row labels
            ' here use LINEX(5) - 8 = 652 and LINEY(4) = 180.
            LINEX(1) = 132
            LINEX(2) = 420
            LINEX(3) = 468
            LINEX(4) = 532
            LINEX(5) = 660
            LINEY(1) = 140
            LINEY(2) = 332
            LINEY(3) = 148
            LINEY(4) = 180
            LINEY(5) = 308

            '----集水井理論計算表の表示------------------------------------------------------------
            '★関数群で使用するためSUIIHYOUサブルーチンをまとめておく
            Call SUIIHYOU(e.Graphics)
            '★GraphicsCALCSUII関数群で使用するため、SVIEW(7)に値設定しておく
            '----------------------------------------------------------------------------------------
            If D(0) = 1 Then
                ' Labels sit 32 units apart. With SISUI = 1, six rows fall at 180, 212, 244, 276,
                ' 308 and 340, with PR(92) as the second row. Otherwise five rows end at 308.
                If SISUI = 1 Then
                    .DrawString(PR(134), FONTAP, System.Drawing.Brushes.Black, LINEX(5) - 8, LINEY(4), stringFormat02)
                    .DrawString(PR(92), FONTAP, System.Drawing.Brushes.Black, LINEX(5) - 8, LINEY(4) + 8 * 4, stringFormat02)
                    .DrawString(PR(133), FONTAP, System.Drawing.Brushes.Black, LINEX(5) - 8, LINEY(4) + 8 * 8, stringFormat02)
                    .DrawString(PR(40), FONTAP, System.Drawing.Brushes.Black, LINEX(5) - 8, LINEY(4) + 8 * 12, stringFormat02)
                    .DrawString(PR(129), FONTAP, System.Drawing.Brushes.Black, LINEX(5) - 8, LINEY(4) + 8 * 16, stringFormat02)
                    .DrawString(PR(675), FONTAP, System.Drawing.Brushes.Black, LINEX(5) - 8, LINEY(4) + 8 * 20, stringFormat02)
                Else
                    .DrawString(PR(134), FONTAP, System.Drawing.Brushes.Black, LINEX(5) - 8, LINEY(4), stringFormat02)
                    .DrawString(PR(133), FONTAP, System.Drawing.Brushes.Black, LINEX(5) - 8, LINEY(4) + 8 * 4, stringFormat02)
                    .DrawString(PR(40), FONTAP, System.Drawing.Brushes.Black, LINEX(5) - 8, LINEY(4) + 8 * 8, stringFormat02)
                    .DrawString(PR(129), FONTAP, System.Drawing.Brushes.Black, LINEX(5) - 8, LINEY(4) + 8 * 12, stringFormat02)
                    .DrawString(PR(130), FONTAP, System.Drawing.Brushes.Black, LINEX(5) - 8, LINEY(4) + 8 * 16, stringFormat02)
                End If
                ' SVIEW(4) is not set here but in the SISUI branch below, so all of SVIEW(1) to
                ' SVIEW(7) are filled before GraphicsCALCSUII.
                SVIEW(1) = C(1)
                SVIEW(2) = C(2)
                SVIEW(3) = C(23)
                SVIEW(5) = C(27)
                SVIEW(6) = C(28)

                ' All three branches give the same sum, so SVIEW(7) is C(1) + C(2) whatever IDO
                ' and C(0) hold. For example, C(1) = 2.5 and C(2) = 10 give 12.5.
                If IDO = 1 Then
                    SVIEW(7) = C(1) + C(2)
                ElseIf C(0) = 1 Then
                    SVIEW(7) = C(1) + C(2)
                Else
                    SVIEW(7) = C(1) + C(2)

                End If

                '----★PTEXTに表示する文字列追加「H=? .D=? R=? 2r=? S=? SD=?」
                PTEXT(17) = Format(C(28), "R= ###,###,##0.000 m")
                ' The ##0 part keeps at least one integer digit and three decimals, so 3.25 prints
                ' as "S= 3.250 m" and 0.5 as "S= 0.500 m".
                PTEXT(18) = Format(C(23), "S= ##0.000 m")
                If SISUI = 1 Then
                    ' With SISUI = 1 the SD value comes from LWPL instead of C(24), and both the
                    ' printed text and SVIEW(4) use it.
                    PTEXT(19) = Format(LWPL, "SD= ##0.000 m")
                    SVIEW(4) = LWPL
                Else
                    PTEXT(19) = Format(C(24), "SD= ##0.000 m")
                    SVIEW(4) = C(24)
                End If

                PTEXT(20) = Format(C(2), "H= ##0.000 m")
                ' The printed figure is twice C(27), so C(27) = 0.3 prints "2r= 0.600 m".
                PTEXT(21) = Format(C(27) * 2, "2r= ##0.000 m")
            Else
                ' With a wall, the R' row follows R, as in the steady branch, and the rows below move
                ' down by one.
                Dim WALLROW As Integer = If(SISUI = 1, 32, 0)
                ' Worked positions: with SISUI = 1, PR(265) lands at 180 + 32 + 32 = 244 and
                ' PR(262) at 340. Without it, they land at 212 and 308.
                .DrawString(PR(266), FONTAP, System.Drawing.Brushes.Black, LINEX(5) - 8, LINEY(4), stringFormat02)
                If SISUI = 1 Then .DrawString(PR(92), FONTAP, System.Drawing.Brushes.Black, LINEX(5) - 8, LINEY(4) + 8 * 4, stringFormat02)
                .DrawString(PR(265), FONTAP, System.Drawing.Brushes.Black, LINEX(5) - 8, LINEY(4) + WALLROW + 8 * 4, stringFormat02)
                .DrawString(PR(51), FONTAP, System.Drawing.Brushes.Black, LINEX(5) - 8, LINEY(4) + WALLROW + 8 * 8, stringFormat02)
                .DrawString(PR(261), FONTAP, System.Drawing.Brushes.Black, LINEX(5) - 8, LINEY(4) + WALLROW + 8 * 12, stringFormat02)
                .DrawString(PR(262), FONTAP, System.Drawing.Brushes.Black, LINEX(5) - 8, LINEY(4) + WALLROW + 8 * 16, stringFormat02)

                ' The unsteady branch reads U at different indices. SD always comes from U(28)
                ' here, whatever SISUI holds, and there is no LWPL case.
                SVIEW(1) = U(0)
                SVIEW(2) = U(1)
                SVIEW(3) = U(27)
                SVIEW(4) = U(28)
                SVIEW(5) = U(31)
                SVIEW(6) = U(32)
                ' As in the steady branch, every case gives U(0) + U(1).
                If IDO = 1 Then
                    SVIEW(7) = U(0) + U(1)
                ElseIf U(39) = 1 Then
                    SVIEW(7) = U(0) + U(1)
                Else
                    SVIEW(7) = U(0) + U(1)
                End If
                '----★PTEXTに表示する文字列追加「H=? .D=? R=? 2r=? S=? SD=?」
                PTEXT(17) = Format(U(32), "R= ###,###,##0.000 m")
                PTEXT(18) = Format(U(27), "S= ##0.000 m")
                PTEXT(19) = Format(U(28), "SD= ##0.000 m")
                PTEXT(20) = Format(U(1), "H= ##0.000 m")
                PTEXT(21) = Format(U(31) * 2, "2r= ##0.000 m")
            End If

            '★共通処理（GraphicsCALCSUII関数群、SUII関数)
            Call GraphicsCALCSUII()
            ' GraphicsCALCSUII receives no Graphics and reads the shared SVIEW/PTEXT values, so it
            ' runs before SUII draws.
            Call SUII(e.Graphics)
        End With
    End Sub


    '--------------------------------------------------------------------------------
    '　行列印刷処理
    '--------------------------------------------------------------------------------
    Private Sub PrintDocument11_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument11.PrintPage

        ' Uses the same page-counter and header sequence as the first page.
        PNO = PNO + 1
        PrintArea(e.Graphics)
        DateTime(e.Graphics)
        PageNomber(e.Graphics)
        PageFootor(e.Graphics)


        With e.Graphics


            .DrawString(Str(BPNON), FONTAP, System.Drawing.Brushes.Black, 20, 1100)


            .DrawString("  3.　ウェルポイントの設置本数", FONTAP, System.Drawing.Brushes.Black, 116, 100)
            .DrawString("       ウェルポイントの必要本数は、各段毎の必要揚水量をウェルポイント１本当りの", FONTAP, System.Drawing.Brushes.Black, 116, 132)
            .DrawString("       揚水能力で除して求める。", FONTAP, System.Drawing.Brushes.Black, 116, 152)
            Y5 = 184
            X5 = 188
            X6 = 228
            ' Each fraction has its numerator at Y5, the "= " label at Y5 + 8, and its bar and
            ' denominator at Y5 + 16. The three formulas are 80 apart, at 184, 264 and 344.
            .DrawString("Ｑ", FONTAP, System.Drawing.Brushes.Black, X6 + 8 * 4, Y5, stringFormat01)
            .DrawString("ｎd  ＝", FONTAP, System.Drawing.Brushes.Black, X5, Y5 + 8)
            .DrawLine(Pens.Black, X5 + 46, Y5 + 16, X5 + 98, Y5 + 16)
            .DrawString("ｑ", FONTAP, System.Drawing.Brushes.Black, X6 + 8 * 4, Y5 + 16, stringFormat01)
            .DrawString("　　　　ヘッダーパイプラインが閉合している場合", FONTAP, System.Drawing.Brushes.Black, 116, Y5 + 8 * 6)
            Y5 = 264
            .DrawString("Ｌ", FONTAP, System.Drawing.Brushes.Black, X6 + 8 * 4, Y5, stringFormat01)
            .DrawString("ａ   ＝", FONTAP, System.Drawing.Brushes.Black, X5, Y5 + 8)
            .DrawLine(Pens.Black, X5 + 46, Y5 + 16, X5 + 98, Y5 + 16)
            .DrawString("Ｄｎ", FONTAP, System.Drawing.Brushes.Black, X6 + 8 * 4, Y5 + 16, stringFormat01)
            .DrawString("　　　　ヘッダーパイプラインが閉合していない場合", FONTAP, System.Drawing.Brushes.Black, 116, Y5 + 8 * 6)
            Y5 = 344
            .DrawString("Ｌ", FONTAP, System.Drawing.Brushes.Black, X6 + 8 * 6, Y5, stringFormat01)
            .DrawString("ａ   ＝", FONTAP, System.Drawing.Brushes.Black, X5, Y5 + 8)
            ' The bar is 32 longer and both terms move 16 to the right so that "(Ｄｎ－１)" fits under
            ' the line.
            .DrawLine(Pens.Black, X5 + 46, Y5 + 16, X5 + 98 + 32, Y5 + 16)
            .DrawString("(Ｄｎ－１)", FONTAP, System.Drawing.Brushes.Black, X6 + 8 * 6, Y5 + 16, stringFormat01)

            ' The legend starts at Y5 + 48 = 392. Each symbol ends at x = 255 through
            ' stringFormat02, and its description starts at x = 258.
            .DrawString("ここに、", FONTAP, System.Drawing.Brushes.Black, 23 * 8, Y5 + 8 * 6)
            .DrawString("ｎｄ", FONTAP, System.Drawing.Brushes.Black, 32 * 8 - 1, Y5 + 8 * 6, stringFormat02)
            .DrawString("：各段のウェルポイント必要本数（本）", FONTAP, System.Drawing.Brushes.Black, 32 * 8 + 2, Y5 + 8 * 6)
            .DrawString("Ｑ", FONTAP, System.Drawing.Brushes.Black, 32 * 8 - 1, Y5 + 8 * 8 + 4, stringFormat02)
            .DrawString("：各段の必要揚水量（m /min）", FONTAP, System.Drawing.Brushes.Black, 32 * 8 + 2, Y5 + 8 * 8 + 4)
            ' A "3" in FONTMP is laid into the gap in "m /min" to write cubic metres, and the same
            ' device is used for q below.
            .DrawString("3", FONTMP, System.Drawing.Brushes.Black, 51.5 * 8 - 2, Y5 + 8 * 8 + 4)
            .DrawString("ｑ", FONTAP, System.Drawing.Brushes.Black, 32 * 8 - 1, Y5 + 8 * 11, stringFormat02)
            ' The q value shown comes from PR(43) when D(0) is 1, otherwise from PR(53).
            If D(0) = 1 Then
                .DrawString("：ウェルポイント揚水能力（m /min）＝" + PR(43), FONTAP, System.Drawing.Brushes.Black, 32 * 8 + 2, Y5 + 8 * 11)
            Else
                .DrawString("：ウェルポイント揚水能力（m /min）＝" + PR(53), FONTAP, System.Drawing.Brushes.Black, 32 * 8 + 2, Y5 + 8 * 11)
            End If
            .DrawString("3", FONTMP, System.Drawing.Brushes.Black, 54 * 8, Y5 + 8 * 11)
            .DrawString("ａ", FONTAP, System.Drawing.Brushes.Black, 32 * 8 - 1, Y5 + 8 * 13 + 4, stringFormat02)
            .DrawString("：各段のウェルポイント間隔（ｍ）", FONTAP, System.Drawing.Brushes.Black, 32 * 8 + 2, Y5 + 8 * 13 + 4)
            .DrawString("Ｌ", FONTAP, System.Drawing.Brushes.Black, 32 * 8 - 1, Y5 + 8 * 16, stringFormat02)
            .DrawString("：各段のヘッダーパイプ延長（ｍ）", FONTAP, System.Drawing.Brushes.Black, 32 * 8 + 2, Y5 + 8 * 16)
            .DrawString("Ｄｎ", FONTAP, System.Drawing.Brushes.Black, 32 * 8 - 1, Y5 + 8 * 18 + 4, stringFormat02)
            .DrawString("：各段のウェルポイント設置本数（本）", FONTAP, System.Drawing.Brushes.Black, 32 * 8 + 2, Y5 + 8 * 18 + 4)
            .DrawString("  上記の式よりウェルポイント各段毎の計算結果は下表のようになる。", FONTAP, System.Drawing.Brushes.Black, 172, Y5 + 8 * 22 + 4)

            '---------------------------------------------------------------

            Y5 = Y5 + 212
            ' The table top is at Y5 = 344 + 212 = 556 and spans x = 128 to 708.
            .DrawLine(Pens.Black, 128, Y5, 708, Y5)
            J3 = Y5 + 8 * 5
            J2 = D(13)
            For I = 0 To J2 + 1
                J4 = J3 + I * 20
                .DrawLine(Pens.Black, 128, J4, 708, J4)
            Next
            ' Column borders fall at 128, 208, 304, 394, 484, 596 and 708, giving widths of 80,
            ' 96, 90, 90, 112 and 112. The last border meets the end of the horizontal lines.
            .DrawLine(Pens.Black, 128, Y5, 128, J4)
            .DrawLine(Pens.Black, 128 + 80, Y5, 128 + 80, J4)
            .DrawLine(Pens.Black, 128 + 80 + 8 * 12, Y5, 128 + 80 + 8 * 12, J4)
            .DrawLine(Pens.Black, 128 + 80 + 8 * 12 + 90, Y5, 128 + 80 + 8 * 12 + 90, J4)
            .DrawLine(Pens.Black, 128 + 80 + 8 * 12 + 90 + 90, Y5, 128 + 80 + 8 * 12 + 90 + 90, J4)
            .DrawLine(Pens.Black, 128 + 80 + 8 * 12 + 90 + 90 + 112, Y5, 128 + 80 + 8 * 12 + 90 + 90 + 112, J4)
            .DrawLine(Pens.Black, 128 + 80 + 8 * 12 + 90 + 90 + 112 + 112, Y5, 128 + 80 + 8 * 12 + 90 + 90 + 112 + 112, J4)

            ' Headers sit on two lines, at Y5 + 3 and Y5 + 23, centred near each column's middle
            ' through stringFormat01.
            .DrawString("段位置", FONTAP, System.Drawing.Brushes.Black, 128 + 4 + 28 + 8, Y5 + 8 + 4 + 1, stringFormat01)
            .DrawString("必要揚水量", FONTAP, System.Drawing.Brushes.Black, 128 + 80 + 48, Y5 + 3, stringFormat01)
            .DrawString("必要本数", FONTAP, System.Drawing.Brushes.Black, 128 + 80 + 8 * 12 + 45, Y5 + 3, stringFormat01)
            .DrawString("設置本数", FONTAP, System.Drawing.Brushes.Black, 128 + 80 + 8 * 12 + 90 + 45, Y5 + 3, stringFormat01)
            .DrawString("ヘッダーパイプ", FONTAP, System.Drawing.Brushes.Black, 128 + 80 + 8 * 12 + 90 + 90 + 56, Y5 + 3, stringFormat01)
            .DrawString("ウェルポイント", FONTAP, System.Drawing.Brushes.Black, 128 + 80 + 8 * 12 + 90 + 90 + 112 + 56, Y5 + 3, stringFormat01)
            .DrawString("Ｑ(m /min)", FONTAP, System.Drawing.Brushes.Black, 128 + 80 + 48, Y5 + 8 * 3 - 1, stringFormat01)
            .DrawString("3", FONTMP, System.Drawing.Brushes.Black, 128 + 80 + 48, Y5 + 8 * 3 - 1, stringFormat01)
            .DrawString("ｎｄ(本)", FONTAP, System.Drawing.Brushes.Black, 128 + 80 + 8 * 12 + 45, Y5 + 8 * 3 - 1, stringFormat01)
            .DrawString("Ｄｎ(本)", FONTAP, System.Drawing.Brushes.Black, 128 + 80 + 8 * 12 + 90 + 45, Y5 + 8 * 3 - 1, stringFormat01)
            .DrawString("延長Ｌ(ｍ)", FONTAP, System.Drawing.Brushes.Black, 128 + 80 + 8 * 12 + 90 + 90 + 56, Y5 + 8 * 3 - 1, stringFormat01)
            .DrawString("間隔ａ(ｍ)", FONTAP, System.Drawing.Brushes.Black, 128 + 80 + 8 * 12 + 90 + 90 + 112 + 56, Y5 + 8 * 3 - 1, stringFormat01)
            ' J4 - 17 equals the baseline J5 reaches after the last stage. For example, D(13) = 3
            ' gives 676 - 17 = 659 = 599 + 3 × 20.
            .DrawString("合　計", FONTAP, System.Drawing.Brushes.Black, 128 + 4 + 28 + 8, J4 - 17, stringFormat01)
            ' The first stage row starts at 556 + 43 = 599 and each later stage moves down 20.
            J5 = Y5 + 8 * 4 + 11
            ' Each stage uses a block of seven PR entries starting at J6, of which three are
            ' printed. Header-pipe lengths come from PR(J8), one per stage starting at 408.
            J7 = 400
            J8 = 408
            QT1 = 0
            QT2 = 0
            ST1 = 0
            ST2 = 0
            ' D(0) = 1 takes stage figures from K with PR blocks from 144, otherwise from G with
            ' blocks from 276. W(0, I) supplies the installed count in both cases.
            If D(0) = 1 Then
                J6 = 16 * 9
                For I = 0 To D(13) - 1
                    QT1 = QT1 + K(I, 2)
                    QT2 = QT2 + K(I, 3)
                    ST1 = ST1 + K(I, 4)
                    ST2 = ST2 + W(0, I)
                Next
            Else
                J6 = 276
                For I = 0 To D(13) - 1
                    QT1 = QT1 + G(I, 2)
                    QT2 = QT2 + G(I, 3)
                    ST1 = ST1 + G(I, 4)
                    ST2 = ST2 + W(0, I)
                Next
            End If

            ' Of these strings, PR(981), PR(982) and PR(983) are printed in the totals row at the
            ' end.
            PR(980) = Format(QT1, "###,##0.000")
            PR(981) = Format(QT2, "###,##0.000")
            PR(982) = Format(ST1, "###,##0.000")
            ' When the totals are equal this prints "<", and so does a stage row with equal counts.
            If ST1 <= ST2 Then
                ' #,##0 rounds the installed total to a whole number with thousands grouping.
                PR(983) = Format(ST2, "<    #,##0")
            Else
                PR(983) = Format(ST2, ">    #,##0")
            End If
            ' Stages are numbered from 1 on the page while the arrays are indexed from I - 1.
            For I = 1 To D(13)
                DAT1 = Format(W(0, I - 1), "#,##0")
                .DrawString("第" & I & "段", FONTAP, System.Drawing.Brushes.Black, 128 + 4 + 28 + 8, J5, stringFormat01)
                ' Each value is anchored 4 units left of its column's right border, at 300 for Q
                ' and 390 for nd.
                .DrawString(PR(J6), FONTAP, System.Drawing.Brushes.Black, 128 + 80 + 8 * 12 - 4, J5, stringFormat02)
                .DrawString(PR(J6 + 1), FONTAP, System.Drawing.Brushes.Black, 128 + 80 + 8 * 12 + 90 - 4, J5, stringFormat02)
                ' "<" marks a stage whose required count in column 4 of K or G is not above the
                ' installed W count. For example, 11.4 against 12 prints "<    12", and 12.6
                ' against 12 prints ">    12".
                If D(0) = 1 Then
                    If K(I - 1, 4) <= W(0, I - 1) Then
                        .DrawString("<    " & DAT1, FONTAP, System.Drawing.Brushes.Black, 128 + 80 + 8 * 12 + 90 + 90 - 4, J5, stringFormat02)
                    Else
                        .DrawString(">    " & DAT1, FONTAP, System.Drawing.Brushes.Black, 128 + 80 + 8 * 12 + 90 + 90 - 4, J5, stringFormat02)
                    End If
                Else
                    If G(I - 1, 4) <= W(0, I - 1) Then
                        .DrawString("<    " & DAT1, FONTAP, System.Drawing.Brushes.Black, 128 + 80 + 8 * 12 + 90 + 90 - 4, J5, stringFormat02)
                    Else
                        .DrawString(">    " & DAT1, FONTAP, System.Drawing.Brushes.Black, 128 + 80 + 8 * 12 + 90 + 90 - 4, J5, stringFormat02)
                    End If
                End If
                ' L goes in the fifth column at 592, and a goes in the last column at 704.
                .DrawString(PR(J8), FONTAP, System.Drawing.Brushes.Black, 128 + 80 + 8 * 12 + 90 + 90 + 112 - 4, J5, stringFormat02)
                .DrawString(PR(J6 + 2), FONTAP, System.Drawing.Brushes.Black, 128 + 80 + 8 * 12 + 90 + 90 + 112 + 112 - 4, J5, stringFormat02)
                J5 = J5 + 20
                ' Moving to the next stage skips seven PR entries for J6 and one for J8.
                J6 = J6 + 7
                J7 = J7 + 1
                J8 = J8 + 1
            Next
            ' The totals row puts the summed column-3 values under Q and the summed column-4
            ' values under nd, then the comparison and installed total under Dn.
            .DrawString(PR(981), FONTAP, System.Drawing.Brushes.Black, 128 + 80 + 8 * 12 - 4, J5, stringFormat02)
            .DrawString(PR(982), FONTAP, System.Drawing.Brushes.Black, 128 + 80 + 8 * 12 + 90 - 4, J5, stringFormat02)
            .DrawString(PR(983), FONTAP, System.Drawing.Brushes.Black, 128 + 80 + 8 * 12 + 90 + 90 - 4, J5, stringFormat02)
        End With
    End Sub

End Class
