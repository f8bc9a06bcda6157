' Reads one project's stored values from the random-access file named by savefile into the shared
' arrays and shows them on this form: a range value in TextBox602, a scientific-notation value in
' TextBox2, and up to five groups of points, each with its own twelve-row grid, three-way radio
' choice and three summary boxes. Form6_Load drives everything. It blanks the grids, leaves for
' Form2 when required data is missing, reads the file in two passes, then calls GraphicsCALC. Each
' group has one loader that blanks it and one that fills it, and a group's blank loader must run
' before its fill loader because both rewrite the same boxes and rows.
Partial Public Class Form6
    Inherits System.Windows.Forms.Form

    Private Sub Form6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These first resets use whatever D(23)..D(27) the shared arrays already hold. The grids
        ' are blanked again once the file has been read.
        Call Datagridload()
        Call Datagridload2()
        Call Datagridload4()
        Call Datagridload6()
        Call Datagridload8()

        GSCALE = 1
        Me.Text = "影響範囲・ヘッダーパイプ設置位置 (" & FilenameDir & ")"
        'ファイルoPEN
        filenum = FreeFile()
        ' Random mode with record length -1 takes the default record length. Each FileGet below
        ' addresses a 1-based record number, so these numbers define the file layout.
        FileOpen(filenum, savefile, OpenMode.Random, OpenAccess.Default, OpenShare.Default, -1)
        ' テキストボックスの初期化
        Call TextBoxCls()
        Call PictureBoxCls()
        'データ入力不足チェック
        If NEW6 = 999 Then
            If NEW2 <> 9999 Then
                Msg = MsgBox("基本データが未入力です", MsgBoxStyle.OkOnly, "データ入力不足")
                ' 1 is the OK result. The file is closed before leaving, this form's result is set
                ' to OK, Form2 is shown modally, and the rest of the load is skipped.
                If Msg = 1 Then
                    FileClose(filenum)
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    Dim Form2Obj As New Form2
                    Form2Obj.ShowDialog()
                    Exit Sub
                End If
            End If
        End If

        ' D(0)..D(3) come from records 3..6, and the second pass reads D(4)..D(10) from records
        ' 7..13. D(0)..D(10) therefore occupy one contiguous run of records.
        For I = 0 To 3
            J = I + 3
            FileGet(filenum, D(I), J)
        Next I
        ' These five values come from records 64..68.
        For I = 11 To 15 ' D(11) ～ D(15)
            J = I + 53
            FileGet(filenum, D(I), J)
        Next I
        ' D(23)..D(38) come from records 608..623. D(23)..D(27) set the five radio groups, and
        ' D(31)..D(35) are the five grids' point counts.
        For I = 23 To 38
            J = I + 585
            FileGet(filenum, D(I), J)
        Next I
        FileGet(filenum, D(21), 708)
        FileGet(filenum, D(22), 709)
        ' C(11) and U(11) feed TextBox602 below when D(2) is not 2, and MIKAKER feeds TextBox2
        ' when SISUI is 1.
        FileGet(filenum, C(4), 42)
        FileGet(filenum, U(2), 52)
        FileGet(filenum, C(11), 49)
        FileGet(filenum, U(11), 61)
        FileGet(filenum, MODEL, 70)
        FileGet(filenum, IDO, 71)
        FileGet(filenum, FUTO, 72)
        FileGet(filenum, NAISUI, 73)
        FileGet(filenum, TEKIYOU, 79)
        FileGet(filenum, EIKYO, 80)
        FileGet(filenum, SISUI, 90)
        FileGet(filenum, MIKAKE, 91)
        FileGet(filenum, MIKAKER, 92)
        FileGet(filenum, TOUSUI, 650)
        FileGet(filenum, KANZAN, 651)
        For I = 1 To 20 ' KEISU(1) ～ KEISU(20)
            J = I + 651
            ' KEISU(1)..KEISU(20) come from records 652..671.
            FileGet(filenum, KEISU(I), J)
        Next I

        If D(1) = 1 Then ' 任意形状の場合
            FileGet(filenum, D(5), 8) ' the count checked here is the file's
            ' A stored count of zero means no shape points were saved, so the same
            ' close-and-show-Form2 exit as above is taken.
            If D(5) = 0 Then
                Msg = MsgBox("任意形状範囲データが未入力です", MsgBoxStyle.OkOnly, "データ入力不足")
                If Msg = 1 Then
                    FileClose(filenum)
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    Dim Form2Obj As New Form2
                    Form2Obj.ShowDialog()
                    Exit Sub
                End If
            End If

            ' The point pairs are interleaved: X(0, I) is in record 14 + 2I and Y(0, I) in 15 +
            ' 2I. For I = 11 that reads records 36 and 37.
            FileGet(filenum, D(4), 7) ' D(4)
            FileGet(filenum, D(5), 8) ' D(5)
            J = 14
            For I = 0 To 11
                FileGet(filenum, X(0, I), J)
                FileGet(filenum, Y(0, I), J + 1)
                J = J + 2
            Next I

        End If

        ' The file is reopened below only when NEWF is not 999999.
        FileClose(filenum)

        ' D(23)..D(27) now hold the file's values, so blanking again leaves each group's radio
        ' buttons matching the file. Its boxes and rows stay empty until a fill loader runs.
        Call Datagridload()
        Call Datagridload2()
        Call Datagridload4()
        Call Datagridload6()
        Call Datagridload8()

        ' Only D(2) = 2 leaves TextBox602 editable. For any other value the box is read-only, and
        ' its value comes from C(11) or U(11) below.
        If D(2) = 2 Then
            TextBox601.Text = "影響範囲を入力"
            TextBox602.Focus()
        Else
            TextBox601.Text = "プログラム内で自動計算"
            TextBox602.ReadOnly = True

        End If
        ' When NEWF is 999999, TextBox602, TextBox604 and the grids show none of the values just
        ' read.
        If NEWF <> 999999 Then
            If D(2) = 2 Then
                TextBox602.Text = Format(D(11), "###,##0.000")
            Else

                ' D(0) picks the source: 1 shows C(11), 2 shows U(11), and anything else shows the
                ' larger of the two. For example, C(11) = 12.5 and U(11) = 8 gives "12.500", and
                ' equal values take U(11).
                If D(0) = 1 Then
                    TextBox602.Text = Format(C(11), "###,##0.000")
                ElseIf D(0) = 2 Then
                    TextBox602.Text = Format(U(11), "###,##0.000")
                Else
                    TextBox602.ReadOnly = True
                    If C(11) > U(11) Then
                        TextBox602.Text = Format(C(11), "###,##0.000")
                    Else
                        TextBox602.Text = Format(U(11), "###,##0.000")

                    End If
                End If
            End If
        End If
        ' This box is written here only when D(3) is not 1. The block below writes it again
        ' whenever NEWF is not 999999.
        If D(3) <> 1 Then
            If NEWF <> 999999 Then
                TextBox604.Text = Format(D(13), "###,##0")
            End If
        End If
        TextBox604.Focus()
        '影響範囲止水壁
        If NEWF <> 999999 Then

            ' With SISUI = 1, MIKAKER is shown read-only in scientific notation, so 0.000123
            ' becomes "1.23000E-04". Otherwise the box and Label19 are hidden.
            If SISUI = 1 Then
                TextBox3.Text = "止水壁に囲まれた中に配置する事"
                TextBox2.Text = Format(MIKAKER, "0.00000E+00")
                TextBox2.ReadOnly = True
            Else
                TextBox3.Text = "任意位置の座標を入力"
                Label19.Visible = False
                TextBox2.Visible = False
            End If
            filenum = FreeFile()
            FileOpen(filenum, savefile, OpenMode.Random, OpenAccess.Default, OpenShare.Default, -1)
            ' The second pass reads D(4)..D(10) and the group-0 points again. They are therefore
            ' current even when D(1) was not 1 and the first pass skipped them.
            For I = 4 To 10
                J = I + 3
                FileGet(filenum, D(I), J)
            Next I

            FileGet(filenum, D(21), 708)
            FileGet(filenum, D(22), 709)
            J = 14
            For I = 0 To 11
                FileGet(filenum, X(0, I), J)
                FileGet(filenum, Y(0, I), J + 1)
                J = J + 2
            Next I

            '任意位置影響範囲計算
            For I = 0 To 7
                ' T(0)..T(7) come from records 384..391. T(0)..T(4) go to the first summary box of
                ' grids 1..5.
                J = I + 384
                FileGet(filenum, T(I), J)
            Next I
            ' W(I, I1) is record 400 + 8I + I1, so W(1, 7) is record 415. Of these, only W(0,
            ' 0)..W(0, 4) appear on this form.
            J = 400
            For I = 0 To 1
                For I1 = 0 To 7
                    FileGet(filenum, W(I, I1), J)
                    J = J + 1
                Next I1
            Next I
            ' X(k, I) is record 416 + 24(k - 1) + 2I, with Y one record later. For k = 8 and I =
            ' 11 that gives records 606 and 607, just before D(23) at 608.
            J = 416
            For I = 1 To 8
                For I1 = 0 To 11
                    FileGet(filenum, X(I, I1), J)
                    FileGet(filenum, Y(I, I1), J + 1)
                    J = J + 2
                Next I1
            Next I
            ' Reread so the fill loaders see these values from the same open as the points.
            For I = 23 To 38
                J = I + 585
                FileGet(filenum, D(I), J)
            Next I

            FileClose(filenum)

            ' Runs after both passes, so every array read above is current when it executes.
            Call GraphicsCALC()

            TextBox604.Text = Format(D(13), "###,##0")
            ' D(13) is the number of groups shown. For n groups, grids 1..n are blanked and then
            ' filled with grid k's points, and grids above n keep the earlier blank state. A value
            ' outside 1..5 fills none.
            If D(13) = 1 Then
                Call Datagridload()
                Call Datagridload1()
            ElseIf D(13) = 2 Then
                Call Datagridload2()
                Call Datagridload()

                Call Datagridload1()
                Call Datagridload3()
            ElseIf D(13) = 3 Then
                Call Datagridload2()
                Call Datagridload4()

                Call Datagridload()
                Call Datagridload1()
                Call Datagridload3()
                Call Datagridload5()
            ElseIf D(13) = 4 Then
                Call Datagridload2()
                Call Datagridload4()
                Call Datagridload6()

                Call Datagridload()
                Call Datagridload1()
                Call Datagridload3()
                Call Datagridload5()
                Call Datagridload7()
            ElseIf D(13) = 5 Then
                Call Datagridload2()
                Call Datagridload4()
                Call Datagridload6()
                Call Datagridload8()

                Call Datagridload()
                Call Datagridload1()
                Call Datagridload3()
                Call Datagridload5()
                Call Datagridload7()
                Call Datagridload9()
            End If

        End If


    End Sub

    ''' <summary>
    ''' Resets group 1. Any D(23) other than 1, 2 or 3 leaves all three radio buttons unchecked, and
    ''' the table is rebuilt as rows numbered 1..12 with empty coordinates.
    ''' </summary>
    Private Sub Datagridload()

        TextBox605.Text = ""
        TextBox606.Text = ""
        TextBox607.Text = ""

        RadioButton601.Checked = False
        RadioButton602.Checked = False
        RadioButton1.Checked = False
        If D(23) = 1 Then
            RadioButton601.Checked = True
        ElseIf D(23) = 2 Then
            RadioButton602.Checked = True
        ElseIf D(23) = 3 Then
            RadioButton1.Checked = True
        End If

        Dim Dtablerow As System.Data.DataRow
        Dim N As Integer
        ' Clearing before the column setup matters, because a DataColumn's DataType cannot be
        ' changed while its table holds data. The number column is read-only, and the two
        ' coordinate columns are editable strings.
        DataSet1.Clear()

        With Me.DataColumn16
            .DataType = Type.GetType("System.String")
            .ReadOnly = True
        End With
        With Me.DataColumn17
            .DataType = Type.GetType("System.String")
            .ReadOnly = False
        End With
        With Me.DataColumn18
            .DataType = Type.GetType("System.String")
            .ReadOnly = False
        End With

        For N = 0 To 11
            Dtablerow = DataTable1.NewRow()
            Dtablerow("番号01") = N + 1
            Tx = ""
            Dtablerow("X座標01") = Tx
            Ty = ""
            Dtablerow("Y座標01") = Ty
            DataTable1.Rows.Add(Dtablerow)
        Next N

        DataGrid1.CurrentRowIndex = 0

    End Sub

    ''' <summary>
    ''' Fills group 1 from stored values. T(0) is shown to three decimals, W(0, 0) and the count
    ''' D(31) as whole numbers, and the points come from X(1, I) and Y(1, I).
    ''' </summary>
    Private Sub Datagridload1()

        RadioButton601.Checked = False
        RadioButton602.Checked = False
        RadioButton1.Checked = False
        If D(23) = 1 Then
            RadioButton601.Checked = True
        ElseIf D(23) = 2 Then
            RadioButton602.Checked = True
        ElseIf D(23) = 3 Then
            RadioButton1.Checked = True
        End If

        TextBox605.Text = Format(T(0), "###,##0.000")
        TextBox606.Text = Format(W(0, 0), "###,##0")
        TextBox607.Text = Format(D(31), "###,##0")

        Dim Dtablerow As System.Data.DataRow
        DataSet1.Clear()

        With Me.DataColumn16
            .DataType = Type.GetType("System.String")
            .ReadOnly = True
        End With
        With Me.DataColumn17
            .DataType = Type.GetType("System.String")
            .ReadOnly = False
        End With
        With Me.DataColumn18
            .DataType = Type.GetType("System.String")
            .ReadOnly = False
        End With
        For I = 0 To 11
            ' With D(31) = 3, rows 1..3 show values such as "1,234.500" and rows 4..12 stay blank.
            ' A count of 12 or more fills all twelve rows, and zero or less fills none.
            If I < D(31) Then
                Tx = Format(X(1, I), "###,##0.000")
                Ty = Format(Y(1, I), "###,##0.000")
            Else
                Tx = ""
                Ty = ""
            End If
            Dtablerow = DataTable1.NewRow()
            Dtablerow("番号01") = I + 1
            Dtablerow("X座標01") = Tx
            Dtablerow("Y座標01") = Ty
            DataTable1.Rows.Add(Dtablerow)
        Next I

        DataGrid1.CurrentRowIndex = 0

    End Sub

    ''' <summary>
    ''' Group 2 reset, the same as group 1's, driven by D(24) and rebuilding DataTable2.
    ''' </summary>
    Private Sub Datagridload2()

        TextBox608.Text = ""
        TextBox609.Text = ""
        TextBox610.Text = ""

        RadioButton603.Checked = False
        RadioButton604.Checked = False
        RadioButton2.Checked = False
        If D(24) = 1 Then
            RadioButton603.Checked = True
        ElseIf D(24) = 2 Then
            RadioButton604.Checked = True
        ElseIf D(24) = 3 Then
            RadioButton2.Checked = True
        End If

        Dim Dtablerow As System.Data.DataRow
        Dim N As Integer
        DataSet2.Clear()

        With Me.DataColumn4
            .DataType = Type.GetType("System.String")
            .ReadOnly = True
        End With
        With Me.DataColumn5
            .DataType = Type.GetType("System.String")
            .ReadOnly = False
        End With
        With Me.DataColumn6
            .DataType = Type.GetType("System.String")
            .ReadOnly = False
        End With

        For N = 0 To 11
            Dtablerow = DataTable2.NewRow()
            Dtablerow("番号02") = N + 1
            Tx = ""
            Dtablerow("X座標02") = Tx
            Ty = ""
            Dtablerow("Y座標02") = Ty
            DataTable2.Rows.Add(Dtablerow)
        Next N

        DataGrid2.CurrentRowIndex = 0

    End Sub

    ''' <summary>
    ''' Group 2 fill: T(1), W(0, 1) and count D(32) go to the boxes. Points come from X(2, ·) and
    ''' Y(2, ·), which start at record 440.
    ''' </summary>
    Private Sub Datagridload3()

        RadioButton603.Checked = False
        RadioButton604.Checked = False
        RadioButton2.Checked = False
        If D(24) = 1 Then
            RadioButton603.Checked = True
        ElseIf D(24) = 2 Then
            RadioButton604.Checked = True
        ElseIf D(24) = 3 Then
            RadioButton2.Checked = True
        End If

        TextBox608.Text = Format(T(1), "###,##0.000")
        TextBox609.Text = Format(W(0, 1), "###,##0")
        TextBox610.Text = Format(D(32), "###,##0")

        Dim Dtablerow As System.Data.DataRow
        DataSet2.Clear()

        With Me.DataColumn4
            .DataType = Type.GetType("System.String")
            .ReadOnly = True
        End With
        With Me.DataColumn5
            .DataType = Type.GetType("System.String")
            .ReadOnly = False
        End With
        With Me.DataColumn6
            .DataType = Type.GetType("System.String")
            .ReadOnly = False
        End With
        For I = 0 To 11
            If I < D(32) Then
                Tx = Format(X(2, I), "###,##0.000")
                Ty = Format(Y(2, I), "###,##0.000")
            Else
                Tx = ""
                Ty = ""
            End If

            Dtablerow = DataTable2.NewRow()
            Dtablerow("番号02") = I + 1
            Dtablerow("X座標02") = Tx
            Dtablerow("Y座標02") = Ty
            DataTable2.Rows.Add(Dtablerow)
        Next I

        DataGrid2.CurrentRowIndex = 0

    End Sub


    ''' <summary>
    ''' Group 3 reset, driven by D(25) and rebuilding DataTable3.
    ''' </summary>
    Private Sub Datagridload4()

        TextBox611.Text = ""
        TextBox612.Text = ""
        TextBox613.Text = ""

        RadioButton605.Checked = False
        RadioButton606.Checked = False
        RadioButton3.Checked = False
        If D(25) = 1 Then
            RadioButton605.Checked = True
        ElseIf D(25) = 2 Then
            RadioButton606.Checked = True
        ElseIf D(25) = 3 Then
            RadioButton3.Checked = True
        End If

        Dim Dtablerow As System.Data.DataRow
        Dim N As Integer
        DataSet3.Clear()

        With Me.DataColumn7
            .DataType = Type.GetType("System.String")
            .ReadOnly = True
        End With
        With Me.DataColumn8
            .DataType = Type.GetType("System.String")
            .ReadOnly = False
        End With
        With Me.DataColumn9
            .DataType = Type.GetType("System.String")
            .ReadOnly = False
        End With

        For N = 0 To 11
            Dtablerow = DataTable3.NewRow()
            Dtablerow("番号03") = N + 1
            Tx = ""
            Dtablerow("X座標03") = Tx
            Ty = ""
            Dtablerow("Y座標03") = Ty
            DataTable3.Rows.Add(Dtablerow)
        Next N

        DataGrid3.CurrentRowIndex = 0

    End Sub


    ''' <summary>
    ''' Group 3 fill from T(2), W(0, 2) and count D(33).
    ''' </summary>
    Private Sub Datagridload5()

        RadioButton605.Checked = False
        RadioButton606.Checked = False
        RadioButton3.Checked = False
        If D(25) = 1 Then
            RadioButton605.Checked = True
        ElseIf D(25) = 2 Then
            RadioButton606.Checked = True
        ElseIf D(25) = 3 Then
            RadioButton3.Checked = True
        End If

        TextBox611.Text = Format(T(2), "###,##0.000")
        TextBox612.Text = Format(W(0, 2), "###,##0")
        TextBox613.Text = Format(D(33), "###,##0")

        Dim Dtablerow As System.Data.DataRow
        DataSet3.Clear()

        With Me.DataColumn7
            .DataType = Type.GetType("System.String")
            .ReadOnly = True
        End With
        With Me.DataColumn8
            .DataType = Type.GetType("System.String")
            .ReadOnly = False
        End With
        With Me.DataColumn9
            .DataType = Type.GetType("System.String")
            .ReadOnly = False
        End With

        For I = 0 To 11
            ' A row shows a point only while I < D(33). X(3, I) comes from record 464 + 2I.
            If I < D(33) Then
                Tx = Format(X(3, I), "###,##0.000")
                Ty = Format(Y(3, I), "###,##0.000")
            Else
                Tx = ""
                Ty = ""
            End If

            Dtablerow = DataTable3.NewRow()
            Dtablerow("番号03") = I + 1
            Dtablerow("X座標03") = Tx
            Dtablerow("Y座標03") = Ty
            DataTable3.Rows.Add(Dtablerow)
        Next I

        DataGrid3.CurrentRowIndex = 0

    End Sub

    ''' <summary>
    ''' Group 4 reset, driven by D(26) and rebuilding DataTable4.
    ''' </summary>
    Private Sub Datagridload6()

        TextBox614.Text = ""
        TextBox615.Text = ""
        TextBox616.Text = ""

        RadioButton607.Checked = False
        RadioButton608.Checked = False
        RadioButton4.Checked = False
        If D(26) = 1 Then
            RadioButton607.Checked = True
        ElseIf D(26) = 2 Then
            RadioButton608.Checked = True
        ElseIf D(26) = 3 Then
            RadioButton4.Checked = True
        End If

        Dim Dtablerow As System.Data.DataRow
        Dim N As Integer
        DataSet4.Clear()

        With Me.DataColumn10
            .DataType = Type.GetType("System.String")
            .ReadOnly = True
        End With
        With Me.DataColumn11
            .DataType = Type.GetType("System.String")
            .ReadOnly = False
        End With
        With Me.DataColumn12
            .DataType = Type.GetType("System.String")
            .ReadOnly = False
        End With

        For N = 0 To 11
            Dtablerow = DataTable4.NewRow()
            Dtablerow("番号04") = N + 1
            Tx = ""
            Dtablerow("X座標04") = Tx
            Ty = ""
            Dtablerow("Y座標04") = Ty
            DataTable4.Rows.Add(Dtablerow)
        Next N

        DataGrid4.CurrentRowIndex = 0

    End Sub

    ''' <summary>
    ''' Group 4 fill from T(3), W(0, 3) and count D(34). Points come from X(4, ·) and Y(4, ·), which
    ''' start at record 488.
    ''' </summary>
    Private Sub Datagridload7()

        RadioButton607.Checked = False
        RadioButton608.Checked = False
        RadioButton4.Checked = False
        If D(26) = 1 Then
            RadioButton607.Checked = True
        ElseIf D(26) = 2 Then
            RadioButton608.Checked = True
        ElseIf D(26) = 3 Then
            RadioButton4.Checked = True
        End If

        TextBox614.Text = Format(T(3), "###,##0.000")
        TextBox615.Text = Format(W(0, 3), "###,##0")
        TextBox616.Text = Format(D(34), "###,##0")

        Dim Dtablerow As System.Data.DataRow
        DataSet4.Clear()

        With Me.DataColumn10
            .DataType = Type.GetType("System.String")
            .ReadOnly = True
        End With
        With Me.DataColumn11
            .DataType = Type.GetType("System.String")
            .ReadOnly = False
        End With
        With Me.DataColumn12
            .DataType = Type.GetType("System.String")
            .ReadOnly = False
        End With
        For I = 0 To 11
            If I < D(34) Then
                Tx = Format(X(4, I), "###,##0.000")
                Ty = Format(Y(4, I), "###,##0.000")
            Else
                Tx = ""
                Ty = ""
            End If
            Dtablerow = DataTable4.NewRow()
            Dtablerow("番号04") = I + 1
            Dtablerow("X座標04") = Tx
            Dtablerow("Y座標04") = Ty
            DataTable4.Rows.Add(Dtablerow)
        Next I

        DataGrid4.CurrentRowIndex = 0

    End Sub

    ''' <summary>
    ''' Group 5 reset, driven by D(27) and rebuilding DataTable5.
    ''' </summary>
    Private Sub Datagridload8()

        TextBox617.Text = ""
        TextBox618.Text = ""
        TextBox619.Text = ""

        RadioButton609.Checked = False
        RadioButton610.Checked = False
        RadioButton5.Checked = False
        If D(27) = 1 Then
            RadioButton609.Checked = True
        ElseIf D(27) = 2 Then
            RadioButton610.Checked = True
        ElseIf D(27) = 3 Then
            RadioButton5.Checked = True
        End If

        Dim Dtablerow As System.Data.DataRow
        Dim N As Integer
        DataSet5.Clear()

        With Me.DataColumn13
            .DataType = Type.GetType("System.String")
            .ReadOnly = True
        End With
        With Me.DataColumn14
            .DataType = Type.GetType("System.String")
            .ReadOnly = False
        End With
        With Me.DataColumn15
            .DataType = Type.GetType("System.String")
            .ReadOnly = False
        End With

        For N = 0 To 11
            Dtablerow = DataTable5.NewRow()
            Dtablerow("番号05") = N + 1
            Tx = ""
            Dtablerow("X座標05") = Tx
            Ty = ""
            Dtablerow("Y座標05") = Ty
            DataTable5.Rows.Add(Dtablerow)
        Next N

        DataGrid5.CurrentRowIndex = 0

    End Sub


    ''' <summary>
    ''' Group 5 fill from T(4), W(0, 4) and count D(35).
    ''' </summary>
    Private Sub Datagridload9()

        RadioButton609.Checked = False
        RadioButton610.Checked = False
        RadioButton5.Checked = False
        If D(27) = 1 Then
            RadioButton609.Checked = True
        ElseIf D(27) = 2 Then
            RadioButton610.Checked = True
        ElseIf D(27) = 3 Then
            RadioButton5.Checked = True
        End If

        TextBox617.Text = Format(T(4), "###,##0.000")
        TextBox618.Text = Format(W(0, 4), "###,##0")
        TextBox619.Text = Format(D(35), "###,##0")

        Dim Dtablerow As System.Data.DataRow
        DataSet5.Clear()

        With Me.DataColumn13
            .DataType = Type.GetType("System.String")
            .ReadOnly = True
        End With
        With Me.DataColumn14
            .DataType = Type.GetType("System.String")
            .ReadOnly = False
        End With
        With Me.DataColumn15
            .DataType = Type.GetType("System.String")
            .ReadOnly = False
        End With
        For I = 0 To 11
            ' X(5, I) comes from record 512 + 2I, so the twelfth point occupies records 534 and
            ' 535.
            If I < D(35) Then
                Tx = Format(X(5, I), "###,##0.000")
                Ty = Format(Y(5, I), "###,##0.000")
            Else
                Tx = ""
                Ty = ""
            End If

            Dtablerow = DataTable5.NewRow()
            Dtablerow("番号05") = I + 1
            Dtablerow("X座標05") = Tx
            Dtablerow("Y座標05") = Ty
            DataTable5.Rows.Add(Dtablerow)
        Next I

        DataGrid5.CurrentRowIndex = 0

    End Sub

End Class
