' Builds the printed calculation report for this form and handles the page-setup controls around
' it. Each PrintPage handler with a body adds one to the shared page counter PNO and draws the
' common page furniture before drawing its own section. The section-3 page chooses drainage pumps
' and the strata page draws a layer table and a scaled cross-section, both reading form-level
' arrays such as PR, D, K, G, DT, KEISU and H. The font buttons, the list box and the frame-line
' button change settings and then call PageSet.
Partial Public Class GOPRI
    Inherits System.Windows.Forms.Form

    Private Sub PrintDocument12_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument12.PrintPage
        ' PNO is form-level and is bumped before PageNomber runs, so the number drawn on this page
        ' already counts it.
        PNO = PNO + 1

        ' The frame, date, page number and footer are drawn first, and the section body is then
        ' drawn over them.
        PrintArea(e.Graphics) : DateTime(e.Graphics) : PageNomber(e.Graphics) : PageFootor(e.Graphics)

        With e.Graphics
            .DrawString(Str(BPNON), FONTAP, Brushes.Black, 20, 1100)

            .DrawString("§3.　揚水ポンプの選定", FONTAP, Brushes.Black, 116, 100)

            .DrawString("       排水ポンプの公称排水量をＱｐ＝" + PR(706) + "(m3/min)とした場合に", FONTAP, Brushes.Black, 116, 132)
            .DrawString("    各段ポンプ台数は下式に示すとおりとなる。", FONTAP, Brushes.Black, 116, 152)

            ' D(0) = 1 chooses C(7) as the ratio of pump capacity, and any other value chooses
            ' U(6). The same test later chooses between K and G and picks the PR start index. A
            ' ratio of 0.85 prints as " 85.0" percent and " 0.850" in the formula.
            If (D(0) = 1) Then
                DAT1 = Format(C(7) * 100, " ##0.0")
                DAT2 = Format(C(7), " #0.000")
            Else
                DAT1 = Format(U(6) * 100, " ##0.0")
                DAT2 = Format(U(6), " #0.000")
            End If
            .DrawString("      尚、排水ポンプの排水量は公式能力の" + DAT1 + "％とする。", FONTAP, Brushes.Black, 116, 172)

            ' The formula is centred on X6 + 32 = 260, and its fraction bar runs from x 230 to 296
            ' under Qi.
            X5 = 188 : X6 = 228
            Y5 = 204

            .DrawString("Ｑi", FONTAP, Brushes.Black, X6 + 32, Y5, stringFormat01)
            .DrawString("Ｎi ＝", FONTAP, Brushes.Black, X5, Y5 + 8)
            .DrawLine(Pens.Black, X5 + 42, Y5 + 16, X5 + 108, Y5 + 16)
            .DrawString(DAT2 + "Ｑｐ", FONTAP, Brushes.Black, X6 + 32, Y5 + 16, stringFormat01)

            .DrawString("ここに、", FONTAP, Brushes.Black, 184, Y5 + 64)
            .DrawString("Ｎi", FONTAP, Brushes.Black, 255, Y5 + 64, stringFormat02)
            .DrawString("：各段の排水ポンプ台数（台）", FONTAP, Brushes.Black, 258, Y5 + 64)
            .DrawString("Ｑi", FONTAP, Brushes.Black, 255, Y5 + 84, stringFormat02)
            .DrawString("：各段の必要揚水量（m /min）", FONTAP, Brushes.Black, 258, Y5 + 84)
            ' The small "3" in FONTMP is drawn over the gap in "m /min" to make a cubic-metre
            ' superscript. Its x is fixed, so changing the label text moves it out of place.
            .DrawString("3", FONTMP, Brushes.Black, 410, Y5 + 84)
            .DrawString("Ｑp", FONTAP, Brushes.Black, 255, Y5 + 104, stringFormat02)
            .DrawString("：排水ポンプの排水量（m /min）", FONTAP, Brushes.Black, 258, Y5 + 104)
            .DrawString("3", FONTMP, Brushes.Black, 412, Y5 + 104)

            ' The two spaces after "m" leave room for the superscript that is drawn after this
            ' text.
            PTEXT(34) = Format(D(17), " ###,##0.000 m  /min")
            PTEXT(35) = "使用揚水ポンプ名称： " + PR(2)
            .DrawString(PTEXT(35), FONTAP, Brushes.Black, 157, Y5 + 136)


            ' The superscript x is estimated at 4 units per character. For example, D(17) = 1.5
            ' gives " 1.500 m  /min", which is 14 characters, so LINE1 = (14 + 1) * 4 = 60.
            LINE1 = (Len(PTEXT(34)) + 1) * 4
            X5 = 384 + 28
            .DrawString("使用揚水ポンプの可能揚水量　　Ｑｐ ＝ ", FONTAP, Brushes.Black, X5, Y5 + 172, stringFormat02)
            .DrawString(PTEXT(34), FONTAP, Brushes.Black, X5, Y5 + 172)
            .DrawString("3", FONTMP, Brushes.Black, X5 + LINE1, Y5 + 170)

            .DrawString("  上記の式より各段毎の計算結果は下表のようになる。", FONTAP, Brushes.Black, 172, Y5 + 202)

            ' The table top sits at y 438, and the header band above the first data row is 40
            ' high.
            Y5 = Y5 + 234
            .DrawLine(Pens.Black, 182, Y5, 182 + 32 + 384, Y5)
            J3 = Y5 + 40
            J2 = D(13)
            For I = 0 To J2
                J4 = J3 + I * 20
                .DrawLine(Pens.Black, 182, J4, 182 + 32 + 384, J4)
            Next I
            ' The columns are 80, 112, 112 and 112 units wide, so the table spans x 182 to 598.
            .DrawLine(Pens.Black, 182, Y5, 182, J4)
            .DrawLine(Pens.Black, 182 + 80, Y5, 182 + 80, J4)
            .DrawLine(Pens.Black, 182 + 192, Y5, 182 + 192, J4)
            .DrawLine(Pens.Black, 182 + 304, Y5, 182 + 304, J4)
            .DrawLine(Pens.Black, 182 + 416, Y5, 182 + 416, J4)

            .DrawString("段位置", FONTAP, Brushes.Black, 222, Y5 + 13, stringFormat01)
            .DrawString("必要揚水量", FONTAP, Brushes.Black, 318, Y5 + 3, stringFormat01)
            .DrawString("ポンプ排水量", FONTAP, Brushes.Black, 430, Y5 + 3, stringFormat01)
            .DrawString("必要台数", FONTAP, Brushes.Black, 542, Y5 + 3, stringFormat01)

            .DrawString("Qi(m /min)", FONTAP, Brushes.Black, 318, Y5 + 23, stringFormat01)
            .DrawString("3", FONTMP, Brushes.Black, 318, Y5 + 23, stringFormat01)
            .DrawString("Qp(m /min)", FONTAP, Brushes.Black, 430, Y5 + 23, stringFormat01)
            .DrawString("3", FONTMP, Brushes.Black, 430, Y5 + 23, stringFormat01)
            .DrawString("Ni(台)", FONTAP, Brushes.Black, 542, Y5 + 23, stringFormat01)
            J5 = Y5 + 43
            ' J6 indexes the PR entry for stage 1's required flow, and each later stage is 7
            ' entries further on. With D(0) = 1, stage 1 reads PR(144) and PR(147), and stage 2
            ' reads PR(151) and PR(154).
            If (D(0) = 1) Then
                J6 = 144
                J7 = 147
            Else
                J6 = 276
                J7 = 279
            End If
            ' Every stage row shows the same pump capacity, D(17), formatted once before the loop.
            PR(984) = Format(D(17), "###,##0.000")
            For I = 1 To D(13)
                .DrawString("第" + CStr(I) + "段", FONTAP, Brushes.Black, 222, J5, stringFormat01)
                .DrawString(PR(J6), FONTAP, Brushes.Black, 370, J5, stringFormat02)
                .DrawString(PR(984), FONTAP, Brushes.Black, 482, J5, stringFormat02)
                If (D(0) = 1) Then
                    ' A fractional need is raised to the next whole pump: 2.3 gives 3, and 3.0 stays 3.
                    PONPCO = Math.Ceiling(K(I - 1, 6))
                Else
                    PONPCO = Math.Ceiling(G(I - 1, 6))
                End If

                ' The ratio text PR(J6 + 3) is printed next to the rounded whole-pump count that
                ' follows the arrow.
                .DrawString(PR(J6 + 3) + " → " + CStr(PONPCO), FONTAP, Brushes.Black, 594, J5, stringFormat02)
                J5 = J5 + 20 : J6 = J6 + 7 : J7 = J7 + 1 : J8 = J8 + 1
            Next I

        End With

    End Sub

    Private Sub PrintDocument20_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument20.PrintPage

    End Sub
    Private Sub PrintDocument13_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument13.PrintPage
        PNO = PNO + 1
        PrintArea(e.Graphics) : DateTime(e.Graphics) : PageNomber(e.Graphics) : PageFootor(e.Graphics)

        With e.Graphics
            .DrawString(Str(BPNON), FONTAP, Brushes.Black, 20, 1100)

            .DrawString("    　各地層別地質データ", FONTAP, Brushes.Black, 116, 100)
            ' The table is 336 wide and starts at y 181 with a 40-high header. Below it are H(2)
            ' rows, each 32 high.
            .DrawLine(Pens.Black, 244, 181, 580, 181)
            J2 = H(2) + 0
            J3 = 221
            ' After the loop, J4 = 221 + H(2) * 32 is the table bottom, and the four vertical
            ' lines end there.
            For I = 0 To J2
                J4 = J3 + I * 32
                .DrawLine(Pens.Black, 244, J4, 580, J4)
            Next I
            .DrawLine(Pens.Black, 244, J3 - 40, 244, J4)
            .DrawLine(Pens.Black, 244 + 80, J3 - 40, 244 + 80, J4)
            .DrawLine(Pens.Black, 244 + 208, J3 - 40, 244 + 208, J4)
            .DrawLine(Pens.Black, 244 + 336, J3 - 40, 244 + 336, J4)

            .DrawString("各地層別地質データ", FONTAP, Brushes.Black, 412, 164, stringFormat01)
            .DrawString("層番号", FONTAP, Brushes.Black, 284, 194, stringFormat01)
            .DrawString("層厚", FONTAP, Brushes.Black, 388, 184, stringFormat01)
            .DrawString("ｈ(ｍ)", FONTAP, Brushes.Black, 388, 204, stringFormat01)
            .DrawString("透水係数", FONTAP, Brushes.Black, 516, 184, stringFormat01)
            ' TOUSUI from 1 to 4 picks the unit of the permeability coefficient. Any other value
            ' leaves the unit label out, both here and in the figure below.
            If (TOUSUI = 1) Then
                .DrawString("ｋ(ｍ/min)", FONTAP, Brushes.Black, 516, 204, stringFormat01)
            ElseIf (TOUSUI = 2) Then
                .DrawString("ｋ(ｍ/sec)", FONTAP, Brushes.Black, 516, 204, stringFormat01)
            ElseIf (TOUSUI = 3) Then
                .DrawString("ｋ(cm/min)", FONTAP, Brushes.Black, 516, 204, stringFormat01)
            ElseIf (TOUSUI = 4) Then
                .DrawString("ｋ(cm/sec)", FONTAP, Brushes.Black, 516, 204, stringFormat01)
            End If

            J5 = 229
            J6 = 384 : J7 = 400

            For I = 1 To H(2)

                .DrawString("第" + CStr(I) + "層", FONTAP, Brushes.Black, 284, J5, stringFormat01)
                DAT1 = Format(DT(I - 1, 0), "###,##0.000") : DAT2 = Format(KEISU(I), "###,##0.0000000000")

                .DrawString(DAT1, FONTAP, Brushes.Black, 444, J5, stringFormat02)
                .DrawString(DAT2, FONTAP, Brushes.Black, 572, J5, stringFormat02)

                J6 = J6 + 1 : J7 = J7 + 1 : J5 = J5 + 32

            Next I

            VIEWX(0) = 120 : VIEWX(1) = 720
            VIEWX(2) = 480 : VIEWX(3) = 300 : VIEWX(4) = 240 : VIEWX(5) = 500
            ' The figure top works out to 280 + 32 * H(2), so it always starts 59 units below the
            ' table bottom. With 3 layers the table ends at 317 and the figure starts at 376.
            VIEWY(0) = 600 - (10 - H(2)) * 32
            ' Y2 is drawing units per metre, chosen so that a depth of H(6) metres spans 400
            ' units. For example, H(6) = 20 gives 20 units per metre.
            Y2 = 400 / H(6)
            I1 = H(2) : I2 = H(2) + 1

            VIEWY(1) = VIEWY(0)
            For I = 1 To I1
                ' VIEWY(I) becomes the bottom of layer I. Thicknesses 2 and 3 with Y2 = 20 give
                ' VIEWY values of 376, 416 and 476.
                VIEWY(I) = VIEWY(I - 1) + Y2 * DT(I - 1, 0)
            Next I

            For I = 0 To I1
                .DrawLine(Pens.Black, VIEWX(0), VIEWY(I), VIEWX(1), VIEWY(I))
            Next I
            ' Thirty-one slanted strokes, each 4 wide and 8 tall, hatch the top surface from x 310
            ' to 434.
            For I = 0 To 30
                .DrawLine(Pens.Black, VIEWX(3) + 10 + I * 4, VIEWY(0) + 8, VIEWX(3) + 10 + (I + 1) * 4, VIEWY(0))
            Next I

            ' One hundred forty-one strokes across x 130 to 694 hatch the base line under the last
            ' layer.
            For I = 0 To 140
                .DrawLine(Pens.Black, VIEWX(0) + 10 + I * 4, VIEWY(I1) + 8, VIEWX(0) + 10 + (I + 1) * 4, VIEWY(I1))
            Next I

            .DrawString("図－1.1.2　地層図", FONTAP, Brushes.Black, 420, VIEWY(I1) + 28, stringFormat01)

            X1 = 2 : Y1 = 4
            ' For each layer, a vertical dimension line at x 480 gets two-stroke arrowheads, X1
            ' wide and Y1 tall, whose tips touch the layer's top and bottom boundaries. The labels
            ' are placed at the layer midpoint less 8 units.
            For I = 0 To I1 - 1

                .DrawLine(Pens.Black, VIEWX(2) - 0, VIEWY(I), VIEWX(2) - 0, VIEWY(I + 1))
                .DrawLine(Pens.Black, VIEWX(2) - 0, VIEWY(I), VIEWX(2) - 0 - X1, VIEWY(I) + Y1)
                .DrawLine(Pens.Black, VIEWX(2) - 0, VIEWY(I), VIEWX(2) - 0 + X1, VIEWY(I) + Y1)
                .DrawLine(Pens.Black, VIEWX(2) - 0, VIEWY(I + 1), VIEWX(2) - 0 - X1, VIEWY(I + 1) - Y1)
                .DrawLine(Pens.Black, VIEWX(2) - 0, VIEWY(I + 1), VIEWX(2) - 0 + X1, VIEWY(I + 1) - Y1)

                ' This loop is zero-based, so layer I + 1 pairs DT(I, 0) with KEISU(I + 1),
                ' matching the table above.
                DAT1 = Format(DT(I, 0), "###,##0.000") : DAT2 = Format(KEISU(I + 1), "###,##0.0000000000")
                .DrawString("層厚：h=" + DAT1 + "m", FONTAP, Brushes.Black, VIEWX(2), (VIEWY(I) + VIEWY(I + 1)) / 2 - 8, stringFormat02)

                If (TOUSUI = 1) Then
                    .DrawString("K=" + DAT2 + "m/min", FONTAP, Brushes.Black, VIEWX(5), (VIEWY(I) + VIEWY(I + 1)) / 2 - 8)
                ElseIf (TOUSUI = 2) Then
                    .DrawString("K=" + DAT2 + "m/sec", FONTAP, Brushes.Black, VIEWX(5), (VIEWY(I) + VIEWY(I + 1)) / 2 - 8)
                ElseIf (TOUSUI = 3) Then
                    .DrawString("K=" + DAT2 + "cm/min", FONTAP, Brushes.Black, VIEWX(5), (VIEWY(I) + VIEWY(I + 1)) / 2 - 8)
                ElseIf (TOUSUI = 4) Then
                    .DrawString("K=" + DAT2 + "cm/sec", FONTAP, Brushes.Black, VIEWX(5), (VIEWY(I) + VIEWY(I + 1)) / 2 - 8)
                End If
                .DrawString("第" + CStr(I + 1) + "層", FONTAP, Brushes.Black, VIEWX(4), (VIEWY(I) + VIEWY(I + 1)) / 2 - 8, stringFormat02)
            Next I

        End With

    End Sub

    Private Sub PrintDocument21_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument21.PrintPage

    End Sub

    Private Sub PrintDocument14_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument14.PrintPage

    End Sub
    Private Sub PrintDocument15_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument15.PrintPage

    End Sub
    Private Sub PrintDocument22_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument22.PrintPage

    End Sub
    Private Sub PrintDocument16_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument16.PrintPage

    End Sub
    Private Sub PrintDocument17_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument17.PrintPage

    End Sub
    Private Sub PrintDocument18_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument18.PrintPage

    End Sub
    Private Sub PrintDocument23_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument23.PrintPage

    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick resets the picker to the current date, so it rolls over at midnight.
        DateTimePickerA.Value = Today()
    End Sub

    Private Sub ButtonFA_Click(sender As System.Object, e As System.EventArgs) Handles ButtonFA.Click

        Try
            ' The dialog result is not checked, so PageSet runs even when the dialog is cancelled.
            ' The separate Try block lets PageSet still run if the dialog throws.
            FontDialogA.ShowEffects = True
            FontDialogA.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Try
            PageSet() : Me.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub ButtonFB_Click(sender As System.Object, e As System.EventArgs) Handles ButtonFB.Click

        Try
            ' This follows the same sequence as ButtonFA, using FontDialogB.
            FontDialogB.ShowEffects = True
            FontDialogB.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Try
            PageSet() : Me.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub ButtonFC_Click(sender As System.Object, e As System.EventArgs) Handles ButtonFC.Click

        Try
            ' This follows the same sequence as ButtonFA, using FontDialogC.
            FontDialogC.ShowEffects = True
            FontDialogC.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Try
            PageSet() : Me.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub CheckBoxA_CheckedChanged_1(sender As System.Object, e As System.EventArgs) Handles CheckBoxA.CheckedChanged

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

        Dim MS As Object

        MS = ListBox1.SelectedItem
        ' The first two characters of the item are read as a number, so "12 pt" gives 12. The
        ' result must lie within the control's Minimum and Maximum, or setting Value throws: the
        ' blank and heading rows of the contents give 0 and keep the page.
        If Val(Microsoft.VisualBasic.Left(MS, 2)) < NumericUpDown1.Minimum Then Exit Sub
        NumericUpDown1.Value = Val(Microsoft.VisualBasic.Left(MS, 2))

        PageSet()

    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub Button6_Click_1(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        Msg = MsgBox("枠線有り", MsgBoxStyle.YesNo, "枠線の有無")
        ' Yes stores 1 (frame lines on) and No stores 2. PageSet is called afterwards, so it sees
        ' the new WAKUSEN value.
        If (Msg = vbYes) Then
            WAKUSEN = 1
        Else
            WAKUSEN = 2
        End If
        PageSet()

    End Sub

End Class
