''' <summary>印刷 (GOPRI): the report's preview and print on a full working copy.</summary>
Public Class ReportTests

    ''' <summary>Every input form, Form9, the per-stage calculation and Form10, as a user runs them.</summary>
    Private Shared Sub Prepared(ByVal change As Action(Of Form6))
        Steps.Inputs(change)
        Dim pumping As New Form9
        pumping.Show()
        pumping.Button903.PerformClick()
        pumping.Close()
        Dim calc As New Form8
        calc.Show()
        calc.TextBox802.Text = "2.0"
        calc.Button803.PerformClick()
        calc.Close()
        Dim lowering As New Form10
        lowering.Show()
        lowering.Close()
    End Sub

    Private Shared Sub Settle()
        For round = 1 To 20
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Next
    End Sub

    ''' <summary>
    ''' Shows every page in the preview, then prints the whole report: one PDF a page from the
    ''' queue's cups-pdf, in the home folder's PDF.
    ''' </summary>
    Private Shared Function PreviewAndPrint() As Integer
        Dim report As New GOPRI
        Dim pages As Integer
        Dim folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim before = If(Directory.Exists(folder), Directory.GetFiles(folder).Length, 0)
        Ui.Run(Sub()
                   report.Show()
                   Settle()
                   Assert.Equal(Today, report.DateTimePickerA.Value)
                   pages = If(Module1.PageCount(4) = 1, 13, 14)
                   For page = 1 To pages
                       report.NumericUpDown1.Value = page
                       Settle()
                   Next
                   report.Button1.PerformClick()
               End Sub)
        report.Close()
        Dim until = DateTime.Now.AddSeconds(60)
        While DateTime.Now < until AndAlso If(Directory.Exists(folder), Directory.GetFiles(folder).Length, 0) < before + pages
            Threading.Thread.Sleep(200)
        End While
        Assert.Equal(before + pages, Directory.GetFiles(folder).Length)
        Return pages
    End Function

    <Fact>
    Public Sub EveryPageRendersInBothLayouts()
        Prepared(Nothing)
        Assert.Equal(13, PreviewAndPrint())
        ' More than 12 header points take the second layout, with one page more.
        Prepared(Sub(pipes)
                     pipes.TextBox607.Text = "12"
                     For row = 4 To 11
                         pipes.DataGrid1(row, 1) = "5"
                         pipes.DataGrid1(row, 2) = (row - 2).ToString()
                     Next
                 End Sub)
        Assert.Equal(14, PreviewAndPrint())
    End Sub

    <Fact>
    Public Sub FooterIsStoredInRecord800()
        Prepared(Nothing)
        Dim report As New GOPRI
        Ui.Run(Sub()
                   report.Show()
                   report.CheckBoxC.Checked = True
                   report.TextBoxC.Text = "試験会社"
                   report.ButtonC.PerformClick()
                   Settle()
               End Sub)
        report.Close()
        Assert.Equal("試験会社", Work.RecText(800))
    End Sub

    <Fact>
    Public Sub ContentsHeadingKeepsThePage()
        Prepared(Nothing)
        Dim report As New GOPRI
        Ui.Run(Sub()
                   report.Show()
                   Settle()
                   report.ListBox1.SelectedIndex = 5                ' " 3:　2.仮想井戸半径・形状範囲"
                   report.ListBox1.SelectedIndex = 1                ' the 目次 heading
                   Settle()
               End Sub)
        Assert.Equal(3D, report.NumericUpDown1.Value)
        report.Close()
    End Sub

End Class
