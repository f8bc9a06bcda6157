' Saves the form's groundwater-lowering inputs. It copies the boxes into the C, U, T, KEISU, DT
' and H arrays and checks them. It then builds a thickness-weighted permeability from up to ten
' soil layers and writes inputs and results to fixed record numbers of the random-access file
' named by savefile. BoxValue turns box text into numbers for most fields. First-stage warnings
' collect in the form-wide Msg, and a single test then ends the save; layer checks return at once.
' After a complete write the form closes.
Imports System.Math

Partial Public Class Form4
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The number in a box, read as its text shows it (so "14,400.000" is 14400). A blank box, or
    ''' text that is no number, counts as 0.
    ''' </summary>
    Private Function BoxValue(ByVal BOX As TextBox) As Double
        If IsNumeric(BOX.Text) Then Return CDbl(BOX.Text)
        Return 0.0#
    End Function

    ''' <summary>
    ''' The work runs in three stages: field checks, then layer checks, then file writing. The order
    ''' matters because the layer sums below read C(1) and C(4), which the first stage fills.
    ''' </summary>
    Private Sub Button401_Click(sender As Object, e As EventArgs) Handles Button401.Click
        Dim hInstance As IntPtr
        Dim hThread As Integer
        ' Msg is shared by every form: a warning answered earlier would stop this save below.
        Msg = 0
        '--- テキストボックスの値を変数に転送
        C(1) = BoxValue(TextBox401) '地下水位（深さ）
        C(2) = BoxValue(TextBox402) '初期水位～帯水層深さ
        U(0) = BoxValue(TextBox401)
        U(1) = BoxValue(TextBox402)
        '★場所の条件（内水面上の地盤から帯水層までの深さを入力させる）
        Select Case TEKIYOU
            ' TEKIYOU picks where the aquifer depth C(3) and NAISUI come from. Cases 3, 4, 5, 8, 9
            ' and 10 reuse C(2). Cases 11 and 12 also store the depth in T(18), which the
            ' non-steady branch multiplies by the average permeability. Any other value leaves
            ' C(3), NAISUI and T(18) as they were.
            Case 1, 6
                C(3) = BoxValue(TextBox22) '内水面上～帯水面上の深さ（ｍ）
                NAISUI = 0.0#
            Case 2, 7
                C(3) = BoxValue(TextBox22)
                NAISUI = BoxValue(TextBox21) '内水面上の地盤～初期水位の深さ(ｍ)
            Case 3, 5, 8, 9, 10
                C(3) = C(2)
                NAISUI = 0.0#
            Case 4 '★
                C(3) = C(2)
                NAISUI = BoxValue(TextBox21)
            Case 11
                T(18) = BoxValue(TextBox22)
                C(3) = T(18)
                NAISUI = 0.0#
            Case 12
                T(18) = U(1)
                C(3) = T(18)
                NAISUI = 0.0#
        End Select
        C(4) = BoxValue(TextBox404) '水位低下量（ｍ）

        C(5) = BoxValue(TextBox405) '揚水能力の半径(㎥/min)
        C(7) = BoxValue(TextBox407) '排水ポンプ効率

        ' When D(0) is 1 (steady only), the duration is fixed at 14400 and the storage coefficient at 1.0.
        If D(0) <> 1.0# Then
            C(6) = BoxValue(TextBox406) '揚水の継続時間(min)
            C(9) = BoxValue(TextBox409) '貯留係数
        Else
            C(6) = 14400.0#
            C(9) = 1.0#
        End If
        C(10) = BoxValue(TextBox410)  '揚水の安全率
        '--- 止水壁データの確認ミスされているので追加
        If SISUI = 1.0# Then '・止水壁データ
            ' With a cut-off wall, KEISU(14) is its thickness, KEISU(15) its depth and KEISU(12)
            ' its permeability as typed; KEISU(13) is that permeability scaled by KANZAN, the form
            ' that DT and C(8) use.
            KEISU(14) = BoxValue(TextBox23)
            KEISU(15) = BoxValue(TextBox24)
            KEISU(12) = BoxValue(TextBox25)
            KEISU(13) = KEISU(12) * KANZAN
        Else
            ' Without a wall, the defaults keep KEISU(12) times KANZAN equal to KEISU(13), 0.0005.
            ' U(0) and U(1) were read from the same boxes as C(1) and C(2), so the default depth
            ' is the same sum on either branch.
            If D(0) = 1.0# Then
                KEISU(12) = 0.0005# / KANZAN
                KEISU(13) = 0.0005#
                KEISU(14) = 0.5
                KEISU(15) = C(1) + C(2)
            Else
                KEISU(12) = 0.0005# / KANZAN
                KEISU(13) = 0.0005#
                KEISU(14) = 0.5
                KEISU(15) = U(0) + U(1)
            End If
        End If
        ' A failed check shows an OK box, whose return value 1 stays in Msg. The checks go on, so
        ' every problem is reported before the single test further down ends the save.
        If C(1) < 0 Then
            Msg = MsgBox("深さは+で入力です", MsgBoxStyle.OkOnly, "地表面から初期水位までの深さ入力ミス") : End If
        If C(2) < 0 Then
            Msg = MsgBox("初期水位～帯水層深さは0以上です", MsgBoxStyle.OkOnly, "入力ミスor未入力") : End If
        If C(4) < 0 Then
            Msg = MsgBox("水位低下量は0以上です", MsgBoxStyle.OkOnly, "水位低下量入力ミス") : End If
        If C(5) < 0 Then
            Msg = MsgBox("ウエルポイント揚水能力は0以上です", MsgBoxStyle.OkOnly, "ウエルポイント揚水能力の半径入力ミス") : End If

        If C(6) < 0 Then
            Msg = MsgBox("揚水継続時間は0以上です", MsgBoxStyle.OkOnly, "揚水継続時間入力ミス") : End If

        If C(7) < 0 Then
            Msg = MsgBox("排水ポンプ効率は0以上です", MsgBoxStyle.OkOnly, "排水ポンプ効率入力ミス")
        ElseIf C(7) > 1.0# Then
            Msg = MsgBox("排水ポンプ効率は1.0以下です", MsgBoxStyle.OkOnly, "排水ポンプ効率入力ミス")
        End If

        If D(0) = 2.0# Then
            If C(9) < 0 Then
                Msg = MsgBox("貯留係数は0以上です", MsgBoxStyle.OkOnly, "貯留係数入力ミス") : End If
        End If

        If C(10) < 0 Then
            Msg = MsgBox("揚水安全率は0以上です", MsgBoxStyle.OkOnly, "揚水安全率入力ミス") : End If
        '不透水層の取り込み
        If IDO = 2 Then '不透水層ありの時のために入れている
            ' C(0) is not read from a box here; it only picks the wording of the message for a
            ' negative NAISUI.
            If C(0) = 2.0# Then
                If NAISUI < 0 Then
                    Msg = MsgBox("内水位以深の井戸の深さは0以上です", MsgBoxStyle.OkOnly, "内水位以深の井戸の深さ入力ミス")
                End If
            Else
                If NAISUI < 0 Then
                    Msg = MsgBox("井戸の透水層への貫入長は0以上です", MsgBoxStyle.OkOnly, "井戸の透水層への貫入長入力ミス")
                End If
            End If
        End If
        If SISUI = 1.0# Then '・止水壁データ
            If KEISU(14) < 0 Then
                Msg = MsgBox("止水壁の厚さは0以上です", MsgBoxStyle.OkOnly, "止水壁データ入力ミスor未入力")
            ElseIf KEISU(14) > 1.0# Then
                Dim EARLIER As Integer = Msg
                Msg = MsgBox("止水壁の厚さが1.0m以上です。変更しますか", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "止水壁厚の変更？")
                ' 6 is Yes. Setting Msg to 1 sends the form back for editing at the stop below. A
                ' No keeps the thickness, and the save goes on unless an earlier or a later check
                ' has stopped it.
                If Msg = 6 Then
                    Msg = 1
                Else
                    Msg = MsgBox("止水壁の厚さは変更しません", MsgBoxStyle.OkOnly, "止水壁厚の変更なし")
                    Msg = EARLIER
                End If
            End If
            ' LW is the depth of the lowered water level below ground. Example: C(1) = 2 and C(4)
            ' = 3 give LW = 5, so a wall depth of 4 is reported.
            LW = C(1) + C(4)
            If KEISU(15) < 0 Then
                Msg = MsgBox("止水壁の深さは0以上です", MsgBoxStyle.OkOnly, "止水壁データ入力ミスor未入力")
            ElseIf KEISU(15) < LW Then
                Msg = MsgBox("止水壁の深さは地下水位低下深さ以上です。", MsgBoxStyle.OkOnly, "止水壁深さの変更")
            End If
            If KEISU(12) < 0 Then
                Msg = MsgBox("透水係数は0以上です", MsgBoxStyle.OkOnly, "止水壁内データ入力ミスor未入力")
            End If
        End If

        ' Every warning box above returns 1, and a Yes to the wall question is turned into 1, so
        ' this one test covers all of them.
        If Msg = 1 Then '「OK」が推された
            FileClose(filenum)
            Exit Sub
        End If
        '◆地層情報１
        '--- 従来とおり
        '不透水層の取り込みに関する手直し
        'また、ミスの修正(旧プログラムでは空白の時に0を入れている場所がない）
        'さらに、旧コードでは、一度入れたものが空白にしてもデータが残ってしまう場所があった
        For I = 0 To 9
            DT(I, 0) = 0.0#
            DT(I, 1) = 0.0#
        Next
        ' From here on, each failure returns at once; the save file is not open yet.
        If C(4) <= 0.0# Then '水位低下量が未入力
            Msg = MsgBox("水位低下量を入力して確定してください", MsgBoxStyle.OkOnly, "水位低下量未入力")
            Exit Sub
        End If
        If IsNumeric(TextBox1.Text) = False Then 'それぞれの数字入れ忘れがないように数値変換
            MsgBox("第1層の層厚は数値を入力してください", MsgBoxStyle.OkOnly, "層厚の数値入力ミス")
            Exit Sub
        End If
        If IsNumeric(TextBox2.Text) = False Then
            MsgBox("第1層の透水係数は数値を入力してください", MsgBoxStyle.OkOnly, "透水係数数値入力ミス")
            Exit Sub
        End If
        '1 テキストボックスの値を数値変数に転送
        DT(0, 0) = CDbl(TextBox1.Text)
        KEISU(1) = CDbl(TextBox2.Text)
        ' DT(i, 1) keeps each layer's permeability scaled by KANZAN, while the typed value stays
        ' in KEISU(i + 1).
        DT(0, 1) = KEISU(1) * KANZAN '---
        If DT(0, 0) <= 0 Then
            Msg = MsgBox("第1層の層厚は0以上です", MsgBoxStyle.OkOnly, "層厚の厚さ入力ミス")
            Exit Sub
        End If
        If DT(0, 1) <= 0 Then
            Msg = MsgBox("透水係数は0以上です", MsgBoxStyle.OkOnly, "透水係数入力ミス")
            Exit Sub
        End If
        '２nd
        If TextBox3.Text = "" Then '層厚が入力されていない
            ' A blank thickness box clears the layer. Otherwise BoxValue reads both boxes, so
            ' non-numeric text becomes 0 here and is caught below only for layers inside the
            ' counted run.
            DT(1, 0) = 0.0#
            KEISU(2) = 0.0#
            DT(1, 1) = 0.0#
        Else
            DT(1, 0) = BoxValue(TextBox3)
            KEISU(2) = BoxValue(TextBox4)
            DT(1, 1) = KEISU(2) * KANZAN
        End If
        If TextBox5.Text = "" Then '層厚が入力されていない
            DT(2, 0) = 0.0#
            KEISU(3) = 0.0#
            DT(2, 1) = 0.0#
        Else
            DT(2, 0) = BoxValue(TextBox5)
            KEISU(3) = BoxValue(TextBox6)
            DT(2, 1) = KEISU(3) * KANZAN
        End If
        If TextBox7.Text = "" Then '層厚が入力されていない
            DT(3, 0) = 0.0#
            KEISU(4) = 0.0#
            DT(3, 1) = 0.0#
        Else
            DT(3, 0) = BoxValue(TextBox7)
            KEISU(4) = BoxValue(TextBox8)
            DT(3, 1) = KEISU(4) * KANZAN
        End If
        If TextBox9.Text = "" Then '層厚が入力されていない
            DT(4, 0) = 0.0#
            KEISU(5) = 0.0#
            DT(4, 1) = 0.0#
        Else
            DT(4, 0) = BoxValue(TextBox9)
            KEISU(5) = BoxValue(TextBox10)
            DT(4, 1) = KEISU(5) * KANZAN
        End If
        If TextBox11.Text = "" Then '層厚が入力されていない
            DT(5, 0) = 0.0#
            KEISU(6) = 0.0#
            DT(5, 1) = 0.0#
        Else
            DT(5, 0) = BoxValue(TextBox11)
            KEISU(6) = BoxValue(TextBox12)
            DT(5, 1) = KEISU(6) * KANZAN
        End If
        If TextBox13.Text = "" Then '層厚が入力されていない
            DT(6, 0) = 0.0#
            KEISU(7) = 0.0#
            DT(6, 1) = 0.0#
        Else
            DT(6, 0) = BoxValue(TextBox13)
            KEISU(7) = BoxValue(TextBox14)
            DT(6, 1) = KEISU(7) * KANZAN
        End If
        If TextBox15.Text = "" Then '層厚が入力されていない
            DT(7, 0) = 0.0#
            KEISU(8) = 0.0#
            DT(7, 1) = 0.0#
        Else
            DT(7, 0) = BoxValue(TextBox15)
            KEISU(8) = BoxValue(TextBox16)
            DT(7, 1) = KEISU(8) * KANZAN
        End If
        If TextBox17.Text = "" Then '層厚が入力されていない
            DT(8, 0) = 0.0#
            KEISU(9) = 0.0#
            DT(8, 1) = 0.0#
        Else
            DT(8, 0) = BoxValue(TextBox17)
            KEISU(9) = BoxValue(TextBox18)
            DT(8, 1) = KEISU(9) * KANZAN
        End If
        If TextBox19.Text = "" Then '層厚が入力されていない
            DT(9, 0) = 0.0#
            KEISU(10) = 0.0#
            DT(9, 1) = 0.0#
        Else
            DT(9, 0) = BoxValue(TextBox19)
            KEISU(10) = BoxValue(TextBox20)
            DT(9, 1) = KEISU(10) * KANZAN
        End If
        ' T1 sums all ten thicknesses, including any placed after a gap. TextBox27 only shows
        ' whether that total reaches C(1) + C(2) and does not stop the save.
        T1 = 0.0#
        For I = 0 To 9
            T1 = T1 + DT(I, 0)
        Next I

        TextBox26.Text = Format(T1, "###,##0.000")
        '地層の層厚の合計はGL+Hの深さより深くなければならない
        If D(0) = 1.0# Then
            T3 = C(1) + C(2)
        Else
            T3 = U(0) + U(1)
        End If
        If T1 < T3 Then
            TextBox27.ForeColor = Color.Red
            TextBox27.BackColor = SystemColors.Control
            TextBox27.Text = Format(T3, "＜ GL+H = #,##0.000m：NG")
        Else
            TextBox27.ForeColor = SystemColors.WindowText
            TextBox27.Text = Format(T3, "≧ GL+H = #,##0.000m：OK")
        End If


        ' Example: layers of 3 m and 4 m give T1 = 7. With C(1) = 2 and C(4) = 6, the lowered
        ' level at 8 m lies below the last layer, and the save stops.
        If T1 < C(1) + C(4) Then
            Msg = MsgBox("地層の層厚の合計は地表面から計画水位低下量以上が必要です", MsgBoxStyle.OkOnly, "層厚の厚さ等の入力ミス")
            Exit Sub
        End If
        ' This counts filled layers from the top, stopping at the first thickness of 0 or less; if
        ' all ten are filled, the loop ends with I = 10. Layer 1 passed its checks above, so the
        ' count is at least 1, and layers after a gap are not counted.
        For I = 0 To 9
            If DT(I, 0) <= 0 Then Exit For
        Next I
        H(2) = I '総地層数 ＝ 層厚が入力されている層の数
        I1 = I
        If H(2) > 0 Then
            ' Layers 2 to I1 get the same numeric and positive-permeability checks as layer 1,
            ' each branch with its own pair of boxes.
            For I2 = 2 To I1 '★総地層数の修正
                If I2 = 2 Then '地層データの補正
                    If IsNumeric(TextBox3.Text) = False Then
                        MsgBox("第2層の層厚は数値を入力してください", MsgBoxStyle.OkOnly, "層厚の数値入力ミス")
                        Exit Sub
                    End If
                    If IsNumeric(TextBox4.Text) = False Then
                        MsgBox("第2層の透水係数は数値を入力してください", MsgBoxStyle.OkOnly, "透水係数数値入力ミス")
                        Exit Sub
                    End If
                    If DT(1, 0) <= 0 Then
                        Msg = MsgBox("第2層の層厚は0以上です", MsgBoxStyle.OkOnly, "層厚の厚さ入力ミス")
                        Exit Sub
                    End If
                    If DT(1, 1) <= 0 Then
                        Msg = MsgBox("透水係数は0以上です", MsgBoxStyle.OkOnly, "透水係数入力ミス")
                        Exit Sub
                    End If
                ElseIf I2 = 3 Then
                    If IsNumeric(TextBox5.Text) = False Then
                        MsgBox("第3層の層厚は数値を入力してください", MsgBoxStyle.OkOnly, "層厚の数値入力ミス")
                        Exit Sub
                    End If
                    If IsNumeric(TextBox6.Text) = False Then
                        MsgBox("第3層の透水係数は数値を入力してください", MsgBoxStyle.OkOnly, "透水係数数値入力ミス")
                        Exit Sub
                    End If
                    If DT(2, 0) <= 0 Then
                        Msg = MsgBox("第3層の層厚は0以上です", MsgBoxStyle.OkOnly, "層厚の厚さ入力ミス")
                        Exit Sub
                    End If
                    If DT(2, 1) <= 0 Then
                        Msg = MsgBox("透水係数は0以上です", MsgBoxStyle.OkOnly, "透水係数入力ミス")
                        Exit Sub
                    End If
                ElseIf I2 = 4 Then
                    If IsNumeric(TextBox7.Text) = False Then
                        MsgBox("第4層の層厚は数値を入力してください", MsgBoxStyle.OkOnly, "層厚の数値入力ミス")
                        Exit Sub
                    End If
                    If IsNumeric(TextBox8.Text) = False Then
                        MsgBox("第4層の透水係数は数値を入力してください", MsgBoxStyle.OkOnly, "透水係数数値入力ミス")
                        Exit Sub
                    End If
                    If DT(3, 0) <= 0 Then
                        Msg = MsgBox("第4層の層厚は0以上です", MsgBoxStyle.OkOnly, "層厚の厚さ入力ミス")
                        Exit Sub
                    End If
                    If DT(3, 1) <= 0 Then
                        Msg = MsgBox("透水係数は0以上です", MsgBoxStyle.OkOnly, "透水係数入力ミス")
                        Exit Sub
                    End If
                ElseIf I2 = 5 Then
                    If IsNumeric(TextBox9.Text) = False Then
                        MsgBox("第5層の層厚は数値を入力してください", MsgBoxStyle.OkOnly, "層厚の数値入力ミス")
                        Exit Sub
                    End If
                    If IsNumeric(TextBox10.Text) = False Then
                        MsgBox("第5層の透水係数は数値を入力してください", MsgBoxStyle.OkOnly, "透水係数数値入力ミス")
                        Exit Sub
                    End If
                    If DT(4, 0) <= 0 Then
                        Msg = MsgBox("第5層の層厚は0以上です", MsgBoxStyle.OkOnly, "層厚の厚さ入力ミス")
                        Exit Sub
                    End If
                    If DT(4, 1) <= 0 Then
                        Msg = MsgBox("透水係数は0以上です", MsgBoxStyle.OkOnly, "透水係数入力ミス")
                        Exit Sub
                    End If
                ElseIf I2 = 6 Then
                    If IsNumeric(TextBox11.Text) = False Then
                        MsgBox("第6層の層厚は数値を入力してください", MsgBoxStyle.OkOnly, "層厚の数値入力ミス")
                        Exit Sub
                    End If
                    If IsNumeric(TextBox12.Text) = False Then
                        MsgBox("第6層の透水係数は数値を入力してください", MsgBoxStyle.OkOnly, "透水係数数値入力ミス")
                        Exit Sub
                    End If
                    If DT(5, 0) <= 0 Then
                        Msg = MsgBox("第6層の層厚は0以上です", MsgBoxStyle.OkOnly, "層厚の厚さ入力ミス")
                        Exit Sub
                    End If
                    If DT(5, 1) <= 0 Then
                        Msg = MsgBox("透水係数は0以上です", MsgBoxStyle.OkOnly, "透水係数入力ミス")
                        Exit Sub
                    End If
                ElseIf I2 = 7 Then
                    If IsNumeric(TextBox13.Text) = False Then
                        MsgBox("第7層の層厚は数値を入力してください", MsgBoxStyle.OkOnly, "層厚の数値入力ミス")
                        Exit Sub
                    End If
                    If IsNumeric(TextBox14.Text) = False Then
                        MsgBox("第7層の透水係数は数値を入力してください", MsgBoxStyle.OkOnly, "透水係数数値入力ミス")
                        Exit Sub
                    End If
                    If DT(6, 0) <= 0 Then
                        Msg = MsgBox("第7層の層厚は0以上です", MsgBoxStyle.OkOnly, "層厚の厚さ入力ミス")
                        Exit Sub
                    End If
                    If DT(6, 1) <= 0 Then
                        Msg = MsgBox("透水係数は0以上です", MsgBoxStyle.OkOnly, "透水係数入力ミス")
                        Exit Sub
                    End If
                ElseIf I2 = 8 Then
                    If IsNumeric(TextBox15.Text) = False Then
                        MsgBox("第8層の層厚は数値を入力してください", MsgBoxStyle.OkOnly, "層厚の数値入力ミス")
                        Exit Sub
                    End If
                    If IsNumeric(TextBox16.Text) = False Then
                        MsgBox("第8層の透水係数は数値を入力してください", MsgBoxStyle.OkOnly, "透水係数数値入力ミス")
                        Exit Sub
                    End If
                    If DT(7, 0) <= 0 Then
                        Msg = MsgBox("第8層の層厚は0以上です", MsgBoxStyle.OkOnly, "層厚の厚さ入力ミス")
                        Exit Sub
                    End If
                    If DT(7, 1) <= 0 Then
                        Msg = MsgBox("透水係数は0以上です", MsgBoxStyle.OkOnly, "透水係数入力ミス")
                        Exit Sub
                    End If
                ElseIf I2 = 9 Then
                    If IsNumeric(TextBox17.Text) = False Then
                        MsgBox("第9層の層厚は数値を入力してください", MsgBoxStyle.OkOnly, "層厚の数値入力ミス")
                        Exit Sub
                    End If
                    If IsNumeric(TextBox18.Text) = False Then
                        MsgBox("第9層の透水係数は数値を入力してください", MsgBoxStyle.OkOnly, "透水係数数値入力ミス")
                        Exit Sub
                    End If
                    If DT(8, 0) <= 0 Then
                        Msg = MsgBox("第9層の層厚は0以上です", MsgBoxStyle.OkOnly, "層厚の厚さ入力ミス")
                        Exit Sub
                    End If
                    If DT(8, 1) <= 0 Then
                        Msg = MsgBox("透水係数は0以上です", MsgBoxStyle.OkOnly, "透水係数入力ミス")
                        Exit Sub
                    End If
                ElseIf I2 = 10 Then
                    If IsNumeric(TextBox19.Text) = False Then
                        MsgBox("第10層の層厚は数値を入力してください", MsgBoxStyle.OkOnly, "層厚の数値入力ミス")
                        Exit Sub
                    End If
                    If IsNumeric(TextBox20.Text) = False Then
                        MsgBox("第10層の透水係数は数値を入力してください", MsgBoxStyle.OkOnly, "透水係数数値入力ミス")
                        Exit Sub
                    End If
                    If DT(9, 0) <= 0 Then
                        Msg = MsgBox("第10層の層厚は0以上です", MsgBoxStyle.OkOnly, "層厚の厚さ入力ミス")
                        Exit Sub
                    End If
                    If DT(9, 1) <= 0 Then
                        Msg = MsgBox("透水係数は0以上です", MsgBoxStyle.OkOnly, "透水係数入力ミス")
                        Exit Sub
                    End If
                End If
            Next I2
        End If

        H(6) = 0.0#
        I3 = 0
        I5 = 0
        ' H(6) adds thicknesses from the top through index I1, and H(0) is the part below the
        ' initial water depth C(1). Example: 3 m and 4 m layers with C(1) = 2 give H(6) = 7 and
        ' H(0) = 5.
        For I = 0 To I1
            H(6) = H(6) + DT(I, 0) '全帯水層厚さの合計計算
        Next I
        H(0) = H(6) - C(1)
        '. H(4)は、内水面下揚水深さHOKから一つの帯水層をみて、そのなかでの内水面下揚水深さH(4)である。
        T1 = 0.0#
        ' This finds the first layer whose base lies deeper than C(1). H(4) is the part of that
        ' layer below the water level, and I3 (also H(5)) is its 1-based number. Example: with 3 m
        ' and 4 m layers, C(1) = 2 gives I3 = 1 and H(4) = 1, while a level of exactly 3 m moves
        ' to layer 2 with H(4) = 4.
        For I = 0 To I1
            T1 = T1 + DT(I, 0)
            If C(1) < T1 Then '内地下水面の深さが帯水層に入った値
                H(4) = T1 - C(1)
                H(5) = I + 1
                I3 = I + 1
                Exit For
            End If
        Next I
        H(7) = H(4) 'H7とH4はともに地層の帯水層内へ下げる深さの格納場所
        '・H(7)：内水面下地下水位低下深さ
        T1 = 0.0#
        T2 = 0.0#
        ' T2 tracks the top and T1 the base of layer I. H(9) is how far the lowered level C(1) +
        ' C(4) lies below the top of its layer, and I5 (also H(8)) is that layer's number.
        ' Example: 3 m and 4 m layers with C(1) = 2 and C(4) = 3 put the 5 m level in layer 2, so
        ' I5 = 2 and H(9) = 2.
        For I = 0 To I1
            If I = 0 Then
                T2 = 0.0#
            Else
                T2 = T2 + DT(I - 1, 0)
            End If
            T1 = T1 + DT(I, 0)
            '揚水したい地下水位以深の地層であることをチェックしながら加算している
            ' A lowered level right on a layer's base counts as in that layer, so layers that
            ' end exactly there still find it.
            If C(1) + C(4) <= T1 Then
                H(9) = C(1) + C(4) - T2
                H(8) = I + 1
                I5 = I + 1
                Exit For
            End If
        Next I
        H(3) = 0.0# 'H(3)の初期化
        D2 = 0.0#
        ' H(3) sums permeability times saturated thickness. With one counted layer, it takes the
        ' whole depth below the water level, H(0), when KS(9) is 0, and only the lowering C(4)
        ' otherwise.
        If H(2) = 1 Then '内水面より浅い帯水層が1つの時（ノーマル？）
            If KS(9) = 0.0# Then
                H(3) = DT(0, 1) * H(0)
            Else
                H(3) = DT(0, 1) * C(4)
            End If
        Else '(複数層を考慮しないと）
            ' Several layers start with the wet part H(4) of layer I3. Loop indexes are 1-based
            ' layer numbers, hence DT(I - 1, ...). When KS(9) is 0, each deeper counted layer adds
            ' its full thickness.
            H(3) = H(3) + DT(I3 - 1, 1) * H(4)
            If KS(9) = 0.0# Then
                For I = I3 + 1 To I1
                    H(3) = H(3) + DT(I - 1, 1) * DT(I - 1, 0)
                Next I
            Else
                '・内水面下低下量より深い帯水層を考慮しないとき
                H(3) = H(3) + DT(I5 - 1, 1) * H(9)
                ' Otherwise, the layer holding the lowered level adds only H(9), plus any whole
                ' layers between I3 and I5. Example: a 3 m layer with permeability a over a 4 m
                ' layer with b, C(1) = 2 and C(4) = 3 give H(3) = a*1 + b*2, or a*1 + b*4 when
                ' KS(9) is 0.
                If I3 + 1 < I5 Then
                    For I = I3 + 1 To I5 - 1
                        H(3) = H(3) + DT(I - 1, 1) * DT(I - 1, 0)
                    Next I
                End If
            End If
        End If

        '保存用データファイルをオープン: the checks above leave without it, so nothing is written
        ' for entries that they reject.
        filenum = FreeFile()
        ' In Random mode, each FilePut writes one value to its own numbered record, so the record
        ' numbers are the layout that readers of savefile depend on.
        FileOpen(filenum, savefile, OpenMode.Random)
        ' Record 73 is stored as soon as the file opens, so it is already written when a No answer
        ' below ends the save.
        FilePut(filenum, NAISUI, 73)
        If C(4) < 0.0# Then ' 水位低下量が0より小さい
            Msg = MsgBox("水位低下量が未入力か0以下です", MsgBoxStyle.OkOnly, "水位低下量入力ミス")
            FileClose(filenum)
            Exit Sub
        End If
        '・内水面下の低下量から掘削後の地下水面まで全部で除してる
        If KS(9) = 0.0# Then
            ' H(1) divides by the depth that H(3) was built over. Continuing the example, it gives
            ' (a + 2b) / 3, or (a + 4b) / 5 when KS(9) is 0.
            H(1) = H(3) / H(0)
        Else
            H(1) = H(3) / C(4)
        End If
        C(8) = H(1)
        ' Clearing Msg lets only the answer to the question below end the save here; 7 is the No
        ' answer.
        Msg = 0
        If C(2) + C(1) > H(6) Then '初期水位～帯水層下端までの深さ C(2) ＋ 地下水位（深さ）C(1)
            Msg = MsgBox("初期水位から帯水層下端までの深さが地層全体を超えていますがOKですか", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "入力値の確認")
        End If
        If Msg = 7 Then
            FileClose(filenum)
            Exit Sub
        End If
        ' Dividing by KANZAN turns the average back into the units the permeability boxes use.
        KEISU(11) = C(8) / KANZAN
        TextBox402.Text = Format(C(2), "###,##0.000")
        TextBox408.Text = Format(KEISU(11), "###,##0.0000000000")

        '◆◆◆◆◆◆◆◆◆◆◆◆◆◆１０行追加２０１５．１０．１４
        '' 透水係数の平均値を計算してディスプレー出力後された値をｃｈeckする
        Msg = 0
        ' GetWindowLong with -6 gives the form's module instance, and SetWindowsHookEx with type 5
        ' installs a CBT hook on this thread, so CBTProc sees the message box opened next. If the
        ' hook fails, Msg stays 0 and the save continues without asking.
        hInstance = GetWindowLong(Me.Handle, -6)
        hThread = GetCurrentThreadId()
        intHookProcHandle = SetWindowsHookEx(5, AddressOf CBTProc, hInstance, hThread)
        If (intHookProcHandle <> 0) Then
            Msg = MsgBox("透水係数の平均値はOKですか", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "入力値の確認")
        End If

        If Msg = 7 Then
            TextBoxCls1()
            FileClose(filenum)
            Exit Sub
        End If
        TextBox402.ForeColor = Color.Red
        TextBox408.ForeColor = Color.Red 'MOD-Nov16-2005
        ' This is the D(0) = 1 branch. Example for C(11): C(4) = 3 and C(8) = 0.6 give 3000 * 3 *
        ' Sqrt(0.01) = 900. When D(2) is not 1, C(11) keeps its earlier value, which MIKAKER still
        ' uses.
        If D(0) = 1.0# Then
            If D(2) = 1.0# Then
                C(11) = (3000.0#) * C(4) * Sqrt(C(8) / 60.0#) 'MOD-Aug05-2005
            End If
            For i = 0 To 11
                J = i + 38
                FilePut(filenum, C(i), J)
            Next
        Else
            U(0) = C(1)
            U(1) = C(2)
            U(2) = C(4)
            U(3) = C(5)
            U(6) = C(7)
            U(7) = C(8)
            U(8) = C(9)
            U(9) = C(6)
            U(10) = C(10)
            U(39) = C(0) : '不透水層の取り込み
            ' A missing radius D(10) prompts before 50 m is assumed; answering No closes the file
            ' and the form without writing results.
            If D(10) <= 0.0# Then
                Msg = MsgBox("仮想井戸半径のデータが未入力です" & vbCr & " *　仮値としてRo=50mとします?　*", MsgBoxStyle.YesNo, "データ未入力")
                If Msg = 7 Then
                    FileClose(filenum)
                    Me.Close()
                    Exit Sub
                Else
                    D(10) = 50.0#
                End If
            End If
            ' T(19) is the depth T(18) times the average permeability. Example: T(19) = 10, U(9) =
            ' 100, U(8) = 0.1 and D(10) = 50 give U1 = 0.0625 and Q11 = Log(9), about 2.197; with
            ' U(2) = 3, Q is about 171.5.
            T(19) = T(18) * U(7)
            U1 = D(10) ^ 2.0# * U(8) / (4.0# * T(19) * U(9))
            Q11 = Log(2.25# / (4.0# * U1)) 'MOD-Aug05-2005
            Q = (T(19) * U(2)) / ((0.0796#) * Q11) 'MOD-Aug05-2005
            ' Continuing the example, U(13) is about 0.00073, U(12) about 0.561, and U(11) =
            ' Sqrt(4 * 10 * 100 * 0.561 / 0.1), about 149.8.
            U(13) = T(19) * 0.001 / (0.0796# * Q)
            U(12) = Exp(-U(13) - 0.5772#) 'MOD-Aug05-2005
            If D(2) = 1.0# Then
                U(11) = Sqrt(4.0# * T(19) * U(9) * U(12) / U(8)) 'MOD-Aug05-2005
            End If
        End If

        ' Example: D(4) = 10, a thickness of 0.5, C(8) = 0.001 and KEISU(13) = 0.0005 give MIKAKE
        ' = 1.05 ^ 1 = 1.05. A wall as permeable as the ground gives 1.
        If SISUI = 1.0# Then
            S6 = (D(4) + KEISU(14)) / D(4)
            S7 = (C(8) - KEISU(13)) / KEISU(13)
            MIKAKE = S6 ^ S7
        Else
            MIKAKE = 1.0#
        End If
        MIKAKER = C(11) * MIKAKE
        ' The record map is C(0..11) at 38 to 49, U(0..13) at 50 to 63, MIKAKE and MIKAKER at 91
        ' and 92, and KEISU(1..20) at 652 to 671.
        For i = 0 To 11
            J = i + 38
            FilePut(filenum, C(i), J)
        Next
        For i = 0 To 13
            J = i + 50
            FilePut(filenum, U(i), J)
        Next
        FilePut(filenum, C(3), 41)
        FilePut(filenum, NAISUI, 73)
        FilePut(filenum, MIKAKE, 91)
        FilePut(filenum, MIKAKER, 92)
        '止水壁の透水係数の取り扱い
        FilePut(filenum, TOUSUI, 650)
        FilePut(filenum, KANZAN, 651)
        For I = 1 To 20
            J = I + 651
            FilePut(filenum, KEISU(I), J)
        Next
        FilePut(filenum, T(18), 398)
        FilePut(filenum, T(19), 399)
        FilePut(filenum, U(39), 707) : '不透水層
        ' Layers go in pairs from record 961, thickness then scaled permeability, so layer i uses
        ' records 961 + 2i and 962 + 2i, ending at 980.
        J = 961
        For I = 0 To 9
            FilePut(filenum, DT(I, 0), J) : J = J + 1
            FilePut(filenum, DT(I, 1), J) : J = J + 1
        Next
        ' H(0..9) take records 981 to 990, including the layer count H(2) and the layer numbers
        ' H(5) and H(8).
        J = 981
        For I = 0 To 9
            FilePut(filenum, H(I), J) : J = J + 1
        Next
        FileClose(filenum)
        ' NEW4 is set only after the full write; a return anywhere above leaves it unchanged.
        NEW4 = 9999
        Me.Close()
    End Sub

End Class
