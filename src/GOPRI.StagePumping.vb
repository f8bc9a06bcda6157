' Renders one report page: a caption, two explanatory sentences, the per-stage pumping-rate
' formula with its legend, and a table of per-stage results followed by totals. The handler reads
' form-wide state (D, PR, KS, K, G, W, WRS, WRT and the flags TEKIYOU, SISUI, EIKYO). It writes
' layout scratch values (Y5, X5, J, LINE4 to LINE15, J2 to J6), the totals QT1, QT2, ST1 and ST2,
' and PR(980) and PR(981). When D(0) is 1, TEKIYOU picks one of several formula layouts; any other
' D(0) selects a single fixed layout built on u and Ｗ(u). Y5 acts as a running vertical cursor:
' each block draws at offsets from it and then advances it, so the results table starts below
' whichever formula was drawn.
Imports System.Drawing.Printing

Partial Public Class GOPRI
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' PNO is incremented once per PrintPage call, before the shared frame routines run.
	''' </summary>
	Private Sub PrintDocument19_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument19.PrintPage
		'Print No.19 -- Start Point
		' Draw Page-Area , Page-Number-Area ,Page-caption
		PNO = PNO + 1
		' The frame, date, page number and footer come from shared routines called before any body
		' text, so the code below only places this page's own content.
		Call PrintArea(e.Graphics)                   '"PrintArea"プロシージャを実行
		Call DateTime(e.Graphics)
		Call PageNomber(e.Graphics)
		Call PageFootor(e.Graphics)
		With e.Graphics
			' When BPNON is positive, Str puts a leading space in front of it; the value is
			' printed near the bottom-left corner at x 20, y 1100.
			.DrawString(Str(BPNON), FONTAP, Brushes.Black, 20, 1100)

			' Y5 is the vertical cursor for the whole page; each block below is placed at fixed
			' offsets from it and then moves it down by its own height.
			Y5 = 100   ' Y5に初期値（Start value)を設定
			.DrawString("  2.　ウェルポイント各段の必要揚水量", FONTAP, Brushes.Black, 116, Y5)
			' The first sentence quotes a lowering depth from PR(42) when D(0) is 1 and from
			' PR(52) otherwise; the same D(0) test later decides which formula and which data
			' arrays are used.
			If D(0) = 1.0# Then
				DAT1 = "     1.（3）による掘削部全体の必要揚水量は全体水位を" & PR(42) & "ｍ低下させるのに要するもので"
			Else
				DAT1 = "     1.（3）による掘削部全体の必要揚水量は全体水位を" & PR(52) & "ｍ低下させるのに要するもので"
			End If

			' With D(13) equal to 1 the sentence uses the wording "from the well point head"; any
			' other value uses "taking the head into account". PR(66) supplies the printed stage
			' count in both.
			If D(13) = 1 Then
				DAT2 = "     あるため、ウェルポイントの揚程から、" & PR(66) & "段配置とし各段毎に必要揚水量を計算する。"
			Else
				DAT2 = "     あるため、ウェルポイントの揚程を考慮して、" & PR(66) & "段配置とし各段毎に必要揚水量を計算する。"
			End If

			' The two sentences sit 32 and 52 below the caption, 20 units apart, which is the line
			' pitch used for every legend row on this page.
			.DrawString(DAT1, FONTAP, Brushes.Black, 116, Y5 + 32)
			.DrawString(DAT2, FONTAP, Brushes.Black, 116, Y5 + 52)
			' X5 is the left edge for the "Ｑi ＝ Ｑoi × ｆ" line and, in the other D(0) branch, the
			' anchor for the whole formula.
			X5 = 188

			' Only this branch consults TEKIYOU; the formula starts 104 below the caption, which
			' is 52 below the second sentence.
			If D(0) = 1 Then
				Y5 = Y5 + 104
				' TEKIYOU values 1 to 5 are handled here and 6 to 10 in the second Select Case
				' below. The ranges don't overlap, so at most one formula block is drawn. For a
				' TEKIYOU outside 1 to 10 none is drawn, and Y5 stays at 204 for the sentence that
				' introduces the table.
				Select Case TEKIYOU
					Case = 1 'SF1------------------------------------------------------------------------
						' Each fraction is built in parts. The numerator width is measured first,
						' and the numerator is drawn at TABSET(5) + LINE3 + LINE4 / 2, the middle
						' of that width. "Ｑoi＝" sits 10 lower on the left, and a bar at Y5 + 18
						' spans the numerator with 2 units of overhang on each side. LINE3 is only
						' read here, as the gap between TABSET(5) and the start of the fraction.
						LINE4 = CInt(.MeasureString("２π・ｋ・Ｂ（Ｈi－ｈi）", FONTAP).Width)     ' 分子　長さ　取得
						.DrawString("２π・ｋ・Ｂ（Ｈi－ｈi）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 / 2, Y5, stringFormat01)
						.DrawString("Ｑoi＝ ", FONTAP, Brushes.Black, TABSET(5), Y5 + 10)
						.DrawLine(Pens.Black, TABSET(5) + LINE3 - 2, Y5 + 18, TABSET(5) + LINE3 + LINE4 + 2, Y5 + 18)
						' SISUI = 1 switches the radius symbol to the primed Ｒ' everywhere on this
						' page: in the formula, the legend and the table header.
						If SISUI = 1.0# Then
							.DrawString("ｌｎ（Ｒ'／ｒ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 / 2, Y5 + 20, stringFormat01)
						Else
							.DrawString("ｌｎ（Ｒ／ｒ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 / 2, Y5 + 20, stringFormat01)
						End If
						' The Qi line sits at Y5 + 52, below the denominator drawn at Y5 + 20.
						.DrawString("Ｑi ＝ Ｑoi × ｆ", FONTAP, Brushes.Black, X5, Y5 + 52)
						' J is the legend offset from Y5, with rows 20 apart. Symbols are anchored
						' at x 255 with stringFormat02 and their descriptions start at 258.
						J = 84
						.DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5 + J)
						.DrawString("Ｑoi", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
						.DrawString("：各段の必要揚水量（m /min）", FONTAP, Brushes.Black, 258, Y5 + J)
						' The "3" in the smaller FONTMP font at x 410 becomes the exponent of m³
						' in the description, which leaves a blank after "m" for it; changing that
						' text means moving x 410 too.
						.DrawString("3", FONTMP, Brushes.Black, 410, Y5 + J)
						.DrawString("ｋ", FONTAP, Brushes.Black, 255, Y5 + J + 20, stringFormat02)
						' KS(8) = 0 adds the remark that k is a per-stage weighted average; any
						' other value prints the plain label.
						If KS(8) = 0 Then
							.DrawString("：透水係数（ｍ/min）： 各段毎の加重平均値", FONTAP, Brushes.Black, 258, Y5 + J + 20)
						Else
							.DrawString("：透水係数（ｍ/min）", FONTAP, Brushes.Black, 258, Y5 + J + 20)
						End If
						.DrawString("Ｂ", FONTAP, Brushes.Black, 255, Y5 + J + 40, stringFormat02)
						.DrawString("：被圧帯水層の厚さ（ｍ）  ＝" & PR(41), FONTAP, Brushes.Black, 258, Y5 + J + 40)
						' J jumps by 60 to step past the three rows already drawn, Ｑoi, ｋ and Ｂ at
						' J, J + 20 and J + 40.
						J = J + 60
						If SISUI = 1.0# Then
							.DrawString("Ｒ'", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
							' EIKYO = 0 describes the radius as belonging to the overall drawdown;
							' any other value says it is a per-stage value.
							If EIKYO = 0 Then
								.DrawString("：影響半径（ｍ）：全体水位の低下に対する見かけの影響半径 ", FONTAP, Brushes.Black, 258, Y5 + J)
							Else
								.DrawString("：影響半径（ｍ）：各段毎の値", FONTAP, Brushes.Black, 258, Y5 + J)
							End If
						Else
							.DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
							If EIKYO = 0 Then
								.DrawString("：影響半径（ｍ）：全体水位の低下に対する影響半径 ", FONTAP, Brushes.Black, 258, Y5 + J)
							Else
								.DrawString("：影響半径（ｍ）：各段毎の値", FONTAP, Brushes.Black, 258, Y5 + J)
							End If
						End If
						.DrawString("ｒ", FONTAP, Brushes.Black, 255, Y5 + J + 20, stringFormat02)
						.DrawString("：仮想井戸半径（ｍ）   ＝" & PR(118), FONTAP, Brushes.Black, 258, Y5 + J + 20)
						.DrawString("Ｈi", FONTAP, Brushes.Black, 255, Y5 + J + 40, stringFormat02)
						.DrawString("：影響半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + J + 40)
						.DrawString("ｈi", FONTAP, Brushes.Black, 255, Y5 + J + 60, stringFormat02)
						.DrawString("：仮想井戸半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + J + 60)
						.DrawString("ｆ", FONTAP, Brushes.Black, 255, Y5 + J + 80, stringFormat02)
						' PR(48) is printed as the safety factor in every TEKIYOU case; the other
						' D(0) branch prints PR(60) instead.
						.DrawString("：初期揚水を考慮した安全率＝" & PR(48), FONTAP, Brushes.Black, 258, Y5 + J + 80)
						' Y5 resumes 32 below the last legend row. Here J is 144, the ｆ row is at
						' J + 80 = 224, and Y5 advances by 256. The same 32-unit gap holds in
						' every case, so adding or removing a legend row means changing the final
						' increment by 20 as well.
						Y5 = Y5 + J + 112
					' Case 2 draws the same quotient as case 1 followed by "・Ｇ", then a second
					' formula line that defines Ｇ.
					Case = 2 ' SF2 井戸の計算に被圧帯ｈ下 ---------------------------------------------------
						LINE4 = CInt(.MeasureString("２π・ｋ・Ｂ（Ｈi－ｈi）", FONTAP).Width)     ' 分子　長さ　取得
						.DrawString("２π・ｋ・Ｂ（Ｈi－ｈi）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 / 2, Y5, stringFormat01)
						.DrawString("Ｑoi＝ ", FONTAP, Brushes.Black, TABSET(5), Y5 + 10)
						.DrawString("・Ｇ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 + 4, Y5 + 10)
						.DrawLine(Pens.Black, TABSET(5) + LINE3 - 2, Y5 + 18, TABSET(5) + LINE3 + LINE4 + 2, Y5 + 18)
						If SISUI = 1.0# Then
							.DrawString("ｌｎ（Ｒ'／ｒ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 / 2, Y5 + 20, stringFormat01)
						Else
							.DrawString("ｌｎ（Ｒ／ｒ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 / 2, Y5 + 20, stringFormat01)
						End If
						' The Ｇ definition is drawn 40 lower, so everything after it (the Qi line
						' and the legend) sits 40 further down than in case 1.
						Y5 = Y5 + 40

						' Positions along the Ｇ line are cumulative FONTAP text widths. LINE7
						' covers "Ｇ ＝ ", LINE8 the Ｗ/Ｂ fraction, LINE10 everything up to the
						' square root, LINE9 its radicand, LINE12 " × COS ( " and LINE13 the πＷ/２Ｂ
						' fraction. LINE11 = LINE10 + 12 + LINE9 is where the radical ends, with
						' the 12 leaving room for the root sign.
						LINE6 = CInt(.MeasureString("Ｇ ", FONTAP).Width)
						LINE7 = CInt(.MeasureString("Ｇ ＝ ", FONTAP).Width)
						LINE8 = CInt(.MeasureString(" Ｗ ", FONTAP).Width)
						LINE9 = CInt(.MeasureString(" ２Ｗ ", FONTAP).Width)
						LINE10 = CInt(.MeasureString(" Ｗ × { 1 + 7 × ", FONTAP).Width)
						LINE11 = LINE10 + 12 + LINE9
						LINE12 = CInt(.MeasureString(" × COS ( ", FONTAP).Width)
						LINE13 = CInt(.MeasureString(" πＷ ", FONTAP).Width)
						' Numerators are drawn on the top line (Y5) at each fraction's middle,
						' operators on the middle line (Y5 + 10), and denominators at Y5 + 20,
						' just under the bars at Y5 + 18.
						.DrawString("Ｗ", FONTAP, Brushes.Black, TABSET(2) + LINE7 + LINE8 / 2, Y5, stringFormat01)
						.DrawString("ｒ", FONTAP, Brushes.Black, TABSET(2) + LINE7 + LINE10 + 12 + LINE9 / 2, Y5, stringFormat01)
						.DrawString("πＷ", FONTAP, Brushes.Black, TABSET(2) + LINE7 + LINE11 + 4 + LINE12 + LINE13 / 2, Y5, stringFormat01)

						.DrawString("Ｇ ＝ ", FONTAP, Brushes.Black, TABSET(2), Y5 + 10)
						.DrawString(" × { 1 + 7 × ", FONTAP, Brushes.Black, TABSET(2) + LINE7 + LINE8, Y5 + 10)
						.DrawString(" × COS ( ", FONTAP, Brushes.Black, TABSET(2) + LINE7 + LINE11 + 4, Y5 + 10)
						.DrawString(")} ", FONTAP, Brushes.Black, TABSET(2) + LINE7 + LINE11 + 4 + LINE12 + LINE13, Y5 + 10)

						' The three fraction bars belong to Ｗ/Ｂ, to ｒ/２Ｗ under the root, and to
						' πＷ/２Ｂ inside the cosine.
						.DrawLine(Pens.Black, TABSET(2) + LINE7 - 2, Y5 + 18, TABSET(2) + LINE7 + LINE8 + 2, Y5 + 18)
						.DrawLine(Pens.Black, TABSET(2) + LINE7 + LINE10 + 12, Y5 + 18, TABSET(2) + LINE7 + LINE11 + 2, Y5 + 18)
						.DrawLine(Pens.Black, TABSET(2) + LINE7 + LINE11 + 4 + LINE12, Y5 + 18, TABSET(2) + LINE7 + LINE11 + 4 + LINE12 + LINE13, Y5 + 18)

						.DrawString("Ｂ", FONTAP, Brushes.Black, TABSET(2) + LINE7 + LINE8 / 2, Y5 + 20, stringFormat01)
						.DrawString("２Ｗ", FONTAP, Brushes.Black, TABSET(2) + LINE7 + LINE10 + 12 + LINE9 / 2, Y5 + 20, stringFormat01)
						.DrawString("２Ｂ", FONTAP, Brushes.Black, TABSET(2) + LINE7 + LINE11 + 4 + LINE12 + LINE13 / 2,
							  Y5 + 20, stringFormat01)
						' The square root sign is drawn as three strokes: a short tick from
						' (LINE10, Y5 + 36) down to (LINE10 + 4, Y5 + 40), a rising stroke up to
						' Y5 - 2 at LINE10 + 8, and an overline from there to LINE11 + 2 that
						' covers the ｒ/２Ｗ fraction.
						.DrawLine(Pens.Black, TABSET(2) + LINE7 + LINE10, Y5 + 36, TABSET(2) + LINE7 + LINE10 + 4, Y5 + 40)
						.DrawLine(Pens.Black, TABSET(2) + LINE7 + LINE10 + 4, Y5 + 40, TABSET(2) + LINE7 + LINE10 + 8, Y5 - 2)
						.DrawLine(Pens.Black, TABSET(2) + LINE7 + LINE10 + 8, Y5 - 2, TABSET(2) + LINE7 + LINE11 + 2, Y5 - 2)


						' Y5 was already advanced by 40, so this line lands 92 below the top of
						' the first formula line.
						.DrawString("Ｑi ＝ Ｑoi × ｆ", FONTAP, Brushes.Black, X5, Y5 + 52)
						J = 84
						.DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5 + J)
						.DrawString("Ｑoi", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
						.DrawString("：各段の必要揚水量（m /min）", FONTAP, Brushes.Black, 258, Y5 + J)
						.DrawString("3", FONTMP, Brushes.Black, 410, Y5 + J)
						.DrawString("ｋ", FONTAP, Brushes.Black, 255, Y5 + J + 20, stringFormat02)
						If KS(8) = 0 Then
							.DrawString("：透水係数（ｍ/min）： 各段毎の加重平均値", FONTAP, Brushes.Black, 258, Y5 + J + 20)
						Else
							.DrawString("：透水係数（ｍ/min）", FONTAP, Brushes.Black, 258, Y5 + J + 20)
						End If
						.DrawString("Ｂ", FONTAP, Brushes.Black, 255, Y5 + J + 40, stringFormat02)
						.DrawString("：被圧帯水層の厚さ（ｍ）  ＝" & PR(41), FONTAP, Brushes.Black, 258, Y5 + J + 40)
						J = J + 60
						If SISUI = 1.0# Then
							.DrawString("Ｒ'", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
							If EIKYO = 0 Then
								.DrawString("：影響半径（ｍ）：全体水位の低下に対する見かけの影響半径 ", FONTAP, Brushes.Black, 258, Y5 + J)
							Else
								.DrawString("：影響半径（ｍ）：各段毎の値", FONTAP, Brushes.Black, 258, Y5 + J)
							End If
						Else
							.DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
							If EIKYO = 0 Then
								.DrawString("：影響半径（ｍ）：全体水位の低下に対する影響半径 ", FONTAP, Brushes.Black, 258, Y5 + J)
							Else
								.DrawString("：影響半径（ｍ）：各段毎の値", FONTAP, Brushes.Black, 258, Y5 + J)
							End If
						End If
						.DrawString("ｒ", FONTAP, Brushes.Black, 255, Y5 + J + 20, stringFormat02)
						.DrawString("：仮想井戸半径（ｍ）   ＝" & PR(118), FONTAP, Brushes.Black, 258, Y5 + J + 20)
						.DrawString("Ｈi", FONTAP, Brushes.Black, 255, Y5 + J + 40, stringFormat02)
						.DrawString("：影響半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + J + 40)
						.DrawString("ｈi", FONTAP, Brushes.Black, 255, Y5 + J + 60, stringFormat02)
						.DrawString("：仮想井戸半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + J + 60)
						' Case 2 adds rows for Ｗ (PR(73)) and Ｇ (PR(76)), which pushes ｆ to J +
						' 120; Y5 then advances by J + 152 = 296, again 32 below the last row.
						.DrawString("Ｗ", FONTAP, Brushes.Black, 255, Y5 + J + 80, stringFormat02)
						.DrawString("：井戸の透水層への貫入長（ｍ）　＝" & PR(73), FONTAP, Brushes.Black, 258, Y5 + J + 80)

						.DrawString("Ｇ", FONTAP, Brushes.Black, 255, Y5 + J + 100, stringFormat02)
						.DrawString("：コツエニーによる修正係数　＝" & PR(76), FONTAP, Brushes.Black, 258, Y5 + J + 100)

						.DrawString("ｆ", FONTAP, Brushes.Black, 255, Y5 + J + 120, stringFormat02)
						.DrawString("：初期揚水を考慮した安全率＝" & PR(48), FONTAP, Brushes.Black, 258, Y5 + J + 120)
						Y5 = Y5 + J + 152
					' Case 3 squares Ｈi and ｈi. The drawn numerator leaves blanks after them, and
					' a FONTMP "2" is drawn 2 units above the top line at the measured prefix
					' widths LINE6 and LINE7. LINE4, which sizes the bar, is measured on a form of
					' the numerator with the 2s written inline.
					Case = 3 ' SF3 被圧帯水層 --------------------------------------------------------------
						LINE4 = CInt(.MeasureString("π・ｋ（Ｈi2－ｈi2）", FONTAP).Width)
						LINE6 = CInt(.MeasureString("π・ｋ（Ｈi ", FONTAP).Width)
						LINE7 = CInt(.MeasureString("π・ｋ（Ｈi －ｈi ", FONTAP).Width)
						.DrawString("π・ｋ（Ｈi －ｈi ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 / 2, Y5, stringFormat01)
						.DrawString("2", FONTMP, Brushes.Black, TABSET(5) + LINE3 + LINE6, Y5 - 2)
						.DrawString("2", FONTMP, Brushes.Black, TABSET(5) + LINE3 + LINE7, Y5 - 2)
						.DrawString("Ｑoi＝ ", FONTAP, Brushes.Black, TABSET(5), Y5 + 10)
						.DrawLine(Pens.Black, TABSET(5) + LINE3 - 2, Y5 + 18, TABSET(5) + LINE3 + LINE4 + 2, Y5 + 18)
						If SISUI = 1.0# Then
							.DrawString("ｌｎ（Ｒ'／ｒ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 / 2, Y5 + 20, stringFormat01)
						Else
							.DrawString("ｌｎ（Ｒ／ｒ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 / 2, Y5 + 20, stringFormat01)
						End If

						.DrawString("Ｑi ＝ Ｑoi × ｆ", FONTAP, Brushes.Black, X5, Y5 + 52)
						J = 84
						.DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5 + J)
						.DrawString("Ｑoi", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
						.DrawString("：各段の必要揚水量（m /min）", FONTAP, Brushes.Black, 258, Y5 + J)
						.DrawString("3", FONTMP, Brushes.Black, 410, Y5 + J)
						.DrawString("ｋ", FONTAP, Brushes.Black, 255, Y5 + J + 20, stringFormat02)
						If KS(8) = 0 Then
							.DrawString("：透水係数（ｍ/min）： 各段毎の加重平均値", FONTAP, Brushes.Black, 258, Y5 + J + 20)
						Else
							.DrawString("：透水係数（ｍ/min）", FONTAP, Brushes.Black, 258, Y5 + J + 20)
						End If
						' Case 3 has no Ｂ row, so J advances only 40 to 124 and Y5 moves down by
						' 236.
						J = J + 40
						If SISUI = 1.0# Then
							.DrawString("Ｒ'", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
							If EIKYO = 0 Then
								.DrawString("：影響半径（ｍ）：全体水位の低下に対する見かけの影響半径 ", FONTAP, Brushes.Black, 258, Y5 + J)
							Else
								.DrawString("：影響半径（ｍ）：各段毎の値", FONTAP, Brushes.Black, 258, Y5 + J)
							End If
						Else
							.DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
							If EIKYO = 0 Then
								.DrawString("：影響半径（ｍ）：全体水位の低下に対する影響半径 ", FONTAP, Brushes.Black, 258, Y5 + J)
							Else
								.DrawString("：影響半径（ｍ）：各段毎の値", FONTAP, Brushes.Black, 258, Y5 + J)
							End If
						End If
						.DrawString("ｒ", FONTAP, Brushes.Black, 255, Y5 + J + 20, stringFormat02)
						.DrawString("：仮想井戸半径（ｍ）   ＝" & PR(118), FONTAP, Brushes.Black, 258, Y5 + J + 20)
						.DrawString("Ｈi", FONTAP, Brushes.Black, 255, Y5 + J + 40, stringFormat02)
						.DrawString("：影響半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + J + 40)
						.DrawString("ｈi", FONTAP, Brushes.Black, 255, Y5 + J + 60, stringFormat02)
						.DrawString("：仮想井戸半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + J + 60)
						.DrawString("ｆ", FONTAP, Brushes.Black, 255, Y5 + J + 80, stringFormat02)
						.DrawString("：初期揚水を考慮した安全率＝" & PR(48), FONTAP, Brushes.Black, 258, Y5 + J + 80)
						Y5 = Y5 + J + 112
					' Case 4 multiplies the quotient by √((Ｗ + 0.5ｒ)/ｈ) and by the fourth root of
					' (2ｈi − Ｗ)/ｈ. LINE10 = LINE4 + 16 starts the first radicand, LINE11 = LINE14
					' + 16 is the step from there to the second radicand, and LINE13 = LINE10 +
					' LINE14 + 8 is where the second root sign starts. For example, with LINE4
					' 150, LINE14 80 and LINE15 90, the first sign spans 158 to 166, the second
					' spans 254 to 262, and its radicand starts at 262.
					Case = 4 ' SF4 被圧井戸 ---------------------------------------------------------------
						LINE4 = CInt(.MeasureString("π・ｋ（Ｈi2 －ｈi2 ）", FONTAP).Width)
						LINE6 = CInt(.MeasureString("π・ｋ（Ｈi ", FONTAP).Width)
						LINE7 = CInt(.MeasureString("π・ｋ（Ｈi  －ｈi ", FONTAP).Width)

						' LINE14 and LINE15 are the widths of the two radicands and size both
						' their bars and their overlines.
						LINE14 = CInt(.MeasureString(" Ｗ + 0.5ｒ ", FONTAP).Width)
						LINE15 = CInt(.MeasureString(" 2ｈi－ Ｗ ", FONTAP).Width)
						LINE10 = LINE4 + 16
						LINE11 = LINE14 + 16
						LINE12 = LINE4 + LINE14 + 8
						LINE13 = LINE10 + LINE14 + 8

						.DrawString("π・ｋ（Ｈi  －ｈi  ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 / 2, Y5, stringFormat01)

						.DrawString("2", FONTMP, Brushes.Black, TABSET(5) + LINE3 + LINE6, Y5 - 2)
						.DrawString("2", FONTMP, Brushes.Black, TABSET(5) + LINE3 + LINE7, Y5 - 2)

						.DrawString(" Ｗ + 0.5ｒ ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE10 + LINE14 / 2, Y5, stringFormat01)
						.DrawString(" 2ｈi－ Ｗ ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 + LINE14 + 32 + LINE15 / 2, Y5, stringFormat01)

						' The root index "4" is drawn in FONTMP at LINE13, where the second root's
						' tick begins, 2 units above the top line.
						.DrawString("4", FONTMP, Brushes.Black, TABSET(5) + LINE3 + LINE13, Y5 - 2, stringFormat01)

						.DrawString("Ｑoi＝ ", FONTAP, Brushes.Black, TABSET(5), Y5 + 10)

						.DrawLine(Pens.Black, TABSET(5) + LINE3 - 2, Y5 + 18, TABSET(5) + LINE3 + LINE4 + 2, Y5 + 18)
						.DrawLine(Pens.Black, TABSET(5) + LINE3 + LINE10, Y5 + 18, TABSET(5) + LINE3 + LINE10 + LINE14, Y5 + 18)
						.DrawLine(Pens.Black, TABSET(5) + LINE3 + LINE10 + LINE11, Y5 + 18, TABSET(5) + LINE3 + LINE10 + LINE11 + LINE15,
							  Y5 + 18)


						If SISUI = 1.0# Then
							.DrawString("ｌｎ（Ｒ'／ｒ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 / 2, Y5 + 20, stringFormat01)
						Else
							.DrawString("ｌｎ（Ｒ／ｒ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 / 2, Y5 + 20, stringFormat01)
						End If

						' Both radicands have ｈ as their denominator, centred under each bar.
						.DrawString("ｈ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE10 + LINE14 / 2, Y5 + 20, stringFormat01)
						.DrawString("ｈ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE10 + LINE11 + LINE15 / 2, Y5 + 20, stringFormat01)
						' The first root sign starts 8 past the main fraction (LINE4 + 8), and its
						' overline runs to 2 past the first radicand. The second sign repeats the
						' same shape from LINE13 to the end of the second radicand.
						.DrawLine(Pens.Black, TABSET(5) + LINE3 + LINE4 + 8, Y5 + 36, TABSET(5) + LINE3 + LINE4 + 12, Y5 + 40)
						.DrawLine(Pens.Black, TABSET(5) + LINE3 + LINE4 + 12, Y5 + 40, TABSET(5) + LINE3 + LINE4 + 16, Y5 - 2)
						.DrawLine(Pens.Black, TABSET(5) + LINE3 + LINE4 + 16, Y5 - 2, TABSET(5) + LINE3 + LINE10 + LINE14 + 2, Y5 - 2)
						.DrawLine(Pens.Black, TABSET(5) + LINE3 + LINE13, Y5 + 36, TABSET(5) + LINE3 + LINE13 + 4, Y5 + 40)
						.DrawLine(Pens.Black, TABSET(5) + LINE3 + LINE13 + 4, Y5 + 40, TABSET(5) + LINE3 + LINE13 + 8, Y5 - 2)
						.DrawLine(Pens.Black, TABSET(5) + LINE3 + LINE13 + 8, Y5 - 2, TABSET(5) + LINE3 + LINE10 + LINE11 + LINE15 + 2, Y5 - 2)
						.DrawString("Ｑi ＝ Ｑoi × ｆ", FONTAP, Brushes.Black, X5, Y5 + 52)
						J = 84
						.DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5 + J)
						.DrawString("Ｑoi", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
						.DrawString("：各段の必要揚水量（m /min）", FONTAP, Brushes.Black, 258, Y5 + J)
						.DrawString("3", FONTMP, Brushes.Black, 410, Y5 + J)
						.DrawString("ｋ", FONTAP, Brushes.Black, 255, Y5 + J + 20, stringFormat02)
						If KS(8) = 0 Then
							.DrawString("：透水係数（ｍ/min）： 各段毎の加重平均値", FONTAP, Brushes.Black, 258, Y5 + J + 20)
						Else
							.DrawString("：透水係数（ｍ/min）", FONTAP, Brushes.Black, 258, Y5 + J + 20)
						End If
						J = J + 40
						If SISUI = 1.0# Then
							.DrawString("Ｒ'", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
							If EIKYO = 0 Then
								.DrawString("：影響半径（ｍ）：全体水位の低下に対する見かけの影響半径 ", FONTAP, Brushes.Black, 258, Y5 + J)
							Else
								.DrawString("：影響半径（ｍ）：各段毎の値", FONTAP, Brushes.Black, 258, Y5 + J)
							End If
						Else
							.DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
							If EIKYO = 0 Then
								.DrawString("：影響半径（ｍ）：全体水位の低下に対する影響半径 ", FONTAP, Brushes.Black, 258, Y5 + J)
							Else
								.DrawString("：影響半径（ｍ）：各段毎の値", FONTAP, Brushes.Black, 258, Y5 + J)
							End If
						End If
						.DrawString("ｒ", FONTAP, Brushes.Black, 255, Y5 + J + 20, stringFormat02)
						.DrawString("：仮想井戸半径（ｍ）   ＝" & PR(118), FONTAP, Brushes.Black, 258, Y5 + J + 20)
						.DrawString("Ｈi", FONTAP, Brushes.Black, 255, Y5 + J + 40, stringFormat02)
						.DrawString("：影響半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + J + 40)
						.DrawString("ｈi", FONTAP, Brushes.Black, 255, Y5 + J + 60, stringFormat02)
						.DrawString("：仮想井戸半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + J + 60)
						' Ｗ is printed from PR(73) as in case 2 but with a different description.
						' The ｆ row is at J + 100, so Y5 advances by J + 132.
						.DrawString("Ｗ", FONTAP, Brushes.Black, 255, Y5 + J + 80, stringFormat02)
						.DrawString("：内水位以深の井戸の長さ（ｍ）　＝" & PR(73), FONTAP, Brushes.Black, 258, Y5 + J + 80)
						.DrawString("ｆ", FONTAP, Brushes.Black, 255, Y5 + J + 100, stringFormat02)
						.DrawString("：初期揚水を考慮した安全率＝" & PR(48), FONTAP, Brushes.Black, 258, Y5 + J + 100)
						Y5 = Y5 + J + 132
					' Case 5 is a single-line product with no fraction, so the Qi line is at Y5 +
					' 32 and the legend starts 64 below Y5 instead of 84.
					Case = 5 ' オルシェフスキー　被圧 -----------------------------------------------------
						.DrawString("Ｑoi ＝ ４・ｋ・ｒ（Ｈi－ｈi）", FONTAP, Brushes.Black, TABSET(5), Y5)
						.DrawString("Ｑi ＝ Ｑoi × ｆ", FONTAP, Brushes.Black, X5, Y5 + 32)
						J = 64
						.DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5 + J)
						.DrawString("Ｑoi", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
						.DrawString("：各段の必要揚水量（m /min）", FONTAP, Brushes.Black, 258, Y5 + J)
						.DrawString("3", FONTMP, Brushes.Black, 410, Y5 + J)
						.DrawString("ｋ", FONTAP, Brushes.Black, 255, Y5 + J + 20, stringFormat02)
						If KS(8) = 0 Then
							.DrawString("：透水係数（ｍ/min）： 各段毎の加重平均値", FONTAP, Brushes.Black, 258, Y5 + J + 20)
						Else
							.DrawString("：透水係数（ｍ/min）", FONTAP, Brushes.Black, 258, Y5 + J + 20)
						End If
						J = J + 40
						If SISUI = 1.0# Then
							.DrawString("Ｒ'", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
							If EIKYO = 0 Then
								.DrawString("：影響半径（ｍ）：全体水位の低下に対する見かけの影響半径 ", FONTAP, Brushes.Black, 258, Y5 + J)
							Else
								.DrawString("：影響半径（ｍ）：各段毎の値", FONTAP, Brushes.Black, 258, Y5 + J)
							End If
						Else
							.DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
							If EIKYO = 0 Then
								.DrawString("：影響半径（ｍ）：全体水位の低下に対する影響半径 ", FONTAP, Brushes.Black, 258, Y5 + J)
							Else
								.DrawString("：影響半径（ｍ）：各段毎の値", FONTAP, Brushes.Black, 258, Y5 + J)
							End If
						End If
						.DrawString("ｒ", FONTAP, Brushes.Black, 255, Y5 + J + 20, stringFormat02)
						.DrawString("：仮想井戸半径（ｍ）   ＝" & PR(118), FONTAP, Brushes.Black, 258, Y5 + J + 20)
						.DrawString("Ｈi", FONTAP, Brushes.Black, 255, Y5 + J + 40, stringFormat02)
						.DrawString("：影響半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + J + 40)
						.DrawString("ｈi", FONTAP, Brushes.Black, 255, Y5 + J + 60, stringFormat02)
						.DrawString("：仮想井戸半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + J + 60)
						.DrawString("ｆ", FONTAP, Brushes.Black, 255, Y5 + J + 80, stringFormat02)
						.DrawString("：初期揚水を考慮した安全率＝" & PR(48), FONTAP, Brushes.Black, 258, Y5 + J + 80)
						' J is 104 here and the ｆ row is at J + 80, so Y5 moves 216 down.
						Y5 = Y5 + J + 112
				End Select

				' The second Select Case on the same TEKIYOU covers 6 to 10; for those values the
				' first one drew nothing, so Y5 still holds 204 when this one starts.
				Select Case TEKIYOU
					' Case 6 multiplies the quotient by Ｌ, written just past the numerator on the
					' middle line, and its denominator is only Ｒ or Ｒ', with no logarithm.
					Case = 6
						LINE4 = CInt(.MeasureString("２・ｋ・Ｂ（Ｈi－ｈi）", FONTAP).Width)     ' 分子　長さ　取得
						.DrawString("２・ｋ・Ｂ（Ｈi－ｈi）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 / 2, Y5, stringFormat01)
						.DrawString("Ｑoi＝ ", FONTAP, Brushes.Black, TABSET(5), Y5 + 10)
						.DrawString(" × Ｌ ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4, Y5 + 10)
						.DrawLine(Pens.Black, TABSET(5) + LINE3 - 2, Y5 + 18, TABSET(5) + LINE3 + LINE4 + 2, Y5 + 18)
						If SISUI = 1.0# Then
							.DrawString("Ｒ'", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 / 2, Y5 + 20, stringFormat01)
						Else
							.DrawString("Ｒ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 / 2, Y5 + 20, stringFormat01)
						End If
						.DrawString("Ｑi ＝ Ｑoi × ｆ", FONTAP, Brushes.Black, X5, Y5 + 52)
						J = 84
						.DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5 + J)
						.DrawString("Ｑoi", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
						.DrawString("：各段の必要揚水量（m /min）", FONTAP, Brushes.Black, 258, Y5 + J)
						.DrawString("3", FONTMP, Brushes.Black, 410, Y5 + J)
						.DrawString("ｋ", FONTAP, Brushes.Black, 255, Y5 + J + 20, stringFormat02)
						If KS(8) = 0 Then
							.DrawString("：透水係数（ｍ/min）： 各段毎の加重平均値", FONTAP, Brushes.Black, 258, Y5 + J + 20)
						Else
							.DrawString("：透水係数（ｍ/min）", FONTAP, Brushes.Black, 258, Y5 + J + 20)
						End If
						.DrawString("Ｂ", FONTAP, Brushes.Black, 255, Y5 + J + 40, stringFormat02)
						.DrawString("：被圧帯水層の厚さ（ｍ）  ＝" & PR(41), FONTAP, Brushes.Black, 258, Y5 + J + 40)
						J = J + 60
						If SISUI = 1.0# Then
							.DrawString("Ｒ'", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
							If EIKYO = 0 Then
								.DrawString("：影響半径（ｍ）：全体水位の低下に対する見かけの影響半径 ", FONTAP, Brushes.Black, 258, Y5 + J)
							Else
								.DrawString("：影響半径（ｍ）：各段毎の値", FONTAP, Brushes.Black, 258, Y5 + J)
							End If
						Else
							.DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
							If EIKYO = 0 Then
								.DrawString("：影響半径（ｍ）：全体水位の低下に対する影響半径 ", FONTAP, Brushes.Black, 258, Y5 + J)
							Else
								.DrawString("：影響半径（ｍ）：各段毎の値", FONTAP, Brushes.Black, 258, Y5 + J)
							End If
						End If
						' Cases 6 and 8 omit the ｒ row, so Ｈi moves up to J + 20.
						.DrawString("Ｈi", FONTAP, Brushes.Black, 255, Y5 + J + 20, stringFormat02)
						.DrawString("：影響半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + J + 20)
						.DrawString("ｈi", FONTAP, Brushes.Black, 255, Y5 + J + 40, stringFormat02)
						.DrawString("：仮想井戸半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + J + 40)
						' PR(75) supplies Ｌ in cases 6 to 10.
						.DrawString("Ｌ", FONTAP, Brushes.Black, 255, Y5 + J + 60, stringFormat02)
						.DrawString("：断面二次元浸透排水延長（ｍ）　＝" & PR(75), FONTAP, Brushes.Black, 258, Y5 + J + 60)
						.DrawString("ｆ", FONTAP, Brushes.Black, 255, Y5 + J + 80, stringFormat02)
						.DrawString("：初期揚水を考慮した安全率＝" & PR(48), FONTAP, Brushes.Black, 258, Y5 + J + 80)
						Y5 = Y5 + J + 112
					' Case 7 keeps case 6's numerator but adds λ・Ｂ to the radius in the
					' denominator. Its legend also carries ｒ, Ｗ, λ and Ｌ rows, so ｆ lands at J +
					' 160 and Y5 advances by J + 172 = 316.
					Case = 7
						LINE4 = CInt(.MeasureString("２・ｋ・Ｂ（Ｈi－ｈi）", FONTAP).Width)     ' 分子　長さ　取得
						.DrawString("２・ｋ・Ｂ（Ｈi－ｈi）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 / 2, Y5, stringFormat01)
						.DrawString("Ｑoi＝ ", FONTAP, Brushes.Black, TABSET(5), Y5 + 10)
						.DrawString(" × Ｌ ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4, Y5 + 10)
						.DrawLine(Pens.Black, TABSET(5) + LINE3 - 2, Y5 + 18, TABSET(5) + LINE3 + LINE4 + 2, Y5 + 18)
						If SISUI = 1.0# Then
							.DrawString("Ｒ'＋λ・Ｂ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 / 2, Y5 + 20, stringFormat01)
						Else
							.DrawString("Ｒ＋λ・Ｂ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 / 2, Y5 + 20, stringFormat01)
						End If
						.DrawString("Ｑi ＝ Ｑoi × ｆ", FONTAP, Brushes.Black, X5, Y5 + 52)
						J = 84
						.DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5 + J)
						.DrawString("Ｑoi", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
						.DrawString("：各段の必要揚水量（m /min）", FONTAP, Brushes.Black, 258, Y5 + J)
						.DrawString("3", FONTMP, Brushes.Black, 410, Y5 + J)
						.DrawString("ｋ", FONTAP, Brushes.Black, 255, Y5 + J + 20, stringFormat02)
						If KS(8) = 0 Then
							.DrawString("：透水係数（ｍ/min）： 各段毎の加重平均値", FONTAP, Brushes.Black, 258, Y5 + J + 20)
						Else
							.DrawString("：透水係数（ｍ/min）", FONTAP, Brushes.Black, 258, Y5 + J + 20)
						End If
						.DrawString("Ｂ", FONTAP, Brushes.Black, 255, Y5 + J + 40, stringFormat02)
						.DrawString("：被圧帯水層の厚さ（ｍ）  ＝" & PR(41), FONTAP, Brushes.Black, 258, Y5 + J + 40)
						J = J + 60
						If SISUI = 1.0# Then
							.DrawString("Ｒ'", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
							If EIKYO = 0 Then
								.DrawString("：影響半径（ｍ）：全体水位の低下に対する見かけの影響半径 ", FONTAP, Brushes.Black, 258, Y5 + J)
							Else
								.DrawString("：影響半径（ｍ）：各段毎の値", FONTAP, Brushes.Black, 258, Y5 + J)
							End If
						Else
							.DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
							If EIKYO = 0 Then
								.DrawString("：影響半径（ｍ）：全体水位の低下に対する影響半径 ", FONTAP, Brushes.Black, 258, Y5 + J)
							Else
								.DrawString("：影響半径（ｍ）：各段毎の値", FONTAP, Brushes.Black, 258, Y5 + J)
							End If
						End If
						.DrawString("ｒ", FONTAP, Brushes.Black, 255, Y5 + J + 20, stringFormat02)
						.DrawString("：仮想井戸半径（ｍ）   ＝" & PR(118), FONTAP, Brushes.Black, 258, Y5 + J + 20)
						.DrawString("Ｈi", FONTAP, Brushes.Black, 255, Y5 + J + 40, stringFormat02)
						.DrawString("：影響半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + J + 40)
						.DrawString("ｈi", FONTAP, Brushes.Black, 255, Y5 + J + 60, stringFormat02)
						.DrawString("：仮想井戸半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + J + 60)
						.DrawString("Ｗ", FONTAP, Brushes.Black, 255, Y5 + J + 80, stringFormat02)
						.DrawString("：井戸の透水層への貫入長（ｍ）　＝" & PR(73), FONTAP, Brushes.Black, 258, Y5 + J + 80)
						.DrawString("λ", FONTAP, Brushes.Black, 255, Y5 + J + 100, stringFormat02)
						.DrawString("：チャップマンによる流入係数　＝ " & PR(77), FONTAP, Brushes.Black, 258, Y5 + J + 100)
						.DrawString("Ｌ", FONTAP, Brushes.Black, 255, Y5 + J + 120, stringFormat02)
						.DrawString("：断面二次元浸透排水延長（ｍ）　＝" & PR(75), FONTAP, Brushes.Black, 258, Y5 + J + 120)
						.DrawString("ｆ", FONTAP, Brushes.Black, 255, Y5 + J + 140, stringFormat02)
						.DrawString("：初期揚水を考慮した安全率＝" & PR(48), FONTAP, Brushes.Black, 258, Y5 + J + 140)
						Y5 = Y5 + J + 172
					' Case 8 squares the heads as case 3 does, with superscripts at LINE6 and
					' LINE7, but keeps case 6's ×Ｌ and plain-radius denominator.
					Case = 8
						LINE4 = CInt(.MeasureString("ｋ（Ｈi2－ｈi2 ）", FONTAP).Width)
						LINE6 = CInt(.MeasureString("ｋ（Ｈi  ", FONTAP).Width)
						LINE7 = CInt(.MeasureString("ｋ（Ｈi －ｈi  ", FONTAP).Width)

						.DrawString("ｋ（Ｈi  －ｈi  ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 / 2, Y5, stringFormat01)

						.DrawString("2", FONTMP, Brushes.Black, TABSET(5) + LINE3 + LINE6, Y5 - 2)
						.DrawString("2", FONTMP, Brushes.Black, TABSET(5) + LINE3 + LINE7, Y5 - 2)


						.DrawString("Ｑoi＝ ", FONTAP, Brushes.Black, TABSET(5), Y5 + 10)
						.DrawString(" × Ｌ ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4, Y5 + 10)
						.DrawLine(Pens.Black, TABSET(5) + LINE3 - 2, Y5 + 18, TABSET(5) + LINE3 + LINE4 + 2, Y5 + 18)
						If SISUI = 1.0# Then
							.DrawString("Ｒ'", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 / 2, Y5 + 20, stringFormat01)
						Else
							.DrawString("Ｒ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 / 2, Y5 + 20, stringFormat01)
						End If
						.DrawString("Ｑi ＝ Ｑoi × ｆ", FONTAP, Brushes.Black, X5, Y5 + 52)
						J = 84
						.DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5 + J)
						.DrawString("Ｑoi", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
						.DrawString("：各段の必要揚水量（m /min）", FONTAP, Brushes.Black, 258, Y5 + J)
						.DrawString("3", FONTMP, Brushes.Black, 410, Y5 + J)
						.DrawString("ｋ", FONTAP, Brushes.Black, 255, Y5 + J + 20, stringFormat02)
						If KS(8) = 0 Then
							.DrawString("：透水係数（ｍ/min）： 各段毎の加重平均値", FONTAP, Brushes.Black, 258, Y5 + J + 20)
						Else
							.DrawString("：透水係数（ｍ/min）", FONTAP, Brushes.Black, 258, Y5 + J + 20)
						End If
						J = J + 40
						If SISUI = 1.0# Then
							.DrawString("Ｒ'", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
							If EIKYO = 0 Then
								.DrawString("：影響半径（ｍ）：全体水位の低下に対する見かけの影響半径 ", FONTAP, Brushes.Black, 258, Y5 + J)
							Else
								.DrawString("：影響半径（ｍ）：各段毎の値", FONTAP, Brushes.Black, 258, Y5 + J)
							End If
						Else
							.DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
							If EIKYO = 0 Then
								.DrawString("：影響半径（ｍ）：全体水位の低下に対する影響半径 ", FONTAP, Brushes.Black, 258, Y5 + J)
							Else
								.DrawString("：影響半径（ｍ）：各段毎の値", FONTAP, Brushes.Black, 258, Y5 + J)
							End If
						End If
						.DrawString("Ｈi", FONTAP, Brushes.Black, 255, Y5 + J + 20, stringFormat02)
						.DrawString("：影響半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + J + 20)
						.DrawString("ｈi", FONTAP, Brushes.Black, 255, Y5 + J + 40, stringFormat02)
						.DrawString("：仮想井戸半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + J + 40)
						.DrawString("Ｌ", FONTAP, Brushes.Black, 255, Y5 + J + 60, stringFormat02)
						.DrawString("：断面二次元浸透排水延長（ｍ）　＝" & PR(75), FONTAP, Brushes.Black, 258, Y5 + J + 60)
						.DrawString("ｆ", FONTAP, Brushes.Black, 255, Y5 + J + 80, stringFormat02)
						.DrawString("：初期揚水を考慮した安全率＝" & PR(48), FONTAP, Brushes.Black, 258, Y5 + J + 80)
						Y5 = Y5 + J + 112
					' Case 9 appends the factor {0.73 ＋ 0.27 (Ｈi－ｈi)/Ｈi}. LINE10 is the width up
					' to the opening "( " where the inner fraction starts, LINE12 is its numerator
					' width used for centring, and LINE11 is the width up to its end, where " )}"
					' is drawn and the inner bar stops.
					Case = 9
						LINE4 = CInt(.MeasureString(" ｋ（Ｈi2 －ｈi2 ） ", FONTAP).Width)
						LINE6 = CInt(.MeasureString(" ｋ（Ｈi  ", FONTAP).Width)
						LINE7 = CInt(.MeasureString(" ｋ（Ｈi  －ｈi  ", FONTAP).Width)
						LINE10 = CInt(.MeasureString(" ｋ（Ｈi2 －ｈi2 ） ・Ｌ・{ 0.73 ＋ 0.27 ( ", FONTAP).Width)
						LINE11 = CInt(.MeasureString(" ｋ（Ｈi2 －ｈi2 ） ・Ｌ・{ 0.73 ＋ 0.27 ( Ｈi－ｈi ", FONTAP).Width)
						LINE12 = CInt(.MeasureString(" Ｈi－ｈi  ", FONTAP).Width)

						.DrawString(" ｋ（Ｈi  －ｈi  ） ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 / 2, Y5, stringFormat01)
						.DrawString("2", FONTMP, Brushes.Black, TABSET(5) + LINE3 + LINE6, Y5 - 2)
						.DrawString("2", FONTMP, Brushes.Black, TABSET(5) + LINE3 + LINE7, Y5 - 2)
						.DrawString("Ｈi－ｈi", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE10 + LINE12 / 2, Y5, stringFormat01)

						.DrawString("Ｑoi＝ ", FONTAP, Brushes.Black, TABSET(5), Y5 + 10)
						.DrawString("・Ｌ・{ 0.73 ＋ 0.27 ( ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4, Y5 + 10)
						.DrawString(" )}", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE11, Y5 + 10)
						.DrawLine(Pens.Black, TABSET(5) + LINE3 - 2, Y5 + 18, TABSET(5) + LINE3 + LINE4, Y5 + 18)
						.DrawLine(Pens.Black, TABSET(5) + LINE3 + LINE10, Y5 + 18, TABSET(5) + LINE3 + LINE11, Y5 + 18)
						If SISUI = 1.0# Then
							.DrawString("Ｒ'", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 / 2, Y5 + 20, stringFormat01)
						Else
							.DrawString("Ｒ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 / 2, Y5 + 20, stringFormat01)
						End If

						.DrawString("Ｈi", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE10 + LINE12 / 2, Y5 + 20, stringFormat01)

						.DrawString("Ｑi ＝ Ｑoi × ｆ", FONTAP, Brushes.Black, X5, Y5 + 52)
						J = 84
						.DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5 + J)
						.DrawString("Ｑoi", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
						.DrawString("：各段の必要揚水量（m /min）", FONTAP, Brushes.Black, 258, Y5 + J)
						.DrawString("3", FONTMP, Brushes.Black, 410, Y5 + J)
						.DrawString("ｋ", FONTAP, Brushes.Black, 255, Y5 + J + 20, stringFormat02)
						If KS(8) = 0 Then
							.DrawString("：透水係数（ｍ/min）： 各段毎の加重平均値", FONTAP, Brushes.Black, 258, Y5 + J + 20)
						Else
							.DrawString("：透水係数（ｍ/min）", FONTAP, Brushes.Black, 258, Y5 + J + 20)
						End If
						J = J + 40
						If SISUI = 1.0# Then
							.DrawString("Ｒ'", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
							If EIKYO = 0 Then
								.DrawString("：影響半径（ｍ）：全体水位の低下に対する見かけの影響半径 ", FONTAP, Brushes.Black, 258, Y5 + J)
							Else
								.DrawString("：影響半径（ｍ）：各段毎の値", FONTAP, Brushes.Black, 258, Y5 + J)
							End If
						Else
							.DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
							If EIKYO = 0 Then
								.DrawString("：影響半径（ｍ）：全体水位の低下に対する影響半径 ", FONTAP, Brushes.Black, 258, Y5 + J)
							Else
								.DrawString("：影響半径（ｍ）：各段毎の値", FONTAP, Brushes.Black, 258, Y5 + J)
							End If
						End If
						.DrawString("Ｈi", FONTAP, Brushes.Black, 255, Y5 + J + 20, stringFormat02)
						.DrawString("：影響半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + J + 20)
						.DrawString("ｈi", FONTAP, Brushes.Black, 255, Y5 + J + 40, stringFormat02)
						.DrawString("：仮想井戸半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + J + 40)
						.DrawString("Ｌ", FONTAP, Brushes.Black, 255, Y5 + J + 60, stringFormat02)
						.DrawString("：断面二次元浸透排水延長（ｍ）　＝" & PR(75), FONTAP, Brushes.Black, 258, Y5 + J + 60)
						.DrawString("ｆ", FONTAP, Brushes.Black, 255, Y5 + J + 80, stringFormat02)
						.DrawString("：初期揚水を考慮した安全率＝" & PR(48), FONTAP, Brushes.Black, 258, Y5 + J + 80)
						Y5 = Y5 + J + 112
					' Case 10 labels the result "Ｑo" rather than "Ｑoi" and puts ln(2Ｒ/ｒ) in the
					' denominator. Its bar extends 12 units past the numerator, and the numerator
					' is nudged 2 units to the right.
					Case = 10
						LINE4 = CInt(.MeasureString(" π・ｋ・Ｓi ", FONTAP).Width)
						.DrawString(" π・ｋ・Ｓi ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 / 2 + 2, Y5, stringFormat01)
						.DrawString("Ｑo ＝ ", FONTAP, Brushes.Black, TABSET(5), Y5 + 10)
						.DrawString("   × Ｌ ", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4, Y5 + 10)
						.DrawLine(Pens.Black, TABSET(5) + LINE3 - 2, Y5 + 18, TABSET(5) + LINE3 + LINE4 + 12, Y5 + 18)
						If SISUI = 1.0# Then
							.DrawString("ｌｎ（2Ｒ'／ｒ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 / 2, Y5 + 20, stringFormat01)
						Else
							.DrawString("ｌｎ（２Ｒ／ｒ）", FONTAP, Brushes.Black, TABSET(5) + LINE3 + LINE4 / 2, Y5 + 20, stringFormat01)
						End If
						.DrawString("Ｑi ＝ Ｑoi × ｆ", FONTAP, Brushes.Black, X5, Y5 + 52)
						J = 84
						.DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5 + J)
						.DrawString("Ｑoi", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
						.DrawString("：各段の必要揚水量（m /min）", FONTAP, Brushes.Black, 258, Y5 + J)
						.DrawString("3", FONTMP, Brushes.Black, 410, Y5 + J)
						.DrawString("ｋ", FONTAP, Brushes.Black, 255, Y5 + J + 20, stringFormat02)
						If KS(8) = 0 Then
							.DrawString("：透水係数（ｍ/min）： 各段毎の加重平均値", FONTAP, Brushes.Black, 258, Y5 + J + 20)
						Else
							.DrawString("：透水係数（ｍ/min）", FONTAP, Brushes.Black, 258, Y5 + J + 20)
						End If
						J = J + 40
						If SISUI = 1.0# Then
							.DrawString("Ｒ'", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
							If EIKYO = 0 Then
								.DrawString("：影響半径（ｍ）：全体水位の低下に対する見かけの影響半径 ", FONTAP, Brushes.Black, 258, Y5 + J)
							Else
								.DrawString("：影響半径（ｍ）：各段毎の値", FONTAP, Brushes.Black, 258, Y5 + J)
							End If
						Else
							.DrawString("Ｒ", FONTAP, Brushes.Black, 255, Y5 + J, stringFormat02)
							If EIKYO = 0 Then
								.DrawString("：影響半径（ｍ）：全体水位の低下に対する影響半径 ", FONTAP, Brushes.Black, 258, Y5 + J)
							Else
								.DrawString("：影響半径（ｍ）：各段毎の値", FONTAP, Brushes.Black, 258, Y5 + J)
							End If
						End If
						.DrawString("ｒ", FONTAP, Brushes.Black, 255, Y5 + J + 20, stringFormat02)
						' In this case ｒ is described as half the trench width and printed from
						' PR(7) rather than PR(118).
						.DrawString("：溝幅の1/2（ｍ）   ＝" & PR(7), FONTAP, Brushes.Black, 258, Y5 + J + 20)
						.DrawString("Ｈi", FONTAP, Brushes.Black, 255, Y5 + J + 40, stringFormat02)
						.DrawString("：影響半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + J + 40)
						.DrawString("ｈi", FONTAP, Brushes.Black, 255, Y5 + J + 60, stringFormat02)
						.DrawString("：仮想井戸半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 258, Y5 + J + 60)
						.DrawString("Ｌ", FONTAP, Brushes.Black, 255, Y5 + J + 80, stringFormat02)
						.DrawString("：断面二次元浸透排水延長（ｍ）　＝" & PR(75), FONTAP, Brushes.Black, 258, Y5 + J + 80)
						.DrawString("ｆ", FONTAP, Brushes.Black, 255, Y5 + J + 100, stringFormat02)
						.DrawString("：初期揚水を考慮した安全率＝" & PR(48), FONTAP, Brushes.Black, 258, Y5 + J + 100)
						' With J at 124 and ｆ at J + 100, Y5 moves 256 down.
						Y5 = Y5 + J + 132
				End Select
			Else
				' In this branch Y5 is set to absolute values (120, then 252) instead of advancing
				' from 100, and X5 anchors every piece of the layout.
				Y5 = 120
				' The fraction Ｔ・(Ｈi－ｈi) over 0.0796Ｗ(u) is centred at X5 + 88, with its bar from
				' X5 + 44 to X5 + 146.
				.DrawString(" Ｔ・（Ｈi－ｈi）", FONTAP, Brushes.Black, X5 + 88, Y5 + 84, stringFormat01)
				.DrawString("Ｑoi＝", FONTAP, Brushes.Black, X5, Y5 + 92)
				.DrawString(" 0.0796Ｗ(u)", FONTAP, Brushes.Black, X5 + 88, Y5 + 100, stringFormat01)
				.DrawLine(Pens.Black, X5 + 44, Y5 + 100, X5 + 146, Y5 + 100)
				Y5 = 252
				' u = ｒ²ｓ/4Ｔｔ is placed at y 252. The superscript "2" is overlaid at X5 + 70 in
				' FONTMP, in the blanks the numerator string leaves after ｒ.
				.DrawString("ｒ  ・ｓ", FONTAP, Brushes.Black, X5 + 78, Y5, stringFormat01)
				.DrawString("2", FONTMP, Brushes.Black, X5 + 70, Y5 - 2)
				.DrawString("ｕ　 ＝ ", FONTAP, Brushes.Black, X5, Y5 + 8)
				.DrawString("4Ｔ・ｔ", FONTAP, Brushes.Black, X5 + 78, Y5 + 16, stringFormat01)
				.DrawLine(Pens.Black, X5 + 44, Y5 + 16, X5 + 112, Y5 + 16)
				.DrawString("Ｑi ＝ Ｑoi × ｆ", FONTAP, Brushes.Black, X5, Y5 + 48)
				' Legend symbols in this branch sit at 243 with descriptions at 246, except the
				' final ｆ row, which uses 255 and 258.
				J = 80
				.DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5 + J)
				.DrawString("Ｑi", FONTAP, Brushes.Black, 243, Y5 + J, stringFormat02)
				.DrawString("：各段の必要揚水量（m /min）", FONTAP, Brushes.Black, 246, Y5 + J)
				.DrawString("3", FONTMP, Brushes.Black, 398, Y5 + J)
				.DrawString("Ｔ", FONTAP, Brushes.Black, 243, Y5 + J + 20, stringFormat02)
				.DrawString("：透水量係数（㎡/min） ＝　透水係数（ｋ）×帯水層厚さ（Ｈ）", FONTAP, Brushes.Black, 246, Y5 + J + 20)
				.DrawString("Ｗ(u)", FONTAP, Brushes.Black, 243, Y5 + J + 40, stringFormat02)
				.DrawString("：ｕの井戸関数", FONTAP, Brushes.Black, 246, Y5 + J + 40)
				.DrawString("Ｈi", FONTAP, Brushes.Black, 243, Y5 + J + 60, stringFormat02)
				.DrawString("：影響半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 246, Y5 + J + 60)
				.DrawString("ｈi", FONTAP, Brushes.Black, 243, Y5 + J + 80, stringFormat02)
				.DrawString("：仮想井戸半径位置の水位高さ（ｍ）", FONTAP, Brushes.Black, 246, Y5 + J + 80)
				.DrawString("ｓ", FONTAP, Brushes.Black, 243, Y5 + J + 100, stringFormat02)
				' PR(58), PR(59), PR(248) and PR(60) supply the storage coefficient, pumping
				' duration, radius and safety factor, in place of the PR slots used when D(0) is
				' 1.
				.DrawString("：貯留係数           ＝" & PR(58), FONTAP, Brushes.Black, 246, Y5 + J + 100)
				.DrawString("ｔ", FONTAP, Brushes.Black, 243, Y5 + J + 120, stringFormat02)
				.DrawString("：揚水継続時間（min） ＝" & PR(59), FONTAP, Brushes.Black, 246, Y5 + J + 120)
				.DrawString("ｒ", FONTAP, Brushes.Black, 243, Y5 + J + 140, stringFormat02)
				.DrawString("：仮想井戸半径（ｍ）  ＝" & PR(248), FONTAP, Brushes.Black, 246, Y5 + J + 140)
				.DrawString("ｆ", FONTAP, Brushes.Black, 255, Y5 + J + 160, stringFormat02)
				.DrawString("：初期揚水を考慮した安全率＝" & PR(60), FONTAP, Brushes.Black, 258, Y5 + J + 160)
				' J is 80 and ｆ is at J + 160, so Y5 ends 32 below that row, at 252 + 272 = 524.
				Y5 = Y5 + J + 192
			End If
			' The table introduction starts at whatever Y5 the formula block left, and the table
			' itself begins 32 lower.
			.DrawString("  上記の式よりウェルポイント各段毎の計算結果は下表のようになる。", FONTAP, Brushes.Black, 172, Y5)
			Y5 = Y5 + 32
			' The table frame spans x 100 to 728. The header band is 40 tall and holds two text
			' lines, at Y5 + 3 and Y5 + 23.
			.DrawLine(Pens.Black, 100, Y5, 728, Y5)
			J3 = Y5 + 40
			J2 = D(13)
			For I = 0 To J2 + 1
				J4 = J3 + I * 20
				.DrawLine(Pens.Black, 100, J4, 728, J4)
			Next
			' The vertical lines at 240, 328 and 448 stop at J4 − 20, so in the totals row the
			' columns from 152 to 536 merge into one cell that holds "合計". The outer borders and
			' the lines at 152, 536 and 632 run to the bottom.
			.DrawLine(Pens.Black, 100, Y5, 100, J4)
			.DrawLine(Pens.Black, 152, Y5, 152, J4)
			.DrawLine(Pens.Black, 240, Y5, 240, J4 - 20)
			.DrawLine(Pens.Black, 328, Y5, 328, J4 - 20)
			.DrawLine(Pens.Black, 448, Y5, 448, J4 - 20)
			.DrawLine(Pens.Black, 536, Y5, 536, J4)
			.DrawLine(Pens.Black, 632, Y5, 632, J4)
			.DrawLine(Pens.Black, 728, Y5, 728, J4)
			' Each header is centred on its column: 126 lies midway between 100 and 152, 196
			' between 152 and 240, and so on up to 680 between 632 and 728.
			.DrawString("段位置", FONTAP, Brushes.Black, 126, Y5 + 13, stringFormat01)
			.DrawString("水位高", FONTAP, Brushes.Black, 196, Y5 + 3, stringFormat01)
			.DrawString("計画水位高", FONTAP, Brushes.Black, 284, Y5 + 3, stringFormat01)
			.DrawString("透水係数", FONTAP, Brushes.Black, 388, Y5 + 3, stringFormat01)
			.DrawString("影響半径", FONTAP, Brushes.Black, 492, Y5 + 3, stringFormat01)
			.DrawString("計算揚水量", FONTAP, Brushes.Black, 584, Y5 + 3, stringFormat01)
			.DrawString("必要揚水量", FONTAP, Brushes.Black, 680, Y5 + 3, stringFormat01)
			.DrawString("Ｈi(ｍ)", FONTAP, Brushes.Black, 196, Y5 + 23, stringFormat01)
			.DrawString("ｈi(ｍ)", FONTAP, Brushes.Black, 284, Y5 + 23, stringFormat01)
			.DrawString("Ki(m/min)", FONTAP, Brushes.Black, 388, Y5 + 23, stringFormat01)
			' The radius column header follows the same SISUI switch as the formula and the
			' legend.
			If SISUI = 1.0# Then
				.DrawString("R'(m)", FONTAP, Brushes.Black, 492, Y5 + 23, stringFormat01)
			Else
				.DrawString("R(m)", FONTAP, Brushes.Black, 492, Y5 + 23, stringFormat01)
			End If
			' The "3" exponent for m³ is overlaid on the header text in FONTMP, in the blank the
			' header string leaves after "m".
			.DrawString("Qoi(m /min)", FONTAP, Brushes.Black, 584, Y5 + 23, stringFormat01)
			.DrawString("3", FONTMP, Brushes.Black, 588, Y5 + 23, stringFormat01)
			.DrawString("Qi(m /min)", FONTAP, Brushes.Black, 680, Y5 + 23, stringFormat01)
			.DrawString("3", FONTMP, Brushes.Black, 680, Y5 + 23, stringFormat01)
			.DrawString("合　計", FONTAP, Brushes.Black, 492, J4 - 17, stringFormat01)
			' J5 is the text line of the first stage row, 3 below its top border J3, matching the
			' header's text offset.
			J5 = Y5 + 43
			' The totals are not local to this handler, so they are reset here each time a page is
			' printed rather than carrying over from earlier calls.
			QT1 = 0
			QT2 = 0
			ST1 = 0
			ST2 = 0
			' 地下水が被圧水の場合のデータ印字
			If D(0) = 1 Then
				' J6 is the PR index of the first stage's text: PR(141) with rows of K summed when
				' D(0) is 1, PR(273) with rows of G otherwise. Both loops run over stages 0 to
				' D(13) − 1 and do nothing when D(13) is 0, since CInt gives −1 as the upper
				' bound.
				J6 = 141
				For I = 0 To CInt(D(13) - 1)
					QT1 = QT1 + K(I, 2)   '必要揚水量の合計
					QT2 = QT2 + K(I, 3)   '計算揚水量の合計
					ST1 = ST1 + K(I, 4)   '透水係数の加重平均値の合計
					ST2 = ST2 + W(0, I)   '影響半径の加重平均値の合計
				Next
			Else    ' 地下水が不透過性の場合のデータ印字
				J6 = 273
				For I = 0 To CInt(D(13) - 1)
					QT1 = QT1 + G(I, 2)   '必要揚水量の合計
					QT2 = QT2 + G(I, 3)   '計算揚水量の合計
					ST1 = ST1 + G(I, 4)   '透水係数の加重平均値の合計
					ST2 = ST2 + W(0, I)   '影響半径の加重平均値の合計
				Next
			End If
			' "###,##0.000" groups thousands and keeps three decimals, so 1234.5 prints as
			' 1,234.500 and 0 as 0.000.
			PR(980) = Format(QT1, "###,##0.000")
			PR(981) = Format(QT2, "###,##0.000")
			For I = 1 To J2
				' When D(0) is 1 and SISUI is 1, the radius is printed in exponent form, so 12340
				' becomes 1.234e+04; otherwise it uses the grouped three-decimal format.
				If D(0) = 1 Then
					If SISUI = 1.0# Then
						BSE9 = Format(WRS(I), "0.000e+00")
					Else
						BSE9 = Format(WRS(I), "###,##0.000")
					End If
				Else
					BSE9 = Format(WRT(I), "###,##0.000")
				End If
				' Permeability is printed with ten decimals, so 0.0012 becomes 0.0012000000.
				BSE10 = Format(KS(I - 1), "##0.0000000000")
				.DrawString("第" & I & "段", FONTAP, Brushes.Black, 126, J5, stringFormat01)
				' Values are anchored with stringFormat02 4 units left of each column's right
				' border: 236 for 240, 324 for 328, and so on.
				.DrawString(PR(J6), FONTAP, Brushes.Black, 236, J5, stringFormat02)
				.DrawString(PR(J6 + 1), FONTAP, Brushes.Black, 324, J5, stringFormat02)
				.DrawString(BSE10, FONTAP, Brushes.Black, 444, J5, stringFormat02)
				.DrawString(BSE9, FONTAP, Brushes.Black, 532, J5, stringFormat02)
				.DrawString(PR(J6 + 2), FONTAP, Brushes.Black, 628, J5, stringFormat02)
				.DrawString(PR(J6 + 3), FONTAP, Brushes.Black, 724, J5, stringFormat02)
				' Each stage owns seven consecutive PR slots, of which the first four are printed.
				' Stage 2 therefore reads PR(148) to PR(151) when D(0) is 1.
				J6 = J6 + 7
				J5 = J5 + 20
			Next
			' After the loop J5 points at the totals row. PR(980), the sum of column 2 of K or G,
			' goes under the 計算揚水量 column, and PR(981), the sum of column 3, goes under 必要揚水量.
			.DrawString(PR(980), FONTAP, Brushes.Black, 628, J5, stringFormat02)
			.DrawString(PR(981), FONTAP, Brushes.Black, 724, J5, stringFormat02)

		End With
	End Sub

End Class
