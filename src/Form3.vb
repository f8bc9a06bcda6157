''' <summary>
''' 仮想井戸半径・形状: the radius method D(1), the input radius D(4), LL and the outline of up to
''' 12 points. OK computes the area, the closed perimeter, both radii, the adopted radius D(10)
''' and the centre, writes them and sets NEW3 = 9999.
''' </summary>
Public Class Form3

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "仮想井戸半径・形状 (" & FilenameDir & ")"
        If MODEL <> 1 Then Label301.Text = "溝幅の1/2 (m)"
        ' LL is used only by the 断面2次元 model.
        TextBox302.Enabled = (MODEL = 2)

        ' A new file shows the blank template.
        If NEWF <> 999999 Then
            filenum = FreeFile()
            FileOpen(filenum, savefile, OpenMode.Random)
            FileGet(filenum, D(1), 4)
            FileGet(filenum, D(4), 7)
            FileGet(filenum, D(5), 8)
            J = 14
            For I = 0 To 11
                FileGet(filenum, X(0, I), J)
                FileGet(filenum, Y(0, I), J + 1)
                J = J + 2
            Next I
            FileGet(filenum, LL, 75)
            FileClose(filenum)

            RadioButton302.Checked = (D(1) = 2)
            RadioButton303.Checked = (D(1) = 3)
            RadioButton304.Checked = (D(1) > 3)
            TextBox301.Text = Format(D(4), "###,##0.000")
            TextBox302.Text = Format(LL, "###,##0.000")
            TextBox303.Text = Format(D(5), "###,##0")
        End If

        ' 12 rows numbered 1 to 12; the saved points fill the first D(5) of them.
        Dim Dtablerow As System.Data.DataRow
        DataSet301.Clear()
        For I = 0 To 11
            Dtablerow = DataTable301.NewRow()
            Dtablerow("番号") = I + 1
            If NEWF <> 999999 And I < D(5) Then
                Dtablerow("X座標") = X(0, I)
                Dtablerow("Y座標") = Y(0, I)
            Else
                Dtablerow("X座標") = ""
                Dtablerow("Y座標") = ""
            End If
            DataTable301.Rows.Add(Dtablerow)
        Next I
    End Sub

    Private Sub Button301_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button301.Click
        If Val(TextBox303.Text) < 1 Or Val(TextBox303.Text) > 12 Then
            Msg2 = MsgBox("形状範囲の点数は1～12です", 0, "点数入力ミス")
            Exit Sub
        End If
        If RadioButton301.Checked Then
            D(1) = 1
        ElseIf RadioButton302.Checked Then
            D(1) = 2
        ElseIf RadioButton303.Checked Then
            D(1) = 3
        Else
            D(1) = 4
        End If
        D(4) = Val(TextBox301.Text)
        LL = Val(TextBox302.Text)
        D(5) = Val(TextBox303.Text)
        For I = 0 To 11
            X(0, I) = 0
            Y(0, I) = 0
        Next I
        For I = 0 To D(5) - 1
            X(0, I) = Val(DataGrid301.Item(I, 1).ToString())
            Y(0, I) = Val(DataGrid301.Item(I, 2).ToString())
        Next I

        ' Area by the shoelace formula and the closed perimeter, the last point joining point 0.
        ' The centre is the mean of the points, as Form6 takes D(14), D(15).
        A = 0
        D(7) = 0
        D(21) = 0
        D(22) = 0
        For I = 0 To D(5) - 1
            I1 = (I + 1) Mod D(5)
            A = A + X(0, I) * Y(0, I1) - X(0, I1) * Y(0, I)
            D(7) = D(7) + Math.Sqrt((X(0, I1) - X(0, I)) ^ 2 + (Y(0, I1) - Y(0, I)) ^ 2)
            D(21) = D(21) + X(0, I) / D(5)
            D(22) = D(22) + Y(0, I) / D(5)
        Next I
        D(6) = Math.Abs(A) / 2
        D(8) = Math.Sqrt(D(6) / Math.PI)
        D(9) = D(7) / (2 * Math.PI)
        Select Case D(1)
            Case 1
                D(10) = D(4)
            Case 2
                D(10) = D(8)
            Case 3
                D(10) = D(9)
            Case Else
                D(10) = Math.Max(D(8), D(9))
        End Select

        filenum = FreeFile()
        FileOpen(filenum, savefile, OpenMode.Random)
        FilePut(filenum, D(1), 4)
        For I = 4 To 10
            FilePut(filenum, D(I), I + 3)
        Next I
        J = 14
        For I = 0 To 11
            FilePut(filenum, X(0, I), J)
            FilePut(filenum, Y(0, I), J + 1)
            J = J + 2
        Next I
        FilePut(filenum, LL, 75)
        FilePut(filenum, D(21), 708)
        FilePut(filenum, D(22), 709)
        FileClose(filenum)
        NEW3 = 9999
        Me.Close()
    End Sub

    Private Sub Button302_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button302.Click
        Me.Close()
    End Sub

End Class
