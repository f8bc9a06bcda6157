Partial Public Class GOPRI
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs once for each page PrintDocument8 prints and draws the whole page onto e.Graphics.
    ''' Every coordinate below is an absolute page position, except those built from Y5 (the running
    ''' top of the next block) and X5/TABSET (left margins). Nothing here sets e.HasMorePages, so
    ''' each call draws one complete page.
    ''' </summary>
    Private Sub PrintDocument8_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument8.PrintPage
        ' PNO is incremented before any drawing, so the page-number helper called below sees this
        ' page's number rather than the previous one.
        PNO += 1

        ' The shared page furniture (print area, date/time, page number, footer) is drawn first
        ' with the same Graphics object, so the formula body that follows draws over it.
        Call PrintArea(e.Graphics)

        Call DateTime(e.Graphics)
        Call PageNomber(e.Graphics)
        Call PageFootor(e.Graphics)

        With e.Graphics
            ' Str puts a leading space in front of a non-negative number. The value is drawn at a
            ' fixed spot near the bottom-left of the page, independent of Y5.
            .DrawString(Str(BPNON), FONTAP, Brushes.Black, 20, 1100)

            ' When D(0) is anything but 1, control jumps straight to TNEXT8 and the Theis layout.
            ' Only D(0) = 1 reaches the TEKIYOU-driven formula blocks below.
            If D(0) <> 1 Then GoTo TNEXT8

            ' The body starts at page y 100. X5 = 188 is the left edge for the Q = Qo × f lines
            ' and matches TABSET(5), the formula margin set further down.
            Y5 = 100
            X5 = 188

            ' The section heading and its two-line introduction are drawn at fixed offsets from Y5
            ' (0, 32, 52). The first Select picks the second line naming the formula.
            .DrawString("   (3)　掘削部全体の必要揚水量", FONTAP, Brushes.Black, 116, Y5)

            .DrawString("       掘削部全体を所定の水位低下量にする場合の、井戸全体の必要揚水量は、", FONTAP, Brushes.Black, 116, Y5 + 32)

            ' Maps TEKIYOU to the formula named in the text. 1, 3, 6 and 10 say Thiem; 2 says
            ' Kozeny; 4 and 5 say Forchheimer; 7 and 9 say Chapman; 8 says Dupuit; 11 and 12 say
            ' Theis. Any other value draws no method line.
            Select Case TEKIYOU
                Case Is = 1
                    .DrawString("     ティームの式により計算する。", FONTAP, Brushes.Black, 116, Y5 + 52)
                Case Is = 2
                    .DrawString("     コツエニーの式により計算する。", FONTAP, Brushes.Black, 116, Y5 + 52)
                Case Is = 3
                    .DrawString("     ティームの式により計算する。", FONTAP, Brushes.Black, 116, Y5 + 52)
                Case Is = 4
                    .DrawString("     フォルヒハイマーの式により計算する。", FONTAP, Brushes.Black, 116, Y5 + 52)
                Case Is = 5
                    .DrawString("     フォルヒハイマーの式により計算する。", FONTAP, Brushes.Black, 116, Y5 + 52)
                Case Is = 6
                    .DrawString("     ティームの式により計算する。", FONTAP, Brushes.Black, 116, Y5 + 52)
                Case Is = 7
                    .DrawString("     チャップマンの式により計算する。", FONTAP, Brushes.Black, 116, Y5 + 52)
                Case Is = 8
                    .DrawString("     デュプイの式により計算する。", FONTAP, Brushes.Black, 116, Y5 + 52)
                Case Is = 9
                    .DrawString("     チャップマンの式により計算する。", FONTAP, Brushes.Black, 116, Y5 + 52)
                Case Is = 10
                    .DrawString("     ティームの式により計算する。", FONTAP, Brushes.Black, 116, Y5 + 52)
                Case Is = 11, 12
                    .DrawString("     タイスの式により計算する。", FONTAP, Brushes.Black, 116, Y5 + 52)
            End Select

            ' Default logarithm text built from PR(119) and PR(118). Cases 1–4 rebuild it to match
            ' SISUI before using it, so this value matters only if some case reads it without
            ' reassigning.
            PTEXT(7) = "ln(" & PR(119) & "／" & PR(118) & ")"

            ' The result is formatted with thousands separators and three decimals. For example,
            ' C(14) = 1234.5678 gives "＝  1,234.568 m /min". The gap after "m" is left for a small
            ' superscript "3" drawn separately in FONTMP, so the unit reads m³/min.
            PTEXT(8) = Format(C(14), "＝  ###,###,##0.000 m /min")
            ' DAT1 repeats the same number with the "Ｑo ＝" prefix but stops right after "m ". Its
            ' width therefore marks where the superscript "3" belongs when PTEXT(8) is drawn one
            ' "Ｑo " width to the right of TABSET(5).
            DAT1 = Format(C(14), "Ｑo ＝  ###,###,##0.000 m ")

            LINE1 = .MeasureString(DAT1, FONTAP).Width - 40
            ' LINE1 keeps this second measurement: the width of DAT1 up to "m ". Cases 1–5 and
            ' 6–10 use it to place the superscript "3" at TABSET(5) + LINE1 with a small
            ' correction.
            LINE1 = .MeasureString(DAT1, FONTAP).Width
            ' LINE2 is the width of "Ｑo ". The continuation lines "＝ …" are drawn at TABSET(5) +
            ' LINE2, so their "＝" sits under the "＝" of "Ｑo ＝".
            LINE2 = .MeasureString("Ｑo ", FONTAP).Width
            ' LINE3 is the width of "Ｑo ＝ ". Every fraction in the formula starts at TABSET(5) +
            ' LINE3, just right of the equals sign.
            LINE3 = .MeasureString("Ｑo ＝ ", FONTAP).Width

            ' TABSET(1)–TABSET(4) are filled here. Of them, only TABSET(2) is read in this method,
            ' as the left margin of the Kozeny G expression in case 2.
            TABSET(1) = 258 'ｋ（Ｈ2－ｈ2）
            TABSET(2) = 208 'Ｇ
            TABSET(3) = 140 '１４
            TABSET(4) = 140 'Ｗ

            ' TABSET(5) is the left margin of every "Ｑo ＝" formula in cases 1–10.
            TABSET(5) = 188

            '----20221014 小数点以下10位に変更
            DAT101 = Format(C(8), "###,##0.0000000000")
            '----

            Y5 += 82

            ' First formula block: handles TEKIYOU 1 to 5. Values 6 to 10 fall through to the
            ' second Select after the shared text is rebuilt. Values 11 and 12 match neither
            ' block, so with D(0) = 1 they get only the heading and method line before the figure.
            Select Case TEKIYOU

                ' Thiem, confined aquifer: Qo = 2πkB(H−h) / ln(R/r). The block draws the symbolic
                ' fraction, then the same fraction with numbers, then the result, each about 44
                ' units below the previous.
                Case Is = 1 'ティーム式

                    ' The bar and the centred numerator both depend on LINE4. For example, with
                    ' LINE3 = 60 and LINE4 = 150, the numerator centre is 188 + 60 + 75 = 323 and
                    ' the bar runs from 246 to 400.
                    LINE4 = .MeasureString("２π・ｋ・Ｂ（Ｈ－ｈ）", FONTAP).Width
                    ' Text is drawn at the bar's midpoint (start + width / 2), which relies on
                    ' stringFormat01 centring the string on that x.
                    .DrawString("２π・ｋ・Ｂ（Ｈ－ｈ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE4 / 2), Y5, stringFormat01)
                    .DrawString("Ｑo ＝ ", FONTAP, Brushes.Black, TABSET(5), Y5 + 10)
                    ' The fraction bar sits at Y5 + 18, between the numerator at Y5 and the
                    ' denominator at Y5 + 20. It is widened 2 units on each side of the numerator
                    ' width.
                    .DrawLine(Pens.Black, TABSET(5) + LINE3 - 2, Y5 + 18, TABSET(5) + LINE3 + LINE4 + 2, Y5 + 18)

                    ' With SISUI = 1 the denominator uses the apparent radius R' and the number
                    ' PR(92); otherwise it uses R and PR(119). The legend and figure caption below
                    ' follow the same flag.
                    If SISUI = 1 Then
                        .DrawString("ｌｎ（Ｒ'／ｒ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE4 / 2), Y5 + 20, stringFormat01)
                        PTEXT(7) = "ln(" & PR(92) & "／" & PR(118) & ")"
                    Else
                        .DrawString("ｌｎ（Ｒ／ｒ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE4 / 2), Y5 + 20, stringFormat01)
                        PTEXT(7) = "ln(" & PR(119) & "／" & PR(118) & ")"
                    End If

                    ' The substituted numerator follows the symbolic order "２π・ｋ・Ｂ（Ｈ－ｈ）". 3.14
                    ' stands for π, DAT101 is k to ten decimals, and then come PR(41), PR(40) and
                    ' PR(0).
                    PTEXT(6) = " 2×3.14×" & DAT101 & "×" & PR(41) & "×(" & PR(40) & "-" & PR(0) & ")"
                    ' The substituted bar is sized to the longer of the two numerator texts, so
                    ' LINE5 replaces LINE4 for every position on this row.
                    LINE5 = .MeasureString(PTEXT(6), FONTAP).Width

                    .DrawString(PTEXT(6), FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE5 / 2), Y5 + 44, stringFormat01)

                    ' "＝ " is drawn at Y5 + 54, level with the substituted bar at Y5 + 62, so it
                    ' lines up vertically with the fraction it introduces.
                    .DrawString("＝ ", FONTAP, Brushes.Black, TABSET(5) + LINE2, Y5 + 54)

                    .DrawLine(Pens.Black, TABSET(5) + LINE3 - 2, Y5 + 62, TABSET(5) + LINE3 + LINE5 + 2, Y5 + 62)
                    .DrawString(PTEXT(7), FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE5 / 2), Y5 + 64, stringFormat01)

                    ' The result row lands 88 units below Y5. The superscript is drawn 2 units
                    ' higher than the row and 3 units left of the LINE1 position, so it hugs the
                    ' "m".
                    .DrawString(PTEXT(8), FONTAP, Brushes.Black, TABSET(5) + LINE2, Y5 + 88)
                    .DrawString("3", FONTMP, Brushes.Black, TABSET(5) + LINE1 - 3, Y5 + 86)

                    ' 120 units covers the symbolic row, the substituted row and the result row.
                    Y5 += 120

                    ' DAT110 writes PR(48) into the sentence stating that the computed value is
                    ' multiplied to give the total pumping rate. The next line, Q = Qo × f, uses
                    ' the same PR(48).
                    DAT110 = "     計算値の" & PR(48) & "倍を総揚水量とする。"
                    .DrawString("       尚、揚水の初期段階に於いては、定常状態より揚水量が多くなることを考慮して、", FONTAP, Brushes.Black, 116, Y5)
                    .DrawString(DAT110, FONTAP, Brushes.Black, 116, Y5 + 20)

                    Y5 += 52

                    ' PTEXT(15) shows the multiplication as PR(125) × PR(48). PTEXT(16) shows
                    ' C(20) in the same number format as Qo, with two spaces before "/min" for the
                    ' superscript.
                    PTEXT(15) = "Ｑ＝　Ｑｏ × ｆ ＝　" & PR(125) & " × " & PR(48)
                    PTEXT(16) = Format(C(20), "＝  ###,###,##0.000 m  /min")

                    ' LINE1 is reused here as the width of PTEXT(16). Because PTEXT(16) starts at
                    ' X5 + 24, the "3" at X5 − 20 + LINE1 falls 44 units before its right end,
                    ' over the "m". In cases 1–5 this value persists only until the case ends.
                    LINE1 = .MeasureString(PTEXT(16), FONTAP).Width

                    .DrawString(PTEXT(15), FONTAP, Brushes.Black, X5 + 0, Y5)
                    .DrawString(PTEXT(16), FONTAP, Brushes.Black, X5 + 24, Y5 + 32)
                    .DrawString("3", FONTMP, Brushes.Black, X5 - 20 + LINE1, Y5 + 30)

                    Y5 += 64

                    ' The legend lists each symbol against x 255 with stringFormat02 and its
                    ' description from x 258. Rows are 20 units apart, so adding a symbol means
                    ' shifting every later row and the final Y5 step.
                    .DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5)
                    .DrawString("Ｑｏ", FONTAP, Brushes.Black, 255, Y5, stringFormat02)
                    .DrawString("：掘削部全体の必要排水量（m3/min）", FONTAP, Brushes.Black, 258, Y5)
                    .DrawString("ｋ", FONTAP, Brushes.Black, 255, Y5 + 20, stringFormat02)
                    .DrawString("：透水係数（ｍ/min）", FONTAP, Brushes.Black, 258, Y5 + 20)
                    .DrawString("Ｂ", FONTAP, Brushes.Black, 255, Y5 + 40, stringFormat02)
                    .DrawString("：被圧帯水層の厚さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 40)
                    ' The legend's radius line follows SISUI in the same way as the formula, so
                    ' the symbol and the printed number stay consistent.
                    If SISUI = 1 Then
                        .DrawString("Ｒ'", FONTAP, Brushes.Black, 255, Y5 + 60, stringFormat02)
                        .DrawString("：見かけの影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 60)
                    Else
                        .DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + 60, stringFormat02)
                        .DrawString("：影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 60)
                    End If
                    .DrawString("ｒ", FONTAP, Brushes.Black, 255, Y5 + 80, stringFormat02)
                    .DrawString("：仮想井戸半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 80)
                    .DrawString("Ｈ", FONTAP, Brushes.Black, 255, Y5 + 100, stringFormat02)
                    .DrawString("：影響半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 100)
                    .DrawString("ｈ", FONTAP, Brushes.Black, 255, Y5 + 120, stringFormat02)
                    .DrawString("：仮想井戸半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 120)

                    ' Advances past seven legend rows (0–120) plus a gap.
                    Y5 += 144

                ' Kozeny variant: the Thiem fraction is multiplied by a correction factor G, which
                ' is derived in a second formula drawn directly below it.
                Case Is = 2 'コツエニー式

                    LINE4 = .MeasureString("２π・ｋ・Ｂ（Ｈ－ｈ）", FONTAP).Width
                    .DrawString("２π・ｋ・Ｂ（Ｈ－ｈ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE4 / 2), Y5, stringFormat01)
                    .DrawString("Ｑo ＝ ", FONTAP, Brushes.Black, TABSET(5), Y5 + 10)
                    ' "・Ｇ" is placed just right of the numerator width and level with "Ｑo ＝", so G
                    ' reads as a multiplier of the whole fraction.
                    .DrawString("・Ｇ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 + 4, Y5 + 10)
                    .DrawLine(Pens.Black, TABSET(5) + LINE3 - 2, Y5 + 18, TABSET(5) + LINE3 + LINE4 + 2, Y5 + 18)

                    If SISUI = 1 Then
                        .DrawString("ｌｎ（Ｒ'／ｒ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE4 / 2), Y5 + 20, stringFormat01)
                        PTEXT(7) = "ln(" & PR(92) & "／" & PR(118) & ")"
                    Else
                        .DrawString("ｌｎ（Ｒ／ｒ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE4 / 2), Y5 + 20, stringFormat01)
                        PTEXT(7) = "ln(" & PR(119) & "／" & PR(118) & ")"
                    End If

                    PTEXT(6) = "2×3.14×" & DAT101 & "×" & PR(41) & "×(" & PR(40) & "-" & PR(0) & ")"
                    LINE5 = .MeasureString(PTEXT(6), FONTAP).Width

                    .DrawString(PTEXT(6), FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE5 / 2), Y5 + 44, stringFormat01)

                    .DrawString("＝ ", FONTAP, Brushes.Black, TABSET(5) + LINE2, Y5 + 54)
                    ' PTEXT(9) appends G's computed value PR(76) after the substituted numerator,
                    ' on the row of the "＝".
                    PTEXT(9) = " ×" & PR(76)
                    .DrawString(PTEXT(9), FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE5, Y5 + 54)
                    .DrawLine(Pens.Black, TABSET(5) + LINE3 - 2, Y5 + 62, TABSET(5) + LINE3 + LINE5 + 2, Y5 + 62)
                    .DrawString(PTEXT(7), FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE5 / 2), Y5 + 64, stringFormat01)

                    .DrawString(PTEXT(8), FONTAP, Brushes.Black, TABSET(5) + LINE2, Y5 + 88)
                    .DrawString("3", FONTMP, Brushes.Black, TABSET(5) + LINE1 - 3, Y5 + 86)

                    Y5 += 118

                    ' These widths lay out G = W/B × {1 + 7 × √(r/2W) × cos(πW/2B)}. Each LINE
                    ' value is the width of a piece of text, and each piece's left edge is the sum
                    ' of the widths before it.
                    LINE6 = .MeasureString("Ｇ ", FONTAP).Width
                    LINE7 = .MeasureString("Ｇ ＝ ", FONTAP).Width
                    LINE8 = .MeasureString(" Ｗ ", FONTAP).Width
                    LINE9 = .MeasureString(" ２Ｗ ", FONTAP).Width
                    LINE10 = .MeasureString(" Ｗ × { 1 + 7 × ", FONTAP).Width
                    ' LINE11 is the right end of the square-root radicand. It adds 12 units after
                    ' LINE10 for the radical sign itself. For example, LINE10 = 120 and LINE9 = 40
                    ' give LINE11 = 172.
                    LINE11 = LINE10 + 12 + LINE9
                    LINE12 = .MeasureString(" × COS ( ", FONTAP).Width
                    LINE13 = .MeasureString(" πＷ ", FONTAP).Width

                    ' Top row of the G formula: the numerators W, r and πW, each centred over its
                    ' own bar.
                    .DrawString("Ｗ", FONTAP, Brushes.Black, TABSET(2) + LINE7 + (LINE8 / 2), Y5, stringFormat01)
                    .DrawString("ｒ", FONTAP, Brushes.Black, TABSET(2) + LINE7 + LINE10 + 12 + (LINE9 / 2), Y5, stringFormat01)
                    .DrawString("πＷ", FONTAP, Brushes.Black, TABSET(2) + LINE7 + LINE11 + 4 + LINE12 + (LINE13 / 2), Y5, stringFormat01)

                    ' Middle row: "Ｇ ＝", the "× { 1 + 7 ×" connector, "× COS (" and the closing
                    ' ")}" sit 10 units lower, level with the bars.
                    .DrawString("Ｇ ＝ ", FONTAP, Brushes.Black, TABSET(2), Y5 + 10)
                    .DrawString(" × { 1 + 7 × ", FONTAP, Brushes.Black, TABSET(2) + LINE7 + LINE8, Y5 + 10)
                    .DrawString(" × COS ( ", FONTAP, Brushes.Black, TABSET(2) + LINE7 + LINE11 + 4, Y5 + 10)
                    .DrawString(")} ", FONTAP, Brushes.Black, TABSET(2) + LINE7 + LINE11 + 4 + LINE12 + LINE13, Y5 + 10)

                    ' One bar each for W/B, r/2W and πW/2B, all at Y5 + 18.
                    .DrawLine(Pens.Black, TABSET(2) + LINE7 - 2, Y5 + 18, TABSET(2) + LINE7 + LINE8 + 2, Y5 + 18)
                    .DrawLine(Pens.Black, TABSET(2) + LINE7 + LINE10 + 12, Y5 + 18, TABSET(2) + LINE7 + LINE11 + 2, Y5 + 18)
                    .DrawLine(Pens.Black, TABSET(2) + LINE7 + LINE11 + 4 + LINE12, Y5 + 18, TABSET(2) + LINE7 + LINE11 + 4 + LINE12 + LINE13, Y5 + 18)

                    ' Bottom row: the denominators B, 2W and 2B under their bars.
                    .DrawString("Ｂ", FONTAP, Brushes.Black, TABSET(2) + LINE7 + (LINE8 / 2), Y5 + 20, stringFormat01)
                    .DrawString("２Ｗ", FONTAP, Brushes.Black, TABSET(2) + LINE7 + LINE10 + 12 + (LINE9 / 2), Y5 + 20, stringFormat01)
                    .DrawString("２Ｂ", FONTAP, Brushes.Black, TABSET(2) + LINE7 + LINE11 + 4 + LINE12 + (LINE13 / 2), Y5 + 20, stringFormat01)

                    ' These three strokes form the radical sign: a short down-tick, a long
                    ' up-stroke, and a top bar over r/2W. The top bar ends at LINE11 + 2, the
                    ' right end of the radicand.
                    .DrawLine(Pens.Black, TABSET(2) + LINE7 + LINE10, Y5 + 36, TABSET(2) + LINE7 + LINE10 + 4, Y5 + 40)
                    .DrawLine(Pens.Black, TABSET(2) + LINE7 + LINE10 + 4, Y5 + 40, TABSET(2) + LINE7 + LINE10 + 8, Y5 - 2)
                    .DrawLine(Pens.Black, TABSET(2) + LINE7 + LINE10 + 8, Y5 - 2, TABSET(2) + LINE7 + LINE11 + 2, Y5 - 2)

                    ' The numeric version of G is drawn 44 units lower, with the same structure.
                    Y5 += 44

                    ' The numeric row is measured from whole prefix strings such as "Ｇ ＝ PR(73)× {
                    ' 1 + 7 × …". Each position then comes straight from the width of everything
                    ' to its left, rather than from summed fragments.
                    LINE8 = .MeasureString(" " & PR(73) & " ", FONTAP).Width
                    LINE9 = .MeasureString(" 3.14 × " & PR(73) & " ", FONTAP).Width
                    ' The trailing spaces and the +8 reserve room for the radical sign before the
                    ' radicand starts at LINE11 = LINE10 + 12.
                    LINE10 = .MeasureString("Ｇ ＝ " & PR(73) & "× { 1 + 7 ×      ", FONTAP).Width + 8
                    LINE11 = LINE10 + 12
                    LINE12 = .MeasureString("Ｇ ＝ " & PR(73) & "× { 1 + 7 ×       2× " & PR(73) & "  ", FONTAP).Width
                    LINE13 = .MeasureString("Ｇ ＝ " & PR(73) & "× { 1 + 7 ×       2× " & PR(73) & "   × COS ( ", FONTAP).Width
                    LINE14 = .MeasureString("Ｇ ＝ " & PR(73) & "× { 1 + 7 ×       2× " & PR(73) & "   × COS ( 3.14×" & PR(73) & " ", FONTAP).Width
                    LINE15 = .MeasureString(" 2× " & PR(73) & " ", FONTAP).Width

                    ' PR(73) takes the positions of Ｗ, PR(118) the position of ｒ, and PR(41) the
                    ' position of Ｂ.
                    .DrawString(PR(73), FONTAP, Brushes.Black, TABSET(2) + LINE7 + (LINE8 / 2), Y5, stringFormat01)
                    .DrawString(PR(118), FONTAP, Brushes.Black, TABSET(2) + LINE11 + (LINE15 / 2), Y5, stringFormat01)
                    .DrawString("3.14×" & PR(73), FONTAP, Brushes.Black, TABSET(2) + LINE13 + (LINE9 / 2), Y5, stringFormat01)

                    ' "＝ " starts at the width of "Ｇ ", so it lines up under the "＝" of the
                    ' symbolic "Ｇ ＝" row.
                    .DrawString("＝ ", FONTAP, Brushes.Black, TABSET(2) + LINE6, Y5 + 10)
                    .DrawString(" × { 1 + 7 ×  ", FONTAP, Brushes.Black, TABSET(2) + LINE7 + LINE8, Y5 + 10)
                    .DrawString(" × COS ( ", FONTAP, Brushes.Black, TABSET(2) + LINE12, Y5 + 10)
                    .DrawString(" ) ", FONTAP, Brushes.Black, TABSET(2) + LINE14 + 10, Y5 + 10)

                    .DrawLine(Pens.Black, TABSET(2) + LINE7 - 2, Y5 + 18, TABSET(2) + LINE7 + LINE8, Y5 + 18)
                    .DrawLine(Pens.Black, TABSET(2) + LINE11 - 2, Y5 + 18, TABSET(2) + LINE12 + 2, Y5 + 18)
                    .DrawLine(Pens.Black, TABSET(2) + LINE13, Y5 + 18, TABSET(2) + LINE14 + 8, Y5 + 18)

                    .DrawString(PR(41), FONTAP, Brushes.Black, TABSET(2) + LINE7 + (LINE8 / 2), Y5 + 20, stringFormat01)
                    .DrawString(" 2× " & PR(73), FONTAP, Brushes.Black, TABSET(2) + LINE11 + (LINE15 / 2), Y5 + 20, stringFormat01)
                    .DrawString(" 2× " & PR(41) & " ", FONTAP, Brushes.Black, TABSET(2) + LINE13 + (LINE9 / 2), Y5 + 20, stringFormat01)

                    ' The radical sign is drawn again for the numeric row, ending at LINE12 + 2
                    ' over the substituted r/2W.
                    .DrawLine(Pens.Black, TABSET(2) + LINE10, Y5 + 36, TABSET(2) + LINE10 + 4, Y5 + 40)
                    .DrawLine(Pens.Black, TABSET(2) + LINE10 + 4, Y5 + 40, TABSET(2) + LINE10 + 8, Y5 - 2)
                    .DrawLine(Pens.Black, TABSET(2) + LINE10 + 8, Y5 - 2, TABSET(2) + LINE12 + 2, Y5 - 2)
                    ' G's computed value PR(76) is shown two rows down. The same value appears as
                    ' the final factor in the Qo substitution above.
                    .DrawString("＝ " & PR(76), FONTAP, Brushes.Black, TABSET(2) + LINE6, Y5 + 44)

                    ' 76 units covers the numeric G rows and the result.
                    Y5 += 76

                    DAT110 = "     計算値の" & PR(48) & "倍を総揚水量とする。"
                    .DrawString("       尚、揚水の初期段階に於いては、定常状態より揚水量が多くなることを考慮して、", FONTAP, Brushes.Black, 116, Y5)
                    .DrawString(DAT110, FONTAP, Brushes.Black, 116, Y5 + 20)

                    Y5 += 52

                    ' The safety-factor step here is identical to case 1.
                    PTEXT(15) = "Ｑ＝　Ｑｏ × ｆ ＝　" & PR(125) & " × " & PR(48)
                    PTEXT(16) = Format(C(20), "＝  ###,###,##0.000 m  /min")

                    LINE1 = .MeasureString(PTEXT(16), FONTAP).Width
                    .DrawString(PTEXT(15), FONTAP, Brushes.Black, X5 + 0, Y5)
                    .DrawString(PTEXT(16), FONTAP, Brushes.Black, X5 + 24, Y5 + 32)
                    .DrawString("3", FONTMP, Brushes.Black, X5 - 20 + LINE1, Y5 + 30)

                    Y5 += 64

                    .DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5)
                    .DrawString("Ｑｏ", FONTAP, Brushes.Black, 255, Y5, stringFormat02)
                    .DrawString("：掘削部全体の必要排水量（m3/min）", FONTAP, Brushes.Black, 258, Y5)
                    .DrawString("ｋ", FONTAP, Brushes.Black, 255, Y5 + 20, stringFormat02)
                    .DrawString("：透水係数（ｍ/min）", FONTAP, Brushes.Black, 258, Y5 + 20)
                    .DrawString("Ｂ", FONTAP, Brushes.Black, 255, Y5 + 40, stringFormat02)
                    .DrawString("：被圧帯水層の厚さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 40)
                    If SISUI = 1 Then
                        .DrawString("Ｒ'", FONTAP, Brushes.Black, 255, Y5 + 60, stringFormat02)
                        .DrawString("：見かけの影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 60)
                    Else
                        .DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + 60, stringFormat02)
                        .DrawString("：影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 60)
                    End If
                    .DrawString("ｒ", FONTAP, Brushes.Black, 255, Y5 + 80, stringFormat02)
                    .DrawString("：仮想井戸半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 80)
                    .DrawString("Ｈ", FONTAP, Brushes.Black, 255, Y5 + 100, stringFormat02)
                    .DrawString("：影響半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 100)
                    .DrawString("ｈ", FONTAP, Brushes.Black, 255, Y5 + 120, stringFormat02)
                    .DrawString("：仮想井戸半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 120)
                    ' The Kozeny legend adds W (well penetration into the permeable layer) and G
                    ' (Kozeny correction factor), so it runs to y offset 160 and the cursor steps
                    ' 184.
                    .DrawString("Ｗ", FONTAP, Brushes.Black, 255, Y5 + 140, stringFormat02)
                    .DrawString("：井戸の透水層への貫入長（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 140)
                    .DrawString("Ｇ", FONTAP, Brushes.Black, 255, Y5 + 160, stringFormat02)
                    .DrawString("：コツエニーによる修正係数", FONTAP, Brushes.Black, 258, Y5 + 160)

                    Y5 += 184

                ' Unconfined Thiem: Qo = πk(H² − h²) / ln(R/r). The squares are small "2"s drawn
                ' separately rather than characters inside the string.
                Case Is = 3 'ティーム+H/2+T式

                    LINE4 = .MeasureString("π・ｋ（Ｈ2－ｈ2）", FONTAP).Width
                    ' LINE6 and LINE7 are the widths up to "Ｈ " and "Ｈ －ｈ ", so the superscript
                    ' "2"s land right after H and h. Blank spaces in the drawn string leave room
                    ' for them.
                    LINE6 = .MeasureString("π・ｋ（Ｈ ", FONTAP).Width
                    LINE7 = .MeasureString("π・ｋ（Ｈ －ｈ ", FONTAP).Width

                    .DrawString("π・ｋ（Ｈ －ｈ ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE4 / 2), Y5, stringFormat01)
                    ' The superscripts are drawn 2 units above the text row in the smaller FONTMP
                    ' font.
                    .DrawString("2", FONTMP, Brushes.Black, TABSET(5) + LINE3 + LINE6, Y5 - 2)
                    .DrawString("2", FONTMP, Brushes.Black, TABSET(5) + LINE3 + LINE7, Y5 - 2)

                    .DrawString("Ｑo ＝ ", FONTAP, Brushes.Black, TABSET(5), Y5 + 10)
                    .DrawLine(Pens.Black, TABSET(5) + LINE3 - 2, Y5 + 18, TABSET(5) + LINE3 + LINE4 + 2, Y5 + 18)

                    If SISUI = 1 Then
                        .DrawString("ｌｎ（Ｒ'／ｒ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE4 / 2), Y5 + 20, stringFormat01)
                        PTEXT(7) = "ln(" & PR(92) & "／" & PR(118) & ")"
                    Else
                        .DrawString("ｌｎ（Ｒ／ｒ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE4 / 2), Y5 + 20, stringFormat01)
                        PTEXT(7) = "ln(" & PR(119) & "／" & PR(118) & ")"
                    End If

                    ' Extra spaces after PR(40) and PR(0) leave gaps for the squared "2"s drawn
                    ' next. LINE8 and LINE9 measure up to each gap.
                    PTEXT(6) = " 3.14×" & DAT101 & "×(" & PR(40) & "   －" & PR(0) & "   )"
                    LINE5 = .MeasureString(PTEXT(6), FONTAP).Width
                    LINE8 = .MeasureString(" 3.14×" & DAT101 & "×(" & PR(40) & " ", FONTAP).Width
                    LINE9 = .MeasureString(" 3.14×" & DAT101 & "×(" & PR(40) & "   －" & PR(0) & " ", FONTAP).Width

                    .DrawString(PTEXT(6), FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE5 / 2, Y5 + 44, stringFormat01)
                    ' The "−2" and "−4" corrections pull each superscript left into its gap.
                    .DrawString("2", FONTMP, Brushes.Black, TABSET(5) + LINE3 + LINE8 - 2, Y5 + 42)
                    .DrawString("2", FONTMP, Brushes.Black, TABSET(5) + LINE3 + LINE9 - 4, Y5 + 42)
                    .DrawString("＝ ", FONTAP, Brushes.Black, TABSET(5) + LINE2, Y5 + 54)

                    .DrawLine(Pens.Black, TABSET(5) + LINE3 - 2, Y5 + 62, TABSET(5) + LINE3 + LINE5 + 2, Y5 + 62)
                    .DrawString(PTEXT(7), FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE5 / 2), Y5 + 64, stringFormat01)

                    .DrawString(PTEXT(8), FONTAP, Brushes.Black, TABSET(5) + LINE2, Y5 + 88)
                    .DrawString("3", FONTMP, Brushes.Black, TABSET(5) + LINE1 - 3, Y5 + 86)

                    Y5 += 120

                    DAT110 = "     計算値の" & PR(48) & "倍を総揚水量とする。"
                    .DrawString("       尚、揚水の初期段階に於いては、定常状態より揚水量が多くなることを考慮して、", FONTAP, Brushes.Black, 116, Y5)
                    .DrawString(DAT110, FONTAP, Brushes.Black, 116, Y5 + 20)

                    Y5 += 52

                    PTEXT(15) = "Ｑ＝　Ｑｏ × ｆ ＝　" & PR(125) & " × " & PR(48)
                    PTEXT(16) = Format(C(20), "＝  ###,###,##0.000 m  /min")

                    LINE1 = .MeasureString(PTEXT(16), FONTAP).Width
                    .DrawString(PTEXT(15), FONTAP, Brushes.Black, X5 + 0, Y5)
                    .DrawString(PTEXT(16), FONTAP, Brushes.Black, X5 + 24, Y5 + 32)
                    .DrawString("3", FONTMP, Brushes.Black, X5 - 20 + LINE1, Y5 + 30)

                    Y5 += 64

                    .DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5)
                    .DrawString("Ｑｏ", FONTAP, Brushes.Black, 255, Y5, stringFormat02)
                    .DrawString("：掘削部全体の必要排水量（m3/min）", FONTAP, Brushes.Black, 258, Y5)
                    .DrawString("ｋ", FONTAP, Brushes.Black, 255, Y5 + 20, stringFormat02)
                    .DrawString("：透水係数（ｍ/min）", FONTAP, Brushes.Black, 258, Y5 + 20)
                    If SISUI = 1 Then
                        .DrawString("Ｒ'", FONTAP, Brushes.Black, 255, Y5 + 40, stringFormat02)
                        .DrawString("：見かけの影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 40)
                    Else
                        .DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + 40, stringFormat02)
                        .DrawString("：影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 40)
                    End If
                    .DrawString("ｒ", FONTAP, Brushes.Black, 255, Y5 + 60, stringFormat02)
                    .DrawString("：仮想井戸半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 60)
                    .DrawString("Ｈ", FONTAP, Brushes.Black, 255, Y5 + 80, stringFormat02)
                    .DrawString("：影響半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 80)
                    .DrawString("ｈ", FONTAP, Brushes.Black, 255, Y5 + 100, stringFormat02)
                    .DrawString("：仮想井戸半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 100)

                    Y5 += 124

                ' Forchheimer, partially penetrating well: Qo = πk(H² − h²) / ln(R/r) × √((w +
                ' 0.5r)/h) × ⁴√((2h − w)/h).
                Case Is = 4 'フォルヒハイマー

                    LINE4 = .MeasureString("π・ｋ（Ｈ2 －ｈ2 ）", FONTAP).Width
                    LINE6 = .MeasureString("π・ｋ（Ｈ ", FONTAP).Width
                    LINE7 = .MeasureString("π・ｋ（Ｈ  －ｈ ", FONTAP).Width

                    ' LINE14 and LINE15 are the widths of the two radicands, (… + 0.5ｒ) and (2ｈ −
                    ' …). The roots' bars and radical signs are sized from them.
                    LINE14 = .MeasureString(" ｔ + 0.5ｒ ", FONTAP).Width
                    LINE15 = .MeasureString(" 2ｈ－ ｔ ", FONTAP).Width

                    ' LINE10 = LINE4 + 16 leaves a 16-unit slot after the main fraction for the
                    ' first radical sign. LINE13 = LINE10 + LINE14 + 8 is where the second radical
                    ' starts. With LINE11 = LINE14 + 16, the second radicand begins at LINE10 +
                    ' LINE11 = LINE13 + 8. For example, LINE4 = 150 and LINE14 = 70 give LINE10 =
                    ' 166, LINE13 = 244 and a second radicand at 252.
                    LINE10 = LINE4 + 16
                    LINE11 = LINE14 + 16
                    LINE12 = LINE4 + LINE14 + 8
                    LINE13 = LINE10 + LINE14 + 8

                    .DrawString("π・ｋ（Ｈ  －ｈ  ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE4 / 2), Y5, stringFormat01)
                    .DrawString("2", FONTMP, Brushes.Black, TABSET(5) + LINE3 + LINE6, Y5 - 2)
                    .DrawString("2", FONTMP, Brushes.Black, TABSET(5) + LINE3 + LINE7, Y5 - 2)

                    ' The first radicand is centred over its own bar. The second uses LINE4 +
                    ' LINE14 + 32, which equals LINE10 + LINE11, the start of the second radicand.
                    .DrawString(" ｗ + 0.5ｒ ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE10 + (LINE14 / 2), Y5, stringFormat01)
                    .DrawString(" 2ｈ－ ｗ ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 + LINE14 + 32 + (LINE15 / 2), Y5, stringFormat01)
                    ' The small "4" at LINE13 is the fourth-root index for the second radical
                    ' sign.
                    .DrawString("4", FONTMP, Brushes.Black, TABSET(5) + LINE3 + LINE13, Y5 - 2, stringFormat01)

                    .DrawString("Ｑo ＝ ", FONTAP, Brushes.Black, TABSET(5), Y5 + 10)
                    .DrawLine(Pens.Black, TABSET(5) + LINE3 - 2, Y5 + 18, TABSET(5) + LINE3 + LINE4 + 2, Y5 + 18)
                    .DrawLine(Pens.Black, TABSET(5) + LINE3 + LINE10, Y5 + 18, TABSET(5) + LINE3 + LINE10 + LINE14, Y5 + 18)
                    .DrawLine(Pens.Black, TABSET(5) + LINE3 + LINE10 + LINE11, Y5 + 18, TABSET(5) + LINE3 + LINE10 + LINE11 + LINE15, Y5 + 18)

                    If SISUI = 1 Then
                        .DrawString("ｌｎ（Ｒ'／ｒ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE4 / 2), Y5 + 20, stringFormat01)
                        PTEXT(7) = "ln(" & PR(92) & "／" & PR(118) & ")"
                    Else
                        .DrawString("ｌｎ（Ｒ／ｒ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE4 / 2), Y5 + 20, stringFormat01)
                        PTEXT(7) = "ln(" & PR(119) & "／" & PR(118) & ")"
                    End If
                    .DrawString("ｈ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE10 + (LINE14 / 2), Y5 + 20, stringFormat01)
                    .DrawString("ｈ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE10 + LINE11 + (LINE15 / 2), Y5 + 20, stringFormat01)

                    ' The first three strokes draw the square-root sign starting 8 units after the
                    ' main fraction. The next three draw the fourth-root sign at LINE13. Both top
                    ' bars stop 2 units past their radicand.
                    .DrawLine(Pens.Black, TABSET(5) + LINE3 + LINE4 + 8, Y5 + 36, TABSET(5) + LINE3 + LINE4 + 12, Y5 + 40)
                    .DrawLine(Pens.Black, TABSET(5) + LINE3 + LINE4 + 12, Y5 + 40, TABSET(5) + LINE3 + LINE4 + 16, Y5 - 2)
                    .DrawLine(Pens.Black, TABSET(5) + LINE3 + LINE4 + 16, Y5 - 2, TABSET(5) + LINE3 + LINE10 + LINE14 + 2, Y5 - 2)
                    .DrawLine(Pens.Black, TABSET(5) + LINE3 + LINE13, Y5 + 36, TABSET(5) + LINE3 + LINE13 + 4, Y5 + 40)
                    .DrawLine(Pens.Black, TABSET(5) + LINE3 + LINE13 + 4, Y5 + 40, TABSET(5) + LINE3 + LINE13 + 8, Y5 - 2)
                    .DrawLine(Pens.Black, TABSET(5) + LINE3 + LINE13 + 8, Y5 - 2, TABSET(5) + LINE3 + LINE10 + LINE11 + LINE15 + 2, Y5 - 2)

                    ' The substituted numerator for π(H² − h²), with gaps for the squared "2"s as
                    ' in case 3.
                    PTEXT(6) = " 3.14×" & DAT101 & "×(" & PR(40) & "   －" & PR(0) & "  ) "
                    LINE5 = .MeasureString(PTEXT(6), FONTAP).Width

                    LINE8 = .MeasureString(" 3.14×" & DAT101 & "×(" & PR(40) & "  ", FONTAP).Width
                    LINE9 = .MeasureString(" 3.14×" & DAT101 & "×(" & PR(40) & "   －" & PR(0) & " ", FONTAP).Width
                    ' LINE16 and LINE17 size the bars of the two substituted root fractions. The
                    ' numbers drawn inside them come from PR(73), PR(118) and PR(0).
                    LINE16 = .MeasureString(" " & PR(44) & "＋0.5×" & PR(43) & " ", FONTAP).Width
                    LINE17 = .MeasureString(" 2×" & PR(0) & "－" & PR(44) & " ", FONTAP).Width
                    ' LINE18 is the width of the substituted numerator as laid out with its
                    ' exponents, plus 10. It positions the first substituted radicand.
                    LINE18 = .MeasureString(" 3.14×" & DAT101 & "×(" & PR(40) & " 2 －" & PR(0) & " 2 )", FONTAP).Width + 10
                    LINE20 = .MeasureString(" × 4  ", FONTAP).Width
                    LINE21 = .MeasureString(" × ", FONTAP).Width
                    ' LINE19 is the right end of the first substituted root, used for both its
                    ' fraction bar and its radical top bar.
                    LINE19 = LINE5 + LINE21 + 20 + LINE16

                    .DrawString(PTEXT(6), FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE5 / 2, Y5 + 44, stringFormat01)
                    .DrawString("2", FONTMP, Brushes.Black, TABSET(5) + LINE3 + LINE8, Y5 + 42)
                    .DrawString("2", FONTMP, Brushes.Black, TABSET(5) + LINE3 + LINE9 - 8, Y5 + 42)
                    ' The first root's numerator is placed on the same row as the main fraction's
                    ' substituted numerator.
                    .DrawString(" " & PR(73) & "＋0.5×" & PR(118) & " ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE18 + LINE21 + LINE16 / 2, Y5 + 44, stringFormat01)

                    .DrawString("＝ ", FONTAP, Brushes.Black, TABSET(5) + LINE2, Y5 + 54)
                    .DrawString(" × ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE5 + 8, Y5 + 54)

                    ' _____________

                    .DrawLine(Pens.Black, TABSET(5) + LINE3 - 2, Y5 + 62, TABSET(5) + LINE3 + LINE5 + 2, Y5 + 62)
                    ' This bar belongs to the first substituted root and runs from just after the
                    ' radical sign to LINE19.
                    .DrawLine(Pens.Black, TABSET(5) + LINE3 + LINE5 + LINE21 + 18, Y5 + 62, TABSET(5) + LINE3 + LINE19, Y5 + 62)

                    .DrawString(PTEXT(7), FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE5 / 2), Y5 + 64, stringFormat01)
                    .DrawString(PR(0), FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE18 + LINE21 + (LINE16 / 2), Y5 + 64, stringFormat01)

                    ' The radical sign of the first substituted root spans Y5 + 42 to Y5 + 84,
                    ' enclosing both its numerator and denominator rows.
                    .DrawLine(Pens.Black, TABSET(5) + LINE3 + LINE5 + LINE21 + 2, Y5 + 80, TABSET(5) + LINE3 + LINE5 + LINE21 + 6, Y5 + 84)
                    .DrawLine(Pens.Black, TABSET(5) + LINE3 + LINE5 + LINE21 + 6, Y5 + 84, TABSET(5) + LINE3 + LINE5 + LINE21 + 10, Y5 + 42)
                    .DrawLine(Pens.Black, TABSET(5) + LINE3 + LINE5 + LINE21 + 10, Y5 + 42, TABSET(5) + LINE3 + LINE19, Y5 + 42)

                    ' The fourth-root factor does not fit on the same line, so the cursor drops 44
                    ' units and it continues on a new line that starts with "×".
                    Y5 += 44

                    ' The second root's numerator (2h − w in numbers) is centred over LINE17 and
                    ' starts after LINE20, the width of " × 4  ".
                    .DrawString(" 2×" & PR(0) & "－" & PR(73) & " ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE20 + (LINE17 / 2), Y5 + 44, stringFormat01)

                    ' The "4" index is placed at LINE21 from the line start, just before the
                    ' radical sign drawn below.
                    .DrawString("4", FONTMP, Brushes.Black, TABSET(5) + LINE3 + LINE21, Y5 + 42, stringFormat01)
                    .DrawString("× ", FONTAP, Brushes.Black, TABSET(5) + LINE3, Y5 + 54)

                    ' _____________

                    .DrawLine(Pens.Black, TABSET(5) + LINE3 + LINE20, Y5 + 62, TABSET(5) + LINE3 + LINE20 + LINE17 + 2, Y5 + 62)
                    .DrawString(PR(0), FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE20 + (LINE17 / 2), Y5 + 64, stringFormat01)

                    ' The fourth-root sign for the continuation line, with the same three-stroke
                    ' shape as the others.
                    .DrawLine(Pens.Black, TABSET(5) + LINE3 + LINE21 + 0, Y5 + 80, TABSET(5) + LINE3 + LINE21 + 4, Y5 + 84)
                    .DrawLine(Pens.Black, TABSET(5) + LINE3 + LINE21 + 4, Y5 + 84, TABSET(5) + LINE3 + LINE21 + 8, Y5 + 42)
                    .DrawLine(Pens.Black, TABSET(5) + LINE3 + LINE21 + 8, Y5 + 42, TABSET(5) + LINE3 + LINE20 + LINE17 + 2, Y5 + 42)

                    ' Because of the mid-case Y5 step, the result row here falls 132 units below
                    ' the original formula top.
                    .DrawString(PTEXT(8), FONTAP, Brushes.Black, TABSET(5) + LINE2, Y5 + 88)
                    .DrawString("3", FONTMP, Brushes.Black, TABSET(5) + LINE1 - 3, Y5 + 86)

                    Y5 += 120

                    DAT110 = "     計算値の" & PR(48) & "倍を総揚水量とする。"
                    .DrawString("       尚、揚水の初期段階に於いては、定常状態より揚水量が多くなることを考慮して、", FONTAP, Brushes.Black, 116, Y5)
                    .DrawString(DAT110, FONTAP, Brushes.Black, 116, Y5 + 20)

                    Y5 += 52

                    PTEXT(15) = "Ｑ＝　Ｑｏ × ｆ ＝　" & PR(125) & " × " & PR(48)
                    PTEXT(16) = Format(C(20), "＝  ###,###,##0.000 m  /min")

                    LINE1 = .MeasureString(PTEXT(16), FONTAP).Width
                    .DrawString(PTEXT(15), FONTAP, Brushes.Black, X5 + 0, Y5)
                    .DrawString(PTEXT(16), FONTAP, Brushes.Black, X5 + 24, Y5 + 32)
                    .DrawString("3", FONTMP, Brushes.Black, X5 - 20 + LINE1, Y5 + 30)

                    Y5 += 64

                    .DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5)
                    .DrawString("Ｑｏ", FONTAP, Brushes.Black, 255, Y5, stringFormat02)
                    .DrawString("：掘削部全体の必要排水量（m3/min）", FONTAP, Brushes.Black, 258, Y5)
                    .DrawString("ｋ", FONTAP, Brushes.Black, 255, Y5 + 20, stringFormat02)
                    .DrawString("：透水係数（ｍ/min）", FONTAP, Brushes.Black, 258, Y5 + 20)
                    If SISUI = 1 Then
                        .DrawString("Ｒ'", FONTAP, Brushes.Black, 255, Y5 + 40, stringFormat02)
                        .DrawString("：見かけの影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 40)
                    Else
                        .DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + 40, stringFormat02)
                        .DrawString("：影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 40)
                    End If
                    .DrawString("ｒ", FONTAP, Brushes.Black, 255, Y5 + 60, stringFormat02)
                    .DrawString("：仮想井戸半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 60)
                    .DrawString("Ｈ", FONTAP, Brushes.Black, 255, Y5 + 80, stringFormat02)
                    .DrawString("：影響半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 80)
                    .DrawString("ｈ", FONTAP, Brushes.Black, 255, Y5 + 100, stringFormat02)
                    .DrawString("：仮想井戸半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 100)
                    ' Case 4's legend adds W, the well length below the inner water level.
                    .DrawString("Ｗ", FONTAP, Brushes.Black, 255, Y5 + 120, stringFormat02)
                    .DrawString("：内水位以深の井戸の長さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 120)

                    Y5 += 144

                ' Forchheimer simple form: Qo = 4kr(H − h). It is drawn as single lines with no
                ' fraction, so it needs only 80 units.
                Case Is = 5 'フォルヒハイマー

                    .DrawString("Ｑo ＝ ４・ｋ・ｒ（Ｈ－ｈ）", FONTAP, Brushes.Black, TABSET(5), Y5)
                    ' 4, DAT101 (k), PR(118) (r) and then PR(40) − PR(0) follow the symbolic order
                    ' of 4・ｋ・ｒ（Ｈ－ｈ）.
                    PTEXT(6) = "＝ 4×" & DAT101 & "×" & PR(118) & "×(" & PR(40) & "-" & PR(0) & ")"
                    .DrawString(PTEXT(6), FONTAP, Brushes.Black, TABSET(5) + LINE2, Y5 + 24)
                    .DrawString(PTEXT(8), FONTAP, Brushes.Black, TABSET(5) + LINE2, Y5 + 48)
                    ' LINE1 still holds the DAT1 width measured before the Select, because nothing
                    ' in case 5 reassigns it before this line.
                    .DrawString("3", FONTMP, Brushes.Black, TABSET(5) + LINE1 - 3, Y5 + 46)

                    Y5 += 80

                    DAT110 = "     計算値の" & PR(48) & "倍を総揚水量とする。"
                    .DrawString("       尚、揚水の初期段階に於いては、定常状態より揚水量が多くなることを考慮して、", FONTAP, Brushes.Black, 116, Y5)
                    .DrawString(DAT110, FONTAP, Brushes.Black, 116, Y5 + 20)

                    Y5 += 52

                    PTEXT(15) = "Ｑ＝　Ｑｏ × ｆ ＝　" & PR(125) & " × " & PR(48)
                    PTEXT(16) = Format(C(20), "＝  ###,###,##0.000 m  /min")

                    LINE1 = .MeasureString(PTEXT(16), FONTAP).Width
                    .DrawString(PTEXT(15), FONTAP, Brushes.Black, X5 + 0, Y5)
                    .DrawString(PTEXT(16), FONTAP, Brushes.Black, X5 + 24, Y5 + 32)
                    .DrawString("3", FONTMP, Brushes.Black, X5 - 20 + LINE1, Y5 + 30)

                    Y5 += 64

                    .DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5)
                    .DrawString("Ｑｏ", FONTAP, Brushes.Black, 255, Y5, stringFormat02)
                    .DrawString("：掘削部全体の必要排水量（m3/min）", FONTAP, Brushes.Black, 258, Y5)
                    .DrawString("ｋ", FONTAP, Brushes.Black, 255, Y5 + 20, stringFormat02)
                    .DrawString("：透水係数（ｍ/min）", FONTAP, Brushes.Black, 258, Y5 + 20)
                    .DrawString("ｒ", FONTAP, Brushes.Black, 255, Y5 + 40, stringFormat02)
                    .DrawString("：仮想井戸半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 40)
                    .DrawString("Ｈ", FONTAP, Brushes.Black, 255, Y5 + 60, stringFormat02)
                    .DrawString("：影響半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 60)
                    .DrawString("ｈ", FONTAP, Brushes.Black, 255, Y5 + 80, stringFormat02)
                    .DrawString("：仮想井戸半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 80)

                    Y5 += 104

            End Select

            ' The following blocks (TEKIYOU 6–10) are two-dimensional seepage formulas multiplied
            ' by a length. PTEXT(7) is therefore redefined as the trailing " × PR(75)" factor
            ' instead of a logarithm.
            PTEXT(7) = " × " & PR(75)
            ' PTEXT(8), DAT1 and LINE1–LINE3 are rebuilt from C(14) exactly as before the first
            ' Select, so cases 6–10 start from the same positions.
            PTEXT(8) = Format(C(14), "＝  ###,###,##0.000 m /min")

            DAT1 = Format(C(14), "Ｑo ＝  ###,###,##0.000 m ")
            ' Cases 6–10 place the superscript "3" from this LINE1, mostly with stringFormat02 and
            ' a +4 offset rather than −3.
            LINE1 = .MeasureString(DAT1, FONTAP).Width
            LINE2 = .MeasureString("Ｑo ", FONTAP).Width
            LINE3 = .MeasureString("Ｑo ＝ ", FONTAP).Width

            '----20221014 小数点以下10位に変更
            DAT102 = Format(C(8), "###,##0.0000000000")
            '----

            Select Case TEKIYOU

                ' Two-dimensional confined flow: Qo = 2kB(H − h)/R × L. The denominator is a plain
                ' radius, with no logarithm.
                Case Is = 6 'ティーム

                    LINE4 = .MeasureString("２・ｋ・Ｂ（Ｈ－ｈ）", FONTAP).Width
                    .DrawString("２・ｋ・Ｂ（Ｈ－ｈ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE4 / 2), Y5, stringFormat01)
                    .DrawString("Ｑo ＝ ", FONTAP, Brushes.Black, TABSET(5), Y5 + 10)
                    ' " × Ｌ " follows the numerator on the bar row. In the numeric row below,
                    ' PTEXT(7) supplies the length PR(75) in the same position.
                    .DrawString(" × Ｌ ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4, Y5 + 10)
                    .DrawLine(Pens.Black, TABSET(5) + LINE3 - 2, Y5 + 18, TABSET(5) + LINE3 + LINE4 + 2, Y5 + 18)

                    ' PTEXT(9) holds only the radius number for the denominator: PR(92) when SISUI
                    ' = 1, otherwise PR(119).
                    If SISUI = 1 Then
                        .DrawString("Ｒ'", FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE4 / 2), Y5 + 20, stringFormat01)
                        PTEXT(9) = PR(92)
                    Else
                        .DrawString("Ｒ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE4 / 2), Y5 + 20, stringFormat01)
                        PTEXT(9) = PR(119)
                    End If

                    PTEXT(6) = " 2×" & DAT102 & "×" & PR(41) & "×(" & PR(40) & "-" & PR(0) & ")"
                    LINE5 = .MeasureString(PTEXT(6), FONTAP).Width

                    .DrawString(PTEXT(6), FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE5 / 2), Y5 + 44, stringFormat01)
                    .DrawString("＝ ", FONTAP, Brushes.Black, TABSET(5) + LINE2, Y5 + 54)
                    ' The length factor is placed at the end of the substituted numerator width
                    ' LINE5.
                    .DrawString(PTEXT(7), FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE5, Y5 + 54)

                    .DrawLine(Pens.Black, TABSET(5) + LINE3 - 2, Y5 + 62, TABSET(5) + LINE3 + LINE5 + 2, Y5 + 62)
                    .DrawString(PTEXT(9), FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE5 / 2), Y5 + 64, stringFormat01)
                    .DrawString(PTEXT(8), FONTAP, Brushes.Black, TABSET(5) + LINE2, Y5 + 88)
                    ' Unlike cases 1–4, this superscript is drawn with stringFormat02 at LINE1 +
                    ' 4, which is a different anchoring of the "3".
                    .DrawString("3", FONTMP, Brushes.Black, TABSET(5) + LINE1 + 4, Y5 + 86, stringFormat02)

                    Y5 += 120

                    DAT110 = "     計算値の" & PR(48) & "倍を総揚水量とする。"
                    .DrawString("       尚、揚水の初期段階に於いては、定常状態より揚水量が多くなることを考慮して、", FONTAP, Brushes.Black, 116, Y5)
                    .DrawString(DAT110, FONTAP, Brushes.Black, 116, Y5 + 20)

                    Y5 += 52

                    PTEXT(15) = "Ｑ＝　Ｑｏ × ｆ ＝　" & PR(125) & " × " & PR(48)
                    PTEXT(16) = Format(C(20), "＝  ###,###,##0.000 m  /min")

                    LINE1 = .MeasureString(PTEXT(16), FONTAP).Width
                    .DrawString(PTEXT(15), FONTAP, Brushes.Black, X5 + 0, Y5)
                    .DrawString(PTEXT(16), FONTAP, Brushes.Black, X5 + 24, Y5 + 32)
                    .DrawString("3", FONTMP, Brushes.Black, X5 - 20 + LINE1, Y5 + 30)

                    Y5 += 64

                    .DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5)
                    .DrawString("Ｑｏ", FONTAP, Brushes.Black, 255, Y5, stringFormat02)
                    .DrawString("：掘削部全体の必要排水量（m3/min）", FONTAP, Brushes.Black, 258, Y5)
                    .DrawString("ｋ", FONTAP, Brushes.Black, 255, Y5 + 20, stringFormat02)
                    .DrawString("：透水係数（ｍ/min）", FONTAP, Brushes.Black, 258, Y5 + 20)
                    .DrawString("Ｂ", FONTAP, Brushes.Black, 255, Y5 + 40, stringFormat02)
                    .DrawString("：被圧帯水層の厚さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 40)
                    If SISUI = 1 Then
                        .DrawString("Ｒ'", FONTAP, Brushes.Black, 255, Y5 + 60, stringFormat02)
                        .DrawString("：見かけの影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 60)
                    Else
                        .DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + 60, stringFormat02)
                        .DrawString("：影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 60)
                    End If
                    .DrawString("Ｈ", FONTAP, Brushes.Black, 255, Y5 + 80, stringFormat02)
                    .DrawString("：影響半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 80)
                    .DrawString("ｈ", FONTAP, Brushes.Black, 255, Y5 + 100, stringFormat02)
                    .DrawString("：仮想井戸半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 100)
                    .DrawString("Ｌ", FONTAP, Brushes.Black, 255, Y5 + 120, stringFormat02)
                    .DrawString("：断面二次元浸透排水延長（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 120)

                    Y5 += 144

                ' Chapman: Qo = 2kB(H − h)/(R + λB) × L. The denominator adds an inflow
                ' coefficient λ times B.
                Case Is = 7 'チヤツプマン
                    LINE4 = .MeasureString("２・ｋ・Ｂ（Ｈ－ｈ）", FONTAP).Width
                    .DrawString("２・ｋ・Ｂ（Ｈ－ｈ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE4 / 2), Y5, stringFormat01)
                    .DrawString("Ｑo ＝ ", FONTAP, Brushes.Black, TABSET(5), Y5 + 10)
                    .DrawString(" × Ｌ ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4, Y5 + 10)
                    .DrawLine(Pens.Black, TABSET(5) + LINE3 - 2, Y5 + 18, TABSET(5) + LINE3 + LINE4 + 2, Y5 + 18)

                    If SISUI = 1 Then
                        ' The numeric denominator is written as radius + PR(77) × PR(41),
                        ' following R + λ・B.
                        .DrawString("Ｒ'＋λ・Ｂ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE4 / 2), Y5 + 20, stringFormat01)
                        PTEXT(9) = PR(92) & " + " & PR(77) & " × " & PR(41)
                    Else
                        .DrawString("Ｒ＋λ・Ｂ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE4 / 2), Y5 + 20, stringFormat01)
                        PTEXT(9) = PR(119) & " + " & PR(77) & " × " & PR(41)
                    End If

                    PTEXT(6) = " 2×" & DAT102 & "×" & PR(41) & "×(" & PR(40) & "-" & PR(0) & ")"
                    LINE5 = .MeasureString(PTEXT(6), FONTAP).Width

                    .DrawString(PTEXT(6), FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE5 / 2), Y5 + 44, stringFormat01)
                    .DrawString("＝ ", FONTAP, Brushes.Black, TABSET(5) + LINE2, Y5 + 54)
                    .DrawString(PTEXT(7), FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE5, Y5 + 54)

                    .DrawLine(Pens.Black, TABSET(5) + LINE3 - 2, Y5 + 62, TABSET(5) + LINE3 + LINE5 + 2, Y5 + 62)
                    .DrawString(PTEXT(9), FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE5 / 2), Y5 + 64, stringFormat01)
                    .DrawString(PTEXT(8), FONTAP, Brushes.Black, TABSET(5) + LINE2, Y5 + 88)
                    .DrawString("3", FONTMP, Brushes.Black, TABSET(5) + LINE1 + 4, Y5 + 86, stringFormat02)

                    Y5 += 120

                    DAT110 = "     計算値の" & PR(48) & "倍を総揚水量とする。"
                    .DrawString("       尚、揚水の初期段階に於いては、定常状態より揚水量が多くなることを考慮して、", FONTAP, Brushes.Black, 116, Y5)
                    .DrawString(DAT110, FONTAP, Brushes.Black, 116, Y5 + 20)

                    Y5 += 52

                    PTEXT(15) = "Ｑ＝　Ｑｏ × ｆ ＝　" & PR(125) & " × " & PR(48)
                    PTEXT(16) = Format(C(20), "＝  ###,###,##0.000 m  /min")

                    LINE1 = .MeasureString(PTEXT(16), FONTAP).Width
                    .DrawString(PTEXT(15), FONTAP, Brushes.Black, X5 + 0, Y5)
                    .DrawString(PTEXT(16), FONTAP, Brushes.Black, X5 + 24, Y5 + 32)
                    .DrawString("3", FONTMP, Brushes.Black, X5 - 20 + LINE1, Y5 + 30)

                    Y5 += 64

                    .DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5)
                    .DrawString("Ｑｏ", FONTAP, Brushes.Black, 255, Y5, stringFormat02)
                    .DrawString("：掘削部全体の必要排水量（m3/min）", FONTAP, Brushes.Black, 258, Y5)
                    .DrawString("ｋ", FONTAP, Brushes.Black, 255, Y5 + 20, stringFormat02)
                    .DrawString("：透水係数（ｍ/min）", FONTAP, Brushes.Black, 258, Y5 + 20)
                    .DrawString("Ｂ", FONTAP, Brushes.Black, 255, Y5 + 40, stringFormat02)
                    .DrawString("：被圧帯水層の厚さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 40)
                    If SISUI = 1 Then
                        .DrawString("Ｒ'", FONTAP, Brushes.Black, 255, Y5 + 60, stringFormat02)
                        .DrawString("：見かけの影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 60)
                    Else
                        .DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + 60, stringFormat02)
                        .DrawString("：影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 60)
                    End If
                    .DrawString("Ｈ", FONTAP, Brushes.Black, 255, Y5 + 80, stringFormat02)
                    .DrawString("：影響半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 80)
                    .DrawString("ｈ", FONTAP, Brushes.Black, 255, Y5 + 100, stringFormat02)
                    .DrawString("：仮想井戸半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 100)
                    .DrawString("Ｗ", FONTAP, Brushes.Black, 255, Y5 + 120, stringFormat02)
                    .DrawString("：井戸の透水層への貫入長（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 120)
                    .DrawString("Ｌ", FONTAP, Brushes.Black, 255, Y5 + 140, stringFormat02)
                    .DrawString("：断面二次元浸透排水延長（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 140)
                    .DrawString("λ", FONTAP, Brushes.Black, 255, Y5 + 160, stringFormat02)
                    .DrawString("：チャップマンによる流入係数", FONTAP, Brushes.Black, 258, Y5 + 160)
                    ' Two extra lines show the ratio W/B as PR(78) and state that λ = PR(77) was
                    ' read from the W/B–λ relationship chart. The legend therefore needs 232
                    ' units.
                    .DrawString("　 Ｗ／Ｂ　＝" & PR(78), FONTAP, Brushes.Black, 255, Y5 + 180)
                    .DrawString("   Ｗ／Ｂと流入係数λとの関係図より　λ　＝" & PR(77), FONTAP, Brushes.Black, 255, Y5 + 200)

                    Y5 += 232

                ' Dupuit unconfined two-dimensional: Qo = k(H² − h²)/R × L, with superscripts
                ' placed through LINE6 and LINE7 as in case 3.
                Case Is = 8

                    LINE4 = .MeasureString("ｋ（Ｈ2－ｈ2 ）", FONTAP).Width
                    LINE6 = .MeasureString("ｋ（Ｈ  ", FONTAP).Width
                    LINE7 = .MeasureString("ｋ（Ｈ －ｈ  ", FONTAP).Width

                    .DrawString("ｋ（Ｈ  －ｈ  ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE4 / 2), Y5, stringFormat01)
                    .DrawString("2", FONTMP, Brushes.Black, TABSET(5) + LINE3 + LINE6, Y5 - 2)
                    .DrawString("2", FONTMP, Brushes.Black, TABSET(5) + LINE3 + LINE7, Y5 - 2)

                    .DrawString("Ｑo ＝ ", FONTAP, Brushes.Black, TABSET(5), Y5 + 10)
                    .DrawString(" × Ｌ ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4, Y5 + 10)
                    .DrawLine(Pens.Black, TABSET(5) + LINE3 - 2, Y5 + 18, TABSET(5) + LINE3 + LINE4 + 2, Y5 + 18)

                    If SISUI = 1 Then
                        .DrawString("Ｒ'", FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE4 / 2), Y5 + 20, stringFormat01)
                        PTEXT(9) = PR(92)
                    Else
                        .DrawString("Ｒ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE4 / 2), Y5 + 20, stringFormat01)
                        PTEXT(9) = PR(119)
                    End If

                    ' The numeric numerator starts directly with DAT102 (k). The gaps after PR(40)
                    ' and PR(0) hold the superscripts measured by LINE8 and LINE9.
                    PTEXT(6) = DAT102 & " ×( " & PR(40) & "   － " & PR(0) & " 　 )"
                    LINE5 = .MeasureString(PTEXT(6), FONTAP).Width
                    LINE8 = .MeasureString(DAT102 & " ×( " & PR(40) & "  ", FONTAP).Width
                    LINE9 = .MeasureString(DAT102 & " ×( " & PR(40) & "   － " & PR(0) & " 　", FONTAP).Width
                    ' LINE10 measures the numerator with "2"s written in, so the trailing " ×
                    ' PR(75)" is placed after the full visible expression.
                    LINE10 = .MeasureString(DAT102 & " ×( " & PR(40) & "  2 － " & PR(0) & " 2 ) ", FONTAP).Width

                    .DrawString(PTEXT(6), FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE5 / 2, Y5 + 44, stringFormat01)
                    .DrawString("2", FONTMP, Brushes.Black, TABSET(5) + LINE3 + LINE8, Y5 + 42)
                    .DrawString("2", FONTMP, Brushes.Black, TABSET(5) + LINE3 + LINE9, Y5 + 42)

                    .DrawString("＝ ", FONTAP, Brushes.Black, TABSET(5) + LINE2, Y5 + 54)
                    .DrawString(" × " & PR(75), FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE10, Y5 + 54)

                    .DrawLine(Pens.Black, TABSET(5) + LINE3 - 2, Y5 + 62, TABSET(5) + LINE3 + LINE5 + 2, Y5 + 62)
                    .DrawString(PTEXT(9), FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE5 / 2), Y5 + 64, stringFormat01)

                    .DrawString(PTEXT(8), FONTAP, Brushes.Black, TABSET(5) + LINE2, Y5 + 88)
                    .DrawString("3", FONTMP, Brushes.Black, TABSET(5) + LINE1 + 4, Y5 + 86, stringFormat02)

                    Y5 += 120

                    DAT110 = "     計算値の" & PR(48) & "倍を総揚水量とする。"
                    .DrawString("       尚、揚水の初期段階に於いては、定常状態より揚水量が多くなることを考慮して、", FONTAP, Brushes.Black, 116, Y5)
                    .DrawString(DAT110, FONTAP, Brushes.Black, 116, Y5 + 20)

                    Y5 += 52

                    PTEXT(15) = "Ｑ＝　Ｑｏ × ｆ ＝　" & PR(125) & " × " & PR(48)
                    PTEXT(16) = Format(C(20), "＝  ###,###,##0.000 m  /min")

                    LINE1 = .MeasureString(PTEXT(16), FONTAP).Width
                    .DrawString(PTEXT(15), FONTAP, Brushes.Black, X5 + 0, Y5)
                    .DrawString(PTEXT(16), FONTAP, Brushes.Black, X5 + 24, Y5 + 32)
                    .DrawString("3", FONTMP, Brushes.Black, X5 - 20 + LINE1, Y5 + 30)

                    Y5 += 64

                    .DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5)
                    .DrawString("Ｑｏ", FONTAP, Brushes.Black, 255, Y5, stringFormat02)
                    .DrawString("：掘削部全体の必要排水量（m3/min）", FONTAP, Brushes.Black, 258, Y5)
                    .DrawString("ｋ", FONTAP, Brushes.Black, 255, Y5 + 20, stringFormat02)
                    .DrawString("：透水係数（ｍ/min）", FONTAP, Brushes.Black, 258, Y5 + 20)
                    If SISUI = 1 Then
                        .DrawString("Ｒ'", FONTAP, Brushes.Black, 255, Y5 + 40, stringFormat02)
                        .DrawString("：見かけの影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 40)
                    Else
                        .DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + 40, stringFormat02)
                        .DrawString("：影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 40)
                    End If
                    .DrawString("Ｈ", FONTAP, Brushes.Black, 255, Y5 + 60, stringFormat02)
                    .DrawString("：影響半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 60)
                    .DrawString("ｈ", FONTAP, Brushes.Black, 255, Y5 + 80, stringFormat02)
                    .DrawString("：仮想井戸半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 80)
                    .DrawString("Ｌ", FONTAP, Brushes.Black, 255, Y5 + 100, stringFormat02)
                    .DrawString("：断面二次元浸透排水延長（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 100)

                    Y5 += 124

                ' Chapman unconfined: Qo = k(H² − h²)/R ・L・{0.73 + 0.27 (H − h)/H}. The inner
                ' fraction (H − h)/H gets its own small bar.
                Case Is = 9

                    LINE4 = .MeasureString(" ｋ（Ｈ2 －ｈ2 ） ", FONTAP).Width
                    LINE6 = .MeasureString(" ｋ（Ｈ  ", FONTAP).Width
                    LINE7 = .MeasureString(" ｋ（Ｈ  －ｈ  ", FONTAP).Width

                    ' LINE10 and LINE11 are the start and end of the inner (H − h) fraction,
                    ' measured from the full prefix. The inner bar therefore starts exactly where
                    ' the text before it ends.
                    LINE10 = .MeasureString(" ｋ（Ｈ2 －ｈ2 ） ・Ｌ・{ 0.73 ＋ 0.27 ( ", FONTAP).Width
                    LINE11 = .MeasureString(" ｋ（Ｈ2 －ｈ2 ） ・Ｌ・{ 0.73 ＋ 0.27 ( Ｈ－ｈ ", FONTAP).Width
                    LINE12 = .MeasureString(" Ｈ－ｈ  ", FONTAP).Width

                    .DrawString(" ｋ（Ｈ  －ｈ  ） ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE4 / 2), Y5, stringFormat01)
                    .DrawString("2", FONTMP, Brushes.Black, TABSET(5) + LINE3 + LINE6, Y5 - 2)
                    .DrawString("2", FONTMP, Brushes.Black, TABSET(5) + LINE3 + LINE7, Y5 - 2)
                    ' The inner numerator "Ｈ－ｈ" is drawn on the top row, and its denominator "Ｈ"
                    ' two rows later, both centred on the inner bar.
                    .DrawString("Ｈ－ｈ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE10 + (LINE12 / 2), Y5, stringFormat01)

                    .DrawString("Ｑo ＝ ", FONTAP, Brushes.Black, TABSET(5), Y5 + 10)
                    .DrawString("・Ｌ・{ 0.73 ＋ 0.27 ( ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4, Y5 + 10)
                    .DrawString(" )}", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE11, Y5 + 10)
                    .DrawLine(Pens.Black, TABSET(5) + LINE3 - 2, Y5 + 18, TABSET(5) + LINE3 + LINE4, Y5 + 18)
                    .DrawLine(Pens.Black, TABSET(5) + LINE3 + LINE10, Y5 + 18, TABSET(5) + LINE3 + LINE11, Y5 + 18)

                    If SISUI = 1 Then
                        .DrawString("Ｒ'", FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE4 / 2), Y5 + 20, stringFormat01)
                        PTEXT(9) = PR(92)
                    Else
                        .DrawString("Ｒ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE4 / 2), Y5 + 20, stringFormat01)
                        PTEXT(9) = PR(119)
                    End If

                    .DrawString("Ｈ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE10 + (LINE12 / 2), Y5 + 20, stringFormat01)

                    ' PTEXT(10) is the numeric H − h for the inner fraction. Its denominator is
                    ' drawn as PR(40).
                    PTEXT(6) = DAT102 & " ×( " & PR(40) & "    - " & PR(0) & "   )"
                    PTEXT(10) = PR(40) & " - " & PR(0)

                    ' DAT2 carries the "× length × {0.73 + 0.27" part of the numeric line. The
                    ' inner fraction does not fit after it, so it continues on the next rows.
                    DAT2 = " × " & PR(75) & " × { 0.73 ＋ 0.27 "

                    ' LINE16 is the width of the " ×( " opener. LINE17 is the width of the opener
                    ' plus the numeric H − h, which sets where ")}" and the inner bar end. LINE18
                    ' centres the inner numbers.
                    LINE5 = .MeasureString(" " & PTEXT(6), FONTAP).Width
                    LINE8 = .MeasureString(DAT102 & " ×( " & PR(40) & "", FONTAP).Width
                    LINE9 = .MeasureString(DAT102 & " ×( " & PR(40) & " 2 - " & PR(0), FONTAP).Width
                    LINE16 = .MeasureString(" ×( ", FONTAP).Width
                    LINE17 = .MeasureString(" ×( " & PTEXT(10) & " ", FONTAP).Width
                    LINE18 = .MeasureString(PTEXT(10), FONTAP).Width

                    .DrawString(PTEXT(6), FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE5 / 2, Y5 + 44, stringFormat01)
                    .DrawString("2", FONTMP, Brushes.Black, TABSET(5) + LINE3 + LINE8, Y5 + 42)
                    .DrawString("2", FONTMP, Brushes.Black, TABSET(5) + LINE3 + LINE9, Y5 + 42)
                    .DrawString("＝ ", FONTAP, Brushes.Black, TABSET(5) + LINE2, Y5 + 54)
                    .DrawString(DAT2, FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE5, Y5 + 54)
                    .DrawLine(Pens.Black, TABSET(5) + LINE3 - 2, Y5 + 62, TABSET(5) + LINE3 + LINE5, Y5 + 62)
                    .DrawString(PTEXT(9), FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE5 / 2), Y5 + 64, stringFormat01)

                    ' The continuation rows sit at Y5 + 88 to 108: the inner numerator, the opener
                    ' and closer, the inner bar, and PR(40) as denominator.
                    .DrawString(PTEXT(10), FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE16 + LINE18 / 2, Y5 + 88, stringFormat01)
                    .DrawString(" ×( ", FONTAP, Brushes.Black, TABSET(5) + LINE3, Y5 + 98)
                    .DrawString(")}", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE17, Y5 + 98)
                    .DrawLine(Pens.Black, TABSET(5) + LINE3 + LINE16, Y5 + 106, TABSET(5) + LINE3 + LINE17, Y5 + 106)
                    .DrawString(PR(40), FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE16 + LINE18 / 2, Y5 + 108, stringFormat01)

                    ' The result row is pushed to Y5 + 132 by the extra continuation rows, and the
                    ' cursor then steps 164 instead of 120.
                    .DrawString(PTEXT(8), FONTAP, Brushes.Black, TABSET(5) + LINE2, Y5 + 132)
                    .DrawString("3", FONTMP, Brushes.Black, TABSET(5) + LINE1 - 4, Y5 + 130)

                    Y5 += 164

                    DAT110 = "     計算値の" & PR(48) & "倍を総揚水量とする。"
                    .DrawString("       尚、揚水の初期段階に於いては、定常状態より揚水量が多くなることを考慮して、", FONTAP, Brushes.Black, 116, Y5)
                    .DrawString(DAT110, FONTAP, Brushes.Black, 116, Y5 + 20)

                    Y5 += 52

                    PTEXT(15) = "Ｑ＝　Ｑｏ × ｆ ＝　" & PR(125) & " × " & PR(48)
                    PTEXT(16) = Format(C(20), "＝  ###,###,##0.000 m  /min")

                    LINE1 = .MeasureString(PTEXT(16), FONTAP).Width
                    .DrawString(PTEXT(15), FONTAP, Brushes.Black, X5 + 0, Y5)
                    .DrawString(PTEXT(16), FONTAP, Brushes.Black, X5 + 24, Y5 + 32)
                    .DrawString("3", FONTMP, Brushes.Black, X5 - 20 + LINE1, Y5 + 30)

                    Y5 += 64

                    .DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5)
                    .DrawString("Ｑｏ", FONTAP, Brushes.Black, 255, Y5, stringFormat02)
                    .DrawString("：掘削部全体の必要排水量（m3/min）", FONTAP, Brushes.Black, 258, Y5)
                    .DrawString("ｋ", FONTAP, Brushes.Black, 255, Y5 + 20, stringFormat02)
                    .DrawString("：透水係数（ｍ/min）", FONTAP, Brushes.Black, 258, Y5 + 20)
                    If SISUI = 1 Then
                        .DrawString("Ｒ'", FONTAP, Brushes.Black, 255, Y5 + 40, stringFormat02)
                        .DrawString("：見かけの影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 40)
                    Else
                        .DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + 40, stringFormat02)
                        .DrawString("：影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 40)
                    End If
                    .DrawString("Ｈ", FONTAP, Brushes.Black, 255, Y5 + 60, stringFormat02)
                    .DrawString("：影響半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 60)
                    .DrawString("ｈ", FONTAP, Brushes.Black, 255, Y5 + 80, stringFormat02)
                    .DrawString("：仮想井戸半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 80)
                    .DrawString("Ｌ", FONTAP, Brushes.Black, 255, Y5 + 100, stringFormat02)
                    .DrawString("：断面二次元浸透排水延長（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 100)

                    Y5 += 124

                ' Thiem, two-dimensional: Qo = πkS / ln(2R/r) × L, where S is the planned
                ' drawdown.
                Case Is = 10

                    LINE4 = .MeasureString(" ｌｎ（2Ｒ'／ｒ） ", FONTAP).Width
                    ' LINE4 is the width of the logarithm text, which is longer than " π・ｋ・Ｓ ", so
                    ' both rows centre on the denominator width.
                    .DrawString(" π・ｋ・Ｓ ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE4 / 2) + 2, Y5, stringFormat01)
                    .DrawString("Ｑo ＝ ", FONTAP, Brushes.Black, TABSET(5), Y5 + 10)
                    .DrawString("   × Ｌ ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4, Y5 + 10)
                    .DrawLine(Pens.Black, TABSET(5) + LINE3 - 2, Y5 + 18, TABSET(5) + LINE3 + LINE4 + 10, Y5 + 18)

                    If SISUI = 1 Then
                        .DrawString("ｌｎ（2Ｒ'／ｒ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE4 / 2), Y5 + 20, stringFormat01)
                        ' PTEXT(10) writes the logarithm with numbers: 2 × radius / PR(118), using
                        ' PR(92) or PR(119) according to SISUI.
                        PTEXT(10) = "ln ( 2 ×" & PR(92) & "／" & PR(118) & ")"
                    Else
                        .DrawString("ｌｎ（２Ｒ／ｒ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE4 / 2), Y5 + 20, stringFormat01)
                        PTEXT(10) = "ln ( 2 ×" & PR(119) & "／" & PR(118) & ")"
                    End If

                    PTEXT(6) = " π ×" & DAT102 & "×" & PR(42)
                    LINE5 = .MeasureString(PTEXT(6), FONTAP).Width
                    LINE8 = .MeasureString(PTEXT(10), FONTAP).Width
                    ' LINE5 becomes the larger of the numerator and denominator widths, so the bar
                    ' and the trailing length factor clear the longer of the two. For example,
                    ' widths 180 and 210 give a 210-unit bar.
                    If LINE5 < LINE8 Then LINE5 = LINE8

                    .DrawString(PTEXT(6), FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE5 / 2), Y5 + 44, stringFormat01)
                    .DrawString("＝ ", FONTAP, Brushes.Black, TABSET(5) + LINE2, Y5 + 54)
                    .DrawString(PTEXT(7), FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE5, Y5 + 54)

                    .DrawLine(Pens.Black, TABSET(5) + LINE3 - 2, Y5 + 62, TABSET(5) + LINE3 + LINE5 + 2, Y5 + 62)
                    .DrawString(PTEXT(10), FONTAP, Brushes.Black, TABSET(5) + LINE3 + (LINE5 / 2), Y5 + 64, stringFormat01)

                    .DrawString(PTEXT(8), FONTAP, Brushes.Black, TABSET(5) + LINE2, Y5 + 88)
                    .DrawString("3", FONTMP, Brushes.Black, TABSET(5) + LINE1, Y5 + 86, stringFormat02)

                    Y5 += 120

                    DAT110 = "     計算値の" & PR(48) & "倍を総揚水量とする。"
                    .DrawString("       尚、揚水の初期段階に於いては、定常状態より揚水量が多くなることを考慮して、", FONTAP, Brushes.Black, 116, Y5)
                    .DrawString(DAT110, FONTAP, Brushes.Black, 116, Y5 + 20)

                    Y5 += 52

                    PTEXT(15) = "Ｑ＝　Ｑｏ × ｆ ＝　" & PR(125) & " × " & PR(48)
                    PTEXT(16) = Format(C(20), "＝  ###,###,##0.000 m  /min")

                    LINE1 = .MeasureString(PTEXT(16), FONTAP).Width
                    .DrawString(PTEXT(15), FONTAP, Brushes.Black, X5 + 0, Y5)
                    .DrawString(PTEXT(16), FONTAP, Brushes.Black, X5 + 24, Y5 + 32)
                    .DrawString("3", FONTMP, Brushes.Black, X5 - 20 + LINE1, Y5 + 30)

                    Y5 += 64

                    .DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5)
                    .DrawString("Ｑｏ", FONTAP, Brushes.Black, 255, Y5, stringFormat02)
                    .DrawString("：掘削部全体の必要排水量（m3/min）", FONTAP, Brushes.Black, 258, Y5)
                    .DrawString("ｋ", FONTAP, Brushes.Black, 255, Y5 + 20, stringFormat02)
                    .DrawString("：透水係数（ｍ/min）", FONTAP, Brushes.Black, 258, Y5 + 20)
                    .DrawString("ｒ", FONTAP, Brushes.Black, 255, Y5 + 40, stringFormat02)
                    .DrawString("：仮想井戸半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 40)
                    If SISUI = 1 Then
                        .DrawString("Ｒ'", FONTAP, Brushes.Black, 255, Y5 + 60, stringFormat02)
                        .DrawString("：見かけの影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 60)
                    Else
                        .DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + 60, stringFormat02)
                        .DrawString("：影響半径（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 60)
                    End If
                    .DrawString("Ｓ", FONTAP, Brushes.Black, 255, Y5 + 80, stringFormat02)
                    .DrawString("：計画水位低下量（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 80)
                    .DrawString("Ｌ", FONTAP, Brushes.Black, 255, Y5 + 100, stringFormat02)
                    .DrawString("：断面二次元浸透排水延長（ｍ）", FONTAP, Brushes.Black, 258, Y5 + 100)

                    Y5 += 124

            End Select

            ' Skips the Theis section, so the D(0) = 1 path continues straight to the figure at
            ' label 100.
            GoTo 100

' Theis (non-equilibrium) layout, reached only through the jump when D(0) is not 1. It uses fixed
' offsets from X5 rather than TABSET.
TNEXT8:
            X5 = 188
            Y5 = 100

            .DrawString("   (3)　掘削部全体の必要揚水量", FONTAP, Brushes.Black, 116, Y5)

            .DrawString("       掘削部全体を所定の水位低下量にする場合の、井戸全体の必要揚水量は、", FONTAP, Brushes.Black, 116, Y5 + 32)
            .DrawString("     タイスの式により計算する。", FONTAP, Brushes.Black, 116, Y5 + 52)


            ' Substituted Theis terms: the numerator is PR(399) × (PR(51) − PR(711)), the
            ' denominator is "0.0796 × PR(260)", and the result is U(16) in the three-decimal
            ' format.
            PTEXT(9) = PR(399) & " ×（ " & PR(51) & " －　" & PR(711) & " )"
            PTEXT(10) = "0.0796 × " & PR(260)
            PTEXT(11) = Format(U(16), "＝  ###,###,##0.000 m /min")

            ' LINE1 is the numerator width, which sets the bar length and the centre x (X5 + 48 +
            ' LINE1 / 2). LINE2 is the result width, used for the superscript.
            LINE1 = .MeasureString(PTEXT(9), FONTAP).Width
            LINE2 = .MeasureString(PTEXT(11), FONTAP).Width

            ' The symbolic Theis fraction has fixed coordinates: the numerator and denominator are
            ' centred at X5 + 88, with a bar from X5 + 44 to X5 + 138.
            .DrawString(" Ｔ・（Ｈ－ｈ）", FONTAP, Brushes.Black, X5 + 88, Y5 + 84, stringFormat01)
            .DrawString("Ｑo＝", FONTAP, Brushes.Black, X5, Y5 + 92)
            .DrawString(" 0.0796Ｗ(u)", FONTAP, Brushes.Black, X5 + 88, Y5 + 100, stringFormat01)
            .DrawLine(Pens.Black, X5 + 44, Y5 + 100, X5 + 138, Y5 + 100)

            .DrawString(PTEXT(9), FONTAP, Brushes.Black, X5 + 48 + (LINE1 / 2), Y5 + 132, stringFormat01)
            .DrawString("＝", FONTAP, Brushes.Black, X5 + 20, Y5 + 140)
            .DrawLine(Pens.Black, X5 + 44, Y5 + 148, X5 + 44 + LINE1, Y5 + 148)
            .DrawString(PTEXT(10), FONTAP, Brushes.Black, X5 + 48 + (LINE1 / 2), Y5 + 148, stringFormat01)

            .DrawString(PTEXT(11), FONTAP, Brushes.Black, X5 + 20, Y5 + 180)
            ' As in the other branches, the "3" is drawn 44 units before the right end of the
            ' result text, which starts at X5 + 20.
            .DrawString("3", FONTMP, Brushes.Black, X5 - 20 + LINE2, Y5 + 176)

            Y5 += 212

            ' u = r²s / (4Tt). PTEXT(12) leaves spaces after PR(248) for a superscript "2" placed
            ' from its width LINE2. The denominator is 4 × PR(399) × PR(59).
            PTEXT(12) = PR(248) & "   ×" & PR(58)
            PTEXT(13) = "4 × " & PR(399) & " × " & PR(59)
            ' u is printed in scientific notation with eight decimals. For example, U(25) =
            ' 0.000123 gives "＝  1.23000000e-04".
            PTEXT(14) = Format(U(25), "＝  0.00000000e+00")

            LINE1 = .MeasureString(PTEXT(13), FONTAP).Width
            LINE2 = .MeasureString(PR(248), FONTAP).Width

            ' The symbolic numerator "ｒ  ・ｓ" has a gap after r for the small "2" drawn 2 units
            ' higher at X5 + 70.
            .DrawString("ｒ  ・ｓ", FONTAP, Brushes.Black, X5 + 78, Y5, stringFormat01)
            .DrawString("2", FONTMP, Brushes.Black, X5 + 70, Y5 - 2)

            .DrawString("ｕ　 ＝ ", FONTAP, Brushes.Black, X5, Y5 + 8)
            .DrawString("4Ｔ・ｔ", FONTAP, Brushes.Black, X5 + 78, Y5 + 16, stringFormat01)
            .DrawLine(Pens.Black, X5 + 44, Y5 + 16, X5 + 112, Y5 + 16)
            .DrawString(PTEXT(12), FONTAP, Brushes.Black, X5 + 48 + (LINE1 / 2), Y5 + 48, stringFormat01)
            ' The square on the numeric r is placed at X5 + 78 + width(PR(248)), right after that
            ' number.
            .DrawString("2", FONTMP, Brushes.Black, X5 + 78 + LINE2, Y5 + 46)
            .DrawString("＝", FONTAP, Brushes.Black, X5 + 20, Y5 + 56)
            .DrawLine(Pens.Black, X5 + 44, Y5 + 64, X5 + 48 + LINE1, Y5 + 64)
            .DrawString(PTEXT(13), FONTAP, Brushes.Black, X5 + 48 + (LINE1 / 2), Y5 + 64, stringFormat01)

            .DrawString(PTEXT(14), FONTAP, Brushes.Black, X5 + 20, Y5 + 96)

            Y5 += 128

            ' The note about multiplying for the initial pumping stage is printed only when the
            ' multiplier is above 1. C(10) with PR(48) is used when D(0) = 1, and U(10) with
            ' PR(60) otherwise. If the note is skipped, Y5 does not advance.
            If D(0) = 1 Then
                If C(10) > 1 Then
                    DAT1 = "     計算値の" & PR(48) & "倍を総揚水量とする。"
                    .DrawString("       尚、揚水の初期段階に於いては、定常状態より揚水量が多くなることを考慮して、", FONTAP, Brushes.Black, 116, Y5)
                    .DrawString(DAT1, FONTAP, Brushes.Black, 116, Y5 + 20)
                    Y5 += 52
                End If
            Else
                If U(10) > 1 Then
                    DAT1 = "     計算値の" & PR(60) & "倍を総揚水量とする。"
                    .DrawString("       尚、揚水の初期段階に於いては、定常状態より揚水量が多くなることを考慮して、", FONTAP, Brushes.Black, 116, Y5)
                    .DrawString(DAT1, FONTAP, Brushes.Black, 116, Y5 + 20)
                    Y5 += 52
                End If
            End If

            ' The Q = Qo × f line uses the same D(0) split: PR(125) × PR(48) with C(20), or
            ' PR(255) × PR(60) with U(22).
            If D(0) = 1 Then
                PTEXT(15) = "Ｑ＝　Ｑｏ × ｆ ＝　" & PR(125) & " × " & PR(48)
                PTEXT(16) = Format(C(20), "＝  ###,###,##0.000 m  /min")
            Else
                PTEXT(15) = "Ｑ＝　Ｑｏ × ｆ ＝　" & PR(255) & " × " & PR(60)
                PTEXT(16) = Format(U(22), "＝  ###,###,##0.000 m  /min")
            End If

            LINE1 = .MeasureString(PTEXT(16), FONTAP).Width
            .DrawString(PTEXT(15), FONTAP, Brushes.Black, X5 + 0, Y5)
            .DrawString(PTEXT(16), FONTAP, Brushes.Black, X5 + 24, Y5 + 32)
            .DrawString("3", FONTMP, Brushes.Black, X5 - 20 + LINE1, Y5 + 30)

            ' J = 62 offsets the whole legend below the Q line. Each legend row is Y5 + J plus a
            ' multiple of 20, and the final step adds J + 192.
            J = 62

            .DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5 + J)
            .DrawString("Ｑｏ", FONTAP, Brushes.Black, 243, Y5 + J, stringFormat02)
            .DrawString("：掘削部全体の必要揚水量（m /min）", FONTAP, Brushes.Black, 246, Y5 + J)
            ' The Qo unit string leaves a gap after "m", and the superscript "3" is drawn at a
            ' fixed x of 445 rather than a measured one.
            .DrawString("3", FONTMP, Brushes.Black, 445, Y5 + J)
            .DrawString("Ｔ", FONTAP, Brushes.Black, 243, Y5 + J + 20, stringFormat02)
            .DrawString("：透水量係数（㎡/min）", FONTAP, Brushes.Black, 246, Y5 + J + 20)
            .DrawString("Ｗ(u)", FONTAP, Brushes.Black, 243, Y5 + J + 40, stringFormat02)
            .DrawString("：ｕの井戸関数", FONTAP, Brushes.Black, 246, Y5 + J + 40)
            .DrawString("Ｈ", FONTAP, Brushes.Black, 243, Y5 + J + 60, stringFormat02)
            .DrawString("：影響半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 246, Y5 + J + 60)
            .DrawString("ｈ", FONTAP, Brushes.Black, 243, Y5 + J + 80, stringFormat02)
            .DrawString("：仮想井戸半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 246, Y5 + J + 80)
            .DrawString("ｓ", FONTAP, Brushes.Black, 243, Y5 + J + 100, stringFormat02)
            .DrawString("：貯留係数", FONTAP, Brushes.Black, 246, Y5 + J + 100)
            .DrawString("ｔ", FONTAP, Brushes.Black, 243, Y5 + J + 120, stringFormat02)
            .DrawString("：揚水継続時間（min）", FONTAP, Brushes.Black, 246, Y5 + J + 120)
            .DrawString("ｒ", FONTAP, Brushes.Black, 243, Y5 + J + 140, stringFormat02)
            .DrawString("：仮想井戸半径（ｍ）", FONTAP, Brushes.Black, 246, Y5 + J + 140)
            ' Only the ｆ row is anchored at 255/258. The other Theis legend rows use 243/246.
            .DrawString("ｆ", FONTAP, Brushes.Black, 255, Y5 + J + 160, stringFormat02)
            .DrawString("：初期揚水を考慮した安全率", FONTAP, Brushes.Black, 258, Y5 + J + 160)
            Y5 += J + 192

100:
            ' Label 100, the end of both paths: PLANX and PLANY place the schematic figure just
            ' below the last block drawn (Y5 + 10 by default).
            PLANX = 260
            PLANY = Y5 + 10

            ' GRAPPATH is chosen per TEKIYOU: 1–10 map to GRAPPATH1–GRAPPATH10, 11 to GRAPPATH12
            ' and 12 to GRAPPATH13. Cases 2, 4, 7, 10, 11 and 12 also adjust PLANX or PLANY. Any
            ' other value keeps whatever GRAPPATH held before.
            Select Case TEKIYOU
                Case Is = 1
                    GRAPPATH = GRAPPATH1
                Case Is = 2
                    GRAPPATH = GRAPPATH2
                    PLANY = Y5 + 0
                Case Is = 3
                    GRAPPATH = GRAPPATH3
                Case Is = 4
                    PLANX = 260
                    GRAPPATH = GRAPPATH4
                    PLANY = Y5 + 20
                Case Is = 5
                    GRAPPATH = GRAPPATH5
                Case Is = 6
                    GRAPPATH = GRAPPATH6
                Case Is = 7
                    GRAPPATH = GRAPPATH7
                    PLANX = 180
                Case Is = 8
                    GRAPPATH = GRAPPATH8
                Case Is = 9
                    GRAPPATH = GRAPPATH9
                Case Is = 10
                    GRAPPATH = GRAPPATH10
                    PLANX = 260
                Case Is = 11
                    PLANX = 200
                    GRAPPATH = GRAPPATH12
                Case Is = 12
                    PLANX = 200
                    GRAPPATH = GRAPPATH13
            End Select

            ' PLANX, PLANY and GRAPPATH are assigned immediately before this call, which receives
            ' only the Graphics object.
            Call VIEW1(e.Graphics)

            ' The caption position depends on PLANY. Most cases put it 260 below at x 380; case 7
            ' uses 300; 10 uses x 400; 11 and 12 use x 400 and 280. Values outside 1–12 leave X4
            ' and Y4 unchanged.
            Select Case TEKIYOU
                Case Is = 1
                    X4 = 380
                    Y4 = PLANY + 260
                Case Is = 2
                    X4 = 380
                    Y4 = PLANY + 260
                Case Is = 3
                    X4 = 380
                    Y4 = PLANY + 260
                Case Is = 4
                    X4 = 380
                    Y4 = PLANY + 260
                Case Is = 5
                    X4 = 380
                    Y4 = PLANY + 260
                Case Is = 6
                    X4 = 380
                    Y4 = PLANY + 260
                Case Is = 7
                    X4 = 380
                    Y4 = PLANY + 300
                Case Is = 8
                    X4 = 380
                    Y4 = PLANY + 260
                Case Is = 9
                    X4 = 380
                    Y4 = PLANY + 260
                Case Is = 10
                    X4 = 400
                    Y4 = PLANY + 260
                Case Is = 11
                    X4 = 400
                    Y4 = PLANY + 280
                Case Is = 12
                    X4 = 400
                    Y4 = PLANY + 280
            End Select

            ' The caption number follows SISUI: "図－2.1.3" when the apparent radius R' is used,
            ' otherwise "図－2.1.2". It is centred on X4 through stringFormat01.
            If SISUI = 1 Then
                .DrawString("図－2.1.3　模　式　図", FONTAP, Brushes.Black, X4, Y4, stringFormat01)
            Else
                .DrawString("図－2.1.2　模　式　図", FONTAP, Brushes.Black, X4, Y4, stringFormat01)
            End If

        End With

    End Sub

End Class
