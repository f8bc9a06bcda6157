' Shows the groundwater state for the current save file by reading the well, measurement,
' coefficient and layer records from a random-access file into the arrays C, U, D, DT, KEISU and
' related variables, then filling the text boxes from them. Load first calls Graphics and then
' GraphicsRedraw1, so the cross-section is scaled and drawn from whatever C and DT hold at that
' moment, before the file is read. It then clears every box, reads the file, and greys out fields
' that do not apply to the well structure (TEKIYOU), the cut-off wall flag (SISUI) or the data
' kind (D(0)). It checks whether the summed layer thickness reaches the depth T3 and marks the
' result OK or NG. A CBT hook callback and its Win32 declarations let a dialog be moved to a fixed
' screen point when it activates.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Radio402 and RadioButton1 show the survey method and are always set as a pair: Radio402 when
    ''' C(0) or U(39) equals 2, RadioButton1 otherwise.
    ''' </summary>
    Friend WithEvents Radio402 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox404 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox407 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox406 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox405 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox401 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox402 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox410 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox409 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox408 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Label408 and Label6 get their permeability unit text from TOUSUI during Load.
    ''' </summary>
    Friend WithEvents Label408 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox1 to TextBox20 form ten layer rows: the odd box holds the thickness DT(i,0) and the
    ''' next even box holds the coefficient KEISU(i+1).
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Label20 names what TextBox21 holds, and Load rewrites it only for TEKIYOU 2, 7 and 4.
    ''' </summary>
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox

    Private Sub Form4_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Graphics must run first because GraphicsRedraw1 converts metres to pixels with the
        ' YSSCALE that Graphics sets.
        Call Graphics()
        Call GraphicsRedraw1()
        DISPH = Screen.PrimaryScreen.Bounds.Height
        DISPW = Screen.PrimaryScreen.Bounds.Width
        Me.Text = "地下水状態 (" + FilenameDir + ")"

        '***** データセット方法案内 ********************************
        If NEW4 = 999 AndAlso NEW2 <> 9999 Then
            ' With OkOnly the only button is OK, whose value is 1.
            Msg = MsgBox("基本データが未入力です", MsgBoxStyle.OkOnly, "データ入力不足")
            If Msg = 1 Then
                ' Form2 is shown modally, and Exit Sub then skips clearing, file reading and
                ' filling.
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Dim f As New Form2
                f.ShowDialog()
                Exit Sub
            End If
        End If
        '***** 初期化 **********************************************
        Call PictureBoxCls()
        Call TextBoxCls()

        '***** 一式 ***********************************************
        filenum = FreeFile()                 '使用可能なファイル番号を取得
        ' In Random mode each FileGet reads one whole record, chosen by its 1-based record number,
        ' so the numbers below fix the file layout.
        FileOpen(filenum, savefile, OpenMode.Random)

        '-- 一式内容呼込
        FileGet(filenum, D(0), 3)             ' 井戸データ
        For I = 0 To 11                     ' TC(0)～(11)                                1- 38,12
            ' Records 38 to 49 hold C(0) to C(11).
            J = I + 38
            FileGet(filenum, C(I), J)
        Next I
        For I = 0 To 13                     ' TC(50)～(63)                             51-150,14
            ' Records 50 to 63 hold U(0) to U(13).
            J = I + 50
            FileGet(filenum, U(I), J)
        Next I
        FileGet(filenum, MODEL, 70)                                                   'Dim MODEL As Double  'モデル
        FileGet(filenum, IDO, 71)                                                     'Dim IDO As Double    '経度(度)
        FileGet(filenum, FUTO, 72)                                                    'Dim FUTO As Double   '緯度(度)
        FileGet(filenum, NAISUI, 73)                                                  'Dim NAISUI As Double '内水位以深の井戸の長さ   Ｗ
        FileGet(filenum, TEKIYOU, 79)
        FileGet(filenum, EIKYO, 80)                                                   'Dim EIKYO As Double  '影響圏半径
        FileGet(filenum, SISUI, 90)                                                   'Dim SISUI As Double       '止水壁(1:有 0:無)  0:無,1:有
        FileGet(filenum, MIKAKE, 91)                                                  'Dim MIKAKE As Double      '帯水層１層の深さ    m,3以上は表より外すを入れる
        FileGet(filenum, MIKAKER, 92)                                                 'Dim MIKAKER As Double     '帯水層1層以外の深さ m,同1以上
        FileGet(filenum, TOUSUI, 650)                                                 'Dim TOUSUI As Double     '透水係数単位　別途選択可としたい
        FileGet(filenum, KANZAN, 651)                                                 'Dim KANZAN As Double     '換算式(深い方-深い方)

        '-- 係数内容呼込
        For I = 1 To 20
            ' KEISU(1) to KEISU(20) come from records 652 to 671. This form shows KEISU(1) to
            ' KEISU(10) per layer, KEISU(11) as the average, and KEISU(12), (14) and (15) for the
            ' wall.
            J = I + 651
            FileGet(filenum, KEISU(I), J)
        Next I

        '-- 上記展開（追加）
        FileGet(filenum, T(18), 398)       ' 井戸の透水層への貫入長 W(m) TEK=11,12 
        FileGet(filenum, T(19), 399)       ' 地表面から難透水層まで (深い方) m
        ' U(39) is the second flag, checked together with C(0) when the radio buttons are chosen.
        FileGet(filenum, U(39), 707)

        '-- 透水係数・層の厚さ 分割呼込
        J = 961
        ' DT is read interleaved: record 961 is DT(0,0), 962 is DT(0,1), and so on up to 980 for
        ' DT(9,1). This form uses only DT(i,0), the layer thickness.
        For I = 0 To 9                                    ' DT()(0,0)～(9,1)        D:961-980
            FileGet(filenum, DT(I, 0), J)
            J = J + 1
            FileGet(filenum, DT(I, 1), J)
            J = J + 1
        Next I
        ' Records 981 to 990 hold H(0) to H(9).
        J = 981                                           ' HK(0)～(9)              D:981-990
        For I = 0 To 9
            FileGet(filenum, H(I), J)
            J = J + 1
        Next I
        ' Records 991 to 1000 hold KS(0) to KS(9).
        J = 991                                           ' KS(0)～(9)              D:991-1000
        For I = 0 To 9
            FileGet(filenum, KS(I), J)
            J = J + 1
        Next I
        FileGet(filenum, KS(9), 1000)

        ' All reads are finished, so the file is closed before any box is filled.
        FileClose(filenum)

        '****** パラメーター展開 *********************************
        ' テンプレートブランクの場合及び入力済みも下記と同じ対応としておく
        Select Case TEKIYOU   ' ラジオ設定   導入井戸構造 3 ,比抵抗 8 他
            Case 1, 6     '実験井特殊（自然）[１]        '自然水位低下（導入４以外）[１]
                TextBox22.Text = Format(C(3), "###,##0.000")  '測定部直径  
                ' The box is hidden, recoloured and shown again, and it stays blank as a greyed
                ' field.
                TextBox21.Visible = False
                TextBox21.BackColor = Color.DarkGray
                TextBox21.Visible = True
            Case 2, 7     '実験井特殊（強制）[2]         '強制水位低下

                TextBox22.Text = Format(C(3), "###,##0.000")      '測定部直径
                ' For forced lowering, TextBox21 shows NAISUI under the label for penetration
                ' length into the permeable layer.
                Label20.Text = "井戸の透水層への貫入長 　　　　 　　    W (m)"
                TextBox21.Text = Format(NAISUI, "###,##0.000")
            Case 3, 5, 8, 9, 10  '２重管（１重管追加）[3]  '２重管（導入２以外）[3]

                ' Double-pipe structures use neither the measuring diameter nor W, so both boxes
                ' are greyed.
                TextBox22.Visible = False
                TextBox22.BackColor = Color.DarkGray
                TextBox22.Visible = True
                TextBox21.Visible = False
                TextBox21.BackColor = Color.DarkGray
                TextBox21.Visible = True
            ' For this structure TextBox21 shows NAISUI as the well length below the inner water
            ' level, and TextBox22 is greyed.
            Case 4       '優先井[4]
                TextBox22.Visible = False
                TextBox22.BackColor = Color.DarkGray
                TextBox22.Visible = True   ' 内空断面 水位低下による割増係数 井戸径
                Label20.Text = "内水位以深の井戸の長さ 　　　 　　　    W (m)"

                TextBox21.Text = Format(NAISUI, "###,##0.000")     '内水位以深の井戸の長さ
            Case 11, 12   '半裁一重矢板（導入３）[11]  '半裁１重矢板（１重矢板追加）[12]
                ' For half-cut sheet piling, TextBox22 shows T(18) from record 398 instead of
                ' C(3), and TextBox21 is greyed.
                TextBox22.Text = Format(T(18), "###,##0.000")      '井戸の透水層への貫入長 W(m)総貫入長
                TextBox21.Visible = False
                TextBox21.BackColor = Color.DarkGray
                TextBox21.Visible = True
        End Select

        ' A TOUSUI value outside 1 to 4 leaves both labels with their designer text.
        If TOUSUI = 1 Then                                   'TOUSUI 透水係数単位
            Label408.Text = "透水係数(加重平均値：層別データより)K(m/min)"
            Label6.Text = "透水係数  K(m/min)"
        ElseIf TOUSUI = 2 Then
            Label408.Text = "透水係数(加重平均値：層別データより)K(m/sec)"
            Label6.Text = "透水係数  K(m/sec)"
        ElseIf TOUSUI = 3 Then
            Label408.Text = "透水係数(加重平均値：層別データより)K(cm/min)"
            Label6.Text = "透水係数  K(cm/min)"
        ElseIf TOUSUI = 4 Then
            Label408.Text = "透水係数(加重平均値：層別データより)K(cm/sec)"
            Label6.Text = "透水係数  K(cm/sec)"
        End If

        ' A new file (NEWF = 999999) keeps the fields blank; the labels and greyed fields above follow
        ' the basic data in either case.
        If NEWF <> 999999 Then
            ' C(0) = 2 or U(39) = 2 chooses Radio402. For example, C(0) = 1 with U(39) = 2 still
            ' checks Radio402.
            If C(0) = 2 Or U(39) = 2 Then            ' 地下水調査方法
                Radio402.Checked = True
                RadioButton1.Checked = False
            Else
                Radio402.Checked = False
                RadioButton1.Checked = True
            End If

            ' D(0) = 1 fills the boxes from C and greys TextBox409 and TextBox406. Any other D(0)
            ' fills every box from U.
            If D(0) = 1 Then
                TextBox401.Text = Format(C(1), "###,##0.000")

                TextBox402.Text = Format(C(2), "###,##0.000")

                TextBox404.Text = Format(C(4), "###,##0.000")

                TextBox405.Text = Format(C(5), "###,##0.000")

                TextBox407.Text = Format(C(7), "###,##0.000")

                TextBox408.Text = Format(KEISU(11), "###,##0.0000000000")

                TextBox409.BackColor = Color.DarkGray
                TextBox406.BackColor = Color.DarkGray

                TextBox410.Text = Format(C(10), "###,##0.000")

                ' T3 is the depth the layers must reach. For example, C(1) = 2.5 and C(2) = 7 give
                ' T3 = 9.5.
                T3 = C(1) + C(2)
            Else

                TextBox401.Text = Format(U(0), "###,##0.000")             ' セットした位置　GL-m

                TextBox402.Text = Format(U(1), "###,##0.000")             ' 計測位置Z1 Z2

                TextBox404.Text = Format(U(2), "###,##0.000")       '  孔径 30mm m

                TextBox405.Text = Format(U(3), "###,##0.000")             ' 区間長  Z2-Z1,Z3-Z2

                TextBox407.Text = Format(U(6), "###,##0.000")             ' 動水勾配 　　Ｉi

                TextBox408.Text = Format(KEISU(11), "###,##0.0000000000")

                TextBox409.Text = Format(U(8), "###,##0.0000000000") ' Ｆi2(安定用)

                TextBox406.Text = Format(U(9), "###,##0.000")        ' 被圧水頭　　水柱距離

                TextBox410.Text = Format(U(10), "###,##0.000")                ' 水柱組合せ距離

                ' The U branch takes T3 the same way, from its first two values.
                T3 = U(0) + U(1)
            End If

            '****** 2.2層別データ関連 **********************************
            '-----止水壁データ---------------------------------------
            NAISUI = 0
            ' NAISUI has already been shown in TextBox21 and is zeroed just above, whichever wall
            ' branch runs. With SISUI = 1 the three wall boxes show KEISU(14), KEISU(15) and
            ' KEISU(12).
            If SISUI = 1 Then
                TextBox23.Text = Format(KEISU(14), "###,##0.000")

                TextBox24.Text = Format(KEISU(15), "###,##0.000")

                TextBox25.Text = Format(KEISU(12), "###,##0.0000000000")

                If TOUSUI = 1 Then            ' 止水壁の透水係数                   Kw (m/min)
                    Label23.Text = "止水壁の透水係数                   Kw (m/min)"
                ElseIf TOUSUI = 2 Then            ' 止水壁の透水係数                   Kw (m/sec)
                    Label23.Text = "止水壁の透水係数                   Kw (m/sec)"
                ElseIf TOUSUI = 3 Then            ' 止水壁の透水係数                  Kw (cm/min)
                    Label23.Text = "止水壁の透水係数                  Kw (cm/min)"
                ElseIf TOUSUI = 4 Then            ' 止水壁の透水係数                  Kw (cm/sec)
                    Label23.Text = "止水壁の透水係数                  Kw (cm/sec)"
                End If
            Else
                '止水壁無しの場合、データを非表示にする
                If TOUSUI = 1 Then            ' 止水壁の透水係数                   Kw (m/min)
                    Label23.Text = "止水壁の透水係数                   Kw (m/min)"
                ElseIf TOUSUI = 2 Then            ' 止水壁の透水係数                   Kw (m/sec)
                    Label23.Text = "止水壁の透水係数                   Kw (m/sec)"
                ElseIf TOUSUI = 3 Then            ' 止水壁の透水係数                  Kw (cm/min)
                    Label23.Text = "止水壁の透水係数                  Kw (cm/min)"
                ElseIf TOUSUI = 4 Then            ' 止水壁の透水係数                  Kw (cm/sec)
                    Label23.Text = "止水壁の透水係数                  Kw (cm/sec)"
                End If

                TextBox23.Visible = False
                TextBox23.BackColor = Color.DarkGray
                TextBox23.Visible = True
                TextBox24.Visible = False
                TextBox24.BackColor = Color.DarkGray
                TextBox24.Visible = True
                TextBox25.Visible = False
                TextBox25.BackColor = Color.DarkGray
                TextBox25.Visible = True
            End If

            '-----透水係数・層の厚さ---------------------------------

            T2 = 0
            ' All ten thicknesses are added, including zero entries, unlike the drawing loop,
            ' which stops at the first non-positive layer.
            For I = 0 To 9
                T2 = T2 + DT(I, 0)
            Next I
            TextBox26.Text = Format(T2, "###,##0.000")

            ' For example, layers of 5 m and 3 m give T2 = 8. Against T3 = 9.5 the result is red
            ' "＜ GL+H = 9.500m：NG". With T2 = 10 it shows "≧ ... OK" in the normal text colour.
            If T2 < T3 Then
                TextBox27.ForeColor = Color.Red
                TextBox27.BackColor = SystemColors.Control
                TextBox27.Text = Format(T3, "＜ GL+H = #,##0.000m：NG")
            Else
                TextBox27.ForeColor = SystemColors.WindowText
                TextBox27.Text = Format(T3, "≧ GL+H = #,##0.000m：OK")
            End If

            ' The first layer row is always filled, even when its thickness is zero.
            TextBox1.Text = Format(DT(0, 0), "###,##0.000")
            TextBox2.Text = Format(KEISU(1), "###,##0.0000000000")

            ' Rows 2 to 10 are filled only when their thickness is positive. Each row is tested on
            ' its own, so a zero layer does not hide the layers after it.
            If DT(1, 0) > 0 Then
                TextBox3.Text = Format(DT(1, 0), "###,##0.000")
                TextBox4.Text = Format(KEISU(2), "###,##0.0000000000")
            End If
            If DT(2, 0) > 0 Then
                TextBox5.Text = Format(DT(2, 0), "###,##0.000")
                TextBox6.Text = Format(KEISU(3), "###,##0.0000000000")
            End If
            If DT(3, 0) > 0 Then
                TextBox7.Text = Format(DT(3, 0), "###,##0.000")
                TextBox8.Text = Format(KEISU(4), "###,##0.0000000000")
            End If
            If DT(4, 0) > 0 Then
                TextBox9.Text = Format(DT(4, 0), "###,##0.000")
                TextBox10.Text = Format(KEISU(5), "###,##0.0000000000")
            End If
            If DT(5, 0) > 0 Then
                TextBox11.Text = Format(DT(5, 0), "###,##0.000")
                TextBox12.Text = Format(KEISU(6), "###,##0.0000000000")
            End If
            If DT(6, 0) > 0 Then
                TextBox13.Text = Format(DT(6, 0), "###,##0.000")
                TextBox14.Text = Format(KEISU(7), "###,##0.0000000000")
            End If
            If DT(7, 0) > 0 Then
                TextBox15.Text = Format(DT(7, 0), "###,##0.000")
                TextBox16.Text = Format(KEISU(8), "###,##0.0000000000")
            End If
            If DT(8, 0) > 0 Then
                TextBox17.Text = Format(DT(8, 0), "###,##0.000")
                TextBox18.Text = Format(KEISU(9), "###,##0.0000000000")
            End If
            If DT(9, 0) > 0 Then
                TextBox19.Text = Format(DT(9, 0), "###,##0.000")
                TextBox20.Text = Format(KEISU(10), "###,##0.0000000000")
            End If
        End If
    End Sub

    ''' <summary>
    ''' This is the hook handle that CBTProc passes to UnhookWindowsHookEx.
    ''' </summary>
    Dim intHookProcHandle As Integer ''//hook handle

    Private Sub Button402_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button402.Click
        Me.Close()
    End Sub

    '   =========================================
    '      断面図のスケール計算
    '   =========================================
    Private Sub Graphics()
        ' 250 px spans the deeper of the layers and the lowered level below the ground line.
        YMAX = C(1) + C(4)
        ' T1 is the total thickness of all ten layers, zero entries included.
        T1 = 0
        For I = 0 To 9
            T1 = T1 + DT(I, 0)
        Next I
        If T1 > YMAX Then YMAX = T1
        ' The floor of 1 keeps the division below from being by zero when no depth has been
        ' entered, giving 250 px per metre.
        If YMAX <= 0 Then YMAX = 1
        ' For example, C(1) = 2 and C(4) = 3 give 5 m. With layers totalling 10 m, YMAX = 10 and
        ' YSSCALE = 25 px/m.
        YSSCALE = 250 / YMAX
    End Sub

    '   =========================================
    '      断面図（地層・初期水位・低下水位）
    '   =========================================
    Private Sub GraphicsRedraw1()
        ' The section is drawn into a bitmap the size of PictureBox401 and then assigned as its
        ' Image.
        Dim objBmpImg As New Bitmap(PictureBox401.Width, PictureBox401.Height)
        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(objBmpImg)
        Dim myBrush As New SolidBrush(Color.Black)
        Dim MyPen As New Pen(Color.Blue)
        MyPen.DashStyle = Drawing2D.DashStyle.DashDot
        g.Clear(Color.White)

        ' The ground line sits at y = 20, and every depth below is measured down from it.
        g.DrawLine(Pens.Black, 10, 20, 320, 20)
        g.DrawString("GL", Me.Font, myBrush, 290, 4)
        '地層境界
        Y1 = 20
        ' Boundaries are cumulative and stop at the first layer with non-positive thickness. At 25
        ' px/m, layers of 4 m and 6 m give lines at y = 120 and y = 270.
        For I = 0 To 9
            If DT(I, 0) <= 0 Then Exit For
            Y1 = Y1 + DT(I, 0) * YSSCALE
            g.DrawLine(Pens.Gray, 10, Y1, 320, Y1)
            ' Each layer name is written 14 px above its lower boundary, so it sits inside that
            ' layer.
            g.DrawString("第" & I + 1 & "層", Me.Font, myBrush, 12, Y1 - 14)
        Next I
        '初期水位
        Y2 = 20 + C(1) * YSSCALE
        ' Y2 is the initial water level at depth C(1). For example, C(1) = 2 at 25 px/m gives y =
        ' 70, drawn as a blue dash-dot line.
        g.DrawLine(MyPen, 10, Y2, 320, Y2)
        g.DrawString("初期水位", Me.Font, Brushes.Blue, 200, Y2 - 14)
        '計画水位
        Y3 = 20 + (C(1) + C(4)) * YSSCALE
        ' Y3 is the lowered level at depth C(1) + C(4). For example, 2 + 3 m at 25 px/m gives y =
        ' 145, drawn in red.
        g.DrawLine(Pens.Red, 10, Y3, 320, Y3)
        g.DrawString("計画水位", Me.Font, Brushes.Red, 200, Y3 + 2)
        ' Only the Graphics object is released here, because the bitmap is still needed as the
        ' picture box image.
        g.Dispose()
        PictureBox401.Image = objBmpImg
    End Sub

    Private Sub PictureBoxCls()
        ' This forces PictureBox401 to repaint at once.
        PictureBox401.Refresh()
    End Sub

    Private Sub TextBoxCls()
        ' These are all the non-layer boxes, including the total-thickness box TextBox26 and the
        ' OK/NG box TextBox27. The layer rows are cleared by TextBoxCls1.
        For Each ctrl As Control In New Control() {TextBox401, TextBox402, TextBox404, TextBox405, TextBox406, _
            TextBox407, TextBox408, TextBox409, TextBox410, TextBox21, TextBox22, TextBox23, TextBox24, TextBox25, _
            TextBox26, TextBox27}
            ctrl.Text = ""
        Next
        Call TextBoxCls1()
    End Sub

    ''' <summary>
    ''' Clears the layer entries, so that rejected averages are entered again.
    ''' </summary>
    Private Sub TextBoxCls1()
        ' This also runs on every Load through TextBoxCls, so rows left unfilled for
        ' zero-thickness layers appear blank.
        For Each ctrl As Control In New Control() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, _
            TextBox7, TextBox8, TextBox9, TextBox10, TextBox11, TextBox12, TextBox13, TextBox14, TextBox15, _
            TextBox16, TextBox17, TextBox18, TextBox19, TextBox20}
            ctrl.Text = ""
        Next
    End Sub

    Private Function CBTProc(ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As Integer) As Integer
        ' Any error inside the callback is ignored, so the hook always returns a value.
        On Error Resume Next
        ' nCode 5 is HCBT_ACTIVATE: the question box is moved, then the hook is released.
        If nCode = 5 Then
            ' For this hook code, wParam is the handle of the window being activated. It is moved
            ' to screen point (950, 550).
            SetWindowPos(wParam, IntPtr.Zero, 950, 550, 0, 0, 21)
            ' Unhooking on the first activation means only one window is moved per installed hook.
            UnhookWindowsHookEx(intHookProcHandle)
        End If
        ' Returning 0 lets the activation go ahead.
        CBTProc = 0
    End Function

    ''' <summary>
    ''' The delegate has the same signature as CBTProc so that CBTProc can be passed to
    ''' SetWindowsHookEx as the callback.
    ''' </summary>
    Public Delegate Function tagCBTProc(ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As Integer) As Integer
    Public Declare Function SetWindowPos Lib "user32.dll" _
    (ByVal hWnd As IntPtr, ByVal hWndInsertAfter As IntPtr, ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal uFlags As _
    Integer) As Integer
    Public Declare Function UnhookWindowsHookEx Lib "user32.dll" (ByVal hhk As Integer) As Integer
    ''' <summary>
    ''' The Alias selects the ANSI export of GetWindowLong.
    ''' </summary>
    Public Declare Function GetWindowLong Lib "user32.dll" Alias "GetWindowLongA" (ByVal hWnd As IntPtr, ByVal nIndex As Integer) As Integer
    Public Declare Function GetCurrentThreadId Lib "kernel32.dll" () As Integer
    ''' <summary>
    ''' A delegate passed as lpfn must stay referenced until UnhookWindowsHookEx runs, or the
    ''' garbage collector may reclaim it while native code still calls it.
    ''' </summary>
    Public Declare Function SetWindowsHookEx Lib "user32.dll" Alias "SetWindowsHookExA" (ByVal idHook As Integer, ByVal lpfn As tagCBTProc, ByVal hmod As IntPtr, ByVal dwThreadId As Integer) As Integer

End Class
