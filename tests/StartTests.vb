<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Start-up and the File menu's New and Open.</summary>
Public Class StartTests

    <Fact>
    Public Sub StartWithoutLicenceShowsErrorAndCloses()
        ' Without a licence, Form1's Load shows the error box, answered by the single OK, and
        ' closes the form.
        Dim main As New Form1
        Ui.Run(Sub()
                   Try
                       main.Show()
                   Catch ex As NullReferenceException When main.IsDisposed
                       ' Mono fails to show a form that closed itself in Load; the program's
                       ' ApplicationEvents ends quietly on the same fault.
                   End Try
               End Sub, MsgBoxResult.Ok)
        ' Seen(0) is the first box's text; Ui.Run has already checked that the one OK was used.
        Assert.Contains("Error 001.01", Ui.Seen(0))
        Assert.True(main.IsDisposed)
    End Sub

    <Fact>
    Public Sub NewWritesProjectAndWorkingCopy()
        ' The working copy is deleted first, so the later check proves that New wrote it.
        Dim working = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WELLPDAT.WPR")
        If File.Exists(working) Then File.Delete(working)
        Dim project = Work.NewProject()
        Assert.True(File.Exists(project))
        Assert.True(File.Exists(working))
        Assert.Equal("Galrivio", Work.RecText(1))
        ' Open and a cancelled New are checked below against other values of these two globals.
        Assert.Equal(999999, Module1.NEWF)
        Assert.Equal(999, Module1.NEW2)
    End Sub

    <Fact>
    Public Sub OpenReadsProjectIntoGlobalsAndWorkingCopy()
        Work.NewProject()
        ' A unique name in the temp folder keeps one run from reading another's project.
        Dim project = Path.Combine(Path.GetTempPath(), "qopen" & Guid.NewGuid().ToString("N") & ".WPR")
        Dim unit = FreeFile()
        FileOpen(unit, project, OpenMode.Random)
        ' Records 1, 3, 39, 70 and 384 are checked later against TITLE, D(0), C(1), MODEL and
        ' T(0).
        FilePut(unit, "現場A", 1)
        FilePut(unit, "ポンプ", 2)
        FilePut(unit, 3.0#, 3)
        FilePut(unit, 2.5#, 39)
        FilePut(unit, 2, 70)
        FilePut(unit, 7.25#, 384)
        FilePut(unit, 0.0#, 1099)
        FileClose(unit)
        Dim main As New Form1
        ' The path answers Open's file dialog.
        Ui.Run(Sub() main.MenuItem4.PerformClick(), project)
        Assert.Equal("現場A", Module1.TITLE)
        Assert.Equal(3.0#, Module1.D(0))
        Assert.Equal(2.5#, Module1.C(1))
        Assert.Equal(2, Module1.MODEL)
        Assert.Equal(7.25#, Module1.T(0))
        Assert.Equal(9999, Module1.NEW2)
        ' The same values reach the working copy, read back through savefile.
        Assert.Equal("現場A", Work.RecText(1))
        Assert.Equal(7.25#, Work.Rec(384))
    End Sub

    <Fact>
    Public Sub CancelledNewKeepsTheOpenProject()
        Work.NewProject()
        Steps.Basic()
        Dim main As New Form1
        ' New Object() {Nothing} passes one Nothing reply, which cancels the file dialog, whereas
        ' a bare Nothing would stand for the whole ParamArray.
        Ui.Run(Sub() main.MenuItem2.PerformClick(), New Object() {Nothing})
        ' NEW2 keeps the 9999 it has after Form2's OK, not New's 999.
        Assert.Equal(9999, Module1.NEW2)
        Assert.Equal(1.0#, Work.Rec(3))                     ' D(0) as Form2 saved it
    End Sub

    <Fact>
    Public Sub FailedOpenLeavesNothingToSave()
        Work.NewProject()
        Dim bad = Path.Combine(Path.GetTempPath(), "qbad" & Guid.NewGuid().ToString("N") & ".WPR")
        ' These 300 bytes make Open fail, and the two OKs answer the boxes it shows.
        Dim junk = Enumerable.Repeat(CByte(&HFF), 300).ToArray()
        File.WriteAllBytes(bad, junk)
        Dim main As New Form1
        Ui.Run(Sub() main.MenuItem4.PerformClick(), bad, MsgBoxResult.Ok, MsgBoxResult.Ok)
        Assert.Contains("ファイルのオープンに失敗しました", Ui.Seen.Last())
        ' NEWF is 999 after the failed Open, not New's 999999.
        Assert.Equal(999, Module1.NEWF)
        ' Save has no file name now: it says so, and the file that failed stays as it was.
        Ui.Run(Sub() main.MenuItem6.PerformClick(), MsgBoxResult.Ok)
        Assert.Equal("保存ファイルの作成・指定が未入力です", Ui.Seen.Single())
        ' The bytes are compared whole, so any write by Save would show here.
        Assert.Equal(junk, File.ReadAllBytes(bad))
    End Sub

    <Fact>
    Public Sub FaultInAHandlerIsShownAndTheProgramGoesOn()
        ' True asks for the program to end; the handler has to clear it for the program to go on.
        Dim fault As New Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs(True, New InvalidOperationException("故障"))
        Ui.Run(Sub() Call New FaultingApp().Fault(fault), MsgBoxResult.Ok)
        Assert.Equal("故障", Ui.Seen.Single())
        Assert.False(fault.ExitApplication)
    End Sub

End Class

''' <summary>The program's application with its main form open, handed a fault as the runtime does.</summary>
Friend Class FaultingApp
    Inherits My.MyApplication

    Public Sub Fault(ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs)
        ' The handler runs with a main form set, as it does in the running program.
        MainForm = New Form()
        OnUnhandledException(e)
    End Sub
End Class
