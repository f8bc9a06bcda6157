' Draws the page number and a footer line of text onto a Graphics surface while a page is being
' rendered. All layout is driven by this form's check boxes, combo boxes and numeric inputs. Each
' position is computed from class-level page metrics (PAPERSIZEWIDTH, XXTOP, XXBOTTOM, YYTOP,
' YYHEIGHT) plus user offsets. The offsets are written to the shared fields BXXX/BYYY and
' CXXX/CYYY on every call. For each item, the selected position combo picks an anchor point and a
' StringFormat. The optional underline and box are then derived from MeasureString of the same
' text and font.
Partial Public Class GOPRI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws nothing unless CheckBoxB is checked. ComboBoxB2 picks the corner and ComboBoxB1 picks
    ''' the label format.
    ''' </summary>
    Private Sub PageNomber(ByVal PN As System.Drawing.Graphics)
        With PN
            ' Each corner writes its X and Y into its own pair of slots (0-1, 2-3, and so on). The
            ' values are Integer, so measured Single heights are rounded when stored.
            Dim BLXX(9) As Integer
            Dim fmn As System.Drawing.SizeF  'ぺージナンバー
            ' The user offsets apply only while CheckBoxBS is checked. Otherwise they are reset to
            ' 0, so offsets left over from an earlier call never carry into this page.
            If CheckBoxBS.Checked = True Then
                BXXX = NumericUpDownBX.Text
                BYYY = NumericUpDownBY.Text
            Else
                BXXX = 0
                BYYY = 0
            End If

            ' SU stays empty if ComboBoxB1 holds text other than the three listed cases. An empty
            ' label is then drawn, and any underline or box is sized from it.
            Dim SU As String = ""
            If CheckBoxB.Checked = True Then
                Select Case ComboBoxB2.Text
                    ' An empty corner choice is handled as the top-right corner. The one
                    ' difference from "右上" is that the "XX/TT" format puts spaces around the
                    ' slash.
                    Case ""
                        '右上位置
                        BLXX(0) = PAPERSIZEWIDTH - XXBOTTOM + BXXX
                        fmn = .MeasureString(BPNON, FONTB)
                        ' The label sits two line heights above the top margin, pulled back down
                        ' by 10. It is measured on BPNON, not SU. For example, YYTOP=100 with a
                        ' height of 15.5 gives 100 - 31 + 10 = 79, plus BYYY.
                        BLXX(1) = YYTOP - fmn.Height * 2 + 10 + BYYY
                        Select Case ComboBoxB1.Text
                            ' An empty format choice falls back to the "No. " prefix, the same as
                            ' "No.  XX".
                            Case ""
                                SU = "No. " & BPNON
                            Case "No.  XX"
                                SU = "No. " & BPNON
                            Case "XX/TT"
                                SU = BPNON & " / " & BPNOM
                        End Select
                        .DrawString(SU, FONTB, Brushes.Black, BLXX(0), BLXX(1), stringFormat02)
                        If CheckBoxBU.Checked = True Then
                            ' The X of the anchor is the right end of the text, so the underline
                            ' runs leftward by the measured width. It sits at Y plus the text
                            ' height, along the bottom of the text.
                            .DrawLine(Pens.Black, BLXX(0) - .MeasureString(SU, FONTB).Width, BLXX(1) + .MeasureString(SU, FONTB).Height, BLXX(0), BLXX(1) + .MeasureString(SU, FONTB).Height)
                        End If
                        If CheckBoxBB.Checked = True Then
                            ' The box spans the same measured area as the underline, starting at
                            ' the anchor minus the text width.
                            .DrawRectangle(Pens.Black, BLXX(0) - .MeasureString(SU, FONTB).Width, BLXX(1), .MeasureString(SU, FONTB).Width, .MeasureString(SU, FONTB).Height)
                        End If
                    Case "右上"
                        '右上位置
                        BLXX(2) = PAPERSIZEWIDTH - XXBOTTOM + BXXX
                        fmn = .MeasureString(BPNON, FONTB)
                        BLXX(3) = YYTOP - fmn.Height * 2 + 10 + BYYY
                        Select Case ComboBoxB1.Text
                            Case ""
                                SU = "No. " & BPNON
                            Case "No.  XX"
                                SU = "No. " & BPNON
                            Case "XX/TT"
                                SU = BPNON & "/" & BPNOM
                        End Select
                        .DrawString(SU, FONTB, Brushes.Black, BLXX(2), BLXX(3), stringFormat02)
                        If CheckBoxBU.Checked = True Then
                            .DrawLine(Pens.Black, BLXX(2) - .MeasureString(SU, FONTB).Width, BLXX(3) + .MeasureString(SU, FONTB).Height, BLXX(2), BLXX(3) + .MeasureString(SU, FONTB).Height)
                        End If
                        If CheckBoxBB.Checked = True Then
                            .DrawRectangle(Pens.Black, BLXX(2) - .MeasureString(SU, FONTB).Width, BLXX(3), .MeasureString(SU, FONTB).Width, .MeasureString(SU, FONTB).Height)
                        End If
                    Case "左上"
                        '左上位置
                        BLXX(4) = XXTOP + BXXX
                        fmn = .MeasureString(BPNON, FONTB)
                        BLXX(5) = YYTOP - fmn.Height * 2 + 10 + BYYY
                        Select Case ComboBoxB1.Text
                            Case ""
                                SU = "No. " & BPNON
                            Case "No.  XX"
                                SU = "No. " & BPNON
                            Case "XX/TT"
                                SU = BPNON & "/" & BPNOM
                        End Select
                        ' stringFormat03 is used with left-anchored geometry. The underline and
                        ' box below assume the text starts at BLXX(4).
                        .DrawString(SU, FONTB, Brushes.Black, BLXX(4), BLXX(5), stringFormat03)
                        If CheckBoxBU.Checked = True Then
                            .DrawLine(Pens.Black, BLXX(4), BLXX(5) + .MeasureString(SU, FONTB).Height, BLXX(4) + .MeasureString(SU, FONTB).Width, BLXX(5) + .MeasureString(SU, FONTB).Height)
                        End If
                        If CheckBoxBB.Checked = True Then
                            .DrawRectangle(Pens.Black, BLXX(4), BLXX(5), .MeasureString(SU, FONTB).Width, .MeasureString(SU, FONTB).Height)
                        End If
                    Case "右下"
                        '右下位置
                        BLXX(6) = PAPERSIZEWIDTH - XXBOTTOM + BXXX
                        fmn = .MeasureString(BPNON, FONTB)
                        ' Bottom corners mirror the top ones below the printable area. With
                        ' YYTOP=100, YYHEIGHT=900 and a height of 15.5, this is 1000 + 31 - 10 =
                        ' 1021, plus BYYY.
                        BLXX(7) = (YYTOP + YYHEIGHT) + fmn.Height * 2 - 10 + BYYY
                        Select Case ComboBoxB1.Text
                            Case ""
                                SU = "No. " & BPNON
                            Case "No.  XX"
                                SU = "No. " & BPNON
                            Case "XX/TT"
                                SU = BPNON & "/" & BPNOM
                        End Select
                        .DrawString(SU, FONTB, Brushes.Black, BLXX(6), BLXX(7), stringFormat02)
                        If CheckBoxBU.Checked = True Then
                            .DrawLine(Pens.Black, BLXX(6) - .MeasureString(SU, FONTB).Width, BLXX(7) + .MeasureString(SU, FONTB).Height, BLXX(6), BLXX(7) + .MeasureString(SU, FONTB).Height)
                        End If
                        If CheckBoxBB.Checked = True Then
                            .DrawRectangle(Pens.Black, BLXX(6) - .MeasureString(SU, FONTB).Width, BLXX(7), .MeasureString(SU, FONTB).Width, .MeasureString(SU, FONTB).Height)
                        End If
                    Case "左下"
                        '左下位置
                        BLXX(8) = XXTOP + BXXX
                        fmn = .MeasureString(BPNON, FONTB)
                        ' Same bottom-edge formula as the "右下" branch, but with the left-margin X.
                        BLXX(9) = (YYTOP + YYHEIGHT) + fmn.Height * 2 - 10 + BYYY
                        Select Case ComboBoxB1.Text
                            Case ""
                                SU = "No. " & BPNON
                            Case "No.  XX"
                                SU = "No. " & BPNON
                            Case "XX/TT"
                                SU = BPNON & "/" & BPNOM
                        End Select
                        .DrawString(SU, FONTB, Brushes.Black, BLXX(8), BLXX(9), stringFormat03)
                        If CheckBoxBU.Checked = True Then
                            .DrawLine(Pens.Black, BLXX(8), BLXX(9) + .MeasureString(SU, FONTB).Height, BLXX(8) + .MeasureString(SU, FONTB).Width, BLXX(9) + .MeasureString(SU, FONTB).Height)
                        End If
                        If CheckBoxBB.Checked = True Then
                            .DrawRectangle(Pens.Black, BLXX(8), BLXX(9), .MeasureString(SU, FONTB).Width, .MeasureString(SU, FONTB).Height)
                        End If
                End Select
            End If
        End With
    End Sub

    ''' <summary>
    ''' Draws the footer text from TextBoxC only while CheckBoxC is checked. ComboBoxC picks the
    ''' horizontal placement, and every placement shares one Y just below the printable area.
    ''' </summary>
    Private Sub PageFootor(ByVal PF As System.Drawing.Graphics)
        With PF
            Dim FOXX(9) As Integer
            ' This works like the page-number offsets. The X and Y offsets are reset to 0 unless
            ' CheckBoxCS is checked.
            If CheckBoxCS.Checked = True Then
                CXXX = NumericUpDownCX.Text
                CYYY = NumericUpDownCY.Text
            Else
                CXXX = 0
                CYYY = 0
            End If
            Dim IN01 As String = TextBoxC.Text
            If CheckBoxC.Checked = True Then
                Select Case ComboBoxC.Text
                    ' An empty choice is treated like "中央". Any other unlisted text matches no
                    ' case, so no footer is drawn.
                    Case ""
                        '中央位置
                        FOXX(0) = (PAPERSIZEWIDTH / 2) + CXXX
                        ' The footer sits 10 below the bottom of the printable area. For example,
                        ' YYTOP=100 and YYHEIGHT=900 put it at 1010 plus CYYY.
                        FOXX(1) = (YYTOP + YYHEIGHT) + 10 + CYYY
                        .DrawString(IN01, FONTC, Brushes.Black, FOXX(0), FOXX(1), stringFormat01)
                        If CheckBoxCU.Checked = True Then
                            ' For centred text, the underline extends half the measured width on
                            ' each side of the anchor X.
                            .DrawLine(Pens.Black, FOXX(0) - .MeasureString(IN01, FONTC).Width / 2, FOXX(1) + .MeasureString(IN01, FONTC).Height, FOXX(0) + .MeasureString(IN01, FONTC).Width / 2, FOXX(1) + .MeasureString(IN01, FONTC).Height)
                        End If
                        If CheckBoxCB.Checked = True Then
                            .DrawRectangle(Pens.Black, FOXX(0) - .MeasureString(IN01, FONTC).Width / 2, FOXX(1), .MeasureString(IN01, FONTC).Width, .MeasureString(IN01, FONTC).Height)
                        End If
                    Case "右端"
                        '右端位置
                        FOXX(2) = PAPERSIZEWIDTH - XXBOTTOM + CXXX
                        FOXX(3) = (YYTOP + YYHEIGHT) + 10 + CYYY
                        .DrawString(IN01, FONTC, Brushes.Black, FOXX(2), FOXX(3), stringFormat02)
                        If CheckBoxCU.Checked = True Then
                            .DrawLine(Pens.Black, FOXX(2) - .MeasureString(IN01, FONTC).Width, FOXX(3) + .MeasureString(IN01, FONTC).Height, FOXX(2), FOXX(3) + .MeasureString(IN01, FONTC).Height)
                        End If
                        If CheckBoxCB.Checked = True Then
                            .DrawRectangle(Pens.Black, FOXX(2) - .MeasureString(IN01, FONTC).Width, FOXX(3), .MeasureString(IN01, FONTC).Width, .MeasureString(IN01, FONTC).Height)
                        End If
                    Case "中央"
                        '中央位置
                        FOXX(4) = (PAPERSIZEWIDTH / 2) + CXXX
                        FOXX(5) = (YYTOP + YYHEIGHT) + 10 + CYYY
                        .DrawString(IN01, FONTC, Brushes.Black, FOXX(4), FOXX(5), stringFormat01)
                        If CheckBoxCU.Checked = True Then
                            .DrawLine(Pens.Black, FOXX(4) - .MeasureString(IN01, FONTC).Width / 2, FOXX(5) + .MeasureString(IN01, FONTC).Height, FOXX(4) + .MeasureString(IN01, FONTC).Width / 2, FOXX(5) + .MeasureString(IN01, FONTC).Height)
                        End If
                        If CheckBoxCB.Checked = True Then
                            .DrawRectangle(Pens.Black, FOXX(4) - .MeasureString(IN01, FONTC).Width / 2, FOXX(5), .MeasureString(IN01, FONTC).Width, .MeasureString(IN01, FONTC).Height)
                        End If
                    Case "左端"
                        '左端位置
                        FOXX(6) = XXTOP + CXXX
                        FOXX(7) = (YYTOP + YYHEIGHT) + 10 + CYYY
                        ' The left-end text starts at the anchor. Underline and box run rightward
                        ' from FOXX(6) by the measured width.
                        .DrawString(IN01, FONTC, Brushes.Black, FOXX(6), FOXX(7), stringFormat03)
                        If CheckBoxCU.Checked = True Then
                            .DrawLine(Pens.Black, FOXX(6), FOXX(7) + .MeasureString(IN01, FONTC).Height, FOXX(6) + .MeasureString(IN01, FONTC).Width, FOXX(7) + .MeasureString(IN01, FONTC).Height)
                        End If
                        If CheckBoxCB.Checked = True Then
                            .DrawRectangle(Pens.Black, FOXX(6), FOXX(7), .MeasureString(IN01, FONTC).Width, .MeasureString(IN01, FONTC).Height)
                        End If
                End Select
            End If
        End With
    End Sub
End Class
