' Prints the influence-radius page of the report. After the page counter, frame, date, page number
' and footer, D(0) and D(2) choose one of four explanations: Sichardt's formula with values, the
' entered radius from C(13), Theis's formula with its W(u) step, or the entered radius from U(11).
' Each branch sets Y5 to where its text ends. When SISUI is 1.0, the cut-off-wall formula, its
' legend and a plan drawn by VIEW1 continue from there. Values enter as the PR strings joined as
' they are, or as C and U numbers written with Format.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Math
Partial Public Class GOPRI
    Inherits System.Windows.Forms.Form

    Private Sub PrintDocument7_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument7.PrintPage
        ' The counter is advanced once per PrintPage event, before the frame, date, page number
        ' and footer helpers draw on e.Graphics.
        PNO += 1
        PrintArea(e.Graphics)
        DateTime(e.Graphics)
        PageNomber(e.Graphics)
        PageFootor(e.Graphics)
        With e.Graphics
            ' Str puts a leading space before a non-negative number, so BPNON is printed one blank
            ' in from x 20 near the page bottom.
            .DrawString(Str(BPNON), FONTAP, System.Drawing.Brushes.Black, 20, 1100)
            .DrawString("   (2)　影響半径", FONTAP, System.Drawing.Brushes.Black, 116, 100)
            ' These are exact comparisons with 1.0, so 0 or any other value takes the Else path.
            ' D(2) = 1.0 always shows a formula. The radius comes from C(13) under D(0) = 1.0 and
            ' from U(11) otherwise.
            If D(0) = 1.0 Then
                If D(2) = 1.0 Then
                    .DrawString("       影響半径は、シーハルトの式により求める。", FONTAP, System.Drawing.Brushes.Black, 116, 132)
                    X5 = 188
                    Y5 = 164
                    X6 = 312
                    '[*:シーハルトの式]
                    DAT1 = Format(C(8) / 60.0, "###,##0.0000000000")
                    PTEXT(4) = "Ｒ＝   3000×Ｓ×　　ｋ ＝   3000 ×" + PR(42) + "×　  " + DAT1
                    ' For example, 1234.5 formats as "＝  1,234.500 m", which is printed on the
                    ' next row at x 203.
                    PTEXT(5) = Format(C(13), "＝  ###,###,##0.000 m")
                    LINE1 = .MeasureString(PTEXT(4), FONTAP).Width
                    .DrawString(PTEXT(4), FONTAP, System.Drawing.Brushes.Black, X5, Y5)
                    ' A radical sign is built from three segments: a short tick down to (X6+4,
                    ' Y5+14), a rising stroke to (X6+8, Y5), and an overbar that here ends at
                    ' X6+28 over the symbolic k.
                    .DrawLine(Pens.Black, X6, Y5 + 11, X6 + 4, Y5 + 14)
                    .DrawLine(Pens.Black, X6 + 4, Y5 + 14, X6 + 8, Y5)
                    .DrawLine(Pens.Black, X6 + 8, Y5, X6 + 28, Y5)
                    X5 = 272
                    Y5 = 164
                    ' The second radical is placed from the measured width of the whole row. Its
                    ' bar runs to 186 + LINE1, ending two pixels before the text end, so it covers
                    ' the last 96 pixels where DAT1 sits. With LINE1 = 400, the bar spans 490 to
                    ' 586.
                    X6 = 82 + LINE1
                    .DrawLine(Pens.Black, X6, Y5 + 11, X6 + 4, Y5 + 14)
                    .DrawLine(Pens.Black, X6 + 4, Y5 + 14, X6 + 8, Y5)
                    .DrawLine(Pens.Black, X6 + 8, Y5, X6 + 104, Y5)
                    .DrawString(PTEXT(5), FONTAP, System.Drawing.Brushes.Black, 203, Y5 + 32)
                    .DrawString("ここに、", FONTAP, System.Drawing.Brushes.Black, 184, Y5 + 64)
                    ' Legend rows are 20 pixels apart. Each symbol is drawn at x 243 with
                    ' stringFormat02, and its description starts at x 246.
                    .DrawString("Ｒ", FONTAP, System.Drawing.Brushes.Black, 243, Y5 + 64, stringFormat02)
                    .DrawString("：影響半径（ｍ）", FONTAP, System.Drawing.Brushes.Black, 246, Y5 + 64)
                    .DrawString("Ｓ", FONTAP, System.Drawing.Brushes.Black, 243, Y5 + 84, stringFormat02)
                    .DrawString("：計画水位低下量（ｍ）", FONTAP, System.Drawing.Brushes.Black, 246, Y5 + 84)
                    .DrawString("ｋ", FONTAP, System.Drawing.Brushes.Black, 243, Y5 + 104, stringFormat02)
                    .DrawString("：透水係数（ｍ/sec）", FONTAP, System.Drawing.Brushes.Black, 246, Y5 + 104)
                    ' Y5 is where the next section starts: 300 here, 196 after an entered value,
                    ' and 592 after the Theis block.
                    Y5 = 300
                Else
                    .DrawString("       影響半径は、入力値を用いる。", FONTAP, System.Drawing.Brushes.Black, 116, 132)
                    PTEXT(5) = Format(C(13), "Ｒ＝  ###,###,##0.000 m")
                    .DrawString(PTEXT(5), FONTAP, System.Drawing.Brushes.Black, 188, 164)
                    Y5 = 196
                End If
            ElseIf D(2) = 1.0 Then
                '[*:タイス法の場合]
                .DrawString("       影響半径は、タイスの式により求める。", FONTAP, System.Drawing.Brushes.Black, 116, 132)
                X5 = 188
                Y5 = 164
                X6 = 230
                ' PTEXT(4) is the numeric numerator. Its measured width LINE1 sizes both the
                ' fraction bar and the radical bar of the second row.
                PTEXT(4) = " 4 × " + PR(399) + " × " + PR(59) + " × " + PR(62)
                PTEXT(5) = Format(U(11), "＝  ###,###,##0.000 m")
                LINE1 = .MeasureString(PTEXT(4), FONTAP).Width
                ' The symbolic fraction is placed at the midpoint x 276, with its bar from 248 to
                ' 308 at Y5+16, and the radical at X6 = 230 spans it.
                .DrawString("4Ｔ・ｔ・ｕ", FONTAP, System.Drawing.Brushes.Black, X5 + 88, Y5, stringFormat01)
                .DrawString("Ｒ　＝", FONTAP, System.Drawing.Brushes.Black, X5, Y5 + 8)
                .DrawString("ｓ", FONTAP, System.Drawing.Brushes.Black, X5 + 88, Y5 + 16, stringFormat01)
                .DrawLine(Pens.Black, X5 + 60, Y5 + 16, X5 + 120, Y5 + 16)
                .DrawLine(Pens.Black, X6, Y5 + 28, X6 + 4, Y5 + 32)
                .DrawLine(Pens.Black, X6 + 4, Y5 + 32, X6 + 8, Y5 - 2)
                .DrawLine(Pens.Black, X6 + 8, Y5 - 2, X6 + 80, Y5 - 2)
                ' On the numeric row, the bar runs from 244 to 244 + LINE1 and the denominator
                ' PR(58) is at its midpoint. For example, LINE1 = 120 gives a bar from 244 to 364,
                ' the denominator at 308, and a radical bar ending at 366.
                Y5 = 212
                .DrawString(PTEXT(4), FONTAP, System.Drawing.Brushes.Black, X5 + 60, Y5)
                .DrawString("＝", FONTAP, System.Drawing.Brushes.Black, X5 + 24, Y5 + 8)
                .DrawString(PR(58), FONTAP, System.Drawing.Brushes.Black, X5 + 60 + LINE1 / 2.0, Y5 + 16, stringFormat01)
                .DrawLine(Pens.Black, X5 + 56, Y5 + 16, X5 + 56 + LINE1, Y5 + 16)
                .DrawLine(Pens.Black, X6, Y5 + 28, X6 + 4, Y5 + 32)
                .DrawLine(Pens.Black, X6 + 4, Y5 + 32, X6 + 8, Y5 - 2)
                .DrawLine(Pens.Black, X6 + 8, Y5 - 2, X6 + 16 + LINE1, Y5 - 2)
                ' The U(11) result appears 48 pixels below the numeric fraction.
                .DrawString(PTEXT(5), FONTAP, System.Drawing.Brushes.Black, X5 + 24, Y5 + 48)
                X5 = 174
                Y5 = 292
                X6 = 318
                .DrawString("Ｔ・Ｓ", FONTAP, System.Drawing.Brushes.Black, X5 + 90, Y5, stringFormat01)
                .DrawString("Ｗ(ｕ)＝", FONTAP, System.Drawing.Brushes.Black, X5, Y5 + 8)
                .DrawString("0.079Ｑo", FONTAP, System.Drawing.Brushes.Black, X5 + 90, Y5 + 16, stringFormat01)
                .DrawLine(Pens.Black, X5 + 56, Y5 + 16, X5 + 124, Y5 + 16)
                X5 = 188
                ' S is written as the fixed 0.001. Only the numerator PTEXT(6) is measured, so a
                ' longer denominator PTEXT(7) is still placed on the same midpoint, X5 + 50 +
                ' LINE1/2.
                PTEXT(6) = PR(399) + " × 0.001"
                LINE1 = .MeasureString(PTEXT(6), FONTAP).Width
                PTEXT(7) = "0.079 × " + PR(250)
                ' U(13) is shown with five decimals; 0.0123 becomes "＝   0.01230".
                PTEXT(8) = Format(U(13), "＝   ###,###,##0.00000")
                .DrawString(PTEXT(6), FONTAP, System.Drawing.Brushes.Black, X5 + 50 + LINE1 / 2.0, Y5 + 48, stringFormat01)
                .DrawString("＝", FONTAP, System.Drawing.Brushes.Black, X5 + 20, Y5 + 56)
                .DrawString(PTEXT(7), FONTAP, System.Drawing.Brushes.Black, X5 + 50 + LINE1 / 2.0, Y5 + 64, stringFormat01)
                .DrawString(PTEXT(8), FONTAP, System.Drawing.Brushes.Black, X5 + 20, Y5 + 96)
                .DrawLine(Pens.Black, X5 + 42, Y5 + 64, X5 + 56 + LINE1, Y5 + 64)
                ' The legend rows run from Y5+64 = 420 down to 560.
                Y5 = 356
                .DrawString("ここに、", FONTAP, System.Drawing.Brushes.Black, 184, Y5 + 64)
                .DrawString("Ｔ", FONTAP, System.Drawing.Brushes.Black, 243, Y5 + 64, stringFormat02)
                .DrawString("：透水量係数（㎡/min）", FONTAP, System.Drawing.Brushes.Black, 246, Y5 + 64)
                .DrawString("Ｔ ＝　透水係数（ｋ）×帯水層厚さ（Ｈ）", FONTAP, System.Drawing.Brushes.Black, 246, Y5 + 84)
                .DrawString("Ｗ(u)", FONTAP, System.Drawing.Brushes.Black, 243, Y5 + 104, stringFormat02)
                .DrawString("：ｕの井戸関数", FONTAP, System.Drawing.Brushes.Black, 246, Y5 + 104)
                .DrawString("ｕ", FONTAP, System.Drawing.Brushes.Black, 243, Y5 + 124, stringFormat02)
                .DrawString("：Ｗ(u)に対する変数", FONTAP, System.Drawing.Brushes.Black, 246, Y5 + 124)
                .DrawString("ｓ", FONTAP, System.Drawing.Brushes.Black, 243, Y5 + 144, stringFormat02)
                .DrawString("：貯留係数", FONTAP, System.Drawing.Brushes.Black, 246, Y5 + 144)
                .DrawString("ｔ", FONTAP, System.Drawing.Brushes.Black, 243, Y5 + 164, stringFormat02)
                .DrawString("：揚水継続時間（min）", FONTAP, System.Drawing.Brushes.Black, 246, Y5 + 164)
                .DrawString("Ｓ", FONTAP, System.Drawing.Brushes.Black, 243, Y5 + 184, stringFormat02)
                .DrawString("：水位低下（一般にＳ＝0.001とする）", FONTAP, System.Drawing.Brushes.Black, 246, Y5 + 184)
                .DrawString("Ｑｏ", FONTAP, System.Drawing.Brushes.Black, 243, Y5 + 204, stringFormat02)
                .DrawString("：掘削部全体の必要揚水量（m /min）", FONTAP, System.Drawing.Brushes.Black, 246, Y5 + 204)
                ' The superscript 3 is printed in FONTMP into the gap left after "m" in the
                ' previous label, which forms the cubic metre unit.
                .DrawString("3", FONTMP, System.Drawing.Brushes.Black, 445, Y5 + 204)
                ' 592 lies below the last legend row at 560 plus line height.
                Y5 = 592
            Else
                .DrawString("       影響半径は、入力値を用いる。", FONTAP, System.Drawing.Brushes.Black, 116, 132)
                PTEXT(5) = Format(U(11), "Ｒ＝  ###,###,##0.000 m")
                .DrawString(PTEXT(5), FONTAP, System.Drawing.Brushes.Black, 188, 164)
                Y5 = 196
            End If
            ' The wall section starts at whatever Y5 the radius branch left.
            If SISUI = 1.0 Then
                '[*:止水壁の式]
                .DrawString("       止水壁を有する場合の見かけの影響半径は、次式により求める。", FONTAP, System.Drawing.Brushes.Black, 116, Y5)
                X5 = 188
                ' The symbolic layout is measured in pieces. LINE11 ends at the opening
                ' parenthesis and LINE12 after the closing one, while LINE9 and LINE10 are the
                ' widths of the two fractions, so each bar spans its own term.
                LINE6 = .MeasureString("Ｒ' ", FONTAP).Width
                LINE7 = .MeasureString("Ｒ' ＝ ", FONTAP).Width
                LINE8 = .MeasureString(" Ｒ（ ", FONTAP).Width
                LINE9 = .MeasureString(" ｒo ＋ ｄ ", FONTAP).Width
                LINE10 = .MeasureString(" ｋ－ｋw ", FONTAP).Width
                LINE11 = .MeasureString(" Ｒ' ＝ Ｒ×（ ", FONTAP).Width
                LINE12 = .MeasureString(" Ｒ' ＝ Ｒ×（ ｒo ＋ ｄ ） ", FONTAP).Width
                ' The (k−kw)/kw fraction is drawn 20 pixels above the main row. After the next +20
                ' the parenthesised text sits at Y5+10, which leaves the right-hand fraction
                ' raised beside the closing parenthesis.
                Y5 = Y5 + 32
                .DrawString("ｋ－ｋw", FONTAP, System.Drawing.Brushes.Black, X5 + LINE12 + LINE10 / 2.0 + 4, Y5, stringFormat01)
                .DrawString("ｋw", FONTAP, System.Drawing.Brushes.Black, X5 + LINE12 + LINE10 / 2.0 + 4, Y5 + 20, stringFormat01)
                .DrawLine(Pens.Black, X5 + LINE12 + 2, Y5 + 18, X5 + LINE12 + LINE10 + 2, Y5 + 18)
                Y5 = Y5 + 20
                .DrawString("ｒo ＋ ｄ", FONTAP, System.Drawing.Brushes.Black, X5 + LINE11 + LINE9 / 2.0 + 2, Y5, stringFormat01)
                .DrawString("Ｒ' ＝ Ｒ × ( ", FONTAP, System.Drawing.Brushes.Black, X5, Y5 + 10)
                .DrawString(" ｒo ", FONTAP, System.Drawing.Brushes.Black, X5 + LINE11 + LINE9 / 2.0 + 2, Y5 + 20, stringFormat01)
                .DrawString(") ", FONTAP, System.Drawing.Brushes.Black, X5 + LINE12 + 0, Y5 + 10)
                ' The (ro+d)/ro bar starts 2 pixels left of the opening parenthesis edge and ends
                ' 2 pixels past the closing one.
                .DrawLine(Pens.Black, X5 + LINE11 - 2, Y5 + 18, X5 + LINE12 + 2, Y5 + 18)
                Y5 = Y5 + 44
                ' The numeric formula repeats the symbolic layout term for term. Widths are
                ' measured from the actual value strings, so fraction bars and centring follow the
                ' length of the numbers.
                ' R and ro are the steady PR(49) and PR(118), or the unsteady PR(61) and PR(248).
                Dim RPR As String = If(D(0) = 1.0, PR(49), PR(61))
                Dim ROPR As String = If(D(0) = 1.0, PR(118), PR(248))
                ' LINE13 is measured on the same string that is drawn in the raised numerator. The
                ' RPR and ROPR choice from D(0) therefore also changes every width.
                LINE13 = .MeasureString(" " + PR(46) + " - " + PR(664), FONTAP).Width
                LINE14 = .MeasureString("Ｒ' ＝ " + RPR + " × ( ", FONTAP).Width
                LINE15 = .MeasureString("Ｒ' ＝ " + RPR + " × ( " + ROPR + " ＋ " + PR(665) + " )", FONTAP).Width
                LINE16 = .MeasureString("( " + ROPR + " ＋ " + PR(665) + " )", FONTAP).Width
                ' For example, with LINE15 = 200 and LINE13 = 60, the numerator is placed at 424
                ' and its bar spans 394 to 456.
                .DrawString(" " + PR(46) + " - " + PR(664), FONTAP, System.Drawing.Brushes.Black, X5 + LINE15 + LINE13 / 2.0 + 6, Y5, stringFormat01)
                .DrawString(" " + PR(664), FONTAP, System.Drawing.Brushes.Black, X5 + LINE15 + LINE13 / 2.0 + 6, Y5 + 20, stringFormat01)
                .DrawLine(Pens.Black, X5 + LINE15 + 6, Y5 + 18, X5 + LINE15 + LINE13 + 8, Y5 + 18)
                Y5 = Y5 + 20
                .DrawString(ROPR + " ＋ " + PR(665), FONTAP, System.Drawing.Brushes.Black, X5 + LINE14 + LINE16 / 2.0 + 2, Y5, stringFormat01)
                .DrawString("Ｒ' ＝ " + RPR + " × ( ", FONTAP, System.Drawing.Brushes.Black, X5, Y5 + 10)
                .DrawString(ROPR, FONTAP, System.Drawing.Brushes.Black, X5 + LINE14 + LINE16 / 2.0 + 2, Y5 + 20, stringFormat01)
                .DrawString(" )", FONTAP, System.Drawing.Brushes.Black, X5 + LINE15 + 2, Y5 + 10)
                ' The result PR(92) sits 44 pixels below the fraction row, level with the legend's
                ' left text column.
                .DrawString("    ＝ " + PR(92) + " ｍ ", FONTAP, System.Drawing.Brushes.Black, X5, Y5 + 44)
                .DrawLine(Pens.Black, X5 + LINE14 + 2, Y5 + 18, X5 + LINE15 + 2, Y5 + 18)
                Y5 = Y5 + 12
                .DrawString("ここに、", FONTAP, System.Drawing.Brushes.Black, 184, Y5 + 64)
                .DrawString("Ｒ'", FONTAP, System.Drawing.Brushes.Black, 243, Y5 + 64, stringFormat02)
                .DrawString("：見かけの影響半径（ｍ）", FONTAP, System.Drawing.Brushes.Black, 246, Y5 + 64)
                .DrawString("ｒo", FONTAP, System.Drawing.Brushes.Black, 243, Y5 + 84, stringFormat02)
                .DrawString("：掘削領域（止水壁設置範囲）の等価半径で仮想井戸半径とする（ｍ）", FONTAP, System.Drawing.Brushes.Black, 246, Y5 + 84)
                .DrawString("ｄ", FONTAP, System.Drawing.Brushes.Black, 243, Y5 + 104, stringFormat02)
                .DrawString("：止水壁の厚さ（ｍ）", FONTAP, System.Drawing.Brushes.Black, 246, Y5 + 104)
                .DrawString("ｋ", FONTAP, System.Drawing.Brushes.Black, 243, Y5 + 124, stringFormat02)
                .DrawString("：地盤の透水係数（ｍ/min）", FONTAP, System.Drawing.Brushes.Black, 246, Y5 + 124)
                .DrawString("ｋw", FONTAP, System.Drawing.Brushes.Black, 243, Y5 + 144, stringFormat02)
                .DrawString("：止水壁の透水係数（ｍ/min）", FONTAP, System.Drawing.Brushes.Black, 246, Y5 + 144)
                ' The five legend rows end at +144, so 176 leaves a margin before the plan.
                Y5 = Y5 + 176
                '[*:平面図]
                PLANX = 300
                PLANY = Y5 + 10
                GRAPPATH = GRAPPATH11
                PLANX = 200
                ' The caption is placed 300 pixels below the plan's top at x 420 with
                ' stringFormat01.
                Y6 = Y5 + 300
                VIEW1(e.Graphics)
                .DrawString("図－2.1.2", FONTAP, System.Drawing.Brushes.Black, 420, Y6, stringFormat01)
            End If
        End With
    End Sub
End Class
