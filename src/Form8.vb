Imports System.Math

''' <summary>
''' 計算処理 (入出力選択画面): opens Form9 and Form10, and computes what the report prints per
''' stage (../shared/PERSTAGE.md): the required pumping K / G, the weighted k KS, the radius of
''' influence WRS / WRT, the wellpoint count and spacing, and the pump count for Qp = D(17).
''' </summary>
Public Class Form8

    Private Sub Form8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "計算処理 (" & FilenameDir & ")"
        filenum = FreeFile()
        FileOpen(filenum, savefile, OpenMode.Random)
        FileGet(filenum, PONP, 2)
        FileGet(filenum, EIKYO, 80)
        FileGet(filenum, D(17), 706)
        FileGet(filenum, KS(8), 999)
        FileClose(filenum)
        TextBox801.Text = PONP
        TextBox802.Text = Format(D(17), "###,##0.000")
        RadioButton802.Checked = (EIKYO <> 0)
        RadioButton804.Checked = (KS(8) <> 0)
    End Sub

    Private Sub Button801_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button801.Click
        Dim frm9 As New Form9
        frm9.Show()
    End Sub

    ''' <summary>
    ''' Form10 computes on load from Form9's results (records 118-128 and 248-260), so Form9 must
    ''' have calculated the mode in use first.
    ''' </summary>
    Private Sub Button802_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button802.Click
        filenum = FreeFile()
        FileOpen(filenum, savefile, OpenMode.Random)
        FileGet(filenum, D(0), 3)
        FileGet(filenum, C(14), 120)
        FileGet(filenum, U(16), 250)
        FileClose(filenum)
        If ((D(0) = 1 Or D(0) = 3) And C(14) = 0) Or ((D(0) = 2 Or D(0) = 3) And U(16) = 0) Then
            Msg = MsgBox("揚水量・ウェルポイント総本数の決定の計算処理が未処理です", MsgBoxStyle.OkOnly, "データ入力不足")
            Exit Sub
        End If
        Dim frm10 As New Form10
        frm10.Show()
    End Sub

    Private Sub Button804_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button804.Click
        Me.Close()
    End Sub

    '   ============================================================
    '          各段の計算
    '   ============================================================
    Private Sub Button803_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button803.Click
        Dim QA As Double, R0 As Double, RS As Double, KI As Double, TI As Double, ZT As Double

        PONP = TextBox801.Text
        D(17) = Val(TextBox802.Text)
        EIKYO = If(RadioButton802.Checked, 1, 0)
        KS(8) = If(RadioButton804.Checked, 1, 0)
        If D(17) <= 0 Then
            Msg = MsgBox("排水ポンプの公称排水量を入力してください", MsgBoxStyle.OkOnly, "データ入力不足")
            Exit Sub
        End If

        filenum = FreeFile()
        FileOpen(filenum, savefile, OpenMode.Random)
        For I = 0 To 10
            FileGet(filenum, D(I), I + 3)
        Next I
        For I = 11 To 15
            FileGet(filenum, D(I), I + 53)
        Next I
        For I = 0 To 11
            FileGet(filenum, C(I), I + 38)
        Next I
        For I = 12 To 22
            FileGet(filenum, C(I), I + 106)
        Next I
        For I = 0 To 13
            FileGet(filenum, U(I), I + 50)
        Next I
        FileGet(filenum, NAISUI, 73)
        FileGet(filenum, LL, 75)
        FileGet(filenum, GKAN, 76)
        FileGet(filenum, RAMDA1, 77)
        FileGet(filenum, TEKIYOU, 79)
        FileGet(filenum, SISUI, 90)
        For I = 0 To 7
            FileGet(filenum, T(I), I + 384)
        Next I
        FileGet(filenum, T(18), 398)
        For I = 0 To 7
            FileGet(filenum, W(0, I), I + 400)
            FileGet(filenum, W(1, I), I + 408)
        Next I
        For I = 23 To 38
            FileGet(filenum, D(I), I + 585)
        Next I
        For I = 1 To 20
            FileGet(filenum, KEISU(I), I + 651)
        Next I
        For I = 0 To 9
            FileGet(filenum, DT(I, 0), 961 + 2 * I)
            FileGet(filenum, DT(I, 1), 962 + 2 * I)
            FileGet(filenum, H(I), 981 + I)
        Next I
        FileGet(filenum, KS(9), 1000)

        ' Stage i runs from the depth ZT (the initial level lowered by the stages above it) down by
        ' its Ds = T(i). The stage's k is the layers' weighted mean over the planned range (KS(9)
        ' <> 0) or from ZT to the bottom of the aquifer, as Form4 takes the whole k.
        ZT = C(1)
        For I = 0 To 7
            KS(I) = 0
            If I < D(13) Then
                If KS(8) <> 0 Then
                    KS(I) = C(8)
                ElseIf KS(9) <> 0 Then
                    KS(I) = WeightedK(ZT, ZT + T(I))
                Else
                    KS(I) = WeightedK(ZT, Depth(H(2)))
                End If
                ZT = ZT + T(I)
            End If
        Next I

        ' The radius for the whole lowering, as Form9 takes it, with the cut-off wall factor.
        C(11) = If(D(2) = 1, 3000 * C(4) * Sqrt(C(8) / 60), C(11))
        For I = 0 To 7
            For I1 = 0 To 6
                K(I, I1) = 0
                G(I, I1) = 0
            Next I1
        Next I
        For I = 0 To 8
            WRS(I) = 0
            WRT(I) = 0
        Next I

        If D(0) = 1 Or D(0) = 3 Then
            R0 = C(11) * WallFactor(C(8))
            WRS(0) = R0
            QA = C(2)
            For I = 0 To D(13) - 1
                K(I, 0) = QA
                K(I, 1) = QA - T(I)
                QA = K(I, 1)
                KI = KS(I)
                RS = R0
                If EIKYO <> 0 And D(2) = 1 Then RS = 3000 * T(I) * Sqrt(KI / 60) * WallFactor(KI)
                WRS(I + 1) = RS
                K(I, 2) = SteadyQ(KI, RS, K(I, 0), K(I, 1), T(I))
                K(I, 3) = K(I, 2) * C(10)
                K(I, 4) = K(I, 3) / C(5)
                K(I, 5) = Spacing(I)
                K(I, 6) = K(I, 3) / (C(7) * D(17))
                If Not (K(I, 2) > 0 And K(I, 2) < Double.PositiveInfinity) Or K(I, 1) <= 0 Then GoTo J900
            Next I
        End If

        If D(0) = 2 Or D(0) = 3 Then
            WRT(0) = U(11)
            QA = U(1)
            For I = 0 To D(13) - 1
                G(I, 0) = QA
                G(I, 1) = QA - T(I)
                QA = G(I, 1)
                ' Cooper–Jacob per stage, as Form9's HITEIZYOU, with T = k·B of the stage.
                TI = KS(I) * T(18)
                U1 = D(10) ^ 2 * U(8) / (4 * TI * U(9))
                G(I, 2) = TI * (G(I, 0) - G(I, 1)) / (0.0796 * Log(2.25 / (4 * U1)))
                G(I, 3) = G(I, 2) * U(10)
                G(I, 4) = G(I, 3) / U(3)
                G(I, 5) = Spacing(I)
                G(I, 6) = G(I, 3) / (U(6) * D(17))
                WRT(I + 1) = U(11) * WallFactor(U(7))
                If EIKYO <> 0 And D(2) = 1 Then
                    WRT(I + 1) = Sqrt(4 * TI * U(9) * Exp(-TI * 0.001 / (0.0796 * G(I, 2)) - 0.5772) / U(8))
                End If
                If Not (G(I, 2) > 0 And G(I, 2) < Double.PositiveInfinity) Or G(I, 1) <= 0 Then GoTo J900
            Next I
        End If

        FilePut(filenum, PONP, 2)
        FilePut(filenum, EIKYO, 80)
        FilePut(filenum, D(17), 140)
        FilePut(filenum, D(17), 706)
        For I = 0 To 7
            For I1 = 0 To 6
                FilePut(filenum, K(I, I1), 141 + 7 * I + I1)
                FilePut(filenum, G(I, I1), 273 + 7 * I + I1)
            Next I1
        Next I
        For I = 0 To 9
            FilePut(filenum, KS(I), 991 + I)
        Next I
        For I = 0 To 8
            FilePut(filenum, WRS(I), 1051 + I)
            FilePut(filenum, WRT(I), 1061 + I)
        Next I
        FileClose(filenum)
        Call Results()
        Exit Sub

J900:
        FileClose(filenum)
        Msg = MsgBox(Str(I + 1) & "段目の揚水量が計算できません（影響半径が仮想井戸半径以下、又は計画水位高が0以下）", MsgBoxStyle.OkOnly, "計算不能")
    End Sub

    ''' <summary>Depth of the bottom of the first n layers.</summary>
    Private Function Depth(ByVal n As Integer) As Double
        Depth = 0
        For L1 As Integer = 0 To n - 1
            Depth = Depth + DT(L1, 0)
        Next
    End Function

    ''' <summary>
    ''' Mean of the layers' k (DT(l,1), m/min) weighted by their thickness inside z1..z2; the same
    ''' sum as Form4's whole-aquifer average.
    ''' </summary>
    Private Function WeightedK(ByVal Z1 As Double, ByVal Z2 As Double) As Double
        Dim SUM As Double = 0
        For L1 As Integer = 0 To H(2) - 1
            SUM = SUM + DT(L1, 1) * Max(0, Min(Depth(L1 + 1), Z2) - Max(Depth(L1), Z1))
        Next
        WeightedK = SUM / (Z2 - Z1)
    End Function

    ''' <summary>Form4's cut-off wall factor MIKAKE for the permeability k; 1 without a wall.</summary>
    Private Function WallFactor(ByVal KK As Double) As Double
        WallFactor = 1
        If SISUI = 1 Then WallFactor = ((D(4) + KEISU(14)) / D(4)) ^ ((KK - KEISU(13)) / KEISU(13))
    End Function

    ''' <summary>
    ''' Qoi of the stage by TEKIYOU, Form9's formulas with the stage's k, R, Hi and hi (GOPRI.StagePumping).
    ''' </summary>
    Private Function SteadyQ(ByVal KK As Double, ByVal RR As Double, ByVal HH As Double, ByVal HL As Double, ByVal DS As Double) As Double
        Select Case TEKIYOU
            Case 1
                SteadyQ = 2 * PI * KK * C(3) * (HH - HL) / Log(RR / C(12))
            Case 2
                SteadyQ = 2 * PI * KK * C(3) * (HH - HL) / Log(RR / C(12)) * GKAN
            Case 3
                SteadyQ = PI * KK * (HH ^ 2 - HL ^ 2) / Log(RR / C(12))
            Case 4
                SteadyQ = PI * KK * (HH ^ 2 - HL ^ 2) / Log(RR / C(12)) * Sqrt((NAISUI + 0.5 * C(12)) / HL) * ((2 * HL - NAISUI) / HL) ^ 0.25
            Case 5
                SteadyQ = 4 * KK * C(12) * (HH - HL)
            Case 6
                SteadyQ = 2 * KK * C(3) * (HH - HL) / RR * LL
            Case 7
                SteadyQ = 2 * KK * C(3) * (HH - HL) / (RR + RAMDA1 * C(3)) * LL
            Case 8
                SteadyQ = KK * (HH ^ 2 - HL ^ 2) / RR * LL
            Case 9
                SteadyQ = KK * (HH ^ 2 - HL ^ 2) / RR * LL * (0.73 + 0.27 * (HH - HL) / HH)
            Case 10
                SteadyQ = PI * KK * DS / Log(2 * RR / C(12)) * LL
            Case Else
                SteadyQ = 0
        End Select
    End Function

    ''' <summary>Wellpoint spacing a: L/Dn on a closed header, L/(Dn−1) otherwise.</summary>
    Private Function Spacing(ByVal N As Integer) As Double
        If D(23 + N) = 1 Then
            Spacing = W(1, N) / W(0, N)
        Else
            Spacing = W(1, N) / (W(0, N) - 1)
        End If
    End Function

    Private Sub Results()
        Dim TABLE As String = " 段" & Cells("Hi(m)", "hi(m)", "Qoi(m3/min)", "Qi(m3/min)", "nd(本)", "a(m)", "Ni(台)", "k(m/min)", "R(m)")
        For I = 0 To D(13) - 1
            If D(0) = 1 Then
                TABLE = TABLE & Stage(I, K, WRS(I + 1))
            Else
                TABLE = TABLE & Stage(I, G, WRT(I + 1))
            End If
        Next I
        TextBox803.Text = TABLE
    End Sub

    Private Function Stage(ByVal N As Integer, ByVal V(,) As Double, ByVal RR As Double) As String
        Stage = CStr(N + 1).PadLeft(3) & Cells(Format(V(N, 0), "##0.000"), Format(V(N, 1), "##0.000"), _
            Format(V(N, 2), "###,##0.000"), Format(V(N, 3), "###,##0.000"), Format(V(N, 4), "##,##0.000"), _
            Format(V(N, 5), "##0.000"), Format(V(N, 6), "##0.000"), Format(KS(N), "0.0000E+00"), Format(RR, "###,##0.000"))
    End Function

    Private Function Cells(ByVal ParamArray VALUES() As String) As String
        Cells = ""
        For Each CELL As String In VALUES
            Cells = Cells & CELL.PadLeft(12)
        Next
        Cells = Cells & vbCrLf
    End Function

End Class
