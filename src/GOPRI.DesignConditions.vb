' Prints the design-conditions page of a wellpoint dewatering calculation sheet when the form's
' PrintDocument raises PrintPage. It sets up fonts and margin geometry, calls the form's
' page-frame helpers, and writes the title and one sentence describing the chosen seepage case. It
' then lays out a four-column table of item, symbol, unit and value. Labels and values are drawn
' in two separate passes that must walk the same row slots in the same order: both branch on
' TEKIYOU and D(0), and the label count J1 sets how many grid lines are drawn. Values come from
' the string array PR, with the indices chosen by D(0). A schematic drawn by VIEW and then HIATU
' or FUATU closes the page, followed by its caption.
Imports System.Drawing.Printing
Partial Public Class GOPRI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once per printed page. Because e.HasMorePages is never set, it stays False and the job
    ''' ends after this single page. Coordinates are literal numbers in the printer Graphics
    ''' object's default unit, hundredths of an inch.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim g As Graphics = e.Graphics
        PNO = 1
        ' stringFormat01 centres text on the given x, and stringFormat02 right-aligns it so the x
        ' becomes the right edge. The table uses 01 for the header, symbol and unit cells, and 02
        ' for the value column.
        stringFormat01.Alignment = StringAlignment.Center
        stringFormat02.Alignment = StringAlignment.Far
        stringFormat03.Alignment = StringAlignment.Near
        ' The dialog fonts are read again on every page, so a font picked in a dialog before
        ' printing takes effect on this print.
        FONTST = FontDialog1.Font
        FONTA = FontDialogA.Font
        FONTB = FontDialogB.Font
        FONTC = FontDialogC.Font
        ' The fonts of the last print are freed before new ones take their place.
        If FONTAP IsNot Nothing Then FONTAP.Dispose() : FONTSP.Dispose() : FONTMP.Dispose()
        ' FONTAP is the body font and FONTSP the larger title font. FONTMP is the small font used
        ' for the superscript 3 in the q unit.
        FONTAP = New Font("MS UI Gothic", 11, FontStyle.Regular)
        FONTSP = New Font("MS UI Gothic", 14, FontStyle.Regular)
        FONTMP = New Font("MS UI Gothic", 9, FontStyle.Regular)
        ' The frame box extends 20 units past each side of MarginBounds. For A4 at 827 by 1169
        ' with default margins of 100, this gives XXTOP = 80, YYTOP = 80, XXWIDTH = 667 and
        ' YYHEIGHT = 1009.
        XXTOP = e.MarginBounds.Left - 20
        YYTOP = e.MarginBounds.Top - 20
        XXWIDTH = e.MarginBounds.Width + 40
        YYHEIGHT = e.MarginBounds.Height + 40
        PAPERSIZEWIDTH = e.PageSettings.PaperSize.Width
        PAPERSIZEHEIGHT = e.PageSettings.PaperSize.Height
        ' XXBOTTOM and YYBOTTOM are the right and bottom margins: the paper size minus the left or
        ' top margin minus the printable extent. In the A4 example these are 827 - 100 - 627 = 100
        ' and 1169 - 100 - 969 = 100.
        XXBOTTOM = e.PageSettings.PaperSize.Width - e.MarginBounds.Left - e.MarginBounds.Width
        YYBOTTOM = e.PageSettings.PaperSize.Height - e.MarginBounds.Top - e.MarginBounds.Height
        ' The geometry fields above are set before these calls, which receive only the Graphics
        ' object.
        PrintArea(e.Graphics)
        DateTime(e.Graphics)
        PageNomber(e.Graphics)
        PageFootor(e.Graphics)
        ' Str puts a leading space before a non-negative number, so BPNON starts one character to
        ' the right of x = 20.
        g.DrawString(Str(BPNON), FONTAP, Brushes.Black, 20, 1100)
        g.DrawString("***　ウェルポイント工法の設計計算　***", FONTSP, Brushes.Black, 100, 100)
        g.DrawString(" **　工事名：" & TITLE & " **", FONTAP, Brushes.Black, 100, 100 + 40)
        g.DrawString("§1.　設計条件", FONTAP, Brushes.Black, 100 + 16, 100 + 72)
        g.DrawString("  1.　地層・地下水状態", FONTAP, Brushes.Black, 100 + 16, 100 + 104)
        ' TEKIYOU selects one of twelve case sentences. Cases 1 to 5 are axisymmetric steady, 6 to
        ' 10 are cross-section two-dimensional steady, and 11 and 12 are non-steady; each is
        ' further split by confined or unconfined water and full or partial penetration. Any other
        ' value prints no sentence.
        Select Case TEKIYOU
            Case 1
                g.DrawString("      軸対称浸透モデル定常時被圧地下水完全貫入状態について設計する。", FONTAP, Brushes.Black, 100 + 16, 100 + 136)
            Case 2
                g.DrawString("      軸対称浸透モデル定常時被圧地下水不完全貫入状態について設計する。", FONTAP, Brushes.Black, 100 + 16, 100 + 136)
            Case 3
                g.DrawString("      軸対称浸透モデル定常時不圧地下水完全貫入状態について設計する。", FONTAP, Brushes.Black, 100 + 16, 100 + 136)
            Case 4
                g.DrawString("      軸対称浸透モデル定常時不圧地下水不完全貫入状態について設計する。", FONTAP, Brushes.Black, 100 + 16, 100 + 136)
            Case 5
                g.DrawString("      軸対称浸透モデル定常時不圧地下水不完全貫入状態、井底から排水について設計する。", FONTAP, Brushes.Black, 100 + 16, 100 + 136)
            Case 6
                g.DrawString("      断面2次元浸透モデル定常時被圧地下水完全貫入状態について設計する。", FONTAP, Brushes.Black, 100 + 16, 100 + 136)
            Case 7
                g.DrawString("      断面2次元浸透モデル定常時被圧地下水不完全貫入状態について設計する。", FONTAP, Brushes.Black, 100 + 16, 100 + 136)
            Case 8
                g.DrawString("      断面2次元浸透モデル定常時不圧地下水完全貫入状態について設計する。", FONTAP, Brushes.Black, 100 + 16, 100 + 136)
            Case 9
                g.DrawString("      断面2次元浸透モデル定常時不圧地下水不完全貫入状態について設計する。", FONTAP, Brushes.Black, 100 + 16, 100 + 136)
            Case 10
                g.DrawString("      断面2次元浸透定常時不圧地下水完全貫入状態(不透水層が深い場合)について設計する。", FONTAP, Brushes.Black, 100 + 16, 100 + 136)
            Case 11
                g.DrawString("      非定常時（非平衡状態）被圧地下水状態について設計する。", FONTAP, Brushes.Black, 100 + 16, 100 + 136)
            Case 12
                g.DrawString("      非定常時（非平衡状態）不圧地下水状態について設計する。", FONTAP, Brushes.Black, 100 + 16, 100 + 136)
        End Select
        ' LINEX holds the x of the five vertical rules. The columns are item 132 to 420, symbol
        ' 420 to 468, unit 468 to 532 and value 532 to 660. Cell text is centred on the midpoint
        ' of its two rules, and LINEX(0) is not used.
        LINEX(1) = 100 + 32
        LINEX(2) = 420
        LINEX(3) = 468
        LINEX(4) = 532
        LINEX(5) = 660
        ' J11 is the y of the header text. The top rule is drawn 8 units higher, at 268.
        J11 = 300 - 24
        ' With SISUI = 1, three cutoff-wall rows are appended and the row pitch J12 drops from 32
        ' to 24 units.
        If SISUI = 1 Then
            J12 = 24
        Else
            J12 = 32
        End If
        g.DrawString("項　　　　　　　　 目", FONTAP, Brushes.Black, (LINEX(1) + LINEX(2)) / 2, J11, stringFormat01)
        g.DrawString("記号", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, J11, stringFormat01)
        g.DrawString("単位", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, J11, stringFormat01)
        g.DrawString("数　 　 値", FONTAP, Brushes.Black, (LINEX(4) + LINEX(5)) / 2, J11, stringFormat01)
        ' GL, H and S fill row slots 1 to 3 at J11 + J12 * n. With J12 = 32 they land at y = 308,
        ' 340 and 372.
        J13 = J11 + J12
        g.DrawString("地表面から初期水位までの深さ", FONTAP, Brushes.Black, LINEX(1) + 8, J13)
        g.DrawString("GL", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, J13, stringFormat01)
        g.DrawString("ｍ", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, J13, stringFormat01)
        J13 = J11 + J12 * 2
        g.DrawString("初期水位から帯水層下端までの深さ", FONTAP, Brushes.Black, LINEX(1) + 8, J13)
        g.DrawString("Ｈ", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, J13, stringFormat01)
        g.DrawString("ｍ", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, J13, stringFormat01)
        J13 = J11 + J12 * 3
        g.DrawString("計画水位低下量", FONTAP, Brushes.Black, LINEX(1) + 8, J13)
        g.DrawString("Ｓ", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, J13, stringFormat01)
        g.DrawString("ｍ", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, J13, stringFormat01)
        ' Case rows start at slot 4. Each case leaves J at the first slot after its last row and
        ' sets J1 to its total data-row count. For example, case 1 adds B, giving GL, H, S, B, q,
        ' η, k and f, so J1 = 8.
        Select Case TEKIYOU
            Case 1
                J13 = J11 + J12 * 4
                g.DrawString("透水層厚", FONTAP, Brushes.Black, LINEX(1) + 8, J13)
                g.DrawString("Ｂ", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, J13, stringFormat01)
                g.DrawString("ｍ", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, J13, stringFormat01)
                J = J13 + J12
                J1 = 8
            Case 2
                J13 = J11 + J12 * 4
                g.DrawString("透水層厚", FONTAP, Brushes.Black, LINEX(1) + 8, J13)
                g.DrawString("Ｂ", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, J13, stringFormat01)
                g.DrawString("ｍ", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, J13, stringFormat01)
                J13 = J11 + J12 * 5
                g.DrawString("井戸の透水層への貫入長", FONTAP, Brushes.Black, LINEX(1) + 8, J13)
                g.DrawString("Ｗ", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, J13, stringFormat01)
                g.DrawString("ｍ", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, J13, stringFormat01)
                J = J13 + J12
                J1 = 9
            Case 3
                ' Cases 3 and 5 add no row. J13 still holds the S row's y, so J lands on slot 4.
                J = J13 + J12
                J1 = 7
            Case 4
                J13 = J11 + J12 * 4
                g.DrawString("内水位以深の井戸の長さ", FONTAP, Brushes.Black, LINEX(1) + 8, J13)
                g.DrawString("Ｗ", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, J13, stringFormat01)
                g.DrawString("ｍ", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, J13, stringFormat01)
                J = J13 + J12
                J1 = 8
            Case 5
                J = J13 + J12
                J1 = 7
            Case 6
                J13 = J11 + J12 * 4
                g.DrawString("透水層厚", FONTAP, Brushes.Black, LINEX(1) + 8, J13)
                g.DrawString("Ｂ", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, J13, stringFormat01)
                g.DrawString("ｍ", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, J13, stringFormat01)
                J13 = J11 + J12 * 5
                g.DrawString("断面２次元浸透延長", FONTAP, Brushes.Black, LINEX(1) + 8, J13)
                g.DrawString("L", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, J13, stringFormat01)
                g.DrawString("ｍ", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, J13, stringFormat01)
                J = J13 + J12
                J1 = 9
            Case 7
                J13 = J11 + J12 * 4
                g.DrawString("透水層厚", FONTAP, Brushes.Black, LINEX(1) + 8, J13)
                g.DrawString("Ｂ", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, J13, stringFormat01)
                g.DrawString("ｍ", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, J13, stringFormat01)
                J13 = J11 + J12 * 5
                g.DrawString("井戸の透水層への貫入長", FONTAP, Brushes.Black, LINEX(1) + 8, J13)
                g.DrawString("Ｗ", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, J13, stringFormat01)
                g.DrawString("ｍ", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, J13, stringFormat01)
                J13 = J11 + J12 * 6
                g.DrawString("断面２次元浸透延長", FONTAP, Brushes.Black, LINEX(1) + 8, J13)
                g.DrawString("L", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, J13, stringFormat01)
                g.DrawString("ｍ", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, J13, stringFormat01)
                J = J13 + J12
                J1 = 10
            Case 8, 9, 10
                J13 = J11 + J12 * 4
                g.DrawString("断面２次元浸透延長", FONTAP, Brushes.Black, LINEX(1) + 8, J13)
                g.DrawString("L", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, J13, stringFormat01)
                g.DrawString("ｍ", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, J13, stringFormat01)
                J = J13 + J12
                J1 = 8
            Case 11
                J13 = J11 + J12 * 4
                g.DrawString("透水層厚", FONTAP, Brushes.Black, LINEX(1) + 8, J13)
                g.DrawString("Ｂ", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, J13, stringFormat01)
                g.DrawString("ｍ", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, J13, stringFormat01)
                J = J13 + J12
                ' For 11 and 12 the count of 10 covers the s and t rows, which are drawn only when
                ' D(0) <> 1.
                J1 = 10
            Case 12
                J13 = J11 + J12 * 4
                g.DrawString("透水層厚", FONTAP, Brushes.Black, LINEX(1) + 8, J13)
                g.DrawString("Ｂ", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, J13, stringFormat01)
                g.DrawString("ｍ", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, J13, stringFormat01)
                J = J13 + J12
                J1 = 10
        End Select
        ' From here the rows q, η, k, the optional s and t, and f each take the next slot of J. A
        ' TEKIYOU outside 1 to 12 leaves J and J1 at whatever they last held.
        g.DrawString("ウェルポイント1本当たり揚水能力", FONTAP, Brushes.Black, LINEX(1) + 8, J)
        g.DrawString("ｑ", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, J, stringFormat01)
        g.DrawString("m /min", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, J, stringFormat01)
        ' The unit text leaves a gap after m. A 3 in the smaller FONTMP is centred 8 units left of
        ' the cell centre over that gap, so the unit reads as cubic metres per minute.
        g.DrawString("3", FONTMP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2 - 8, J, stringFormat01)
        J = J + J12
        g.DrawString("排水ポンプ効率", FONTAP, Brushes.Black, LINEX(1) + 8, J)
        g.DrawString("η", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, J, stringFormat01)
        J = J + J12
        ' KS(9) = 0 labels k as the weighted mean over the whole aquifer, and any other value as
        ' the mean over the planned drawdown range. Only the label changes; the value comes from
        ' PR(662) either way.
        If KS(9) = 0 Then
            g.DrawString("透水係数(帯水層全体の加重平均値)", FONTAP, Brushes.Black, LINEX(1) + 8, J)
        Else
            g.DrawString("透水係数(水位低下計画範囲加重平均値)", FONTAP, Brushes.Black, LINEX(1) + 8, J)
        End If
        g.DrawString("ｋ", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, J, stringFormat01)
        ' TOUSUI values 1 to 4 pick the unit of k, and any other value leaves the unit cell empty.
        ' The same mapping is repeated for the Kw row of the cutoff wall.
        If TOUSUI = 1 Then
            g.DrawString("m /min", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, J, stringFormat01)
        ElseIf TOUSUI = 2 Then
            g.DrawString("m /sec", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, J, stringFormat01)
        ElseIf TOUSUI = 3 Then
            g.DrawString("cm /min", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, J, stringFormat01)
        ElseIf TOUSUI = 4 Then
            g.DrawString("cm /sec", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, J, stringFormat01)
        End If
        J = J + J12
        ' The s and t rows appear only when D(0) <> 1. Any change here needs the matching change
        ' in the value pass below and in J1.
        If D(0) <> 1 Then
            g.DrawString("貯留係数", FONTAP, Brushes.Black, LINEX(1) + 8, J)
            g.DrawString("ｓ", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, J, stringFormat01)
            J = J + J12
            g.DrawString("揚水継続時間", FONTAP, Brushes.Black, LINEX(1) + 8, J)
            g.DrawString("ｔ", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, J, stringFormat01)
            g.DrawString("min", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, J, stringFormat01)
            J = J + J12
        End If
        g.DrawString("揚水安全率", FONTAP, Brushes.Black, LINEX(1) + 8, J)
        g.DrawString("ｆ", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, J, stringFormat01)
        ' For the second pass, J is reset to the GL slot. The value column is then filled
        ' right-aligned at x = 652, walking the same slots in the same order as the labels.
        J = J11 + J12
        ' D(0) picks which set of PR entries holds GL, H and S. D(0) <> 1 also adds the s and t
        ' rows in the second value list, matching the extra labels drawn under D(0) <> 1.
        If D(0) = 1 Then
            g.DrawString(PR(39), FONTAP, Brushes.Black, LINEX(5) - 8, J, stringFormat02)
            g.DrawString(PR(40), FONTAP, Brushes.Black, LINEX(5) - 8, J + J12 * 1, stringFormat02)
            g.DrawString(PR(42), FONTAP, Brushes.Black, LINEX(5) - 8, J + J12 * 2, stringFormat02)
            J = J + J12 * 3

        Else
            g.DrawString(PR(50), FONTAP, Brushes.Black, LINEX(5) - 8, J, stringFormat02)
            g.DrawString(PR(51), FONTAP, Brushes.Black, LINEX(5) - 8, J + J12 * 1, stringFormat02)
            g.DrawString(PR(52), FONTAP, Brushes.Black, LINEX(5) - 8, J + J12 * 2, stringFormat02)
            J = J + J12 * 3
        End If
        ' Each case prints one value per row it labelled above, in the same order. PR(41) supplies
        ' B, PR(73) W and PR(75) L, while PR(398) supplies B in cases 11 and 12. Cases 3 and 5
        ' print nothing, matching their lack of extra rows.
        Select Case TEKIYOU
            Case 1
                g.DrawString(PR(41), FONTAP, Brushes.Black, LINEX(5) - 8, J, stringFormat02)
                J = J + J12
            Case 2
                g.DrawString(PR(41), FONTAP, Brushes.Black, LINEX(5) - 8, J, stringFormat02)
                g.DrawString(PR(73), FONTAP, Brushes.Black, LINEX(5) - 8, J + J12 * 1, stringFormat02)
                J = J + J12 * 2
            Case 4
                g.DrawString(PR(73), FONTAP, Brushes.Black, LINEX(5) - 8, J, stringFormat02)
                J = J + J12
            Case 6
                g.DrawString(PR(41), FONTAP, Brushes.Black, LINEX(5) - 8, J, stringFormat02)
                g.DrawString(PR(75), FONTAP, Brushes.Black, LINEX(5) - 8, J + J12 * 1, stringFormat02)
                J = J + J12 * 2
            Case 7
                g.DrawString(PR(41), FONTAP, Brushes.Black, LINEX(5) - 8, J, stringFormat02)
                g.DrawString(PR(73), FONTAP, Brushes.Black, LINEX(5) - 8, J + J12 * 1, stringFormat02)
                g.DrawString(PR(75), FONTAP, Brushes.Black, LINEX(5) - 8, J + J12 * 2, stringFormat02)
                J = J + J12 * 3
            Case 8, 9, 10
                g.DrawString(PR(75), FONTAP, Brushes.Black, LINEX(5) - 8, J, stringFormat02)
                J = J + J12
            Case 11
                g.DrawString(PR(398), FONTAP, Brushes.Black, LINEX(5) - 8, J, stringFormat02)
                J = J + J12
            Case 12
                g.DrawString(PR(398), FONTAP, Brushes.Black, LINEX(5) - 8, J, stringFormat02)
                J = J + J12
        End Select
        ' When D(0) = 1, the rows q, η, k and f map to PR(43), PR(45), PR(662) and PR(48).
        ' Otherwise q, η, k, s, t and f map to PR(53), PR(56), PR(662), PR(58), PR(59) and PR(60).
        If D(0) = 1 Then
            g.DrawString(PR(43), FONTAP, Brushes.Black, LINEX(5) - 8, J, stringFormat02)
            g.DrawString(PR(45), FONTAP, Brushes.Black, LINEX(5) - 8, J + J12 * 1, stringFormat02)
            g.DrawString(PR(662), FONTAP, Brushes.Black, LINEX(5) - 8, J + J12 * 2, stringFormat02)
            g.DrawString(PR(48), FONTAP, Brushes.Black, LINEX(5) - 8, J + J12 * 3, stringFormat02)
            J = J + J12 * 4
        Else
            g.DrawString(PR(53), FONTAP, Brushes.Black, LINEX(5) - 8, J, stringFormat02)
            g.DrawString(PR(56), FONTAP, Brushes.Black, LINEX(5) - 8, J + J12 * 1, stringFormat02)
            g.DrawString(PR(662), FONTAP, Brushes.Black, LINEX(5) - 8, J + J12 * 2, stringFormat02)
            g.DrawString(PR(58), FONTAP, Brushes.Black, LINEX(5) - 8, J + J12 * 3, stringFormat02)
            g.DrawString(PR(59), FONTAP, Brushes.Black, LINEX(5) - 8, J + J12 * 4, stringFormat02)
            g.DrawString(PR(60), FONTAP, Brushes.Black, LINEX(5) - 8, J + J12 * 5, stringFormat02)
            J = J + J12 * 6
        End If
        ' The cutoff-wall rows d, Lw and Kw go directly after f, starting at the slot J now points
        ' to. Each label is drawn together with its value rather than in two passes.
        If SISUI = 1 Then
            J13 = J + J12 * 0
            g.DrawString("止水壁の厚さ", FONTAP, Brushes.Black, LINEX(1) + 8, J13)
            g.DrawString("ｄ", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, J13, stringFormat01)
            g.DrawString("ｍ", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, J13, stringFormat01)
            g.DrawString(PR(665), FONTAP, Brushes.Black, LINEX(5) - 8, J13, stringFormat02)

            J13 = J + J12 * 1
            g.DrawString("止水壁の深さ(地表から先端まで)", FONTAP, Brushes.Black, LINEX(1) + 8, J13)
            g.DrawString("Lw", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, J13, stringFormat01)
            g.DrawString("ｍ", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, J13, stringFormat01)
            g.DrawString(PR(666), FONTAP, Brushes.Black, LINEX(5) - 8, J13, stringFormat02)

            J13 = J + J12 * 2
            g.DrawString("止水壁の透水係数", FONTAP, Brushes.Black, LINEX(1) + 8, J13)
            g.DrawString("Kw", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, J13, stringFormat01)
            If TOUSUI = 1 Then
                g.DrawString("m /min", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, J13, stringFormat01)
            ElseIf TOUSUI = 2 Then
                g.DrawString("m /sec", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, J13, stringFormat01)
            ElseIf TOUSUI = 3 Then
                g.DrawString("cm /min", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, J13, stringFormat01)
            ElseIf TOUSUI = 4 Then
                g.DrawString("cm /sec", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, J13, stringFormat01)
            End If
            g.DrawString(PR(663), FONTAP, Brushes.Black, LINEX(5) - 8, J13, stringFormat02)
            ' The three wall rows are added to the count that sizes the grid.
            J1 = J1 + 3
        End If
        ' With D(0) = 3, Form9 leaves a steady TEKIYOU (1 to 10), whose count has no s and t rows.
        If D(0) = 3 Then J1 = J1 + 2
        ' J2 is the table height: J1 data rows plus the header row. For TEKIYOU 1 without the wall
        ' this is 9 * 32 = 288. With the wall, J1 = 11 and J12 = 24, giving 12 * 24 = 288 as well.
        J2 = (J1 + 1) * J12
        ' Horizontal rules run from y = 268 to 268 + J2 in steps of J12, which gives J1 + 2 lines
        ' bounding J1 + 1 rows. The last step lands exactly on J2 because J2 is a multiple of J12.
        For I = 0 To J2 Step J12
            g.DrawLine(Pens.Black, LINEX(1), I + 300 - 32, LINEX(5), I + 300 - 32)
        Next
        ' Vertical rules at the five LINEX positions span the same height, closing each column.
        For I = 1 To 5
            g.DrawLine(Pens.Black, LINEX(I), 300 - 32, LINEX(I), 300 - 32 + J2)
        Next

        ' The schematic is drawn after the table. C(0) = 1 selects HIATU, and any other value
        ' selects FUATU.
        VIEW(e.Graphics)
        If C(0) = 1 Then
            HIATU(e.Graphics)
        Else
            FUATU(e.Graphics)
        End If

        ' The caption is centred on x = 380 at y = 200 + 32 + 768 + 128 - 72 = 1056, just above
        ' BPNON at 1100.
        g.DrawString("図－1.1.1　模　式　図", FONTAP, Brushes.Black, 350 + 30, 200 + 32 + 32 * 24 + 128 - 72, stringFormat01)
    End Sub
End Class
