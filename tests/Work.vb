''' <summary>
''' Test helpers for the working file: the paths that Form1_Load sets past the licence check, New
''' through Form1's own menu, and typed reads of records.
''' </summary>
Public Module Work
    ''' <summary>
    ''' Sets APPATH and savefile as Form1_Load does, with the tests' folder as the program folder,
    ''' then runs File, New.
    ''' </summary>
    Public Function NewProject() As String
        Module1.APPATH = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c)
        Module1.savefile = Module1.APPATH & "\WELLPDAT.WPR"
        Dim project = Path.Combine(Path.GetTempPath(), "qtest" & Guid.NewGuid().ToString("N") & ".WPR")
        Dim main As New Form1
        Ui.Run(Sub() main.MenuItem2.PerformClick(), project)
        main.Dispose()
        Return project
    End Function

    Public Function Rec(ByVal record As Integer) As Double
        Dim value As Double
        Dim unit = FreeFile()
        FileOpen(unit, Module1.savefile, OpenMode.Random)
        Try
            FileGet(unit, value, record)
        Finally
            FileClose(unit)
        End Try
        Return value
    End Function

    Public Function RecInt(ByVal record As Integer) As Integer
        Dim value As Integer
        Dim unit = FreeFile()
        FileOpen(unit, Module1.savefile, OpenMode.Random)
        Try
            FileGet(unit, value, record)
        Finally
            FileClose(unit)
        End Try
        Return value
    End Function

    Public Function RecText(ByVal record As Integer) As String
        Dim value As String = ""
        Dim unit = FreeFile()
        FileOpen(unit, Module1.savefile, OpenMode.Random)
        Try
            FileGet(unit, value, record)
        Finally
            FileClose(unit)
        End Try
        Return value
    End Function
End Module
