' Paints fixed sketches onto a Graphics supplied by the caller, so the caller decides when and
' where they are drawn. WELLVIEW places every shape by indexing the VIEWX and VIEWY coordinate
' arrays, so those must be filled before it runs, and moving one entry moves every shape tied to
' it. It draws layer lines, two vertical pipes ending in rectangles, Bezier curves between them,
' hatch ticks, dimension arrows and water-level symbols with labels. VIEW1 instead loads the image
' at GRAPPATH and draws it at PLANX, PLANY.
Imports System.Drawing.Drawing2D

Partial Public Class GOPRI
    Inherits System.Windows.Forms.Form

    '--------
    '文字列用宣言
    '--------

    '------
    'フォント
    '------

    '------------------------
    'GALRIVIO工法計算ページ
    '------------------------
    'GALRIVIO工法計算ページ1ビュー
    Private Sub WELLVIEW(ByVal WV As System.Drawing.Graphics)

        ' The dash-dot pen is used only for the line at VIEWY(2), the level the 初期水位 label points
        ' to.
        Dim MYPEN01 As Pen
        Dim MYHB As HatchBrush
        MYPEN01 = New Pen(Color.Black)
        MYHB = New HatchBrush(HatchStyle.BackwardDiagonal, Color.Black)

        '----------------
        'ペン設定
        '----------------
        'ペンタイプ設定
        MYPEN01.DashStyle = DashStyle.DashDot

        '-----------------------
        '帯水層のスケッチを描く
        '-----------------------

        WV.DrawLine(Pens.Black, VIEWX(1), VIEWY(0), VIEWX(12), VIEWY(0))

        ' A stepped line descends from VIEWY(1) to VIEWY(3) to VIEWY(5), each drop a slanted
        ' segment one VIEWX column wide.
        WV.DrawLine(Pens.Black, VIEWX(1), VIEWY(1), VIEWX(4), VIEWY(1))
        WV.DrawLine(Pens.Black, VIEWX(4), VIEWY(1), VIEWX(5), VIEWY(3))
        WV.DrawLine(Pens.Black, VIEWX(5), VIEWY(3), VIEWX(7), VIEWY(3))
        WV.DrawLine(Pens.Black, VIEWX(7), VIEWY(3), VIEWX(8), VIEWY(5))
        WV.DrawLine(Pens.Black, VIEWX(8), VIEWY(5), VIEWX(12), VIEWY(5))

        WV.DrawLine(MYPEN01, VIEWX(1), VIEWY(2), VIEWX(12), VIEWY(2))

        ' These lines begin where the steps reach VIEWX(5) and VIEWX(8), not at the left edge.
        WV.DrawLine(Pens.Black, VIEWX(5), VIEWY(4), VIEWX(12), VIEWY(4))
        WV.DrawLine(Pens.Black, VIEWX(8), VIEWY(6), VIEWX(12), VIEWY(6))

        ' The first pipe runs from VIEWY(1) to VIEWY(7). The rectangle is centred on it (x minus
        ' 5, width 10) and extends 39 px below VIEWY(7). The bottom of the 6 px circle touches
        ' VIEWY(1).
        WV.DrawLine(Pens.Black, VIEWX(3), VIEWY(1), VIEWX(3), VIEWY(7))
        WV.DrawRectangle(Pens.Black, VIEWX(3) - 5, VIEWY(7), 10, 39)
        WV.DrawEllipse(Pens.Black, VIEWX(3) - 3, VIEWY(1) - 6, 6, 6)

        ' Same pipe shape at VIEWX(6), from the step level VIEWY(3) down to VIEWY(8).
        WV.DrawLine(Pens.Black, VIEWX(6), VIEWY(3), VIEWX(6), VIEWY(8))
        WV.DrawRectangle(Pens.Black, VIEWX(6) - 5, VIEWY(8), 10, 39)
        WV.DrawEllipse(Pens.Black, VIEWX(6) - 3, VIEWY(3) - 6, 6, 6)

        ' Control points sit 70% across and 16% down, then 90% across and 70% down. The curve
        ' therefore leaves nearly level and turns steep near the rectangle. With VIEWX(1)=100,
        ' VIEWX(3)=200, VIEWY(4)=300 and VIEWY(7)=400, the points are (100,300), (166.5,316),
        ' (185.5,370) and (195,400).
        WV.DrawBezier(Pens.Black, VIEWX(1), VIEWY(4),
                                  VIEWX(1) + ((VIEWX(3) - 5) - VIEWX(1)) * 0.7,
                                  VIEWY(4) + (VIEWY(7) - VIEWY(4)) * 0.16,
                                  VIEWX(1) + ((VIEWX(3) - 5) - VIEWX(1)) * 0.9,
                                  VIEWY(4) + (VIEWY(7) - VIEWY(4)) * 0.7,
                                  VIEWX(3) - 5, VIEWY(7))
        ' Comes in from VIEWX(5) on the right and ends at the rectangle's right edge, VIEWX(3)+5.
        ' Its control points step left by 60% and 90% of VIEWX(5) - VIEWX(3) + 5.
        WV.DrawBezier(Pens.Black, VIEWX(5), VIEWY(4),
                                  VIEWX(5) - (VIEWX(5) - VIEWX(3) + 5) * 0.6,
                                  VIEWY(4) + (VIEWY(7) - VIEWY(4)) * 0.16,
                                  VIEWX(5) - (VIEWX(5) - VIEWX(3) + 5) * 0.9,
                                  VIEWY(4) + (VIEWY(7) - VIEWY(4)) * 0.7,
                                  VIEWX(3) + 5, VIEWY(7))
        ' Links the first rectangle's right edge at VIEWY(7) to the second's left edge at
        ' VIEWY(8). The control-point span simplifies to VIEWX(6) - VIEWX(3).
        WV.DrawBezier(Pens.Black, VIEWX(3) + 5, VIEWY(7),
                                  VIEWX(3) + 5 + ((VIEWX(6) - 5) - VIEWX(3) + 5) * 0.7,
                                  VIEWY(7) + (VIEWY(8) - VIEWY(7)) * 0.16,
                                  VIEWX(3) + 5 + ((VIEWX(6) - 5) - VIEWX(3) + 5) * 0.9,
                                  VIEWY(7) + (VIEWY(8) - VIEWY(7)) * 0.7,
                                  VIEWX(6) - 5, VIEWY(8))
        WV.DrawBezier(Pens.Black, VIEWX(8), VIEWY(6),
                                  VIEWX(8) - (VIEWX(8) - VIEWX(6) + 5) * 0.6,
                                  VIEWY(6) + (VIEWY(8) - VIEWY(6)) * 0.16,
                                  VIEWX(8) - (VIEWX(8) - VIEWX(6) + 5) * 0.9,
                                  VIEWY(6) + (VIEWY(8) - VIEWY(6)) * 0.7,
                                  VIEWX(6) + 5, VIEWY(8))
        '------
        '掘削底面の線
        '------
        For I = 0 To 15
            ' Sixteen strokes, each rising 8 px over 4 px. Each stroke starts at the x where the
            ' last ended but 8 px lower, so they read as separate slashes covering 64 px from
            ' VIEWX(1)+10.
            WV.DrawLine(Pens.Black, VIEWX(1) + 10 + I * 4, VIEWY(1) + 8, VIEWX(1) + 10 + (I + 1) * 4, VIEWY(1))
        Next

        '------
        '地表面の線
        '------
        For I = 0 To 140
            ' Same slash pattern under VIEWY(0) with 141 strokes, covering 564 px whatever
            ' VIEWX(12) is.
            WV.DrawLine(Pens.Black, VIEWX(1) + 10 + I * 4, VIEWY(0) + 8, VIEWX(1) + 10 + (I + 1) * 4, VIEWY(0))
        Next

        '---------------------
        '寸法矢印を描く
        '----------------------
        X1 = 2
        ' X1 is the sideways offset and Y1 the length of each arrowhead wing, in pixels.
        Y1 = 4

        ' Each arrow is a shaft plus two wings per end. Wings at the first-named end go Y1 px
        ' toward larger y, and those at the second end go Y1 px toward smaller y.
        WV.DrawLine(Pens.Black, VIEWX(2), VIEWY(1), VIEWX(2), VIEWY(2))
        WV.DrawLine(Pens.Black, VIEWX(2), VIEWY(1), VIEWX(2) - X1, VIEWY(1) + Y1)
        WV.DrawLine(Pens.Black, VIEWX(2), VIEWY(1), VIEWX(2) + X1, VIEWY(1) + Y1)
        WV.DrawLine(Pens.Black, VIEWX(2), VIEWY(2), VIEWX(2) - X1, VIEWY(2) - Y1)
        WV.DrawLine(Pens.Black, VIEWX(2), VIEWY(2), VIEWX(2) + X1, VIEWY(2) - Y1)

        WV.DrawLine(Pens.Black, VIEWX(10), VIEWY(2), VIEWX(10), VIEWY(4))
        WV.DrawLine(Pens.Black, VIEWX(10), VIEWY(2), VIEWX(10) - X1, VIEWY(2) + Y1)
        WV.DrawLine(Pens.Black, VIEWX(10), VIEWY(2), VIEWX(10) + X1, VIEWY(2) + Y1)
        WV.DrawLine(Pens.Black, VIEWX(10), VIEWY(4), VIEWX(10) - X1, VIEWY(4) - Y1)
        WV.DrawLine(Pens.Black, VIEWX(10), VIEWY(4), VIEWX(10) + X1, VIEWY(4) - Y1)

        WV.DrawLine(Pens.Black, VIEWX(10), VIEWY(6), VIEWX(10), VIEWY(4))
        WV.DrawLine(Pens.Black, VIEWX(10), VIEWY(4), VIEWX(10) - X1, VIEWY(4) + Y1)
        WV.DrawLine(Pens.Black, VIEWX(10), VIEWY(4), VIEWX(10) + X1, VIEWY(4) + Y1)
        WV.DrawLine(Pens.Black, VIEWX(10), VIEWY(6), VIEWX(10) - X1, VIEWY(6) - Y1)
        WV.DrawLine(Pens.Black, VIEWX(10), VIEWY(6), VIEWX(10) + X1, VIEWY(6) - Y1)

        WV.DrawLine(Pens.Black, VIEWX(11), VIEWY(2), VIEWX(11), VIEWY(0))
        WV.DrawLine(Pens.Black, VIEWX(11), VIEWY(2), VIEWX(11) - X1, VIEWY(2) + Y1)
        WV.DrawLine(Pens.Black, VIEWX(11), VIEWY(2), VIEWX(11) + X1, VIEWY(2) + Y1)
        WV.DrawLine(Pens.Black, VIEWX(11), VIEWY(0), VIEWX(11) - X1, VIEWY(0) - Y1)
        WV.DrawLine(Pens.Black, VIEWX(11), VIEWY(0), VIEWX(11) + X1, VIEWY(0) - Y1)
        '-------------
        '矢印を描く
        '-------------
        WV.DrawString("GL", FONTAP, Brushes.Black, VIEWX(2), (VIEWY(1) + VIEWY(2)) / 2 - 8, stringFormat02)
        ' Each label's y is the midpoint of its two levels minus 8. For example, VIEWY(2)=160 and
        ' VIEWY(4)=240 put Ds1 at y=192. stringFormat02 governs how the text sits against that
        ' point.
        WV.DrawString("Ds1", FONTAP, Brushes.Black, VIEWX(10), (VIEWY(2) + VIEWY(4)) / 2 - 8, stringFormat02)
        WV.DrawString("Ds2", FONTAP, Brushes.Black, VIEWX(10), (VIEWY(4) + VIEWY(6)) / 2 - 8, stringFormat02)
        WV.DrawString("H", FONTAP, Brushes.Black, VIEWX(11), (VIEWY(2) + VIEWY(0)) / 2 - 8, stringFormat02)

        '--------
        '水位を描く
        '--------
        X2 = 4
        ' X2 is half the triangle's top width and Y2 its height, with the apex on the level line.
        Y2 = 8

        ' Triangle above VIEWY(2), then bars 30, 20 and 10 px wide at 3, 6 and 9 px below it.
        WV.DrawLine(Pens.Black, VIEWX(9) - X2, VIEWY(2) - Y2, VIEWX(9) + X2, VIEWY(2) - Y2)
        WV.DrawLine(Pens.Black, VIEWX(9), VIEWY(2), VIEWX(9) - X2, VIEWY(2) - Y2)
        WV.DrawLine(Pens.Black, VIEWX(9), VIEWY(2), VIEWX(9) + X2, VIEWY(2) - Y2)
        WV.DrawLine(Pens.Black, VIEWX(9) - 15, VIEWY(2) + 3, VIEWX(9) + 15, VIEWY(2) + 3)
        WV.DrawLine(Pens.Black, VIEWX(9) - 10, VIEWY(2) + 6, VIEWX(9) + 10, VIEWY(2) + 6)
        WV.DrawLine(Pens.Black, VIEWX(9) - 5, VIEWY(2) + 9, VIEWX(9) + 5, VIEWY(2) + 9)

        ' Only the VIEWY(6) symbol adds a 40 px bar on the level itself.
        WV.DrawLine(Pens.Black, VIEWX(9) - X2, VIEWY(6) - Y2, VIEWX(9) + X2, VIEWY(6) - Y2)
        WV.DrawLine(Pens.Black, VIEWX(9), VIEWY(6), VIEWX(9) - X2, VIEWY(6) - Y2)
        WV.DrawLine(Pens.Black, VIEWX(9), VIEWY(6), VIEWX(9) + X2, VIEWY(6) - Y2)
        WV.DrawLine(Pens.Black, VIEWX(9) - 20, VIEWY(6), VIEWX(9) + 20, VIEWY(6))
        WV.DrawLine(Pens.Black, VIEWX(9) - 15, VIEWY(6) + 3, VIEWX(9) + 15, VIEWY(6) + 3)
        WV.DrawLine(Pens.Black, VIEWX(9) - 10, VIEWY(6) + 6, VIEWX(9) + 10, VIEWY(6) + 6)
        WV.DrawLine(Pens.Black, VIEWX(9) - 5, VIEWY(6) + 9, VIEWX(9) + 5, VIEWY(6) + 9)

        WV.DrawLine(Pens.Black, VIEWX(9) - X2, VIEWY(4) - Y2, VIEWX(9) + X2, VIEWY(4) - Y2)
        WV.DrawLine(Pens.Black, VIEWX(9), VIEWY(4), VIEWX(9) - X2, VIEWY(4) - Y2)
        WV.DrawLine(Pens.Black, VIEWX(9), VIEWY(4), VIEWX(9) + X2, VIEWY(4) - Y2)
        WV.DrawLine(Pens.Black, VIEWX(9) - 15, VIEWY(4) + 3, VIEWX(9) + 15, VIEWY(4) + 3)
        WV.DrawLine(Pens.Black, VIEWX(9) - 10, VIEWY(4) + 6, VIEWX(9) + 10, VIEWY(4) + 6)
        WV.DrawLine(Pens.Black, VIEWX(9) - 5, VIEWY(4) + 9, VIEWX(9) + 5, VIEWY(4) + 9)

        ' Without a StringFormat the point is the text's top-left corner. 初期水位 is placed from
        ' VIEWX(7), while its symbol is at VIEWX(9).
        WV.DrawString("初期水位", FONTAP, Brushes.Black, VIEWX(7) + 16, VIEWY(2) - 16)
        WV.DrawString("低下水位", FONTAP, Brushes.Black, VIEWX(9) + 16, VIEWY(6) - 16)
        ' Only objects created here are disposed; Pens.Black and Brushes.Black are shared system
        ' objects.
        MYPEN01.Dispose() : MYHB.Dispose()
    End Sub

    '----------
    '文章
    '----------
    Private Sub SENTENCE()
    End Sub
    '------------
    'ペットボトル
    '------------
    Private Sub VIEW1(ByVal VI1 As System.Drawing.Graphics)
        Dim BITMAP0 As Bitmap
        ' The figure is read through a FileStream, which takes GRAPPATH's backslash under Mono as
        ' on Windows. The Bitmap constructor throws if the file is not an image.
        Using FIGURE As New System.IO.FileStream(GRAPPATH, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            ' GDI+ needs the source stream open while a Bitmap built from it is used, so drawing
            ' and disposal stay inside the Using block.
            BITMAP0 = New Bitmap(FIGURE)
            ' This DrawImage overload uses the image's physical size, so an image whose resolution
            ' differs from the screen's is scaled.
            VI1.DrawImage(BITMAP0, PLANX, PLANY)
            BITMAP0.Dispose()
        End Using
    End Sub

    '------------
    '地質事情の描画
    '------------
    Private Sub TISITUVIEW(ByVal TIV As System.Drawing.Graphics)
    End Sub

End Class
