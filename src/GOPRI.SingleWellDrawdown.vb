' Prints the report page for section 4, which shows the water-level drawdown when the whole
' excavation is treated as one well. It does this as the PrintPage handler of PrintDocument9.
' After bumping the shared page counter PNO and running the shared page-frame helpers, it picks a
' formula to typeset from form state. D(0) = 1 selects one of ten steady-state layouts keyed by
' TEKIYOU, and any other value selects the unsteady well-function layout; SISUI = 1 splits a
' formula into inside-wall and outside-wall versions. Each layout leaves J, J3, J5 and J6 set, and
' the two drawdown tables at the bottom read them to find their top row and first PR index. Values
' arrive as ready-made strings in PR; PTEXT is the only array written here.
Partial Public Class GOPRI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws one complete page per event; HasMorePages is never set, so it keeps its default of
    ''' False and printing stops after this page. All positions are absolute page coordinates.
    ''' Module-level scratch variables (X5, Y5, X6, J…J11, P1…P10, LINE4…LINE11) carry layout state
    ''' from the formula section to the table section. Whatever value those variables held before
    ''' this call is overwritten only on the paths that assign them.
    ''' </summary>
    Private Sub PrintDocument9_PrintPage(ByVal sender As System.Object, _
    ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument9.PrintPage

        ' The page counter is advanced before the helper calls, so a helper that reads PNO sees
        ' this page's count rather than the previous one.
        PNO = PNO + 1
        ' The four helpers get only the page Graphics; everything drawn later in this method is
        ' painted on top of whatever they place.
        PrintArea(e.Graphics)
        DateTime(e.Graphics)
        PageNomber(e.Graphics)
        PageFootor(e.Graphics)

        With e.Graphics
            ' Str converts the number to text and, for a non-negative value, puts a leading space
            ' where a minus sign would go, so the printed value starts one blank in from x = 20.
            .DrawString(Str(BPNON), FONTAP, Brushes.Black, 20, 1100)
            ' The section title sits at y = 100 and the one-line explanation at y = 132; every
            ' formula layout below starts at y = 164, which leaves room for exactly these two
            ' lines.
            .DrawString("  4.　単一井戸とみなした場合の水位低下分布", FONTAP, Brushes.Black, 116, 100)
            .DrawString("       掘削部全体を単一井戸とみなした場合の任意位置での水位低下量は、次式により求める。", FONTAP, Brushes.Black, 116, 132)
            ' D(0) = 1 leads to the steady-state formulas chosen by TEKIYOU; any other value leads
            ' to the unsteady well-function formula in the Else branch, whose table reads a
            ' different block of PR.
            If D(0) = 1 Then
                Y5 = Y5 + 104
                ' DAT111 is used only by case 1, as the numerator text of its fractions; the other
                ' cases write their numerators as literals.
                DAT111 = "Ｑｗ"
                ' Cases 1 to 5 sit in this Select and cases 6 to 10 in the next one. Because the
                ' labels do not overlap, a given TEKIYOU value draws at most one layout. If
                ' TEKIYOU matches none of 1 to 10, no formula is drawn and J, J3, J5 and J6 keep
                ' whatever values they last held when the table code reads them.
                Select Case TEKIYOU
                    Case 1
                        ' X5 is the left edge of every formula line and Y5 the top of the first
                        ' formula. X6 marks the left end of a hand-drawn square-root sign in the
                        ' layouts that draw one; case 1 sets it without drawing one.
                        X5 = 188 : Y5 = 164 : X6 = 318
                        ' With the wall, the vertical trace is: inside-wall label at 164, inside
                        ' formula at 196, outside-wall label at 244 and outside formula at 276.
                        ' The legend then starts at Y5 + 48 = 324. Without the wall, a single
                        ' formula sits at 164 and the legend starts at 212.
                        If SISUI = 1 Then
                            .DrawString("       止水壁内の水位低下分布", FONTAP, Brushes.Black, 116, Y5)
                            Y5 = Y5 + 32
                            ' Each fraction is built from three text draws and one line. The
                            ' numerator goes at Y5, the main line at Y5 + 8 with blank space left
                            ' for the fraction, and the denominator at Y5 + 16, with the bar also
                            ' at Y5 + 16. The bar runs from X5 + 40 to X5 + 112, whose midpoint is
                            ' X5 + 76, the x both numerator and denominator are anchored on.
                            .DrawString(DAT111, FONTAP, Brushes.Black, X5 + 76, Y5, stringFormat01)
                            .DrawString("Ｓｘ＝                 ・ ｌｎ（Ｒ'／ｘ） ", FONTAP, Brushes.Black, X5, Y5 + 8)
                            .DrawString("２π・ｋ・Ｂ", FONTAP, Brushes.Black, X5 + 76, Y5 + 16, stringFormat01)
                            .DrawLine(Pens.Black, X5 + 40, Y5 + 16, X5 + 112, Y5 + 16)
                            ' 48 clears the two-row fraction (top at Y5, denominator at Y5 + 16)
                            ' plus a gap before the outside-wall label.
                            Y5 = Y5 + 48
                            .DrawString("       止水壁外の水位低下分布", FONTAP, Brushes.Black, 116, Y5)
                            Y5 = Y5 + 32
                            .DrawString(DAT111, FONTAP, Brushes.Black, X5 + 76, Y5, stringFormat01)
                            .DrawString("Ｓｘ＝                 ・ ｌｎ（Ｒ／ｘ） ", FONTAP, Brushes.Black, X5, Y5 + 8)
                            .DrawString("２π・ｋ・Ｂ", FONTAP, Brushes.Black, X5 + 76, Y5 + 16, stringFormat01)
                            .DrawLine(Pens.Black, X5 + 40, Y5 + 16, X5 + 112, Y5 + 16)
                        Else
                            .DrawString(DAT111, FONTAP, Brushes.Black, X5 + 76, Y5, stringFormat01)
                            .DrawString("Ｓｘ＝                 ・ ｌｎ（Ｒ／ｘ） ", FONTAP, Brushes.Black, X5, Y5 + 8)
                            .DrawString("２π・ｋ・Ｂ", FONTAP, Brushes.Black, X5 + 76, Y5 + 16, stringFormat01)
                            .DrawLine(Pens.Black, X5 + 40, Y5 + 16, X5 + 112, Y5 + 16)
                        End If
                        ' The legend lists symbol and meaning in rows 20 units apart. The symbol
                        ' is drawn at x = 255 with stringFormat02 and the description from x =
                        ' 258, so the two meet at nearly the same point on every row.
                        .DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5 + 48)
                        .DrawString("Ｓｘ", FONTAP, Brushes.Black, 255, Y5 + 48, stringFormat02)
                        .DrawString("：任意位置ｘの水位低下量（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 48)
                        .DrawString("Ｑｗ", FONTAP, Brushes.Black, 255, Y5 + 68, stringFormat02)
                        .DrawString("：掘削部全体の総揚水量（m /min）", FONTAP, Brushes.Black, 258, Y5 + 68)
                        ' The superscript 3 of m³ is drawn separately in the smaller FONTMP at a
                        ' fixed x = 441, over the gap left in "m /min". It stays in place only
                        ' while the description text and FONTAP keep their current width.
                        .DrawString("3", FONTMP, Brushes.Black, 441, Y5 + 68)
                        .DrawString("ｋ", FONTAP, Brushes.Black, 255, Y5 + 88, stringFormat02)
                        ' KS(8) = 0 adds the note that k is a weighted average per layer; any
                        ' other value prints k's plain description. The same test recurs in every
                        ' steady case.
                        If KS(8) = 0 Then
                            .DrawString("：透水係数（ｍ/min）： 各段毎の加重平均値", FONTAP, Brushes.Black, 258, Y5 + 88)
                        Else
                            .DrawString("：透水係数（ｍ/min）", FONTAP, Brushes.Black, 258, Y5 + 88)
                        End If
                        .DrawString("Ｂ", FONTAP, Brushes.Black, 255, Y5 + 108, stringFormat02)
                        .DrawString("：被圧帯水層の厚さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 108)
                        ' The wall legend takes four rows (two notes, R' and R) where the plain
                        ' legend takes one (R), so the row after them moves from Y5 + 148 to Y5 +
                        ' 208. J11 records that offset for the x row and for the table top.
                        If SISUI = 1 Then
                            .DrawString("＊見かけの影響半径：止水壁内の水位低下に関わる影響半径", FONTAP, Brushes.Black, 255, Y5 + 128)
                            .DrawString("Ｒ'", FONTAP, Brushes.Black, 255, Y5 + 148, stringFormat02)
                            .DrawString("：見かけの影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 148)
                            .DrawString("＊影響半径：止水壁外の水位低下に関わる影響半径", FONTAP, Brushes.Black, 255, Y5 + 168)
                            .DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + 188, stringFormat02)
                            .DrawString("：影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 188)
                            J11 = 208
                        Else
                            .DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + 128, stringFormat02)
                            .DrawString("：影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 128)
                            J11 = 148
                        End If
                        .DrawString("ｘ", FONTAP, Brushes.Black, 255, Y5 + J11, stringFormat02)
                        .DrawString("：掘削部中心から任意位置までの距離（ｍ） (Ｒ≧ｘ≧ｒ)", FONTAP, Brushes.Black, 258, Y5 + J11)

                        ' J is the top rule of the tables, 52 below the x row. Example for case 1
                        ' without the wall: Y5 = 164 and J11 = 148, so x is drawn at 312, J = J3 =
                        ' 364, and the first data row J5 = 380.
                        J = Y5 + J11 + 52
                        J3 = J + 0
                        J5 = J + 16
                        ' J6 = 801 is the PR index of the first distance in the steady tables;
                        ' each drawdown is read 40 places later, at J6 + 40.
                        J6 = 801
                    ' Case 2 draws the same layout as case 1, with an extra factor G in the
                    ' denominator. Because of it, the bar runs to X5 + 136 and the fraction texts
                    ' are anchored at X5 + 90, close to the bar's midpoint of X5 + 88.
                    Case 2
                        X5 = 188 : Y5 = 164 : X6 = 318
                        If SISUI = 1 Then
                            .DrawString("       止水壁内の水位低下分布", FONTAP, Brushes.Black, 116, Y5)
                            Y5 = Y5 + 32
                            .DrawString("Ｑｗ", FONTAP, Brushes.Black, X5 + 90, Y5, stringFormat01)
                            .DrawString("Ｓｘ＝                　　 ・ ｌｎ（Ｒ'／ｘ）", FONTAP, Brushes.Black, X5, Y5 + 8)
                            .DrawString("２π・ｋ・Ｂ・Ｇ", FONTAP, Brushes.Black, X5 + 90, Y5 + 16, stringFormat01)
                            .DrawLine(Pens.Black, X5 + 40, Y5 + 16, X5 + 136, Y5 + 16)
                            Y5 = Y5 + 48
                            .DrawString("       止水壁外の水位低下分布", FONTAP, Brushes.Black, 116, Y5)
                            Y5 = Y5 + 32
                            .DrawString("Ｑｗ", FONTAP, Brushes.Black, X5 + 90, Y5, stringFormat01)
                            .DrawString("Ｓｘ＝                　　 ・ ｌｎ（Ｒ／ｘ）", FONTAP, Brushes.Black, X5, Y5 + 8)
                            .DrawString("２π・ｋ・Ｂ・Ｇ", FONTAP, Brushes.Black, X5 + 90, Y5 + 16, stringFormat01)
                            .DrawLine(Pens.Black, X5 + 40, Y5 + 16, X5 + 136, Y5 + 16)
                        Else
                            .DrawString("Ｑｗ", FONTAP, Brushes.Black, X5 + 90, Y5, stringFormat01)
                            .DrawString("Ｓｘ＝                　　 ・ ｌｎ（Ｒ／ｘ）", FONTAP, Brushes.Black, X5, Y5 + 8)
                            .DrawString("２π・ｋ・Ｂ・Ｇ", FONTAP, Brushes.Black, X5 + 90, Y5 + 16, stringFormat01)
                            .DrawLine(Pens.Black, X5 + 40, Y5 + 16, X5 + 136, Y5 + 16)
                        End If
                        .DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5 + 48)
                        .DrawString("Ｓｘ", FONTAP, Brushes.Black, 255, Y5 + 48, stringFormat02)
                        .DrawString("：任意位置ｘの水位低下量（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 48)
                        .DrawString("Ｑｗ", FONTAP, Brushes.Black, 255, Y5 + 68, stringFormat02)
                        .DrawString("：掘削部全体の総揚水量（m /min）", FONTAP, Brushes.Black, 258, Y5 + 68)
                        .DrawString("3", FONTMP, Brushes.Black, 441, Y5 + 68)
                        .DrawString("ｋ", FONTAP, Brushes.Black, 255, Y5 + 88, stringFormat02)
                        If KS(8) = 0 Then
                            .DrawString("：透水係数（ｍ/min）： 各段毎の加重平均値", FONTAP, Brushes.Black, 258, Y5 + 88)
                        Else
                            .DrawString("：透水係数（ｍ/min）", FONTAP, Brushes.Black, 258, Y5 + 88)
                        End If
                        .DrawString("Ｂ", FONTAP, Brushes.Black, 255, Y5 + 108, stringFormat02)
                        .DrawString("：被圧帯水層の厚さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 108)
                        If SISUI = 1 Then
                            .DrawString("＊見かけの影響半径：止水壁内の水位低下に関わる影響半径", FONTAP, Brushes.Black, 255, Y5 + 128)
                            .DrawString("Ｒ'", FONTAP, Brushes.Black, 255, Y5 + 148, stringFormat02)
                            .DrawString("：見かけの影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 148)
                            .DrawString("＊影響半径：止水壁外の水位低下に関わる影響半径", FONTAP, Brushes.Black, 255, Y5 + 168)
                            .DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + 188, stringFormat02)
                            .DrawString("：影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 188)
                            J11 = 208
                        Else
                            .DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + 128, stringFormat02)
                            .DrawString("：影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 128)
                            J11 = 148
                        End If
                        .DrawString("ｘ", FONTAP, Brushes.Black, 255, Y5 + J11, stringFormat02)
                        .DrawString("：掘削部中心から任意位置までの距離（ｍ） (Ｒ≧ｘ≧ｒ)", FONTAP, Brushes.Black, 258, Y5 + J11)
                        ' G's row sits at J11 + 20, so the table top stays at J11 + 52 as in case
                        ' 1 and still clears this extra row.
                        .DrawString("Ｇ", FONTAP, Brushes.Black, 255, Y5 + J11 + 20, stringFormat02)
                        .DrawString("：コツエニーによる修正係数", FONTAP, Brushes.Black, 258, Y5 + J11 + 20)
                        J = Y5 + J11 + 52
                        J3 = J + 0
                        J5 = J + 16
                        J6 = 801
                    ' From case 3 onward in the steady list, X6 = 260 (X5 + 72) is where the
                    ' square-root sign begins, just after "Sx= H-" on the main line.
                    Case 3
                        X5 = 188 : Y5 = 164 : X6 = 260
                        If SISUI = 1 Then
                            .DrawString("       止水壁内の水位低下分布", FONTAP, Brushes.Black, 116, Y5)
                            Y5 = Y5 + 32
                            .DrawString("Ｑｗ", FONTAP, Brushes.Black, X5 + 154, Y5, stringFormat01)
                            ' The runs of spaces leave gaps into which the superscript 2 (at X5 +
                            ' 98) and the fraction over π·k (bar X5 + 132 to X5 + 176) are drawn
                            ' separately.
                            .DrawString("Ｓｘ＝ Ｈ－   Ｈ   － 　  　　　・ ｌｎ（Ｒ'／ｘ）", FONTAP, Brushes.Black, X5, Y5 + 8)
                            .DrawString("π・ｋ", FONTAP, Brushes.Black, X5 + 154, Y5 + 16, stringFormat01)
                            .DrawLine(Pens.Black, X5 + 132, Y5 + 16, X5 + 176, Y5 + 16)
                            ' The root sign is three strokes. A short tick runs from (X6, Y5+28)
                            ' to (X6+4, Y5+32), a tall stroke rises to (X6+8, Y5-2), and an
                            ' overbar at Y5 - 2 runs to X6 + 192. With X6 = 260, the overbar spans
                            ' x 268 to 452, just above the numerator row.
                            .DrawLine(Pens.Black, X6, Y5 + 28, X6 + 4, Y5 + 32)
                            .DrawLine(Pens.Black, X6 + 4, Y5 + 32, X6 + 8, Y5 - 2)
                            .DrawLine(Pens.Black, X6 + 8, Y5 - 2, X6 + 192, Y5 - 2)
                            .DrawString("2", FONTMP, Brushes.Black, X5 + 98, Y5 + 4)
                            Y5 = Y5 + 48
                            .DrawString("       止水壁外の水位低下分布", FONTAP, Brushes.Black, 116, Y5)
                            Y5 = Y5 + 32
                            .DrawString("Ｑｗ", FONTAP, Brushes.Black, X5 + 154, Y5, stringFormat01)
                            .DrawString("Ｓｘ＝ Ｈ－   Ｈ   － 　  　　　・ ｌｎ（Ｒ／ｘ）", FONTAP, Brushes.Black, X5, Y5 + 8)
                            .DrawString("π・ｋ", FONTAP, Brushes.Black, X5 + 154, Y5 + 16, stringFormat01)
                            .DrawLine(Pens.Black, X5 + 132, Y5 + 16, X5 + 176, Y5 + 16)
                            .DrawLine(Pens.Black, X6, Y5 + 28, X6 + 4, Y5 + 32)
                            .DrawLine(Pens.Black, X6 + 4, Y5 + 32, X6 + 8, Y5 - 2)
                            .DrawLine(Pens.Black, X6 + 8, Y5 - 2, X6 + 192, Y5 - 2)
                            .DrawString("2", FONTMP, Brushes.Black, X5 + 98, Y5 + 4)
                        Else
                            .DrawString("Ｑｗ", FONTAP, Brushes.Black, X5 + 154, Y5, stringFormat01)
                            .DrawString("Ｓｘ＝ Ｈ－   Ｈ   － 　  　　　・ ｌｎ（Ｒ／ｘ）", FONTAP, Brushes.Black, X5, Y5 + 8)
                            .DrawString("π・ｋ", FONTAP, Brushes.Black, X5 + 154, Y5 + 16, stringFormat01)
                            .DrawLine(Pens.Black, X5 + 132, Y5 + 16, X5 + 176, Y5 + 16)
                            .DrawLine(Pens.Black, X6, Y5 + 28, X6 + 4, Y5 + 32)
                            .DrawLine(Pens.Black, X6 + 4, Y5 + 32, X6 + 8, Y5 - 2)
                            .DrawLine(Pens.Black, X6 + 8, Y5 - 2, X6 + 192, Y5 - 2)
                            .DrawString("2", FONTMP, Brushes.Black, X5 + 98, Y5 + 4)
                        End If
                        .DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5 + 48)
                        .DrawString("Ｓｘ", FONTAP, Brushes.Black, 255, Y5 + 48, stringFormat02)
                        .DrawString("：任意位置ｘの水位低下量（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 48)
                        .DrawString("Ｑｗ", FONTAP, Brushes.Black, 255, Y5 + 68, stringFormat02)
                        .DrawString("：掘削部全体の総揚水量（m /min）", FONTAP, Brushes.Black, 258, Y5 + 68)
                        .DrawString("3", FONTMP, Brushes.Black, 441, Y5 + 68)
                        .DrawString("ｋ", FONTAP, Brushes.Black, 255, Y5 + 88, stringFormat02)
                        If KS(8) = 0 Then
                            .DrawString("：透水係数（ｍ/min）： 各段毎の加重平均値", FONTAP, Brushes.Black, 258, Y5 + 88)
                        Else
                            .DrawString("：透水係数（ｍ/min）", FONTAP, Brushes.Black, 258, Y5 + 88)
                        End If
                        ' Case 3 lists H, the water level at the radius of influence, where cases
                        ' 1 and 2 list the aquifer thickness B.
                        .DrawString("Ｈ", FONTAP, Brushes.Black, 255, Y5 + 108, stringFormat02)
                        .DrawString("：影響半径位置（Ｒ）の水位高（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 108)
                        If SISUI = 1 Then
                            .DrawString("＊見かけの影響半径：止水壁内の水位低下に関わる影響半径", FONTAP, Brushes.Black, 255, Y5 + 128)
                            .DrawString("Ｒ'", FONTAP, Brushes.Black, 255, Y5 + 148, stringFormat02)
                            .DrawString("：見かけの影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 148)
                            .DrawString("＊影響半径：止水壁外の水位低下に関わる影響半径", FONTAP, Brushes.Black, 255, Y5 + 168)
                            .DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + 188, stringFormat02)
                            .DrawString("：影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 188)
                            J11 = 208
                        Else
                            .DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + 128, stringFormat02)
                            .DrawString("：影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 128)
                            J11 = 148
                        End If
                        .DrawString("ｘ", FONTAP, Brushes.Black, 255, Y5 + J11, stringFormat02)
                        .DrawString("：掘削部中心から任意位置までの距離（ｍ） (Ｒ≧ｘ≧ｒ)", FONTAP, Brushes.Black, 258, Y5 + J11)
                        ' Case 3 has no row after x, so the table starts 32 below it instead of
                        ' 52.
                        J = Y5 + J11 + 32
                        J3 = J + 0
                        J5 = J + 16
                        J6 = 801
                    ' Case 4 places its formula parts from measured text widths instead of fixed
                    ' offsets, so the exponents and bar follow FONTAP's actual size.
                    Case 4
                        X5 = 188 : Y5 = 164 : X6 = 260
                        ' LINE10 measures the prefix before the denominator, and LINE11 a wider
                        ' prefix used for the numerator. LINE4 measures the first bracket of the
                        ' denominator and LINE6 the whole denominator; the 1/2 and 1/4 exponents
                        ' are placed at their right ends.
                        LINE10 = .MeasureString("Ｓｘ＝ Ｈ－   ｈ   ＋ ", FONTAP).Width
                        LINE11 = .MeasureString("Ｓｘ＝ Ｈ－   ｈ   － 　  　　　", FONTAP).Width
                        LINE4 = .MeasureString("ｋ・（Ｗ＋0.5・ｒ）", FONTAP).Width
                        LINE6 = .MeasureString("ｋ・（Ｗ＋0.5・ｒ）　  ・（2・ｈ－Ｗ） ", FONTAP).Width
                        If SISUI = 1 Then
                            .DrawString("       止水壁内の水位低下分布", FONTAP, Brushes.Black, 116, Y5)
                            Y5 = Y5 + 32
                            ' The numerator is anchored at X5 + LINE11 + LINE4 + 4, so it shifts
                            ' with both measured widths.
                            .DrawString("Ｑｗ・ln（Ｒ'／ｘ）", FONTAP, Brushes.Black, X5 + LINE11 + LINE4 + 4, Y5, stringFormat01)
                            .DrawString("Ｓｘ＝ Ｈ－   Ｈ   － 　  　　　", FONTAP, Brushes.Black, X5, Y5 + 8)
                            .DrawString("ｋ・（Ｗ＋0.5・ｒ）　  ・（2・ｈ－Ｗ）", FONTAP, Brushes.Black, X5 + LINE10 + 4, Y5 + 16)
                            ' The exponents are drawn in FONTMP on the denominator row (Y5 + 16),
                            ' each just past the end of the measured text it raises.
                            .DrawString("　　1/2", FONTMP, Brushes.Black, X5 + LINE10 + LINE4 + 2, Y5 + 16, stringFormat01)
                            .DrawString("　　　1/4", FONTMP, Brushes.Black, X5 + LINE10 + LINE6 + 2, Y5 + 16, stringFormat01)
                            ' The bar starts at a fixed X5 + 132 but ends at X5 + 150 + LINE6, so
                            ' it lengthens with the denominator text. The root overbar, by
                            ' contrast, is fixed and runs to X6 + 282.
                            .DrawLine(Pens.Black, X5 + 132, Y5 + 16, X5 + 150 + LINE6, Y5 + 16)
                            .DrawLine(Pens.Black, X6, Y5 + 28, X6 + 4, Y5 + 32)
                            .DrawLine(Pens.Black, X6 + 4, Y5 + 32, X6 + 8, Y5 - 2)
                            .DrawLine(Pens.Black, X6 + 8, Y5 - 2, X6 + 282, Y5 - 2)
                            .DrawString("2", FONTMP, Brushes.Black, X5 + 98, Y5 + 4)
                            Y5 = Y5 + 48
                            .DrawString("       止水壁外の水位低下分布", FONTAP, Brushes.Black, 116, Y5)
                            Y5 = Y5 + 32
                            .DrawString("Ｑｗ・ln（Ｒ／ｘ）", FONTAP, Brushes.Black, X5 + LINE11 + LINE4 + 4, Y5, stringFormat01)
                            .DrawString("Ｓｘ＝ Ｈ－   Ｈ   － 　  　　　", FONTAP, Brushes.Black, X5, Y5 + 8)
                            .DrawString("ｋ・（Ｗ＋0.5・ｒ）　  ・（2・ｈ－Ｗ）", FONTAP, Brushes.Black, X5 + LINE10 + 4, Y5 + 16)
                            .DrawString("　　1/2", FONTMP, Brushes.Black, X5 + LINE10 + LINE4 + 2, Y5 + 16, stringFormat01)
                            .DrawString("　　　1/4", FONTMP, Brushes.Black, X5 + LINE10 + LINE6 + 2, Y5 + 16, stringFormat01)
                            .DrawLine(Pens.Black, X5 + 132, Y5 + 16, X5 + 150 + LINE6, Y5 + 16)
                            .DrawLine(Pens.Black, X6, Y5 + 28, X6 + 4, Y5 + 32)
                            .DrawLine(Pens.Black, X6 + 4, Y5 + 32, X6 + 8, Y5 - 2)
                            .DrawLine(Pens.Black, X6 + 8, Y5 - 2, X6 + 282, Y5 - 2)
                            .DrawString("2", FONTMP, Brushes.Black, X5 + 98, Y5 + 4)
                        Else
                            .DrawString("Ｑｗ・ln（Ｒ／ｘ）", FONTAP, Brushes.Black, X5 + LINE11 + LINE4 + 4, Y5, stringFormat01)
                            .DrawString("Ｓｘ＝ Ｈ－   Ｈ   － 　  　　　", FONTAP, Brushes.Black, X5, Y5 + 8)
                            .DrawString("ｋ・（Ｗ＋0.5・ｒ）　  ・（2・ｈ－Ｗ）", FONTAP, Brushes.Black, X5 + LINE10 + 4, Y5 + 16)
                            .DrawString("　　1/2", FONTMP, Brushes.Black, X5 + LINE10 + LINE4 + 2, Y5 + 16, stringFormat01)
                            .DrawString("　　　1/4", FONTMP, Brushes.Black, X5 + LINE10 + LINE6 + 2, Y5 + 16, stringFormat01)
                            .DrawLine(Pens.Black, X5 + 132, Y5 + 16, X5 + 150 + LINE6, Y5 + 16)
                            .DrawLine(Pens.Black, X6, Y5 + 28, X6 + 4, Y5 + 32)
                            .DrawLine(Pens.Black, X6 + 4, Y5 + 32, X6 + 8, Y5 - 2)
                            .DrawLine(Pens.Black, X6 + 8, Y5 - 2, X6 + 282, Y5 - 2)
                            .DrawString("2", FONTMP, Brushes.Black, X5 + 98, Y5 + 4)
                        End If
                        .DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5 + 48)
                        .DrawString("Ｓｘ", FONTAP, Brushes.Black, 255, Y5 + 48, stringFormat02)
                        .DrawString("：任意位置ｘの水位低下量（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 48)
                        .DrawString("Ｑｗ", FONTAP, Brushes.Black, 255, Y5 + 68, stringFormat02)
                        .DrawString("：掘削部全体の総揚水量（m /min）", FONTAP, Brushes.Black, 258, Y5 + 68)
                        .DrawString("3", FONTMP, Brushes.Black, 441, Y5 + 68)
                        .DrawString("ｋ", FONTAP, Brushes.Black, 255, Y5 + 88, stringFormat02)
                        If KS(8) = 0 Then
                            .DrawString("：透水係数（ｍ/min）： 各段毎の加重平均値", FONTAP, Brushes.Black, 258, Y5 + 88)
                        Else
                            .DrawString("：透水係数（ｍ/min）", FONTAP, Brushes.Black, 258, Y5 + 88)
                        End If
                        .DrawString("Ｈ", FONTAP, Brushes.Black, 255, Y5 + 108, stringFormat02)
                        .DrawString("：影響半径位置（Ｒ）の水位高（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 108)
                        If SISUI = 1 Then
                            .DrawString("＊見かけの影響半径：止水壁内の水位低下に関わる影響半径", FONTAP, Brushes.Black, 255, Y5 + 128)
                            .DrawString("Ｒ'", FONTAP, Brushes.Black, 255, Y5 + 148, stringFormat02)
                            .DrawString("：見かけの影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 148)
                            .DrawString("＊影響半径：止水壁外の水位低下に関わる影響半径", FONTAP, Brushes.Black, 255, Y5 + 168)
                            .DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + 188, stringFormat02)
                            .DrawString("：影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 188)
                            J11 = 208
                        Else
                            .DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + 128, stringFormat02)
                            .DrawString("：影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 128)
                            J11 = 148
                        End If
                        ' Case 4 adds four rows after the radius notes: h, W, x and r at offsets
                        ' 0, 20, 40 and 60 past J11.
                        .DrawString("ｈ", FONTAP, Brushes.Black, 255, Y5 + J11 + 0, stringFormat02)
                        .DrawString("：仮想井戸半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + J11 + 0)
                        .DrawString("Ｗ", FONTAP, Brushes.Black, 255, Y5 + J11 + 20, stringFormat02)
                        .DrawString("：内水位以深の井戸の長さ（ｍ））", FONTAP, Brushes.Black, 258, Y5 + J11 + 20)
                        .DrawString("ｘ", FONTAP, Brushes.Black, 255, Y5 + J11 + 40, stringFormat02)
                        .DrawString("：掘削部中心から任意位置までの距離（ｍ） (Ｒ≧ｘ≧ｒ)", FONTAP, Brushes.Black, 258, Y5 + J11 + 40)
                        .DrawString("ｒ", FONTAP, Brushes.Black, 255, Y5 + J11 + 60, stringFormat02)
                        .DrawString("：仮想井戸半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + J11 + 60)
                        ' The table starts at J11 + 92, 32 below the r row at J11 + 60.
                        J = Y5 + J11 + 92
                        J3 = J + 0
                        J5 = J + 16
                        J6 = 801
                    ' Case 5 draws one formula at y = 164 whatever SISUI is, and its legend rows
                    ' are fixed offsets from Y5. The table below still takes its row count from
                    ' SISUI.
                    Case 5
                        X5 = 188 : Y5 = 164 : X6 = 260
                        ' LINE10 is the width of the formula's prefix, so both ln terms start 6
                        ' units past where the prefix ends. The bar is fixed at X5 + 168 to X5 +
                        ' 242.
                        LINE10 = .MeasureString("Ｓｘ＝ Ｈ－（ｈ＋（Ｈ－ｈ）・", FONTAP).Width
                        .DrawString("ｌｎ（ｘ／ｒ）", FONTAP, Brushes.Black, X5 + LINE10 + 6, Y5)
                        .DrawString("Ｓｘ＝ Ｈ－（ｈ＋（Ｈ－ｈ）・", FONTAP, Brushes.Black, X5, Y5 + 8)
                        .DrawString("ｌｎ（Ｒ／ｒ）", FONTAP, Brushes.Black, X5 + LINE10 + 6, Y5 + 16)
                        .DrawLine(Pens.Black, X5 + 168, Y5 + 16, X5 + 242, Y5 + 16)
                        .DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5 + 48)
                        .DrawString("Ｓｘ", FONTAP, Brushes.Black, 255, Y5 + 48, stringFormat02)
                        .DrawString("：任意位置ｘの水位低下量（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 48)
                        .DrawString("Ｈ", FONTAP, Brushes.Black, 255, Y5 + 68, stringFormat02)
                        .DrawString("：影響半径位置（Ｒ）の水位高（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 68)
                        .DrawString("ｈ", FONTAP, Brushes.Black, 255, Y5 + 88, stringFormat02)
                        .DrawString("：仮想井戸半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 88)
                        .DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + 108, stringFormat02)
                        .DrawString("：影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 108)
                        .DrawString("ｘ", FONTAP, Brushes.Black, 255, Y5 + 128, stringFormat02)
                        .DrawString("：掘削部中心から任意位置までの距離（ｍ） (Ｒ≧ｘ≧ｒ)", FONTAP, Brushes.Black, 258, Y5 + 128)
                        .DrawString("ｒ", FONTAP, Brushes.Black, 255, Y5 + 148, stringFormat02)
                        .DrawString("：仮想井戸半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 148)
                        ' With Y5 = 164, J = 344: 32 below the last legend row, r, at 312.
                        J = Y5 + 180
                        J3 = J + 0
                        J5 = J + 16
                        J6 = 801
                End Select
                ' The second Select holds cases 6 to 10; it runs after the first one whatever the
                ' first matched, but a given TEKIYOU matches only one of the two.
                Select Case TEKIYOU
                    Case 6
                        ' Case 6 keeps case 1's fraction geometry (bar X5 + 40 to X5 + 112, texts
                        ' at X5 + 76) but prints the linear ratio (R - x)/R in place of the
                        ' logarithm.
                        X5 = 188 : Y5 = 164 : X6 = 318
                        If SISUI = 1 Then
                            .DrawString("       止水壁内の水位低下分布", FONTAP, Brushes.Black, 116, Y5)
                            Y5 = Y5 + 32
                            .DrawString("Ｑｗ", FONTAP, Brushes.Black, X5 + 76, Y5, stringFormat01)
                            .DrawString("Ｓｘ＝            　     ・ （Ｒ'－ｘ）／Ｒ' ", FONTAP, Brushes.Black, X5, Y5 + 8)
                            .DrawString("２・ｋ・Ｂ・Ｌ", FONTAP, Brushes.Black, X5 + 76, Y5 + 16, stringFormat01)
                            .DrawLine(Pens.Black, X5 + 40, Y5 + 16, X5 + 112, Y5 + 16)
                            Y5 = Y5 + 48
                            .DrawString("       止水壁外の水位低下分布", FONTAP, Brushes.Black, 116, Y5)
                            Y5 = Y5 + 32
                            .DrawString("Ｑｗ", FONTAP, Brushes.Black, X5 + 76, Y5, stringFormat01)
                            .DrawString("Ｓｘ＝           　      ・ （Ｒ－ｘ）／Ｒ ", FONTAP, Brushes.Black, X5, Y5 + 8)
                            .DrawString("２・ｋ・Ｂ・Ｌ", FONTAP, Brushes.Black, X5 + 76, Y5 + 16, stringFormat01)
                            .DrawLine(Pens.Black, X5 + 40, Y5 + 16, X5 + 112, Y5 + 16)
                        Else
                            .DrawString("Ｑｗ", FONTAP, Brushes.Black, X5 + 76, Y5, stringFormat01)
                            .DrawString("Ｓｘ＝       　          ・ （Ｒ－ｘ）／Ｒ ", FONTAP, Brushes.Black, X5, Y5 + 8)
                            .DrawString("２・ｋ・Ｂ・Ｌ", FONTAP, Brushes.Black, X5 + 76, Y5 + 16, stringFormat01)
                            .DrawLine(Pens.Black, X5 + 40, Y5 + 16, X5 + 112, Y5 + 16)
                        End If
                        .DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5 + 48)
                        .DrawString("Ｓｘ", FONTAP, Brushes.Black, 255, Y5 + 48, stringFormat02)
                        .DrawString("：任意位置ｘの水位低下量（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 48)
                        .DrawString("Ｑｗ", FONTAP, Brushes.Black, 255, Y5 + 68, stringFormat02)
                        .DrawString("：掘削部全体の総揚水量（m /min）", FONTAP, Brushes.Black, 258, Y5 + 68)
                        .DrawString("3", FONTMP, Brushes.Black, 441, Y5 + 68)
                        .DrawString("ｋ", FONTAP, Brushes.Black, 255, Y5 + 88, stringFormat02)
                        If KS(8) = 0 Then
                            .DrawString("：透水係数（ｍ/min）： 各段毎の加重平均値", FONTAP, Brushes.Black, 258, Y5 + 88)
                        Else
                            .DrawString("：透水係数（ｍ/min）", FONTAP, Brushes.Black, 258, Y5 + 88)
                        End If
                        .DrawString("Ｂ", FONTAP, Brushes.Black, 255, Y5 + 108, stringFormat02)
                        .DrawString("：被圧帯水層の厚さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 108)
                        ' The added L row at Y5 + 128 pushes the radius notes down by 20. The x
                        ' row therefore moves to J11 = 228 with the wall and 168 without.
                        .DrawString("Ｌ", FONTAP, Brushes.Black, 255, Y5 + 128, stringFormat02)
                        .DrawString("：溝の延長（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 128)
                        If SISUI = 1 Then
                            .DrawString("＊見かけの影響半径：止水壁内の水位低下に関わる影響半径", FONTAP, Brushes.Black, 255, Y5 + 148)
                            .DrawString("Ｒ'", FONTAP, Brushes.Black, 255, Y5 + 168, stringFormat02)
                            .DrawString("：見かけの影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 168)
                            .DrawString("＊影響半径：止水壁外の水位低下に関わる影響半径", FONTAP, Brushes.Black, 255, Y5 + 188)
                            .DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + 208, stringFormat02)
                            .DrawString("：影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 208)
                            J11 = 228
                        Else
                            .DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + 148, stringFormat02)
                            .DrawString("：影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 148)
                            J11 = 168
                        End If
                        .DrawString("ｘ", FONTAP, Brushes.Black, 255, Y5 + J11, stringFormat02)
                        .DrawString("：掘削部中心から任意位置までの距離（ｍ） (Ｒ≧ｘ≧ｒ)", FONTAP, Brushes.Black, 258, Y5 + J11)
                        J = Y5 + J11 + 52
                        J3 = J + 0
                        J5 = J + 16
                        J6 = 801
                    ' Case 7 puts R + λ·B into the numerator, so the bar is longer (to X5 + 154)
                    ' and the texts are anchored at X5 + 98.
                    Case 7
                        X5 = 188 : Y5 = 164 : X6 = 318
                        If SISUI = 1 Then
                            .DrawString("       止水壁内の水位低下分布", FONTAP, Brushes.Black, 116, Y5)
                            Y5 = Y5 + 32
                            .DrawString("Ｑｗ・(Ｒ'＋λ・Ｂ)", FONTAP, Brushes.Black, X5 + 98, Y5, stringFormat01)
                            .DrawString("Ｓｘ＝            　  　        ・ （Ｒ'－ｘ）／（Ｒ'＋λ・Ｂ） ", FONTAP, Brushes.Black, X5, Y5 + 8)
                            .DrawString("２・ｋ・Ｂ・Ｌ", FONTAP, Brushes.Black, X5 + 98, Y5 + 16, stringFormat01)
                            .DrawLine(Pens.Black, X5 + 40, Y5 + 16, X5 + 154, Y5 + 16)
                            Y5 = Y5 + 48
                            .DrawString("       止水壁外の水位低下分布", FONTAP, Brushes.Black, 116, Y5)
                            Y5 = Y5 + 32
                            .DrawString("Ｑｗ・(Ｒ＋λ・Ｂ)", FONTAP, Brushes.Black, X5 + 98, Y5, stringFormat01)
                            .DrawString("Ｓｘ＝     　      　           ・ （Ｒ－ｘ）／（Ｒ＋λ・Ｂ） ", FONTAP, Brushes.Black, X5, Y5 + 8)
                            .DrawString("２・ｋ・Ｂ・Ｌ", FONTAP, Brushes.Black, X5 + 98, Y5 + 16, stringFormat01)
                            .DrawLine(Pens.Black, X5 + 40, Y5 + 16, X5 + 154, Y5 + 16)
                        Else
                            .DrawString("Ｑｗ・(Ｒ＋λ・Ｂ)", FONTAP, Brushes.Black, X5 + 98, Y5, stringFormat01)
                            .DrawString("Ｓｘ＝       　                 ・ （Ｒ－ｘ）／（Ｒ＋λ・Ｂ） ", FONTAP, Brushes.Black, X5, Y5 + 8)
                            .DrawString("２・ｋ・Ｂ・Ｌ", FONTAP, Brushes.Black, X5 + 98, Y5 + 16, stringFormat01)
                            .DrawLine(Pens.Black, X5 + 40, Y5 + 16, X5 + 154, Y5 + 16)
                        End If
                        .DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5 + 48)
                        .DrawString("Ｓｘ", FONTAP, Brushes.Black, 255, Y5 + 48, stringFormat02)
                        .DrawString("：任意位置ｘの水位低下量（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 48)
                        .DrawString("Ｑｗ", FONTAP, Brushes.Black, 255, Y5 + 68, stringFormat02)
                        .DrawString("：掘削部全体の総揚水量（m /min）", FONTAP, Brushes.Black, 258, Y5 + 68)
                        .DrawString("3", FONTMP, Brushes.Black, 441, Y5 + 68)
                        .DrawString("ｋ", FONTAP, Brushes.Black, 255, Y5 + 88, stringFormat02)
                        If KS(8) = 0 Then
                            .DrawString("：透水係数（ｍ/min）： 各段毎の加重平均値", FONTAP, Brushes.Black, 258, Y5 + 88)
                        Else
                            .DrawString("：透水係数（ｍ/min）", FONTAP, Brushes.Black, 258, Y5 + 88)
                        End If
                        .DrawString("Ｂ", FONTAP, Brushes.Black, 255, Y5 + 108, stringFormat02)
                        .DrawString("：被圧帯水層の厚さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 108)
                        .DrawString("Ｌ", FONTAP, Brushes.Black, 255, Y5 + 128, stringFormat02)
                        .DrawString("：溝の延長（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 128)
                        If SISUI = 1 Then
                            .DrawString("＊見かけの影響半径：止水壁内の水位低下に関わる影響半径", FONTAP, Brushes.Black, 255, Y5 + 148)
                            .DrawString("Ｒ'", FONTAP, Brushes.Black, 255, Y5 + 168, stringFormat02)
                            .DrawString("：見かけの影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 168)
                            .DrawString("＊影響半径：止水壁外の水位低下に関わる影響半径", FONTAP, Brushes.Black, 255, Y5 + 188)
                            .DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + 208, stringFormat02)
                            .DrawString("：影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 208)
                            J11 = 228
                        Else
                            .DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + 148, stringFormat02)
                            .DrawString("：影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 148)
                            J11 = 168
                        End If
                        .DrawString("ｘ", FONTAP, Brushes.Black, 255, Y5 + J11, stringFormat02)
                        .DrawString("：掘削部中心から任意位置までの距離（ｍ） (Ｒ≧ｘ≧ｒ)", FONTAP, Brushes.Black, 258, Y5 + J11)
                        .DrawString("λ", FONTAP, Brushes.Black, 255, Y5 + J11 + 20, stringFormat02)
                        ' The λ value is appended to its description straight from PR(77), so the
                        ' page shows the coefficient already formatted as text.
                        .DrawString("：チャップマンによる流入係数　＝ " & PR(77), FONTAP, Brushes.Black, 258, Y5 + J11 + 20)
                        ' J sits 52 below the λ row (J11 + 20 + 52 = J11 + 72).
                        J = Y5 + J11 + 72
                        J3 = J + 0
                        J5 = J + 16
                        J6 = 801
                    ' Case 8 writes each formula on a single line with three superscript 2s and a
                    ' root sign, and no stacked fraction. That is why the steps between blocks are
                    ' 32, not 48. With the wall, the trace is: label 164, formula 196, label 228,
                    ' formula 260. The legend starts at Y5 + 32.
                    Case 8
                        X5 = 188 : Y5 = 164 : X6 = 260
                        If SISUI = 1 Then
                            .DrawString("       止水壁内の水位低下分布", FONTAP, Brushes.Black, 116, Y5)
                            Y5 = Y5 + 32
                            .DrawString("Ｓｘ＝ Ｈ－   Ｈ   －（Ｈ   －（Ｈ－Ｓ）   ・（Ｒ'－ｘ）／Ｒ'", FONTAP, Brushes.Black, X5, Y5)
                            ' LINE4, LINE5 and LINE6 are the widths of ever-longer prefixes of the
                            ' formula. Each 2 is drawn 4 units past one of them and 4 above the
                            ' line, so it lands after H, the second H, and the (H - S) group. The
                            ' outside-wall branch measures again because its prefix contains "Sw"
                            ' and has a different width.
                            LINE4 = .MeasureString("Ｓｘ＝ Ｈ－   Ｈ ", FONTAP).Width
                            LINE5 = .MeasureString("Ｓｘ＝ Ｈ－   Ｈ   －（Ｈ ", FONTAP).Width
                            LINE6 = .MeasureString("Ｓｘ＝ Ｈ－   Ｈ   －（Ｈ   －（Ｈ－Ｓ） ", FONTAP).Width
                            .DrawString("2", FONTMP, Brushes.Black, X5 + 4 + LINE4, Y5 - 4, stringFormat01)
                            .DrawString("2", FONTMP, Brushes.Black, X5 + 4 + LINE5, Y5 - 4, stringFormat01)
                            .DrawString("2", FONTMP, Brushes.Black, X5 + 4 + LINE6, Y5 - 4, stringFormat01)
                            ' The root sign here is flatter than in case 3: tick at Y5 + 12 to Y5
                            ' + 16, overbar at Y5 - 8, spanning x 268 to 542 with X6 = 260.
                            .DrawLine(Pens.Black, X6, Y5 + 12, X6 + 4, Y5 + 16)
                            .DrawLine(Pens.Black, X6 + 4, Y5 + 16, X6 + 8, Y5 - 8)
                            .DrawLine(Pens.Black, X6 + 8, Y5 - 8, X6 + 282, Y5 - 8)
                            Y5 = Y5 + 32
                            .DrawString("       止水壁外の水位低下分布", FONTAP, Brushes.Black, 116, Y5)
                            Y5 = Y5 + 32
                            .DrawString("Ｓｘ＝ Ｈ－   Ｈ   －（Ｈ   －（Ｈ－Sw）   ・（Ｒ－ｘ）／Ｒ", FONTAP, Brushes.Black, X5, Y5)
                            LINE4 = .MeasureString("Ｓｘ＝ Ｈ－   Ｈ ", FONTAP).Width
                            LINE5 = .MeasureString("Ｓｘ＝ Ｈ－   Ｈ   －（Ｈ ", FONTAP).Width
                            LINE6 = .MeasureString("Ｓｘ＝ Ｈ－   Ｈ   －（Ｈ   －（Ｈ－Sw） ", FONTAP).Width
                            .DrawString("2", FONTMP, Brushes.Black, X5 + 4 + LINE4, Y5 - 4, stringFormat01)
                            .DrawString("2", FONTMP, Brushes.Black, X5 + 4 + LINE5, Y5 - 4, stringFormat01)
                            .DrawString("2", FONTMP, Brushes.Black, X5 + 4 + LINE6, Y5 - 4, stringFormat01)
                            .DrawLine(Pens.Black, X6, Y5 + 12, X6 + 4, Y5 + 16)
                            .DrawLine(Pens.Black, X6 + 4, Y5 + 16, X6 + 8, Y5 - 8)
                            .DrawLine(Pens.Black, X6 + 8, Y5 - 8, X6 + 282, Y5 - 8)
                        Else
                            .DrawString("Ｓｘ＝ Ｈ－   Ｈ   －（Ｈ   －（Ｈ－Ｓ）   ・（Ｒ－ｘ）／Ｒ", FONTAP, Brushes.Black, X5, Y5)
                            LINE4 = .MeasureString("Ｓｘ＝ Ｈ－   Ｈ ", FONTAP).Width
                            LINE5 = .MeasureString("Ｓｘ＝ Ｈ－   Ｈ   －（Ｈ ", FONTAP).Width
                            LINE6 = .MeasureString("Ｓｘ＝ Ｈ－   Ｈ   －（Ｈ   －（Ｈ－Ｓ） ", FONTAP).Width
                            .DrawString("2", FONTMP, Brushes.Black, X5 + 4 + LINE4, Y5 - 4, stringFormat01)
                            .DrawString("2", FONTMP, Brushes.Black, X5 + 4 + LINE5, Y5 - 4, stringFormat01)
                            .DrawString("2", FONTMP, Brushes.Black, X5 + 4 + LINE6, Y5 - 4, stringFormat01)
                            .DrawLine(Pens.Black, X6, Y5 + 12, X6 + 4, Y5 + 16)
                            .DrawLine(Pens.Black, X6 + 4, Y5 + 16, X6 + 8, Y5 - 8)
                            .DrawLine(Pens.Black, X6 + 8, Y5 - 8, X6 + 282, Y5 - 8)
                        End If
                        .DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5 + 32)
                        .DrawString("Ｓｘ", FONTAP, Brushes.Black, 255, Y5 + 32, stringFormat02)
                        .DrawString("：任意位置ｘの水位低下量（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 32)
                        .DrawString("Ｈ", FONTAP, Brushes.Black, 255, Y5 + 52, stringFormat02)
                        .DrawString("：影響半径位置（Ｒ）の水位高（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 52)
                        .DrawString("Ｓ", FONTAP, Brushes.Black, 255, Y5 + 72, stringFormat02)
                        ' S shows the calculated drawdown PR(675), the same value that heads the
                        ' steady wall row of the table when SISUI = 1.
                        .DrawString("：計算水位低下量（ｍ）　Ｓ ＝ " & PR(675) & " m", FONTAP, Brushes.Black, 258, Y5 + 72)
                        If SISUI = 1 Then
                            .DrawString("Sw", FONTAP, Brushes.Black, 255, Y5 + 92, stringFormat02)
                            ' Sw, shown only with the wall, is taken from PR(88) and is the value
                            ' in the outside-wall formula.
                            .DrawString("：止水壁による低減揚水量での水位低下量（ｍ） Sw ＝ " & PR(88) & " m", FONTAP, Brushes.Black, 258, Y5 + 92)
                            .DrawString("＊見かけの影響半径：止水壁内の水位低下に関わる影響半径", FONTAP, Brushes.Black, 255, Y5 + 112)
                            .DrawString("Ｒ'", FONTAP, Brushes.Black, 255, Y5 + 132, stringFormat02)
                            .DrawString("：見かけの影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 132)
                            .DrawString("＊影響半径：止水壁外の水位低下に関わる影響半径", FONTAP, Brushes.Black, 255, Y5 + 152)
                            .DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + 172, stringFormat02)
                            .DrawString("：影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 172)
                            J11 = 192
                        Else
                            .DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + 92, stringFormat02)
                            .DrawString("：影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 92)
                            J11 = 112
                        End If
                        .DrawString("ｘ", FONTAP, Brushes.Black, 255, Y5 + J11, stringFormat02)
                        .DrawString("：掘削部中心から任意位置までの距離（ｍ） (Ｒ≧ｘ≧ｒ)", FONTAP, Brushes.Black, 258, Y5 + J11)
                        J = Y5 + J11 + 72
                        J3 = J + 0
                        J5 = J + 16
                        J6 = 801
                    ' Case 9 draws exactly the same text, lines and table offsets as case 8.
                    Case 9
                        X5 = 188 : Y5 = 164 : X6 = 260
                        If SISUI = 1 Then
                            .DrawString("       止水壁内の水位低下分布", FONTAP, Brushes.Black, 116, Y5)
                            Y5 = Y5 + 32
                            .DrawString("Ｓｘ＝ Ｈ－   Ｈ   －（Ｈ   －（Ｈ－Ｓ）   ・（Ｒ'－ｘ）／Ｒ'", FONTAP, Brushes.Black, X5, Y5)
                            LINE4 = .MeasureString("Ｓｘ＝ Ｈ－   Ｈ ", FONTAP).Width
                            LINE5 = .MeasureString("Ｓｘ＝ Ｈ－   Ｈ   －（Ｈ ", FONTAP).Width
                            LINE6 = .MeasureString("Ｓｘ＝ Ｈ－   Ｈ   －（Ｈ   －（Ｈ－Ｓ） ", FONTAP).Width
                            .DrawString("2", FONTMP, Brushes.Black, X5 + 4 + LINE4, Y5 - 4, stringFormat01)
                            .DrawString("2", FONTMP, Brushes.Black, X5 + 4 + LINE5, Y5 - 4, stringFormat01)
                            .DrawString("2", FONTMP, Brushes.Black, X5 + 4 + LINE6, Y5 - 4, stringFormat01)
                            .DrawLine(Pens.Black, X6, Y5 + 12, X6 + 4, Y5 + 16)
                            .DrawLine(Pens.Black, X6 + 4, Y5 + 16, X6 + 8, Y5 - 8)
                            .DrawLine(Pens.Black, X6 + 8, Y5 - 8, X6 + 282, Y5 - 8)
                            Y5 = Y5 + 32
                            .DrawString("       止水壁外の水位低下分布", FONTAP, Brushes.Black, 116, Y5)
                            Y5 = Y5 + 32
                            .DrawString("Ｓｘ＝ Ｈ－   Ｈ   －（Ｈ   －（Ｈ－Sw）   ・（Ｒ－ｘ）／Ｒ", FONTAP, Brushes.Black, X5, Y5)
                            LINE4 = .MeasureString("Ｓｘ＝ Ｈ－   Ｈ ", FONTAP).Width
                            LINE5 = .MeasureString("Ｓｘ＝ Ｈ－   Ｈ   －（Ｈ ", FONTAP).Width
                            LINE6 = .MeasureString("Ｓｘ＝ Ｈ－   Ｈ   －（Ｈ   －（Ｈ－Sw） ", FONTAP).Width
                            .DrawString("2", FONTMP, Brushes.Black, X5 + 4 + LINE4, Y5 - 4, stringFormat01)
                            .DrawString("2", FONTMP, Brushes.Black, X5 + 4 + LINE5, Y5 - 4, stringFormat01)
                            .DrawString("2", FONTMP, Brushes.Black, X5 + 4 + LINE6, Y5 - 4, stringFormat01)
                            .DrawLine(Pens.Black, X6, Y5 + 12, X6 + 4, Y5 + 16)
                            .DrawLine(Pens.Black, X6 + 4, Y5 + 16, X6 + 8, Y5 - 8)
                            .DrawLine(Pens.Black, X6 + 8, Y5 - 8, X6 + 282, Y5 - 8)
                        Else
                            .DrawString("Ｓｘ＝ Ｈ－   Ｈ   －（Ｈ   －（Ｈ－Ｓ）   ・（Ｒ－ｘ）／Ｒ", FONTAP, Brushes.Black, X5, Y5)
                            LINE4 = .MeasureString("Ｓｘ＝ Ｈ－   Ｈ ", FONTAP).Width
                            LINE5 = .MeasureString("Ｓｘ＝ Ｈ－   Ｈ   －（Ｈ ", FONTAP).Width
                            LINE6 = .MeasureString("Ｓｘ＝ Ｈ－   Ｈ   －（Ｈ   －（Ｈ－Ｓ） ", FONTAP).Width
                            .DrawString("2", FONTMP, Brushes.Black, X5 + 4 + LINE4, Y5 - 4, stringFormat01)
                            .DrawString("2", FONTMP, Brushes.Black, X5 + 4 + LINE5, Y5 - 4, stringFormat01)
                            .DrawString("2", FONTMP, Brushes.Black, X5 + 4 + LINE6, Y5 - 4, stringFormat01)
                            .DrawLine(Pens.Black, X6, Y5 + 12, X6 + 4, Y5 + 16)
                            .DrawLine(Pens.Black, X6 + 4, Y5 + 16, X6 + 8, Y5 - 8)
                            .DrawLine(Pens.Black, X6 + 8, Y5 - 8, X6 + 282, Y5 - 8)
                        End If
                        .DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5 + 32)
                        .DrawString("Ｓｘ", FONTAP, Brushes.Black, 255, Y5 + 32, stringFormat02)
                        .DrawString("：任意位置ｘの水位低下量（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 32)
                        .DrawString("Ｈ", FONTAP, Brushes.Black, 255, Y5 + 52, stringFormat02)
                        .DrawString("：影響半径位置（Ｒ）の水位高（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 52)
                        .DrawString("Ｓ", FONTAP, Brushes.Black, 255, Y5 + 72, stringFormat02)
                        .DrawString("：計算水位低下量（ｍ）　Ｓ ＝ " & PR(675) & " m", FONTAP, Brushes.Black, 258, Y5 + 72)
                        If SISUI = 1 Then
                            .DrawString("Sw", FONTAP, Brushes.Black, 255, Y5 + 92, stringFormat02)
                            .DrawString("：止水壁による低減揚水量での水位低下量（ｍ） Sw ＝ " & PR(88) & " m", FONTAP, Brushes.Black, 258, Y5 + 92)
                            .DrawString("＊見かけの影響半径：止水壁内の水位低下に関わる影響半径", FONTAP, Brushes.Black, 255, Y5 + 112)
                            .DrawString("Ｒ'", FONTAP, Brushes.Black, 255, Y5 + 132, stringFormat02)
                            .DrawString("：見かけの影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 132)
                            .DrawString("＊影響半径：止水壁外の水位低下に関わる影響半径", FONTAP, Brushes.Black, 255, Y5 + 152)
                            .DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + 172, stringFormat02)
                            .DrawString("：影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 172)
                            J11 = 192
                        Else
                            .DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + 92, stringFormat02)
                            .DrawString("：影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 92)
                            J11 = 112
                        End If
                        .DrawString("ｘ", FONTAP, Brushes.Black, 255, Y5 + J11, stringFormat02)
                        .DrawString("：掘削部中心から任意位置までの距離（ｍ） (Ｒ≧ｘ≧ｒ)", FONTAP, Brushes.Black, 258, Y5 + J11)
                        J = Y5 + J11 + 72
                        J3 = J + 0
                        J5 = J + 16
                        J6 = 801
                    ' LINE10 is measured on a longer string than the "Sx= S ×" prefix actually
                    ' drawn. Every part of both fractions is placed from it: texts at LINE10 + 10
                    ' and bar from LINE10 - 10 to LINE10 + 30. So the inside and outside formulas
                    ' line up with each other.
                    Case 10
                        X5 = 188 : Y5 = 164 : X6 = 260
                        LINE10 = .MeasureString("Ｓｘ＝ Sw ×（ ", FONTAP).Width
                        If SISUI = 1 Then
                            .DrawString("       止水壁内の水位低下分布", FONTAP, Brushes.Black, 116, Y5)
                            Y5 = Y5 + 32
                            .DrawString("Ｒ'－ｘ", FONTAP, Brushes.Black, X5 + LINE10 + 10, Y5, stringFormat01)
                            .DrawString("Ｓｘ＝ Ｓ ×", FONTAP, Brushes.Black, X5, Y5 + 8)
                            .DrawString("Ｒ'", FONTAP, Brushes.Black, X5 + LINE10 + 10, Y5 + 16, stringFormat01)
                            .DrawLine(Pens.Black, X5 + LINE10 - 10, Y5 + 16, X5 + LINE10 + 30, Y5 + 16)
                            Y5 = Y5 + 48
                            .DrawString("       止水壁外の水位低下分布", FONTAP, Brushes.Black, 116, Y5)
                            Y5 = Y5 + 32
                            .DrawString("Ｒ－ｘ", FONTAP, Brushes.Black, X5 + LINE10 + 10, Y5, stringFormat01)
                            .DrawString("Ｓｘ＝ Sw ×", FONTAP, Brushes.Black, X5, Y5 + 8)
                            .DrawString("Ｒ", FONTAP, Brushes.Black, X5 + LINE10 + 10, Y5 + 16, stringFormat01)
                            .DrawLine(Pens.Black, X5 + LINE10 - 10, Y5 + 16, X5 + LINE10 + 30, Y5 + 16)
                        Else
                            .DrawString("Ｒ－ｘ", FONTAP, Brushes.Black, X5 + LINE10 + 10, Y5, stringFormat01)
                            .DrawString("Ｓｘ＝ Ｓ ×", FONTAP, Brushes.Black, X5, Y5 + 8)
                            .DrawString("Ｒ", FONTAP, Brushes.Black, X5 + LINE10 + 10, Y5 + 16, stringFormat01)
                            .DrawLine(Pens.Black, X5 + LINE10 - 10, Y5 + 16, X5 + LINE10 + 30, Y5 + 16)
                        End If
                        .DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5 + 48)
                        .DrawString("Ｓｘ", FONTAP, Brushes.Black, 255, Y5 + 48, stringFormat02)
                        .DrawString("：任意位置ｘの水位低下量（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 48)
                        .DrawString("Ｓ", FONTAP, Brushes.Black, 255, Y5 + 68, stringFormat02)
                        ' Case 10's legend has no H row, so S moves up to Y5 + 68 and the x row
                        ' falls at J11 = 188 with the wall and 108 without.
                        .DrawString("：計算水位低下量（ｍ）　Ｓ ＝ " & PR(675) & " m", FONTAP, Brushes.Black, 258, Y5 + 68)
                        If SISUI = 1 Then
                            .DrawString("Sw", FONTAP, Brushes.Black, 255, Y5 + 88, stringFormat02)
                            .DrawString("：止水壁による低減揚水量での水位低下量（ｍ） Sw ＝ " & PR(88) & " m", FONTAP, Brushes.Black, 258, Y5 + 88)
                            .DrawString("＊見かけの影響半径：止水壁内の水位低下に関わる影響半径", FONTAP, Brushes.Black, 255, Y5 + 108)
                            .DrawString("Ｒ'", FONTAP, Brushes.Black, 255, Y5 + 128, stringFormat02)
                            .DrawString("：見かけの影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 128)
                            .DrawString("＊影響半径：止水壁外の水位低下に関わる影響半径", FONTAP, Brushes.Black, 255, Y5 + 148)
                            .DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + 168, stringFormat02)
                            .DrawString("：影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 168)
                            J11 = 188
                        Else
                            .DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + 88, stringFormat02)
                            .DrawString("：影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 88)
                            J11 = 108
                        End If
                        .DrawString("ｘ", FONTAP, Brushes.Black, 255, Y5 + J11, stringFormat02)
                        .DrawString("：掘削部中心から任意位置までの距離（ｍ） (Ｒ≧ｘ≧ｒ)", FONTAP, Brushes.Black, 258, Y5 + J11)
                        ' J = Y5 + J11 + 72. Example without the wall: 164 + 108 + 72 = 344.
                        J = Y5 + J11 + 72
                        J3 = J + 0
                        J5 = J + 16
                        J6 = 801
                End Select
            Else
                ' The unsteady layout sets Y5 outright for each of its two fractions (164, then
                ' 204) instead of stepping it. The Sx bar spans X5 + 44 to X5 + 200, with midpoint
                ' X5 + 122, where the numerator and T are anchored.
                X5 = 188 : Y5 = 164 : X6 = 318
                .DrawString("0.0796・Ｑｗ・Ｗ(u)", FONTAP, Brushes.Black, X5 + 122, Y5, stringFormat01)
                .DrawString("Ｓｘ ＝", FONTAP, Brushes.Black, X5, Y5 + 8)
                .DrawString("Ｔ", FONTAP, Brushes.Black, X5 + 122, Y5 + 16, stringFormat01)
                .DrawLine(Pens.Black, X5 + 44, Y5 + 16, X5 + 200, Y5 + 16)
                Y5 = 204
                .DrawString("ｘ  ・ｓ", FONTAP, Brushes.Black, X5 + 78, Y5, stringFormat01)
                ' The squared x is drawn as a separate small 2 at X5 + 70, raised 2 units; the u
                ' fraction's bar runs X5 + 44 to X5 + 112, midpoint X5 + 78.
                .DrawString("2", FONTMP, Brushes.Black, X5 + 70, Y5 - 2)
                .DrawString("ｕ　 ＝ ", FONTAP, Brushes.Black, X5, Y5 + 8)
                .DrawString("4Ｔ・ｔ", FONTAP, Brushes.Black, X5 + 78, Y5 + 16, stringFormat01)
                .DrawLine(Pens.Black, X5 + 44, Y5 + 16, X5 + 112, Y5 + 16)
                .DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5 + 48)
                .DrawString("Ｓｘ", FONTAP, Brushes.Black, 255, Y5 + 48, stringFormat02)
                .DrawString("：任意位置ｘの水位低下量（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 48)
                .DrawString("Ｑｗ", FONTAP, Brushes.Black, 255, Y5 + 68, stringFormat02)
                .DrawString("：掘削部全体の総揚水量（m /min）", FONTAP, Brushes.Black, 258, Y5 + 68)
                .DrawString("3", FONTMP, Brushes.Black, 441, Y5 + 68)
                .DrawString("Ｔ", FONTAP, Brushes.Black, 255, Y5 + 88, stringFormat02)
                .DrawString("：透水量係数（㎡/min）", FONTAP, Brushes.Black, 258, Y5 + 88)
                .DrawString("ｘ", FONTAP, Brushes.Black, 255, Y5 + 108, stringFormat02)
                .DrawString("：掘削部中心から任意位置までの距離（ｍ） (Ｒ≧ｘ≧ｒ)", FONTAP, Brushes.Black, 258, Y5 + 108)
                .DrawString("Ｗ(u)", FONTAP, Brushes.Black, 255, Y5 + 128, stringFormat02)
                .DrawString("：ｕの井戸関数", FONTAP, Brushes.Black, 258, Y5 + 128)
                .DrawString("ｓ", FONTAP, Brushes.Black, 255, Y5 + 148, stringFormat02)
                .DrawString("：貯留係数", FONTAP, Brushes.Black, 258, Y5 + 148)
                .DrawString("ｔ", FONTAP, Brushes.Black, 255, Y5 + 168, stringFormat02)
                .DrawString("：揚水継続時間（min）", FONTAP, Brushes.Black, 258, Y5 + 168)
                ' J = 204 + 200 = 404, 32 below the last legend row, t, at 372. J6 = 881 points
                ' the tables at a different block of PR than the steady 801.
                J = Y5 + 200
                J3 = J + 0
                J5 = J + 16
                J6 = 881
            End If
            ' Both branches below draw a left table (rows up to 19) and a right table (rows 20 to
            ' 40) side by side. They differ only in which PR strings fill the drawdown column and
            ' in whether a mark can be added.
            If D(0) = 1 Then
                '******************************************************
                '*　値のある部分の表を描く  *
                '******************************************************
                J7 = J : J8 = J3 : J9 = J5 : J10 = J6
                ' J9 (saved just above) keeps the first data row, so the right table can restart
                ' at the same height. The left table's column rules are at x 156, 204, 294 and
                ' 434.
                P1 = 156
                P2 = P1 + 48 : P3 = P2 + 90 : P4 = P3 + 140
                ' P5 to P7 are column midpoints for the headers: 180, 249 and 364. P8 to P10 are x
                ' positions set in from each column's right rule for the data: 188, 286 and 414.
                P5 = (P1 + P2) / 2 : P6 = (P2 + P3) / 2 : P7 = (P3 + P4) / 2
                P8 = P2 - 16 : P9 = P3 - 8 : P10 = P4 - 20
                ' With the wall, the left table needs an extra row for the wall entry: 22 rules
                ' (header, wall row, rows 1 to 19) against 21 rules without it.
                If SISUI = 1 Then
                    For I = 0 To 21
                        J4 = J3 + I * 16
                        .DrawLine(Pens.Black, P1, J4, P4, J4)
                    Next
                    ' After the loop J4 holds the y of the last rule, so the verticals run exactly
                    ' from top to bottom. Example without the wall: J3 = 364 and J4 = 364 + 20·16
                    ' = 684.
                    .DrawLine(Pens.Black, P1, J3, P1, J4)
                    .DrawLine(Pens.Black, P2, J3, P2, J4)
                    .DrawLine(Pens.Black, P3, J3, P3, J4)
                    .DrawLine(Pens.Black, P4, J3, P4, J4)
                Else
                    For I = 0 To 20
                        J4 = J3 + I * 16
                        .DrawLine(Pens.Black, P1, J4, P4, J4)
                    Next
                    .DrawLine(Pens.Black, P1, J3, P1, J4)
                    .DrawLine(Pens.Black, P2, J3, P2, J4)
                    .DrawLine(Pens.Black, P3, J3, P3, J4)
                    .DrawLine(Pens.Black, P4, J3, P4, J4)
                End If
                ' The headers go in the row starting at J, the top rule; data rows start one row
                ' lower, at J5 = J + 16.
                .DrawString("番号", FONTAP, Brushes.Black, P5, J + 0, stringFormat01)
                .DrawString("距離Ｘ(m)", FONTAP, Brushes.Black, P6, J + 0, stringFormat01)
                .DrawString("水位低下量Ｓｘ(m)", FONTAP, Brushes.Black, P7, J + 0, stringFormat01)
                If SISUI = 1 Then
                    ' The wall row is numbered 1 and takes its distance from PR(J6) without
                    ' advancing J6, so the row below it, also numbered 1, shows the same distance.
                    ' Its drawdown is the calculated value PR(675).
                    I = 1
                    ' TEIKA = 1 prefixes the value with "* ". The text goes through PTEXT so the
                    ' string in PR is left unchanged.
                    If TEIKA = 1 Then
                        PTEXT(675) = "* " & PR(675)
                    Else
                        PTEXT(675) = PR(675)
                    End If
                    .DrawString(I, FONTAP, Brushes.Black, P8, J5, stringFormat02)
                    .DrawString(PR(J6), FONTAP, Brushes.Black, P9, J5, stringFormat02)
                    .DrawString(PTEXT(675), FONTAP, Brushes.Black, P10, J5, stringFormat02)
                    ' Row captions sit 76 left of the table, at x = 80 for the left table.
                    .DrawString("止水壁", FONTAP, Brushes.Black, P1 - 76, J5)
                    J5 = J5 + 16
                    ' Rows 1 to 19 read distances PR(801) to PR(819) and drawdowns PR(841) to
                    ' PR(859) in the steady case. The loop leaves J6 at 820 for the right table.
                    For I = 1 To 19
                        ' PTEXT(J6 + 40) is refreshed from PR on every row, so a mark left there
                        ' by an earlier page never survives into this one.
                        PTEXT(J6 + 40) = PR(J6 + 40)
                        .DrawString(I, FONTAP, Brushes.Black, P8, J5, stringFormat02)
                        .DrawString(PR(J6), FONTAP, Brushes.Black, P9, J5, stringFormat02)
                        .DrawString(PTEXT(J6 + 40), FONTAP, Brushes.Black, P10, J5, stringFormat02)
                        If I = 1 Then
                            .DrawString("井戸外壁", FONTAP, Brushes.Black, P1 - 76, J5)
                        End If
                        J6 = J6 + 1
                        J5 = J5 + 16
                    Next
                Else
                    ' Without the wall there is no separate wall row, so the TEIKA mark goes on
                    ' row 1's drawdown.
                    For I = 1 To 19
                        PTEXT(J6 + 40) = PR(J6 + 40)
                        If I = 1 And TEIKA = 1 Then
                            PTEXT(J6 + 40) = "* " & PR(J6 + 40)
                        End If
                        .DrawString(I, FONTAP, Brushes.Black, P8, J5, stringFormat02)
                        .DrawString(PR(J6), FONTAP, Brushes.Black, P9, J5, stringFormat02)
                        .DrawString(PTEXT(J6 + 40), FONTAP, Brushes.Black, P10, J5, stringFormat02)
                        If I = 1 Then
                            .DrawString("井戸外壁", FONTAP, Brushes.Black, P1 - 76, J5)
                        End If
                        J6 = J6 + 1
                        J5 = J5 + 16
                    Next
                End If
                '******************************************************
                '*　値のある部分の表を描く  *
                '******************************************************
                J7 = J : J8 = J3 : J5 = J9 : J10 = J6
                ' J5 has been reset to J9, but J6 carries on from the left table, so the right
                ' table's rows continue the same PR sequence. Its rules are at x 452, 500, 590 and
                ' 730.
                P1 = 452
                P2 = P1 + 48 : P3 = P2 + 90 : P4 = P3 + 140
                P5 = (P1 + P2) / 2 : P6 = (P2 + P3) / 2 : P7 = (P3 + P4) / 2
                P8 = P2 - 16 : P9 = P3 - 8 : P10 = P4 - 20
                ' 23 rules give 22 rows: the header plus the 21 rows numbered 20 to 40. This count
                ' is the same whatever SISUI is.
                For I = 0 To 22
                    J4 = J3 + I * 16
                    .DrawLine(Pens.Black, P1, J4, P4, J4)
                Next
                .DrawLine(Pens.Black, P1, J3, P1, J4)
                .DrawLine(Pens.Black, P2, J3, P2, J4)
                .DrawLine(Pens.Black, P3, J3, P3, J4)
                .DrawLine(Pens.Black, P4, J3, P4, J4)
                .DrawString("番号", FONTAP, Brushes.Black, P5, J + 0, stringFormat01)
                .DrawString("距離Ｘ(m)", FONTAP, Brushes.Black, P6, J + 0, stringFormat01)
                .DrawString("水位低下量Ｓｘ(m)", FONTAP, Brushes.Black, P7, J + 0, stringFormat01)
                ' Steady rows 20 to 40 read distances PR(820) to PR(840) and drawdowns PR(860) to
                ' PR(880) straight from PR, with no mark.
                For I = 20 To 40
                    .DrawString(I, FONTAP, Brushes.Black, P8, J5, stringFormat02)
                    .DrawString(PR(J6), FONTAP, Brushes.Black, P9, J5, stringFormat02)
                    .DrawString(PR(J6 + 40), FONTAP, Brushes.Black, P10, J5, stringFormat02)
                    ' The caption for row 40 is drawn at x = 376, inside the left table's width.
                    ' Its y is J9 + 320 = J + 336, which is at or below the left table's bottom
                    ' rule (J + 320 without the wall, J + 336 with it).
                    If I = 40 Then
                        .DrawString("影響半径", FONTAP, Brushes.Black, P1 - 76, J5)
                    End If
                    J6 = J6 + 1 : J5 = J5 + 16
                Next
            Else
                ' The unsteady tables repeat the steady geometry exactly; only the data differs.
                ' J6 starts at 881 here instead of 801.
                J7 = J : J8 = J3 : J9 = J5 : J10 = J6
                P1 = 156
                P2 = P1 + 48 : P3 = P2 + 90 : P4 = P3 + 140
                P5 = (P1 + P2) / 2 : P6 = (P2 + P3) / 2 : P7 = (P3 + P4) / 2
                P8 = P2 - 16 : P9 = P3 - 8 : P10 = P4 - 20
                If SISUI = 1 Then
                    For I = 0 To 21
                        J4 = J3 + I * 16
                        .DrawLine(Pens.Black, P1, J4, P4, J4)
                    Next
                    .DrawLine(Pens.Black, P1, J3, P1, J4)
                    .DrawLine(Pens.Black, P2, J3, P2, J4)
                    .DrawLine(Pens.Black, P3, J3, P3, J4)
                    .DrawLine(Pens.Black, P4, J3, P4, J4)
                Else
                    For I = 0 To 20
                        J4 = J3 + I * 16
                        .DrawLine(Pens.Black, P1, J4, P4, J4)
                    Next
                    .DrawLine(Pens.Black, P1, J3, P1, J4)
                    .DrawLine(Pens.Black, P2, J3, P2, J4)
                    .DrawLine(Pens.Black, P3, J3, P3, J4)
                    .DrawLine(Pens.Black, P4, J3, P4, J4)
                End If
                .DrawString("番号", FONTAP, Brushes.Black, P5, J + 0, stringFormat01)
                .DrawString("距離Ｘ(m)", FONTAP, Brushes.Black, P6, J + 0, stringFormat01)
                .DrawString("水位低下量Ｓｘ(m)", FONTAP, Brushes.Black, P7, J + 0, stringFormat01)
                ' The unsteady wall row never carries the TEIKA mark; PTEXT is not used anywhere
                ' in this branch.
                If SISUI = 1 Then
                    I = 1
                    .DrawString(I, FONTAP, Brushes.Black, P8, J5, stringFormat02)
                    ' As in the steady branch, the wall row reuses PR(J6) as its distance and does
                    ' not advance J6; its drawdown is the calculated unsteady value U(28), PR(262).
                    .DrawString(PR(J6), FONTAP, Brushes.Black, P9, J5, stringFormat02)
                    .DrawString(PR(262), FONTAP, Brushes.Black, P10, J5, stringFormat02)
                    .DrawString("止水壁", FONTAP, Brushes.Black, P1 - 76, J5)
                    J5 = J5 + 16
                    ' Unsteady rows 1 to 19 read distances PR(881) to PR(899) and drawdowns
                    ' PR(921) to PR(939), leaving J6 at 900.
                    For I = 1 To 19
                        .DrawString(I, FONTAP, Brushes.Black, P8, J5, stringFormat02)
                        .DrawString(PR(J6), FONTAP, Brushes.Black, P9, J5, stringFormat02)
                        .DrawString(PR(J6 + 40), FONTAP, Brushes.Black, P10, J5, stringFormat02)
                        If I = 1 Then
                            .DrawString("井戸外壁", FONTAP, Brushes.Black, P1 - 76, J5)
                        End If
                        J6 = J6 + 1 : J5 = J5 + 16
                    Next
                Else
                    ' The unsteady no-wall loop prints row 1 like any other row, with no mark.
                    For I = 1 To 19
                        .DrawString(I, FONTAP, Brushes.Black, P8, J5, stringFormat02)
                        .DrawString(PR(J6), FONTAP, Brushes.Black, P9, J5, stringFormat02)
                        .DrawString(PR(J6 + 40), FONTAP, Brushes.Black, P10, J5, stringFormat02)
                        If I = 1 Then
                            .DrawString("井戸外壁", FONTAP, Brushes.Black, P1 - 76, J5)
                        End If
                        J6 = J6 + 1 : J5 = J5 + 16
                    Next
                End If
                '***************************************************************
                '* No. 20以降 * 値のある部分の表を描く　*
                '***************************************************************
                J7 = J : J8 = J3 : J5 = J9 : J10 = J6
                ' The right table is placed the same way as in the steady branch; the restored J5
                ' puts its first row level with the left table's first data row.
                P1 = 452
                P2 = P1 + 48 : P3 = P2 + 90 : P4 = P3 + 140
                P5 = (P1 + P2) / 2 : P6 = (P2 + P3) / 2 : P7 = (P3 + P4) / 2
                P8 = P2 - 16 : P9 = P3 - 8 : P10 = P4 - 20
                For I = 0 To 22
                    J4 = J3 + I * 16
                    .DrawLine(Pens.Black, P1, J4, P4, J4)
                Next
                .DrawLine(Pens.Black, P1, J3, P1, J4)
                .DrawLine(Pens.Black, P2, J3, P2, J4)
                .DrawLine(Pens.Black, P3, J3, P3, J4)
                .DrawLine(Pens.Black, P4, J3, P4, J4)
                .DrawString("番号", FONTAP, Brushes.Black, P5, J + 0, stringFormat01)
                .DrawString("距離Ｘ(m)", FONTAP, Brushes.Black, P6, J + 0, stringFormat01)
                .DrawString("水位低下量Ｓｘ(m)", FONTAP, Brushes.Black, P7, J + 0, stringFormat01)
                ' Unsteady rows 20 to 40 read distances PR(900) to PR(920) and drawdowns PR(940)
                ' to PR(960), the last PR index this page reads.
                For I = 20 To 40
                    .DrawString(I, FONTAP, Brushes.Black, P8, J5, stringFormat02)
                    .DrawString(PR(J6), FONTAP, Brushes.Black, P9, J5, stringFormat02)
                    .DrawString(PR(J6 + 40), FONTAP, Brushes.Black, P10, J5, stringFormat02)
                    If I = 40 Then
                        .DrawString("影響半径", FONTAP, Brushes.Black, P1 - 76, J5)
                    End If
                    J6 = J6 + 1 : J5 = J5 + 16
                Next
            End If
        End With
    End Sub

End Class
