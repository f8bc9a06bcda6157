' Prints one page of the virtual well radius calculation. It runs as the PrintPage handler and
' first counts the page and draws the shared frame, date, page number and footer. It then builds
' label strings in PTEXT from the D array and draws the heading and the radius explanation that
' D(1) selects. After GraphicsCALC it places the plan figure using D(10), D(21), D(22) and SSCALE,
' draws it with PLAN and WELLRADIUS, and adds the caption.
Imports System.Drawing.Text
Imports System.Drawing.printing



Partial Public Class GOPRI
    Inherits System.Windows.Forms.Form



    Private Sub PrintDocument6_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument6.PrintPage

        ' PNO is a class-level counter that goes up by one on each PrintPage call, before the
        ' header and footer helpers run.
        PNO += 1

        '枠 Call
        PrintArea(e.Graphics)
        '日付 Call
        DateTime(e.Graphics)
        'ページ数
        PageNomber(e.Graphics)
        'フッター
        PageFootor(e.Graphics)

        ' When D(0)=1 (steady state), MODEL=1 labels D(10) as the virtual well radius and any
        ' other MODEL labels it as half the trench width. The unsteady case always uses the radius
        ' label.
        If D(0) = 1 Then '定常計算
            If MODEL = 1 Then
                PTEXT(1) = Format(D(10), "       仮想井戸半径：ｒ＝###,###,##0.000 m")
            Else
                PTEXT(1) = Format(D(10), "       溝幅の1/2：ｒ＝###,###,##0.000 m")
            End If
        Else '非定常計算
            PTEXT(1) = Format(D(10), "       仮想井戸半径：ｒ＝###,###,##0.000 m")
        End If


        ' Format fills the digit placeholders with D(6) and keeps the rest of the pattern as
        ' literal text, so D(6)=12.5 prints 12.500 between the formula and the "／ 3.142" suffix.
        PTEXT(40) = Format(D(6), "ｒ ＝   Ａ／π    ＝     ###,###,##0.000") + " ／ 3.142"

        PTEXT(41) = Format(D(8), "＝  ###,###,##0.000 m")
        ' The perimeter form uses D(7), and its result D(9) goes into PTEXT(43). PTEXT(44) repeats
        ' D(10) as the adopted radius.
        PTEXT(42) = Format(D(7), "ｒ ＝ Ｕ／2π ＝###,###,##0.000") + " ／(2×3.142)"

        PTEXT(43) = Format(D(9), "＝  ###,###,##0.000 m")
        PTEXT(44) = Format(D(10), "採用仮想井戸半径：ｒ ＝ ###,###,##0.000 m")


        With e.Graphics

            .DrawString(Str(BPNON), FONTAP, Brushes.Black, 20, 1100)


            If D(0) = 1 Then
                .DrawString("§2.　定常状態の計算", FONTAP, Brushes.Black, 116, 100)
            Else
                .DrawString("§2.　非定常状態の計算", FONTAP, Brushes.Black, 116, 100)
            End If

            .DrawString("  1.　地下掘削部全体の必要揚水量", FONTAP, Brushes.Black, 116, 132)
            .DrawString("   (1)　仮想井戸半径", FONTAP, Brushes.Black, 116, 164)

            ' D(1)=1 uses the input value, 2 uses the area formula, 3 uses the perimeter formula,
            ' and any other value prints both formulas plus the adopted radius.
            If D(1) = 1 Then
                If MODEL = 1 Then
                    .DrawString("       仮想井戸半径は、入力値を用いる。", FONTAP, Brushes.Black, 116, 196)
                    .DrawString(PTEXT(1), FONTAP, Brushes.Black, 116, 228)
                Else '溝切り工
                    .DrawString("       仮想井戸半径は、溝幅の1/2の入力値を用いる。", FONTAP, Brushes.Black, 116, 196)
                    .DrawString(PTEXT(1), FONTAP, Brushes.Black, 116, 228)
                End If



            ElseIf D(1) = 2 Then
                .DrawString("       仮想井戸半径は、図-2.1.1の範囲の面積から次式で計算する。", FONTAP, Brushes.Black, 116, 196)

                X5 = 188
                Y5 = 228
                .DrawString(PTEXT(40), FONTAP, Brushes.Black, X5, Y5)

                ' These three lines draw a radical sign: a short stroke down, a stroke up to Y5,
                ' then an overbar. With X5=188 the bar runs from x 228 to 284 over Ａ／π, and the
                ' second sign at X5=268 spans 132 over the numeric quotient.
                .DrawLine(Pens.Black, X5 + 32, Y5 + 11, X5 + 36, Y5 + 14)
                .DrawLine(Pens.Black, X5 + 36, Y5 + 14, X5 + 40, Y5)
                .DrawLine(Pens.Black, X5 + 40, Y5, X5 + 40 + 56, Y5)

                X5 = 268
                Y5 = 228

                .DrawLine(Pens.Black, X5 + 52, Y5 + 11, X5 + 56, Y5 + 14)
                .DrawLine(Pens.Black, X5 + 56, Y5 + 14, X5 + 60, Y5)
                .DrawLine(Pens.Black, X5 + 60, Y5, X5 + 60 + 132, Y5)


                .DrawString(PTEXT(41), FONTAP, Brushes.Black, 203, 260)
                .DrawString("ここに、", FONTAP, Brushes.Black, 188, 292)
                .DrawString("ｒ", FONTAP, Brushes.Black, 243, 292, stringFormat02)
                .DrawString("：仮想井戸半径（ｍ）", FONTAP, Brushes.Black, 246, 292)
                ' Each symbol is drawn at x 243 with stringFormat02, and its meaning starts at
                ' 246, so the definitions line up in one column.
                .DrawString("Ａ", FONTAP, Brushes.Black, 243, 312, stringFormat02)
                .DrawString("：地下掘削部の面積（㎡）", FONTAP, Brushes.Black, 246, 312)

            ElseIf D(1) = 3 Then


                .DrawString("       仮想井戸半径は、図-2.1.1の範囲の周長から次式で計算する。", FONTAP, Brushes.Black, 132, 196)
                .DrawString(PTEXT(42), FONTAP, Brushes.Black, 172, 228)
                .DrawString(PTEXT(43), FONTAP, Brushes.Black, 172, 260)

                .DrawString("ここに、", FONTAP, Brushes.Black, 188, 292)
                .DrawString("ｒ", FONTAP, Brushes.Black, 243, 292, stringFormat02)
                .DrawString("：仮想井戸半径（ｍ）", FONTAP, Brushes.Black, 246, 292)
                .DrawString("Ｕ", FONTAP, Brushes.Black, 243, 312, stringFormat02)
                .DrawString("：地下掘削部の周長（ｍ）", FONTAP, Brushes.Black, 246, 312)


            Else


                ' Repeats the area branch's radical geometry, then adds the perimeter lines and
                ' the adopted radius, which pushes the legend down to y 392.
                .DrawString("       仮想井戸半径は、図-2.1.1の範囲の面積又は周長の大きい方から次式で計算する。", FONTAP, Brushes.Black, 132, 196)


                X5 = 188
                Y5 = 228
                .DrawString(PTEXT(40), FONTAP, Brushes.Black, X5, Y5)

                .DrawLine(Pens.Black, X5 + 32, Y5 + 11, X5 + 36, Y5 + 14)
                .DrawLine(Pens.Black, X5 + 36, Y5 + 14, X5 + 40, Y5)
                .DrawLine(Pens.Black, X5 + 40, Y5, X5 + 40 + 56, Y5)

                X5 = 268
                Y5 = 228

                .DrawLine(Pens.Black, X5 + 52, Y5 + 11, X5 + 56, Y5 + 14)
                .DrawLine(Pens.Black, X5 + 56, Y5 + 14, X5 + 60, Y5)
                .DrawLine(Pens.Black, X5 + 60, Y5, X5 + 60 + 132, Y5)

                .DrawString(PTEXT(41), FONTAP, Brushes.Black, 203, 260)

                .DrawString(PTEXT(42), FONTAP, Brushes.Black, 192, 296)
                .DrawString(PTEXT(43), FONTAP, Brushes.Black, 203, 328)
                .DrawString(PTEXT(44), FONTAP, Brushes.Black, 192, 360)

                .DrawString("ここに、", FONTAP, Brushes.Black, 188, 392)
                .DrawString("ｒ", FONTAP, Brushes.Black, 243, 392, stringFormat02)
                .DrawString("：仮想井戸半径（ｍ）", FONTAP, Brushes.Black, 246, 392)
                .DrawString("Ａ", FONTAP, Brushes.Black, 243, 412, stringFormat02)
                .DrawString("：地下掘削部の面積（㎡）", FONTAP, Brushes.Black, 246, 412)
                .DrawString("Ｕ", FONTAP, Brushes.Black, 243, 432, stringFormat02)
                .DrawString("：地下掘削部の周長（ｍ）", FONTAP, Brushes.Black, 246, 432)

            End If
        End With


        ' GraphicsCALC runs before the plan coordinates are set and before PLAN and WELLRADIUS
        ' draw.
        GraphicsCALC()

        'PLAN図の位置
        '----------------- 
        PLANX = 160 + System.Math.Abs(D(10) - D(21)) * SSCALE
        ' PLANY starts at 1020 and moves up by |D(10)-D(22)|*SSCALE, just as PLANX above moves
        ' right by the D(21) offset.
        PLANY = 1020 - System.Math.Abs(D(10) - D(22)) * SSCALE

        ' The same offsets shrink PLANX1 and PLANSIZEX. For example, D(10)=5, D(21)=3 and
        ' SSCALE=10 give an offset of 20, so PLANX=180, PLANX1=530 and PLANSIZEX=430.
        PLANX1 = 550 - Math.Abs(D(10) - D(21)) * SSCALE
        PLANY1 = 550 - Math.Abs(D(10) - D(22)) * SSCALE

        PLANSIZEX = 450 - System.Math.Abs(D(10) - D(21)) * SSCALE
        PLANSIZEY = 450 - System.Math.Abs(D(10) - D(22)) * SSCALE


        'Call Plan
        PLAN(e.Graphics)

        WELLRADIUS(e.Graphics)


        ' The caption sits 28 below PLANY at PLANX+(PLANX1-8)/2. With the values above, that is
        ' 180+261=441.
        e.Graphics.DrawString("図－2.1.1　仮想井戸", FONTAP, Brushes.Black, PLANX + (PLANX1 - 8) / 2, PLANY + 28, stringFormat01)


    End Sub

End Class
