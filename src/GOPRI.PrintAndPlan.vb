' Sends the form's print documents to the printer and computes coordinates for two drawings. Both
' buttons first call PrinterOut and then set BPNON to a page position just before each Print.
' Button4 prints the single page picked in NumericUpDown1, and Button1 prints every page in order.
' PageCount(4) chooses between a 13-page sequence and a 14-page one that adds PrintDocument5 as
' page 6. PLAN draws the outline held in X and Y after GraphicsCALC sets its scale, and
' GraphicsCALCSUII fills VIEWX and VIEWY from SVIEW using fixed drawing areas.
Imports System.Drawing.Drawing2D

Partial Public Class GOPRI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints one page whose position is the value of NumericUpDown1, mapped to a PrintDocument by
    ''' the sequence that PageCount(4) selects.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Run before any Print so each document goes to the printer rather than through whatever
        ' controller it last used.
        Call PrinterOut()
        ' Thirteen-page sequence without PrintDocument5. If PageCount(4) is neither 1 nor 2,
        ' neither branch runs and nothing prints.
        If PageCount(4) = 1 Then
            Select Case NumericUpDown1.Value
                ' Zero prints nothing, and since there is no Case Else, neither does any value
                ' above 13.
                Case 0
                Case 1
                    Try
                        ' BPNON is set before Print, so it holds this page's position for the
                        ' whole synchronous Print call.
                        BPNON = 1
                        PrintDocument1.Print()
                    Catch When Err.Number = 482
                        ' Taken when the VB Err object reports 482; any other exception falls to
                        ' the next handler, which shows the same message.
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    Catch Err As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    End Try
                Case 2
                    Try
                        BPNON = 2
                        PrintDocument13.Print()
                    Catch Err As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    End Try
                Case 3
                    Try
                        BPNON = 3
                        PrintDocument2.Print()
                    Catch Err As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    End Try
                Case 4
                    Try
                        BPNON = 4
                        PrintDocument3.Print()
                    Catch Err As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    End Try
                Case 5
                    Try
                        BPNON = 5
                        PrintDocument4.Print()
                    Catch Err As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    End Try
                Case 6
                    Try
                        BPNON = 6
                        PrintDocument6.Print()
                    Catch Err As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    End Try
                Case 7
                    Try
                        BPNON = 7
                        PrintDocument7.Print()
                    Catch Err As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    End Try
                Case 8
                    Try
                        BPNON = 8
                        PrintDocument8.Print()
                    Catch Err As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    End Try
                Case 9
                    Try
                        BPNON = 9
                        PrintDocument19.Print()
                    Catch Err As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    End Try
                Case 10
                    Try
                        BPNON = 10
                        PrintDocument11.Print()
                    Catch Err As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    End Try
                Case 11
                    Try
                        BPNON = 11
                        PrintDocument9.Print()
                    Catch Err As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    End Try
                Case 12
                    Try
                        BPNON = 12
                        PrintDocument10.Print()
                    Catch Err As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    End Try
                Case 13
                    Try
                        BPNON = 13
                        PrintDocument12.Print()
                    Catch Err As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    End Try
            End Select
        ElseIf PageCount(4) = 2 Then
            ' Fourteen-page sequence with PrintDocument5 inserted at position 6, so every later
            ' document moves up one place. For example, a value of 7 prints PrintDocument6 here
            ' but PrintDocument7 in the 13-page branch.
            Select Case NumericUpDown1.Value
                Case 0
                Case 1
                    Try
                        BPNON = 1
                        PrintDocument1.Print()
                    Catch When Err.Number = 482
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    Catch Err As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    End Try
                Case 2
                    Try
                        BPNON = 2
                        PrintDocument13.Print()
                    Catch Err As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    End Try
                Case 3
                    Try
                        BPNON = 3
                        PrintDocument2.Print()
                    Catch Err As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    End Try
                Case 4
                    Try
                        BPNON = 4
                        PrintDocument3.Print()
                    Catch Err As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    End Try
                Case 5
                    Try
                        BPNON = 5
                        PrintDocument4.Print()
                    Catch Err As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    End Try
                Case 6
                    Try
                        BPNON = 6
                        PrintDocument5.Print()
                    Catch Err As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    End Try
                Case 7
                    Try
                        BPNON = 7
                        PrintDocument6.Print()
                    Catch Err As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    End Try
                Case 8
                    Try
                        BPNON = 8
                        PrintDocument7.Print()
                    Catch Err As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    End Try
                Case 9
                    Try
                        BPNON = 9
                        PrintDocument8.Print()
                    Catch Err As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    End Try
                Case 10
                    Try
                        BPNON = 10
                        PrintDocument19.Print()
                    Catch Err As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    End Try
                Case 11
                    Try
                        BPNON = 11
                        PrintDocument11.Print()
                    Catch Err As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    End Try
                Case 12
                    Try
                        BPNON = 12
                        PrintDocument9.Print()
                    Catch Err As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    End Try
                Case 13
                    Try
                        BPNON = 13
                        PrintDocument10.Print()
                    Catch Err As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    End Try
                ' Position 14 exists only in this branch; the same value in the 13-page branch
                ' prints nothing.
                Case 14
                    Try
                        BPNON = 14
                        PrintDocument12.Print()
                    Catch Err As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
                    End Try
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Prints every page in the same order as Button4's sequences, numbering each one in BPNON as
    ''' it goes.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Call PrinterOut()
        Try
            BPNON = 1
            PrintDocument1.Print()
        Catch Err As Exception
            MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", vbExclamation)
            ' A failure on the first page stops the run, so none of the later pages are attempted.
            Exit Sub
        End Try
        ' Only the first Print is inside the Try. An exception from a later page leaves the
        ' handler with the earlier pages already sent.
        BPNON = 2
        PrintDocument13.Print()
        BPNON = 3
        PrintDocument2.Print()
        BPNON = 4
        PrintDocument3.Print()
        BPNON = 5
        PrintDocument4.Print()
        ' Same test as Button4, but any value other than 1 takes the 14-page sequence here.
        If PageCount(4) = 1 Then
            BPNON = 6
            PrintDocument6.Print()
            BPNON = 7
            PrintDocument7.Print()
            BPNON = 8
            PrintDocument8.Print()
            BPNON = 9
            PrintDocument19.Print()
            BPNON = 10
            PrintDocument11.Print()
            BPNON = 11
            PrintDocument9.Print()
            BPNON = 12
            PrintDocument10.Print()
            BPNON = 13
            PrintDocument12.Print()
        Else
            BPNON = 6
            PrintDocument5.Print()
            BPNON = 7
            PrintDocument6.Print()
            BPNON = 8
            PrintDocument7.Print()
            BPNON = 9
            PrintDocument8.Print()
            BPNON = 10
            PrintDocument19.Print()
            BPNON = 11
            PrintDocument11.Print()
            BPNON = 12
            PrintDocument9.Print()
            BPNON = 13
            PrintDocument10.Print()
            BPNON = 14
            PrintDocument12.Print()
        End If
    End Sub

    ''' <summary>
    ''' Mono's preview leaves its own controller on each document it has shown, and Print would then
    ''' only redraw the preview, so the documents are pointed back at the printer first.
    ''' </summary>
    Private Sub PrinterOut()
        ' The fourteen documents are exactly the set the two buttons print.
        For Each DOC As Printing.PrintDocument In New Printing.PrintDocument() {PrintDocument1, PrintDocument2, PrintDocument3, PrintDocument4, PrintDocument5, PrintDocument6, PrintDocument7, PrintDocument8, PrintDocument9, PrintDocument10, PrintDocument11, PrintDocument12, PrintDocument13, PrintDocument19}
            ' A new controller is assigned on every call, replacing whatever each document held
            ' before.
            DOC.PrintController = New Printing.StandardPrintController
        Next
    End Sub

    ''' <summary>
    ''' Draws dash-dot axes from the origin (PLANX, PLANY) and then the closed outline of the first
    ''' D(5) points in X(0, ·) and Y(0, ·), labelling each vertex.
    ''' </summary>
    Private Sub PLAN(ByVal PL As System.Drawing.Graphics)
        Dim PEN1 As System.Drawing.Pen

        ' SSCALE must be set before the loop converts coordinates with it.
        GraphicsCALC()

        PEN1 = New System.Drawing.Pen(Color.Black)
        PEN1.DashStyle = Drawing2D.DashStyle.DashDot
        ' The X axis runs 4 units left of the origin and PLANX1 to the right.
        PL.DrawLine(PEN1, PLANX - 4, PLANY, PLANX + PLANX1, PLANY)
        ' The Y axis runs 4 units below the origin and stops 40 short of PLANY1 above it.
        PL.DrawLine(PEN1, PLANX, PLANY - PLANY1 + 40, PLANX, PLANY + 4)

        PL.DrawString("X", FONTAP, Brushes.Black, PLANX + PLANX1 - 8, PLANY + 8)
        PL.DrawString("Y", FONTAP, Brushes.Black, PLANX - 12, PLANY - PLANY1 + 56)

        ' When D(5) is 0 the loop does not run and only the axes are drawn.
        For I = 0 To D(5) - 1
            X1 = PLANX + X(0, I) * SSCALE
            ' Screen y grows downward, so model Y is subtracted to plot upward. For example, point
            ' (2, 3) with SSCALE 50 lands at PLANX+100, PLANY-150.
            Y1 = PLANY - Y(0, I) * SSCALE
            ' The last vertex joins back to vertex 0, which closes the outline.
            If I = D(5) - 1 Then
                X2 = PLANX + X(0, 0) * SSCALE
                Y2 = PLANY - Y(0, 0) * SSCALE
            Else
                X2 = PLANX + X(0, I + 1) * SSCALE
                Y2 = PLANY - Y(0, I + 1) * SSCALE
            End If
            ' Labels are numbered from 1 and show the unscaled coordinates, e.g. "1(2,3)".
            TBNO = I + 1 & "(" & X(0, I) & "," & Y(0, I) & ")"
            ' Marks the vertex with a circle of radius 3 centred on it.
            PL.DrawEllipse(System.Drawing.Pens.Black, X1 - 3, Y1 - 3, 6, 6)
            PL.DrawLine(System.Drawing.Pens.Black, X1, Y1, X2, Y2)
            PL.DrawString(TBNO, FONTAP, Brushes.Black, X1, Y1)
        Next
        PEN1.Dispose()
    End Sub


    ''' <summary>
    ''' Sets SSCALE to the smaller of the two axis scales, so the outline fits PLANSIZEX by
    ''' PLANSIZEY without distortion.
    ''' </summary>
    Private Sub GraphicsCALC()
        XMAX = 0
        YMAX = 0
        For I = 0 To D(5) - 1
            ' Because the maxima start at 0, only positive coordinates raise them.
            If XMAX < X(0, I) Then XMAX = X(0, I)
            If YMAX < Y(0, I) Then YMAX = Y(0, I)
        Next
        SSCALE = 1
        XSCALE = PLANSIZEX / XMAX
        YSCALE = PLANSIZEY / YMAX
        ' Example: PLANSIZEX 400, PLANSIZEY 300, XMAX 8 and YMAX 5 give XSCALE 50 and YSCALE 60,
        ' so SSCALE becomes 50.
        If XSCALE > YSCALE Then SSCALE = YSCALE Else SSCALE = XSCALE
    End Sub
    ''' <summary>
    ''' Fills VIEWX and VIEWY for a view 260 wide and 300 tall, with VIEWX(0) as the centre line and
    ''' VIEWY(0) as the bottom.
    ''' </summary>
    Private Sub GraphicsCALCSUII()
        XMAX = SVIEW(6)
        YMAX = SVIEW(1) + SVIEW(2)
        XSSCALE = 1
        YSSCALE = 1
        ' Unlike GraphicsCALC, the two axes are scaled separately, so the view is stretched to
        ' fill both extents.
        XSCALE = 260 / XMAX
        YSCALE = 300 / YMAX
        ' Picks the source of SVIEW(24), which sets VIEWY(25) below. A TEKIYOU value outside 1 to
        ' 12 leaves SVIEW(24) as it was.
        Select Case TEKIYOU
            Case 1 To 7, 10
                SVIEW(24) = C(24)
            Case 8, 9
                If SISUI = 1 Then
                    SVIEW(24) = SQW
                Else
                    SVIEW(24) = C(24)
                End If
            Case 11, 12
                SVIEW(24) = U(28)
        End Select

        VIEWX(0) = 380
        VIEWY(0) = 900
        VIEWX(1) = 100
        ' SVIEW(6)*XSCALE always equals 260 when SVIEW(6) is nonzero, so VIEWX(2) is 120 and
        ' VIEWX(7) is 640.
        VIEWX(2) = VIEWX(0) - SVIEW(6) * XSCALE
        VIEWX(3) = 220
        VIEWX(4) = VIEWX(0) - SVIEW(5) * XSCALE
        ' Keeps the inner pair at least 5 either side of the centre. For example, SVIEW(6)=10 and
        ' SVIEW(5)=0.1 give an offset of 2.6, which is widened to 375 and 385.
        If VIEWX(4) > VIEWX(0) - 5 Then VIEWX(4) = VIEWX(0) - 5
        VIEWX(5) = VIEWX(0) + SVIEW(5) * XSCALE
        If VIEWX(5) < VIEWX(0) + 5 Then VIEWX(5) = VIEWX(0) + 5
        VIEWX(6) = 500
        VIEWX(7) = VIEWX(0) + SVIEW(6) * XSCALE
        VIEWX(8) = 640
        VIEWX(9) = 680
        VIEWX(10) = 660
        VIEWX(11) = 700
        VIEWX(12) = 720

        ' The full height scales to 300, so VIEWY(1), the top, is always 600.
        VIEWY(1) = VIEWY(0) - (SVIEW(1) + SVIEW(2)) * YSCALE
        VIEWY(2) = VIEWY(1) + SVIEW(1) * YSCALE
        ' Depths are measured down from the top by SVIEW(1) plus the extra amount. For example,
        ' SVIEW(1)=2, SVIEW(2)=4 and SVIEW(3)=1 give YSCALE 50, VIEWY(2) 700 and VIEWY(3) 750.
        VIEWY(3) = VIEWY(1) + (SVIEW(1) + SVIEW(3)) * YSCALE
        VIEWY(4) = VIEWY(1) - 40
        VIEWY(5) = VIEWY(1) + (SVIEW(1) + SVIEW(4)) * YSCALE
        ' Depends on SVIEW(24) from the Select above, so that choice must come first.
        VIEWY(25) = VIEWY(1) + (SVIEW(1) + SVIEW(24)) * YSCALE
        ' Must follow the calculation of VIEWY(5), whose value it copies.
        VIEWY(6) = VIEWY(5)
        SVIEW(26) = SVIEW(25)
        ' VIEWY(4) and VIEWY(7) sit 40 above the top and 40 below the bottom.
        VIEWY(7) = VIEWY(0) + 40

    End Sub
End Class
