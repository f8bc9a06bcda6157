' Draws the figures for a dewatering report onto a Graphics surface supplied by the caller. WELL
' plots each well group's points on a plan with dash-dot X/Y axes, and CENTER marks the plan's
' centre with a cross. SUIIHYOU draws the grid, headings and fixed row labels of the result table,
' with one extra row when SISUI is 1. SUII draws the cross-section sketch: ground and water lines,
' drawdown curves, hatching, dimension arrows and rotated labels. All four read layout and data
' from form-level arrays and values (PLANX, LINEX, VIEWX, D, X, Y, PTEXT) and write working values
' such as X1, Y1, J and TBNO that they share.
Imports System.Drawing.Drawing2D

Partial Public Class GOPRI
    Inherits System.Windows.Forms.Form

    Private Sub WELL(ByVal WL As Graphics)
        ' GraphicsCALC runs before anything is drawn, so the axis and scale values read below are
        ' the ones it leaves behind.
        Call GraphicsCALC()
        With WL
            '座標線を描く
            Dim Hatch As Pen = New Pen(Color.Black) With {.DashStyle = Drawing2D.DashStyle.DashDot}
            ' Plan coordinates map to screen as PLANX + x·SSCALE and PLANY − y·SSCALE, so plan Y
            ' points up. Each axis runs 4 px past the origin on the negative side.
            .DrawLine(Hatch, PLANX - 4,
                             PLANY,
                             PLANX + PLANX1,
                             PLANY)
            .DrawLine(Hatch, PLANX,
                             PLANY - PLANY1 + 24,
                             PLANX,
                             PLANY + 4)
            .DrawString("X", FONTAP, Brushes.Black, PLANX + PLANX1 - 8, PLANY + 8)
            .DrawString("Y", FONTAP, Brushes.Black, PLANX - 12, PLANY - PLANY1 + 32)
            '井戸座標の描画
            For I = 1 To D(13)
                ' D(22+I) is the group's shape type and D(30+I) its point count. Types 1 and 3
                ' loop over every point, with J = count − 1. Any other type stops one point early,
                ' with J = count − 2, because its last point is drawn as the far end of the final
                ' segment.
                If D(22 + I) = 1 Or D(22 + I) = 3 Then
                    ' For example, type 1 with 4 points gives J = 3, drawing segments 0–1, 1–2,
                    ' 2–3 and then 3–0.
                    J = D(30 + I) - 1
                Else
                    ' For example, type 2 with 4 points gives J = 2, drawing segments 0–1, 1–2 and
                    ' 2–3 as an open line.
                    J = D(30 + I) - 2
                End If
                For I1 = 0 To J
                    X1 = PLANX + X(I, I1) * SSCALE : Y1 = PLANY - Y(I, I1) * SSCALE
                    ' Only type 1 closes the shape, by joining the last point back to point 0.
                    If I1 = J And D(22 + I) = 1 Then
                        X2 = PLANX + X(I, 0) * SSCALE : Y2 = PLANY - Y(I, 0) * SSCALE
                    Else
                        X2 = PLANX + X(I, I1 + 1) * SSCALE : Y2 = PLANY - Y(I, I1 + 1) * SSCALE
                    End If
                    ' In VB, + binds tighter than &, so I1 + 1 is added before concatenation and
                    ' the label shows a 1-based number. Group 2, index 0 at (5,3) reads
                    ' "2-1(5,3)".
                    TBNO = I & "-" & I1 + 1 & "(" & X(I, I1) & "," & Y(I, I1) & ")"
                    If D(22 + I) = 3 Then   '線対称の場合一列の座標を出す
                        ' Only the segments starting at indices 0 and 2 are drawn. With four
                        ' points this gives two separate lines, 0–1 and 2–3, while every point
                        ' still gets its circle and label.
                        If I1 = 0 Or I1 = 2 Then
                            .DrawLine(Pens.Black, X1, Y1, X2, Y2)
                        End If
                    Else
                        .DrawLine(Pens.Black, X1, Y1, X2, Y2)
                    End If
                    ' The circle's bounding box starts 3 px up and left of the point, so a 6 px
                    ' circle is centred on it.
                    .DrawEllipse(Pens.Black, X1 - 3, Y1 - 3, 6, 6)
                    .DrawString(TBNO, FONTAP, Brushes.Black, X1, Y1)
                    ' For open shapes the loop never visits the last point as I1. It is labelled
                    ' and circled here, numbered I1 + 2.
                    If I1 = J And D(22 + I) = 2 Then
                        TBNO = I & "-" & I1 + 2 & "(" & X(I, I1 + 1) & "," &
                                                                Y(I, I1 + 1) & ")"
                        .DrawString(TBNO, FONTAP, Brushes.Black, X2, Y2)
                        .DrawEllipse(Pens.Black, X2 - 3, Y2 - 3, 6, 6)
                    End If
                Next
            Next
            ' Only the pen created with New is disposed; the stock Pens and Brushes objects are
            ' shared and must not be.
            Hatch.Dispose()
        End With
    End Sub

    Private Sub CENTER(ByVal CE As Graphics)
        With CE
            ' CENTER does not call GraphicsCALC, so it uses PLANX, PLANY and SSCALE as they
            ' currently stand. The cross is placed at D(21), D(22) with the same mapping as the
            ' wells.
            X1 = PLANX + D(21) * SSCALE : Y1 = PLANY - D(22) * SSCALE
            ' The two diagonals span ±8 px, forming a 16 px X centred on the point.
            .DrawLine(Pens.Black, X1 - 8, Y1 + 8, X1 + 8, Y1 - 8)
            .DrawLine(Pens.Black, X1 - 8, Y1 - 8, X1 + 8, Y1 + 8)
            ' The label text comes from PR(708) and PR(709), not from the D values used to place
            ' the cross. It is drawn 24 px above the cross.
            TBNO = "排水計画中心 (" & PR(708) & "," & PR(709) & ")"
            .DrawString(TBNO, FONTAP, Brushes.Black, X1, Y1 - 24)
        End With
    End Sub

    Private Sub POINT(ByVal PT As Graphics)
    End Sub

    Private Sub SUIIHYOU(ByVal SH As Graphics)
        With SH
            ' When SISUI is 1 the table gains a みなし影響半径 row. The grid then extends one 32 px row
            ' past LINEY(2), and every later row shifts down by 32.
            If SISUI = 1 Then
                ' Horizontal rules are spaced 32 px apart, matching the row pitch used for the
                ' labels below.
                For I = LINEY(1) To LINEY(2) + 32 Step 32
                    .DrawLine(Pens.Black, LINEX(1), I, LINEX(5), I)
                Next
                ' Five vertical lines at LINEX(1)…LINEX(5) form four columns: item, symbol, unit
                ' and result.
                For I = 1 To 5
                    .DrawLine(Pens.Black, LINEX(I), LINEY(1), LINEX(I), LINEY(2) + 32)
                Next
                ' Headings and symbols are drawn at the midpoint of their column, with
                ' stringFormat01 controlling how the text sits on that point.
                .DrawString("項　　　　　　　　 目", FONTAP, Brushes.Black, (LINEX(1) + LINEX(2)) / 2, LINEY(3), stringFormat01)
                .DrawString("記号", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, LINEY(3), stringFormat01)
                .DrawString("単位", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, LINEY(3), stringFormat01)
                .DrawString("結　 　 果", FONTAP, Brushes.Black, (LINEX(4) + LINEX(5)) / 2, LINEY(3), stringFormat01)
                ' J1 is the top of the first data row, and each following label is placed 32 px
                ' further down.
                J1 = LINEY(4)
                .DrawString("影響半径", FONTAP, Brushes.Black, LINEX(1) + 8, J1)
                .DrawString("みなし影響半径", FONTAP, Brushes.Black, LINEX(1) + 8, J1 + 32)
                .DrawString("仮想井戸半径", FONTAP, Brushes.Black, LINEX(1) + 8, J1 + 64)
                .DrawString("初期水位から帯水層下端までの深さ", FONTAP, Brushes.Black, LINEX(1) + 8, J1 + 96)
                .DrawString("計画水位低下量", FONTAP, Brushes.Black, LINEX(1) + 8, J1 + 128)
                .DrawString("計算水位低下量", FONTAP, Brushes.Black, LINEX(1) + 8, J1 + 160)
                .DrawString("Ｒ", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, LINEY(4), stringFormat01)
                .DrawString("Ｒ'", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, LINEY(4) + 32, stringFormat01)
                .DrawString("ｒ", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, LINEY(4) + 64, stringFormat01)
                .DrawString("Ｈ", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, LINEY(4) + 96, stringFormat01)
                .DrawString("Ｓ", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, LINEY(4) + 128, stringFormat01)
                .DrawString("ＳＤ", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, LINEY(4) + 160, stringFormat01)
                ' Every row gets the unit ｍ. The loop's end matches the grid's extra row so that
                ' each label has a cell.
                For I = LINEY(4) To LINEY(5) + 32 Step 32
                    .DrawString("ｍ", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, I, stringFormat01)
                Next
            Else
                ' Without the extra row the grid stops at LINEY(2), and each label from 仮想井戸半径
                ' onward sits one row higher than in the SISUI = 1 layout.
                For I = LINEY(1) To LINEY(2) Step 32
                    .DrawLine(Pens.Black, LINEX(1), I, LINEX(5), I)
                Next
                For I = 1 To 5
                    .DrawLine(Pens.Black, LINEX(I), LINEY(1), LINEX(I), LINEY(2))
                Next
                .DrawString("項　　　　　　　　 目", FONTAP, Brushes.Black, (LINEX(1) + LINEX(2)) / 2, LINEY(3), stringFormat01)
                .DrawString("記号", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, LINEY(3), stringFormat01)
                .DrawString("単位", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, LINEY(3), stringFormat01)
                .DrawString("結　 　 果", FONTAP, Brushes.Black, (LINEX(4) + LINEX(5)) / 2, LINEY(3), stringFormat01)
                J1 = LINEY(4)
                .DrawString("影響半径", FONTAP, Brushes.Black, LINEX(1) + 8, J1)
                .DrawString("仮想井戸半径", FONTAP, Brushes.Black, LINEX(1) + 8, J1 + 32)
                .DrawString("初期水位から帯水層下端までの深さ", FONTAP, Brushes.Black, LINEX(1) + 8, J1 + 64)
                .DrawString("計画水位低下量", FONTAP, Brushes.Black, LINEX(1) + 8, J1 + 96)
                .DrawString("計算水位低下量", FONTAP, Brushes.Black, LINEX(1) + 8, J1 + 128)
                .DrawString("Ｒ", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, LINEY(4), stringFormat01)
                .DrawString("ｒ", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, LINEY(4) + 32, stringFormat01)
                .DrawString("Ｈ", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, LINEY(4) + 64, stringFormat01)
                .DrawString("Ｓ", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, LINEY(4) + 96, stringFormat01)
                .DrawString("ＳＤ", FONTAP, Brushes.Black, (LINEX(2) + LINEX(3)) / 2, LINEY(4) + 128, stringFormat01)
                For I = LINEY(4) To LINEY(5) Step 32
                    .DrawString("ｍ", FONTAP, Brushes.Black, (LINEX(3) + LINEX(4)) / 2, I, stringFormat01)
                Next
            End If
        End With
    End Sub

    Private Sub SUII(ByVal SU As Graphics)
        With SU
            Dim Hatch As Pen = New Pen(Color.Black) With {.DashStyle = Drawing2D.DashStyle.DashDot}
            Dim Hatch1 As HatchBrush = New HatchBrush(HatchStyle.BackwardDiagonal,
                                                                      Color.Black)
            ' The VIEWY values are the section's horizontal levels: 1 is the top, 2 the water
            ' level, 0 the bottom. VIEWX(4) and VIEWX(5) are the walls of the single equivalent
            ' well.
            .DrawLine(Pens.Black, VIEWX(1), VIEWY(1), VIEWX(12), VIEWY(1))   '上端線 実線
            .DrawLine(Hatch, VIEWX(1), VIEWY(2), VIEWX(12), VIEWY(2))   '水位線 一点鎖線
            .DrawLine(Pens.Black, VIEWX(5), VIEWY(3), VIEWX(12), VIEWY(3))    '第三層
            .DrawLine(Pens.Black, VIEWX(5), VIEWY(5), VIEWX(11), VIEWY(5))    '第五層
            .DrawLine(Pens.Black, VIEWX(1), VIEWY(0), VIEWX(12), VIEWY(0))   '下端線
            .DrawLine(Pens.Black, VIEWX(4), VIEWY(1), VIEWX(4), VIEWY(0))     '左端線
            .DrawLine(Pens.Black, VIEWX(5), VIEWY(1), VIEWX(5), VIEWY(0))     '右端線

            '水位曲線を描く
            .DrawBezier(Pens.Black, VIEWX(2), VIEWY(2),
                                CSng(VIEWX(2) + (VIEWX(4) - VIEWX(2)) * 0.7),
                                CSng(VIEWY(2) + (VIEWY(25) - VIEWY(2)) * 0.16),
                                CSng(VIEWX(2) + (VIEWX(4) - VIEWX(2)) * 0.9),
                                CSng(VIEWY(2) + (VIEWY(25) - VIEWY(2)) * 0.7),
                                VIEWX(4), VIEWY(25))
            ' This curve mirrors the left one. Its control points are measured back from VIEWX(7)
            ' toward the right wall, so both sides meet the wall at VIEWY(25).
            .DrawBezier(Pens.Black, VIEWX(7), VIEWY(2),
                                CSng(VIEWX(7) - (VIEWX(7) - VIEWX(5)) * 0.7),
                                CSng(VIEWY(2) + (VIEWY(25) - VIEWY(2)) * 0.16),
                                CSng(VIEWX(7) - (VIEWX(7) - VIEWX(5)) * 0.9),
                                CSng(VIEWY(2) + (VIEWY(25) - VIEWY(2)) * 0.7),
                                VIEWX(5), VIEWY(25))
            '右側
            For I = 0 To 15
                ' Each hatch stroke climbs 8 px over 4 px, and strokes repeat every 4 px. The 16
                ' strokes on the right cover 64 px of the top line; the 141 on the left cover 564
                ' px of the bottom line.
                .DrawLine(Pens.Black, VIEWX(6) + I * 4, VIEWY(1) + 8,
                                 VIEWX(6) + (I + 1) * 4, VIEWY(1))
            Next
            '左側
            For I = 0 To 140
                .DrawLine(Pens.Black, VIEWX(2) + I * 4, VIEWY(0) + 8,
                                 VIEWX(2) + (I + 1) * 4, VIEWY(0))
            Next
            ' X1 and Y1 are reused as arrowhead sizes: 2 px half-width across the shaft and 4 px
            ' along it. Horizontal arrows swap them, moving Y1 along and X1 across.
            X1 = 2 : Y1 = 4
            .DrawLine(Pens.Black, VIEWX(10), VIEWY(2), VIEWX(10), VIEWY(3))    '矢印　第二水位低下量
            .DrawLine(Pens.Black, VIEWX(10), VIEWY(2), VIEWX(10) - X1, VIEWY(2) + Y1)
            .DrawLine(Pens.Black, VIEWX(10), VIEWY(2), VIEWX(10) + X1, VIEWY(2) + Y1)
            .DrawLine(Pens.Black, VIEWX(10), VIEWY(3), VIEWX(10) - X1, VIEWY(3) - Y1)
            .DrawLine(Pens.Black, VIEWX(10), VIEWY(3), VIEWX(10) + X1, VIEWY(3) - Y1)
            .DrawLine(Pens.Black, VIEWX(11), VIEWY(2), VIEWX(11), VIEWY(0))    '矢印　計算水位低下量
            .DrawLine(Pens.Black, VIEWX(11), VIEWY(2), VIEWX(11) - X1, VIEWY(2) + Y1)
            .DrawLine(Pens.Black, VIEWX(11), VIEWY(2), VIEWX(11) + X1, VIEWY(2) + Y1)
            .DrawLine(Pens.Black, VIEWX(11), VIEWY(0), VIEWX(11) - X1, VIEWY(0) - Y1)
            .DrawLine(Pens.Black, VIEWX(11), VIEWY(0), VIEWX(11) + X1, VIEWY(0) - Y1)
            ' The radius-of-influence dimension runs between the two walls at VIEWY(7). The
            ' extension lines below it drop from the bottom line to that level.
            .DrawLine(Pens.Black, VIEWX(4), VIEWY(7), VIEWX(5), VIEWY(7))     '影響半径
            .DrawLine(Pens.Black, VIEWX(4), VIEWY(0), VIEWX(4), VIEWY(7))
            .DrawLine(Pens.Black, VIEWX(5), VIEWY(0), VIEWX(5), VIEWY(7))
            .DrawLine(Pens.Black, VIEWX(4), VIEWY(7), VIEWX(4) + Y1, VIEWY(7) - X1)
            .DrawLine(Pens.Black, VIEWX(4), VIEWY(7), VIEWX(4) + Y1, VIEWY(7) + X1)
            .DrawLine(Pens.Black, VIEWX(5), VIEWY(7), VIEWX(5) - Y1, VIEWY(7) - X1)
            .DrawLine(Pens.Black, VIEWX(5), VIEWY(7), VIEWX(5) - Y1, VIEWY(7) + X1)
            .DrawLine(Pens.Black, VIEWX(9), VIEWY(2), VIEWX(9), VIEWY(5))    'みなし影響半径
            .DrawLine(Pens.Black, VIEWX(9), VIEWY(2), VIEWX(9) - X1, VIEWY(2) + Y1)
            .DrawLine(Pens.Black, VIEWX(9), VIEWY(2), VIEWX(9) + X1, VIEWY(2) + Y1)
            .DrawLine(Pens.Black, VIEWX(9), VIEWY(5), VIEWX(9) - X1, VIEWY(5) - Y1)
            .DrawLine(Pens.Black, VIEWX(9), VIEWY(5), VIEWX(9) + X1, VIEWY(5) - Y1)
            .DrawLine(Pens.Black, VIEWX(0), VIEWY(1), VIEWX(0), VIEWY(4))    '五層の深さ
            .DrawLine(Pens.Black, VIEWX(7), VIEWY(1), VIEWX(7), VIEWY(4))
            .DrawLine(Pens.Black, VIEWX(0), VIEWY(4), VIEWX(7), VIEWY(4))
            .DrawLine(Pens.Black, VIEWX(0), VIEWY(4), VIEWX(0) + Y1, VIEWY(4) - X1)
            .DrawLine(Pens.Black, VIEWX(0), VIEWY(4), VIEWX(0) + Y1, VIEWY(4) + X1)
            .DrawLine(Pens.Black, VIEWX(7), VIEWY(4), VIEWX(7) - Y1, VIEWY(4) - X1)
            .DrawLine(Pens.Black, VIEWX(7), VIEWY(4), VIEWX(7) - Y1, VIEWY(4) + X1)
            ' PTEXT(17) is centred over the horizontal depth dimension, 16 px above it.
            .DrawString(PTEXT(17), FONTAP, Brushes.Black, (VIEWX(0) + VIEWX(7)) / 2, VIEWY(4) - 16, stringFormat01)
            .DrawString(PTEXT(21), FONTAP, Brushes.Black, VIEWX(0), VIEWY(7) - 16, stringFormat01)
            ' This clears any transform left on the surface before the rotated labels are set up,
            ' so that each translation starts from screen coordinates.
            .ResetTransform()    '回転ｳｨﾝﾄﾞｳの座標を戻す

            ' The origin is pushed Len × 4 px below the dimension's midpoint. Text rotated −90°
            ' then runs upward from there. For example, a 10-character label starts 40 px below
            ' the midpoint, which centres it if glyphs average 8 px.
            LINE1 = Len(PTEXT(18)) * 4
            .TranslateTransform(VIEWX(10) - 16, (VIEWY(2) + VIEWY(3)) / 2 + LINE1)
            ' A negative angle turns the text counter-clockwise, so it reads bottom to top beside
            ' the vertical arrow, 16 px to its left.
            .RotateTransform(-90)
            .DrawString(PTEXT(18), FONTAP, Brushes.Black, 0, 0)
            ' Resetting after each rotated label matters. Otherwise the next TranslateTransform
            ' and RotateTransform would compound with this one.
            .ResetTransform() '回転ｳｨﾝﾄﾞｳの座標を戻す

            LINE1 = Len(PTEXT(20)) * 4
            .TranslateTransform(VIEWX(11) - 16, (VIEWY(2) + VIEWY(0)) / 2 + LINE1)
            .RotateTransform(-90)
            .DrawString(PTEXT(20), FONTAP, Brushes.Black, 0, 0)
            .ResetTransform() '回転ｳｨﾝﾄﾞｳの座標を戻す

            LINE1 = Len(PTEXT(19)) * 4
            .TranslateTransform(VIEWX(9) - 16, (VIEWY(5) + VIEWY(2)) / 2 + LINE1)
            .RotateTransform(-90)
            .DrawString(PTEXT(19), FONTAP, Brushes.Black, 0, 0)
            .ResetTransform() '回転ｳｨﾝﾄﾞｳの座標を戻す

            .DrawString("図－2.4.1　単一井戸とみなした場合の水位低下分布", FONTAP, Brushes.Black, VIEWX(0), VIEWY(7) + 48, stringFormat01)
            ' Each groundwater mark is an inverted triangle, 8 px wide and 8 px tall, with its
            ' apex on the level. Below it are three shorter lines, 30, 20 and 10 px long, spaced 3
            ' px apart.
            X2 = 4 : Y2 = 8   '地下水の描画
            .DrawLine(Pens.Black, VIEWX(3) - X2, VIEWY(2) - Y2, VIEWX(3) + X2, VIEWY(2) - Y2)
            .DrawLine(Pens.Black, VIEWX(3), VIEWY(2), VIEWX(3) - X2, VIEWY(2) - Y2)
            .DrawLine(Pens.Black, VIEWX(3), VIEWY(2), VIEWX(3) + X2, VIEWY(2) - Y2)
            .DrawLine(Pens.Black, VIEWX(3) - 15, VIEWY(2) + 3, VIEWX(3) + 15, VIEWY(2) + 3)
            .DrawLine(Pens.Black, VIEWX(3) - 10, VIEWY(2) + 6, VIEWX(3) + 10, VIEWY(2) + 6)
            .DrawLine(Pens.Black, VIEWX(3) - 5, VIEWY(2) + 9, VIEWX(3) + 5, VIEWY(2) + 9)

            ' At VIEWY(6) no water line is already drawn, so this mark adds its own 40 px level
            ' line. The mark at VIEWY(2) sits on the dash-dot water line instead.
            .DrawLine(Pens.Black, VIEWX(0) - X2, VIEWY(6) - Y2, VIEWX(0) + X2, VIEWY(6) - Y2)
            .DrawLine(Pens.Black, VIEWX(0), VIEWY(6), VIEWX(0) - X2, VIEWY(6) - Y2)
            .DrawLine(Pens.Black, VIEWX(0), VIEWY(6), VIEWX(0) + X2, VIEWY(6) - Y2)
            .DrawLine(Pens.Black, VIEWX(0) - 20, VIEWY(6), VIEWX(0) + 20, VIEWY(6))
            .DrawLine(Pens.Black, VIEWX(0) - 15, VIEWY(6) + 3, VIEWX(0) + 15, VIEWY(6) + 3)
            .DrawLine(Pens.Black, VIEWX(0) - 10, VIEWY(6) + 6, VIEWX(0) + 10, VIEWY(6) + 6)
            .DrawLine(Pens.Black, VIEWX(0) - 5, VIEWY(6) + 9, VIEWX(0) + 5, VIEWY(6) + 9)
            ' Both objects created with New in this method are disposed here, after the last
            ' drawing call that could use them.
            Hatch.Dispose() : Hatch1.Dispose()
        End With
    End Sub
End Class
