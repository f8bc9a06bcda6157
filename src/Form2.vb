''' <summary>
''' 基本データ: the 工事名 and the choices that every later form reads. OK derives TEKIYOU and
''' KANZAN, writes the globals and their records, and sets NEW2 = 9999, which unlocks the other
''' input forms.
''' </summary>
Public Class Form2

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "基本データ (" & FilenameDir & ")"
        ComboBox201.SelectedIndex = 0
        ' A new file shows the blank template: the first choice of each group.
        If NEWF = 999999 Then Exit Sub

        ' Each FileGet fills the shared global from a fixed record number, the same numbers that
        ' Button201_Click writes; the derived TEKIYOU (79) and KANZAN (651) are not read back,
        ' since OK recomputes them.
        filenum = FreeFile()
        FileOpen(filenum, savefile, OpenMode.Random)
        FileGet(filenum, TITLE, 1)
        FileGet(filenum, D(0), 3)
        FileGet(filenum, D(2), 5)
        FileGet(filenum, C(0), 38)
        FileGet(filenum, MODEL, 70)
        FileGet(filenum, IDO, 71)
        FileGet(filenum, FUTO, 72)
        FileGet(filenum, SOKO, 74)
        FileGet(filenum, SISUI, 90)
        FileGet(filenum, TOUSUI, 650)
        FileGet(filenum, KS(9), 1000)
        FileClose(filenum)

        TextBox201.Text = TITLE
        ' Only one button of each group is set from the file; for other saved values the line sets
        ' False and the group keeps the button already checked.
        RadioButton202.Checked = (D(0) = 2)
        RadioButton203.Checked = (D(0) = 3)
        RadioButton205.Checked = (C(0) = 2)
        RadioButton207.Checked = (MODEL = 2)
        RadioButton209.Checked = (IDO = 2)
        RadioButton211.Checked = (FUTO <> 1)
        RadioButton213.Checked = (SOKO <> 1)
        RadioButton215.Checked = (SISUI = 1)
        RadioButton217.Checked = (D(2) = 2)
        RadioButton219.Checked = (KS(9) <> 0)
        ' A TOUSUI outside 1–4 keeps index 0 from the start of the load.
        If TOUSUI >= 1 And TOUSUI <= 4 Then ComboBox201.SelectedIndex = TOUSUI - 1
    End Sub

    Private Sub Button201_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button201.Click
        TITLE = TextBox201.Text
        If RadioButton201.Checked Then
            D(0) = 1
        ElseIf RadioButton202.Checked Then
            D(0) = 2
        Else
            D(0) = 3
        End If
        ' The first button maps to 1 and anything else to 2, so a group with no button checked is
        ' stored as 2.
        C(0) = If(RadioButton204.Checked, 1, 2)
        MODEL = If(RadioButton206.Checked, 1, 2)
        IDO = If(RadioButton208.Checked, 1, 2)
        FUTO = If(RadioButton210.Checked, 1, 2)
        SOKO = If(RadioButton212.Checked, 1, 2)
        SISUI = If(RadioButton215.Checked, 1, 0)
        D(2) = If(RadioButton216.Checked, 1, 2)
        KS(9) = If(RadioButton219.Checked, 1, 0)
        ' 透水係数の単位: KANZAN converts the entered unit to m/min.
        TOUSUI = ComboBox201.SelectedIndex + 1
        ' Choose picks by the one-based TOUSUI; for example, the second unit gives TOUSUI = 2 and
        ' KANZAN = 60.
        KANZAN = Choose(TOUSUI, 1.0#, 60.0#, 0.01#, 0.6#)

        ' 適用式 (GOPRI.DesignConditions): 1-10 are steady, 11 and 12 unsteady.
        If D(0) <> 1 Then
            TEKIYOU = If(C(0) = 1, 11, 12)
        ElseIf MODEL = 1 Then
            If C(0) = 1 Then
                TEKIYOU = If(IDO = 1, 1, 2)
            Else
                TEKIYOU = If(IDO = 1, 3, If(SOKO = 1, 5, 4))
            End If
        Else
            If C(0) = 1 Then
                TEKIYOU = If(IDO = 1, 6, 7)
            Else
                ' Example: steady, MODEL = 2, C(0) = 2, IDO = 1 and FUTO = 2 fall through to
                ' TEKIYOU = 8.
                TEKIYOU = If(IDO = 2, 9, If(FUTO = 1, 10, 8))
            End If
        End If

        ' Only OK writes to the file; records 79 and 651 keep the derived values for later forms.
        filenum = FreeFile()
        FileOpen(filenum, savefile, OpenMode.Random)
        FilePut(filenum, TITLE, 1)
        FilePut(filenum, D(0), 3)
        FilePut(filenum, D(2), 5)
        FilePut(filenum, C(0), 38)
        FilePut(filenum, MODEL, 70)
        FilePut(filenum, IDO, 71)
        FilePut(filenum, FUTO, 72)
        FilePut(filenum, SOKO, 74)
        FilePut(filenum, TEKIYOU, 79)
        FilePut(filenum, SISUI, 90)
        FilePut(filenum, TOUSUI, 650)
        FilePut(filenum, KANZAN, 651)
        FilePut(filenum, KS(9), 1000)
        FileClose(filenum)
        ' NEW2 is set only after the file is closed, and the cancel button leaves both NEW2 and
        ' the file unchanged.
        NEW2 = 9999
        Me.Close()
    End Sub

    Private Sub Button202_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button202.Click
        Me.Close()
    End Sub

End Class
