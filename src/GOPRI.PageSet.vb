' Picks which print document the form's preview control shows, using two inputs read together:
' element 4 of PageCount selects one of two lookup tables, and the spinner value selects the entry
' within that table. For each matched entry, PageSet records an entry number in BPNON, attaches
' the matching PrintDocument to PrintPreviewControl1 and shows the form, then re-renders the
' preview and sets its visibility and column count. The two tables list the same documents in the
' same order, except that the table for PageCount(4) = 2 inserts PrintDocument5 at entry 6, which
' pushes each later document one entry down and adds an entry 14.
Imports System
Imports System.Drawing.Printing
Partial Public Class GOPRI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no parameters and returns nothing; it works only through form state, reading
    ''' PageCount(4) and NumericUpDown1.Value and writing BPNON and the preview control's Document,
    ''' Visible and Columns. When PageCount(4) is neither 1 nor 2, or the spinner value equals none
    ''' of the Case constants, nothing is changed.
    ''' </summary>
    Private Sub PageSet()

        ' Table for PageCount(4) = 1: entries 0 and 1 both use PrintDocument1, and entries 2
        ' through 13 map to documents 13, 2, 3, 4, 6, 7, 8, 19, 11, 9, 10, 12 in that order; there
        ' is no entry 14, so a spinner value of 14 leaves the preview untouched.
        If PageCount(4) = 1 Then
            ' NumericUpDown.Value is a Decimal, so each Case compares it with the constant widened
            ' to Decimal; a value with a fraction, such as 2.5, equals no constant and passes
            ' through the whole Select with no effect.
            Select Case NumericUpDown1.Value
                ' Entry 0 is the only entry whose BPNON differs from the entry number: it stores
                ' 1, the same as entry 1, and differs from entry 1 only in the Columns value set
                ' after the Try.
                Case 0
                    Try
                        ' BPNON is written first inside the Try, so it already holds the new
                        ' number even if the document assignment or Show below throws.
                        BPNON = 1
                        PrintPreviewControl1.Document = PrintDocument1
                        ' Show sits inside the Try with the assignments, so an exception it raises
                        ' is caught and reported the same way.
                        Me.Show()
                    Catch ex As Exception
                        ' Any exception from the statements above is reported in a message box and
                        ' swallowed; execution continues into the preview refresh below, which
                        ' then works with whatever Document the control holds at that point.
                        MessageBox.Show(ex.Message)
                    End Try
                    ' InvalidatePreview makes the control regenerate its pages from its current
                    ' Document, so it must follow the Document assignment; without it the control
                    ' could keep showing pages rendered from the previously attached document.
                    PrintPreviewControl1.InvalidatePreview()
                    ' These lines follow the Try block rather than sitting inside it, so Visible
                    ' is set whether or not the steps above succeeded.
                    PrintPreviewControl1.Visible = True
                    ' Only entry 0, in both tables, sets Columns to 0; every other entry sets it
                    ' to 1.
                    PrintPreviewControl1.Columns = 0
                Case 1
                    Try
                        BPNON = 1
                        PrintPreviewControl1.Document = PrintDocument1
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1
                ' Entry 2 is where the table first leaves numeric order: it pairs BPNON 2 with
                ' PrintDocument13 rather than PrintDocument2.
                Case 2
                    Try
                        BPNON = 2
                        PrintPreviewControl1.Document = PrintDocument13
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1
                Case 3
                    Try
                        BPNON = 3
                        PrintPreviewControl1.Document = PrintDocument2
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1
                Case 4
                    Try
                        BPNON = 4
                        PrintPreviewControl1.Document = PrintDocument3
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1
                Case 5
                    Try
                        BPNON = 5
                        PrintPreviewControl1.Document = PrintDocument4
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1
                ' Worked example for this table: spinner 6 gives BPNON = 6 and PrintDocument6; the
                ' same spinner value under PageCount(4) = 2 gives PrintDocument5 instead.
                Case 6
                    Try
                        BPNON = 6
                        PrintPreviewControl1.Document = PrintDocument6
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1
                Case 7
                    Try
                        BPNON = 7
                        PrintPreviewControl1.Document = PrintDocument7
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1
                Case 8
                    Try
                        BPNON = 8
                        PrintPreviewControl1.Document = PrintDocument8
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1
                ' Entry 9 uses PrintDocument19, which sits between documents 8 and 11 in this
                ' table's sequence.
                Case 9
                    Try
                        BPNON = 9
                        PrintPreviewControl1.Document = PrintDocument19
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1
                Case 10
                    Try
                        BPNON = 10
                        PrintPreviewControl1.Document = PrintDocument11
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1
                Case 11
                    Try
                        BPNON = 11
                        PrintPreviewControl1.Document = PrintDocument9
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1
                Case 12
                    Try
                        BPNON = 12
                        PrintPreviewControl1.Document = PrintDocument10
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1
                ' Entry 13 is the last entry of this table and uses PrintDocument12.
                Case 13
                    Try
                        BPNON = 13
                        PrintPreviewControl1.Document = PrintDocument12
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1
            End Select
        ElseIf PageCount(4) = 2 Then
            ' Table for PageCount(4) = 2: entries 0 to 5 match the first table exactly, and entry
            ' 6 adds PrintDocument5. From entry 7 on, each entry uses the document that the first
            ' table gives to the entry one lower; for example, entry 10 here gets PrintDocument19,
            ' which is entry 9 above.
            Select Case NumericUpDown1.Value
                ' As in the first table, entry 0 reuses BPNON 1 and PrintDocument1 and differs
                ' from entry 1 only in its column setting.
                Case 0
                    Try
                        BPNON = 1
                        PrintPreviewControl1.Document = PrintDocument1
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 0
                Case 1
                    Try
                        BPNON = 1
                        PrintPreviewControl1.Document = PrintDocument1
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1
                Case 2
                    Try
                        BPNON = 2
                        PrintPreviewControl1.Document = PrintDocument13
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1
                Case 3
                    Try
                        BPNON = 3
                        PrintPreviewControl1.Document = PrintDocument2
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1
                Case 4
                    Try
                        BPNON = 4
                        PrintPreviewControl1.Document = PrintDocument3
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1
                Case 5
                    Try
                        BPNON = 5
                        PrintPreviewControl1.Document = PrintDocument4
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1
                Case 6
                    Try
                        BPNON = 6
                        ' PrintDocument5 appears only in this table; it is the one extra document
                        ' that makes this table one entry longer than the first.
                        PrintPreviewControl1.Document = PrintDocument5
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1
                Case 7
                    Try
                        BPNON = 7
                        ' Worked example: spinner 7 here gives BPNON = 7 and PrintDocument6, the
                        ' document the first table reaches at spinner 6.
                        PrintPreviewControl1.Document = PrintDocument6
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1
                Case 8
                    Try
                        BPNON = 8
                        PrintPreviewControl1.Document = PrintDocument7
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1
                Case 9
                    Try
                        BPNON = 9
                        PrintPreviewControl1.Document = PrintDocument8
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1
                Case 10
                    Try
                        BPNON = 10
                        PrintPreviewControl1.Document = PrintDocument19
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1
                Case 11
                    Try
                        BPNON = 11
                        PrintPreviewControl1.Document = PrintDocument11
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1
                Case 12
                    Try
                        BPNON = 12
                        PrintPreviewControl1.Document = PrintDocument9
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1
                Case 13
                    Try
                        BPNON = 13
                        PrintPreviewControl1.Document = PrintDocument10
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1
                ' Entry 14 exists only in this table; it stores BPNON = 14 and uses
                ' PrintDocument12, the document the first table gives to entry 13.
                Case 14
                    Try
                        BPNON = 14
                        PrintPreviewControl1.Document = PrintDocument12
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1
            End Select
        End If


    End Sub
End Class
