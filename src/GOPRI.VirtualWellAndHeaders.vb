' Prints the second and third report sections, one handler per page: the virtual well radius with
' its shape coordinates, the wellpoint count per stage, and the header pipe positions, which run
' over two pages. Each handler raises the shared page counter PNO, draws the common page frame,
' header and footer, then writes text and ruled tables from the shared arrays D and PR at fixed
' index offsets. Before each figure it sets shared position globals
' (PLANX/PLANY/PLANX1/PLANY1/PLANSIZE*, or VIEWX/VIEWY), which PLAN, WELLVIEW or WELL then read.
' PageCount decides which header pipe stages PrintDocument4 prints and which PrintDocument5
' continues with.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Partial Public Class GOPRI
    Inherits System.Windows.Forms.Form
    Private Sub PrintDocument2_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        ' PNO is raised before PageNomber runs, so the number printed is the number of the page
        ' now being drawn.
        PNO = PNO + 1
        Call PrintArea(e.Graphics)
        Call DateTime(e.Graphics)
        Call PageNomber(e.Graphics)
        Call PageFootor(e.Graphics)
        With e.Graphics
            ' Str puts a leading space before positive numbers, so this bottom-left label starts
            ' one character in.
            .DrawString(Str(BPNON), FONTAP, Brushes.Black, 20, 1100)
            .DrawString("  2.　仮想井戸半径・形状範囲", FONTAP, Brushes.Black, 116, 100)
            ' PTEXT(1) always holds the radius-type result line. Only the D(0)=1 path with MODEL
            ' other than 1 labels it as half the trench width and also fills PTEXT(2) with the
            ' seepage length LL.
            If D(0) = 1 Then
                If MODEL = 1 Then
                    ' The format keeps three decimals with thousands separators, so 1234.5 prints
                    ' as 1,234.500 inside the label text.
                    PTEXT(1) = Format(D(10), "       仮想井戸半径：ｒ＝###,###,##0.000 m")
                Else
                    PTEXT(1) = Format(D(10), "       溝幅の1/2：ｒ＝###,###,##0.000 m")
                    PTEXT(2) = Format(LL, "       断面２次元浸透延長：L＝###,###,##0.000 m")
                End If
            Else
                PTEXT(1) = Format(D(10), "       仮想井戸半径：ｒ＝###,###,##0.000 m")
            End If
            ' D(1) selects one of four explanation blocks: input value, area, perimeter, or the
            ' larger of area and perimeter. Each block ends by setting J to the first free Y below
            ' it (164, 248 or 300), and every later element is placed relative to J.
            If D(1) = 1 Then
                .DrawString("      仮想井戸半径は、入力値を用いる。", FONTAP, Brushes.Black, 116, 132)
                J = 164
            ElseIf D(1) = 2 Then
                .DrawString("      仮想井戸半径は、図-1.2.1の範囲の面積から次式で計算する。", FONTAP, Brushes.Black, 116, 132)
                .DrawString("ｒ ＝  　 Ａ／π", FONTAP, Brushes.Black, 188, 164)
                .DrawString("ここに、", FONTAP, Brushes.Black, 188, 196)
                .DrawString("ｒ", FONTAP, Brushes.Black, 243, 196, stringFormat02)
                .DrawString("：仮想井戸半径（ｍ）", FONTAP, Brushes.Black, 246, 196)
                .DrawString("Ａ", FONTAP, Brushes.Black, 243, 216, stringFormat02)
                .DrawString("：地下掘削部の面積（㎡）", FONTAP, Brushes.Black, 246, 216)
                ' These three segments draw the square root sign over A/π: a short tick, a rising
                ' stroke, then the overbar from x 232 to 298 at y 164. The perimeter formula below
                ' has no root, so that branch omits them.
                .DrawLine(Pens.Black, 224, 175, 228, 178)
                .DrawLine(Pens.Black, 228, 178, 232, 164)
                .DrawLine(Pens.Black, 232, 164, 298, 164)
                J = 248
            ElseIf D(1) = 3 Then
                .DrawString("       仮想井戸半径は、図-1.2.1の範囲の周長から次式で計算する。", FONTAP, Brushes.Black, 116, 132)
                .DrawString("ｒ ＝  Ｕ／２π", FONTAP, Brushes.Black, 188, 164)
                .DrawString("ここに、", FONTAP, Brushes.Black, 188, 196)
                .DrawString("ｒ", FONTAP, Brushes.Black, 243, 196, stringFormat02)
                .DrawString("：仮想井戸半径（ｍ）", FONTAP, Brushes.Black, 246, 196)
                .DrawString("Ｕ", FONTAP, Brushes.Black, 243, 216, stringFormat02)
                .DrawString("：地下掘削部の周長（ｍ）", FONTAP, Brushes.Black, 246, 216)
                J = 248
            Else
                .DrawString("       仮想井戸半径は、図-1.2.1の範囲の面積又は周長の大きい方から次式で計算する。", FONTAP, Brushes.Black, 116, 132)
                .DrawString("ｒ ＝  　 Ａ／π", FONTAP, Brushes.Black, 188, 164)
                .DrawString("ｒ ＝  Ｕ／２π", FONTAP, Brushes.Black, 188, 196)
                .DrawString("ここに、", FONTAP, Brushes.Black, 188, 228)
                .DrawString("ｒ", FONTAP, Brushes.Black, 243, 228, stringFormat02)
                .DrawString("：仮想井戸半径（ｍ）", FONTAP, Brushes.Black, 246, 228)
                .DrawString("Ａ", FONTAP, Brushes.Black, 243, 248, stringFormat02)
                .DrawString("：地下掘削部の面積（㎡）", FONTAP, Brushes.Black, 246, 248)
                .DrawString("Ｕ", FONTAP, Brushes.Black, 243, 268, stringFormat02)
                .DrawString("：地下掘削部の周長（ｍ）", FONTAP, Brushes.Black, 246, 268)
                ' The same root sign is drawn here, because the area formula again sits at y 164
                ' in this branch.
                .DrawLine(Pens.Black, 224, 175, 228, 178)
                .DrawLine(Pens.Black, 228, 178, 232, 164)
                .DrawLine(Pens.Black, 232, 164, 298, 164)
                J = 300
            End If
            .DrawString(PTEXT(1), FONTAP, Brushes.Black, 132, J)
            ' PTEXT(2) is printed only for MODEL 2, and it then takes one extra 32-unit line, so
            ' the table below moves down with it.
            If MODEL = 2 Then
                .DrawString(PTEXT(2), FONTAP, Brushes.Black, 132, J + 32)
                J = J + 32
            End If
            J = J + 32
            ' D(5) is the number of shape points. J2 = points + 1 gives points + 2 horizontal
            ' rules: the header top, the header bottom, and one under each row. With D(5)=4, rules
            ' fall at J3, J3+20 … J3+100.
            J2 = D(5) + 1
            J3 = J + 65
            For I = 0 To J2
                J4 = J3 + I * 20
                .DrawLine(Pens.Black, 244, J4, 484, J4)
            Next
            ' J4 keeps the last rule's Y from the loop, so the four column lines run exactly from
            ' the header top to the table bottom.
            .DrawLine(Pens.Black, 244, J3, 244, J4)
            .DrawLine(Pens.Black, 292, J3, 292, J4)
            .DrawLine(Pens.Black, 388, J3, 388, J4)
            .DrawLine(Pens.Black, 484, J3, 484, J4)
            .DrawString("形状範囲の座標(m)", FONTAP, Brushes.Black, 364, J + 48, stringFormat01)
            .DrawString("番号", FONTAP, Brushes.Black, 268, J + 68, stringFormat01)
            .DrawString("Ｘ座標(m)", FONTAP, Brushes.Black, 340, J + 68, stringFormat01)
            .DrawString("Ｙ座標(m)", FONTAP, Brushes.Black, 436, J + 68, stringFormat01)
            ' Data rows start at J+88, which is 3 units below the header-bottom rule at J3+20 =
            ' J+85.
            J5 = J + 88

            ' Point coordinates are stored as X,Y pairs from PR(14): point 1 uses PR(14) and
            ' PR(15), point 2 uses PR(16) and PR(17), and so on.
            J6 = 14
            For I = 1 To D(5)
                .DrawString(I, FONTAP, Brushes.Black, 276, J5, stringFormat02)
                .DrawString(PR(J6), FONTAP, Brushes.Black, 384, J5, stringFormat02)
                .DrawString(PR(J6 + 1), FONTAP, Brushes.Black, 480, J5, stringFormat02)
                J6 = J6 + 2
                J5 = J5 + 20
            Next
            PLANX = 200
            ' The figure's base line depends on the point count. With D(5)=4 it is 1020 − 8×12 =
            ' 924, so fewer points give a smaller Y value. The caption is placed at PLANY+28.
            PLANY = 1020 - (12 - D(5)) * 12
            ' From six points on, the table is taller, so PLANY1 drops from 500 to 400. The other
            ' plan settings are the same in both cases.
            If D(5) < 6 Then
                PLANX1 = 500
                PLANY1 = 500
                PLANSIZEX = 300
                PLANSIZEY = 300
            Else
                PLANX1 = 500
                PLANY1 = 400
                PLANSIZEX = 300
                PLANSIZEY = 300
            End If
            ' PLAN reads the PLAN* globals set just above, so they have to be assigned before this
            ' call.
            Call PLAN(e.Graphics)
            If D(1) = 1 Then
                .DrawString("図－1.2.1　形状範囲", FONTAP, Brushes.Black, 300, PLANY + 28)
            Else
                .DrawString("図－1.2.1　形状範囲", FONTAP, Brushes.Black, 300, PLANY + 28)
            End If
        End With
    End Sub
    Private Sub PrintDocument3_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument3.PrintPage
        PNO = PNO + 1
        Call PrintArea(e.Graphics)
        Call DateTime(e.Graphics)
        Call PageNomber(e.Graphics)
        Call PageFootor(e.Graphics)
        With e.Graphics
            .DrawString(Str(BPNON), FONTAP, Brushes.Black, 20, 1100)
            .DrawString("  3.　ウェルポイント本数及びヘッダーパイプ設置位置", FONTAP, Brushes.Black, 116, 100)
            .DrawString("  　(1)　ウェルポイント本数", FONTAP, Brushes.Black, 116, 132)
            ' D(13) is the number of stages. It sets both the sentence and the row count of the
            ' table below.
            .DrawString("  　　 ウェルポイントは、" & D(13) & "段に配置する。", FONTAP, Brushes.Black, 116, 164)
            .DrawString("  　　 各段毎の水位低下計画量とウェルポイント本数は、下表のとおりとする。", FONTAP, Brushes.Black, 116, 184)
            ' The header band is 40 units tall, from 233 to 273, for the two-line headings at 236
            ' and 256. Rules then follow every 20 units, so with D(13)=2 they fall at 273, 293 and
            ' 313.
            .DrawLine(Pens.Black, 244, 233, 580, 233)
            J2 = D(13) + 0
            J3 = 273
            For I = 0 To J2
                J4 = J3 + I * 20
                .DrawLine(Pens.Black, 244, J4, 580, J4)
            Next
            .DrawLine(Pens.Black, 244, J3 - 40, 244, J4)
            .DrawLine(Pens.Black, 324, J3 - 40, 324, J4)
            .DrawLine(Pens.Black, 452, J3 - 40, 452, J4)
            .DrawLine(Pens.Black, 580, J3 - 40, 580, J4)
            .DrawString("ウェルポイント設置位置の座標(m)", FONTAP, Brushes.Black, 412, 216, stringFormat01)
            .DrawString("段番号", FONTAP, Brushes.Black, 284, 246, stringFormat01)
            .DrawString("水位低下計画", FONTAP, Brushes.Black, 388, 236, stringFormat01)
            .DrawString("Ds(ｍ)", FONTAP, Brushes.Black, 388, 256, stringFormat01)
            .DrawString("ｳｪﾙﾎﾟｲﾝﾄ本数", FONTAP, Brushes.Black, 516, 236, stringFormat01)
            .DrawString("Dn(本)", FONTAP, Brushes.Black, 516, 256, stringFormat01)
            J5 = 276
            ' Drawdown values start at PR(384) and wellpoint counts at PR(400), one slot per
            ' stage. The two ranges are 16 slots apart.
            J6 = 384
            J7 = 400
            For I = 1 To D(13)
                .DrawString("第" & I & "段", FONTAP, Brushes.Black, 284, J5, stringFormat01)
                .DrawString(PR(J6), FONTAP, Brushes.Black, 448, J5, stringFormat02)
                .DrawString(PR(J7), FONTAP, Brushes.Black, 540, J5, stringFormat02)
                J6 = J6 + 1
                J7 = J7 + 1
                J5 = J5 + 20
            Next
            ' The wellpoint figure uses fixed coordinates. Y1 moves every VIEWY up by 150, and
            ' WELLVIEW reads these arrays.
            VIEWX(0) = 380
            VIEWX(1) = 100
            VIEWX(2) = 180
            VIEWX(3) = 220
            VIEWX(4) = 240
            VIEWX(5) = 360
            VIEWX(6) = 390
            VIEWX(7) = 420
            VIEWX(8) = 540
            VIEWX(9) = 560
            VIEWX(10) = 660
            VIEWX(11) = 680
            VIEWX(12) = 720
            VIEWX(13) = 300
            Y1 = 150
            VIEWY(0) = 1000 - Y1
            VIEWY(1) = 660 - Y1
            VIEWY(2) = 700 - Y1
            VIEWY(3) = 760 - Y1
            VIEWY(4) = 800 - Y1
            VIEWY(5) = 860 - Y1
            VIEWY(6) = 900 - Y1
            VIEWY(7) = 840 - Y1
            VIEWY(8) = 940 - Y1
            Call WELLVIEW(e.Graphics)
            ' The caption sits 28 units below VIEWY(0), which works out to 878.
            .DrawString("図－1.3.1　ウェルポイント設置位置", FONTAP, Brushes.Black, 252, VIEWY(0) + 28)
        End With
    End Sub
    Private Sub PrintDocument4_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument4.PrintPage
        PNO = PNO + 1
        Call PrintArea(e.Graphics)
        Call DateTime(e.Graphics)
        Call PageNomber(e.Graphics)
        Call PageFootor(e.Graphics)
        With e.Graphics
            .DrawString(Str(BPNON), FONTAP, Brushes.Black, 20, 1100)
            .DrawString("  　(2)　ヘッダーパイプ設置位置", FONTAP, Brushes.Black, 116, 100)
            .DrawString("  　　 各段毎のヘッダーパイプ設置位置と延長は、下表のとおりとする。", FONTAP, Brushes.Black, 116, 132)
            ' PageCount(3) is the last stage printed on this page, and PrintDocument5 continues
            ' from the next stage. I5, I6 and I7 are copied here but never read below.
            I5 = PageCount(0)
            I6 = PageCount(1)
            I7 = PageCount(2)
            I8 = PageCount(3)
            J3 = 181
            For I = 1 To I8
                ' D(30+I) is the number of points in stage I. Rule 0 (the table top), rule 1
                ' (below the header) and rule J2 (the bottom) run the full width to x 580. The
                ' inner rules stop at 484, so the length column stays one merged cell. With 3
                ' points, rules fall at J3 through J3+80, and rules 0, 1 and 4 are full width.
                J2 = D(30 + I) + 1
                For I1 = 0 To J2
                    J4 = J3 + I1 * 20
                    If I1 <= 1 Or I1 = J2 Then
                        .DrawLine(Pens.Black, 244, J4, 580, J4)
                    Else
                        .DrawLine(Pens.Black, 244, J4, 484, J4)
                    End If
                Next
                .DrawLine(Pens.Black, 244, J3, 244, J4)
                .DrawLine(Pens.Black, 292, J3, 292, J4)
                .DrawLine(Pens.Black, 388, J3, 388, J4)
                .DrawLine(Pens.Black, 484, J3, 484, J4)
                .DrawLine(Pens.Black, 580, J3, 580, J4)
                ' D(22+I) is stage I's pipe layout, which the titles label as closed, open or
                ' open-parallel. Any other value prints no title.
                If D(23 + I - 1) = 1 Then
                    .DrawString(I & "段目ヘッダーパイプ設置位置の座標と延長(閉合型)", FONTAP, Brushes.Black, 412, J3 - 17, stringFormat01)
                ElseIf D(23 + I - 1) = 2 Then
                    .DrawString(I & "段目ヘッダーパイプ設置位置の座標と延長(開放型)", FONTAP, Brushes.Black, 412, J3 - 17, stringFormat01)
                ElseIf D(23 + I - 1) = 3 Then
                    .DrawString(I & "段目ヘッダーパイプ設置位置の座標と延長(開放並列型)", FONTAP, Brushes.Black, 412, J3 - 17, stringFormat01)
                End If
                .DrawString("番号", FONTAP, Brushes.Black, 268, J3 + 3, stringFormat01)
                .DrawString("Ｘ座標(m)", FONTAP, Brushes.Black, 340, J3 + 3, stringFormat01)
                .DrawString("Ｙ座標(m)", FONTAP, Brushes.Black, 436, J3 + 3, stringFormat01)
                .DrawString("延長Ｌ(m)", FONTAP, Brushes.Black, 532, J3 + 3, stringFormat01)
                J5 = J3 + 23
                ' Each stage has a 24-slot block of PR (12 X,Y pairs) starting at PR(416). Its
                ' length sits at PR(407+I), so stage 1's length is PR(408).
                J6 = 416 + (I - 1) * 24
                J7 = 407 + I
                For I1 = 1 To D(30 + I)
                    .DrawString(I1, FONTAP, Brushes.Black, 276, J5, stringFormat02)
                    .DrawString(PR(J6), FONTAP, Brushes.Black, 384, J5, stringFormat02)
                    .DrawString(PR(J6 + 1), FONTAP, Brushes.Black, 480, J5, stringFormat02)
                    J6 = J6 + 2
                    J5 = J5 + 20
                Next
                ' The length goes on the last data row, because J5 has already moved 20 past that
                ' row.
                .DrawString(PR(J7), FONTAP, Brushes.Black, 576, J5 - 20, stringFormat02)
                ' J4 still holds the bottom rule, so the next stage's table starts 32 units below
                ' it. That leaves room for its title at J3−17.
                J3 = J4 + 32
            Next 'I
            ' The header pipe figure goes on this page only when PageCount(4)=1. PrintDocument5
            ' draws it in every case.
            If PageCount(4) = 1 Then
                PLANX = 160
                ' The figure's position and size shrink with PageCount(2). At 12 the values are
                ' 1020, 550 and 430. At 10 they become 1004, 542 and 422.
                PLANY = 1020 - (12 - PageCount(2)) * 8
                PLANX1 = 550
                PLANY1 = 550 - (12 - PageCount(2)) * 4
                PLANSIZEX = 450
                PLANSIZEY = 430 - (12 - PageCount(2)) * 4
                Call WELL(e.Graphics)
                .DrawString("図－1.3.2　ヘッダーパイプ設置位置", FONTAP, Brushes.Black, 252, PLANY + 28)
            End If
        End With

    End Sub
    Private Sub PrintDocument5_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument5.PrintPage
        PNO = PNO + 1
        Call PrintArea(e.Graphics)
        Call DateTime(e.Graphics)
        Call PageNomber(e.Graphics)
        Call PageFootor(e.Graphics)
        With e.Graphics
            .DrawString(Str(BPNON), FONTAP, Brushes.Black, 20, 1100)
            I5 = PageCount(0)
            I6 = PageCount(1)
            I7 = PageCount(2)
            I8 = PageCount(3)
            ' Continuation tables start near the top of the page, at 100, because this page has no
            ' section heading.
            J3 = 100
            ' Stages resume after the last stage printed by PrintDocument4. If PageCount(3)
            ' already equals D(13), no table is drawn and only the figure appears.
            For I = I8 + 1 To D(13)
                J2 = D(30 + I) + 1
                For I1 = 0 To J2
                    J4 = J3 + I1 * 20
                    ' This test runs full-width rules at rules 0 and 1 and at the last two rules,
                    ' J2−1 and J2.
                    If I1 <= 1 Or I1 >= J2 - 1 Then
                        .DrawLine(Pens.Black, 244, J4, 580, J4)
                    Else
                        .DrawLine(Pens.Black, 244, J4, 484, J4)
                    End If
                Next
                .DrawLine(Pens.Black, 244, J3, 244, J4)
                .DrawLine(Pens.Black, 292, J3, 292, J4)
                .DrawLine(Pens.Black, 388, J3, 388, J4)
                .DrawLine(Pens.Black, 484, J3, 484, J4)
                .DrawLine(Pens.Black, 580, J3, 580, J4)
                If D(23 + I - 1) = 1 Then
                    .DrawString(I & "段目ヘッダーパイプ設置位置の座標と延長(閉合型)", FONTAP, Brushes.Black, 412, J3 - 17, stringFormat01)
                ElseIf D(23 + I - 1) = 2 Then
                    .DrawString(I & "段目ヘッダーパイプ設置位置の座標と延長(開放型)", FONTAP, Brushes.Black, 412, J3 - 17, stringFormat01)
                ElseIf D(23 + I - 1) = 3 Then
                    .DrawString(I & "段目ヘッダーパイプ設置位置の座標と延長(開放並列型)", FONTAP, Brushes.Black, 412, J3 - 17, stringFormat01)
                End If
                .DrawString("番号", FONTAP, Brushes.Black, 268, J3 + 3, stringFormat01)
                .DrawString("Ｘ座標(m)", FONTAP, Brushes.Black, 340, J3 + 3, stringFormat01)
                .DrawString("Ｙ座標(m)", FONTAP, Brushes.Black, 436, J3 + 3, stringFormat01)
                .DrawString("延長Ｌ(m)", FONTAP, Brushes.Black, 532, J3 + 3, stringFormat01)
                J5 = J3 + 23
                ' This uses the same PR layout as the first header pipe page: a 24-slot coordinate
                ' block per stage from PR(416), with the length at PR(407+I).
                J6 = 416 + (I - 1) * 24
                J7 = 407 + I
                For I1 = 1 To D(30 + I)
                    .DrawString(I1, FONTAP, Brushes.Black, 276, J5, stringFormat02)
                    .DrawString(PR(J6), FONTAP, Brushes.Black, 384, J5, stringFormat02)
                    .DrawString(PR(J6 + 1), FONTAP, Brushes.Black, 480, J5, stringFormat02)
                    J6 = J6 + 2
                    J5 = J5 + 20
                Next
                .DrawString(PR(J7), FONTAP, Brushes.Black, 576, J5 - 20, stringFormat02)
                J3 = J4 + 32
            Next 'I
            PLANX = 160
            ' The placement uses the difference PageCount(1) − PageCount(2). If that difference is
            ' 30, PLANY is 1020 − 10×8 = 940 and PLANY1 is 600 − 10×4 = 560.
            PLANY = 1020 - (40 - (PageCount(1) - PageCount(2))) * 8
            PLANX1 = 550
            PLANY1 = 600 - (40 - (PageCount(1) - PageCount(2))) * 4
            PLANSIZEX = 450
            PLANSIZEY = 430 - (12 - (PageCount(1) - PageCount(2))) * 4
            ' WELL reads the PLAN* values set just above. The caption uses the same PLANY+28
            ' offset as on the first page.
            Call WELL(e.Graphics)
            .DrawString("図－1.3.2　ヘッダーパイプ設置位置", FONTAP, Brushes.Black, 252, PLANY + 28)
        End With

    End Sub

End Class
