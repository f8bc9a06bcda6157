' Main window of the program: at load it runs a time-limited start check, then serves as the hub
' that opens the input and print forms and carries out New, Open, Save, Save As and Exit on .WPR
' random-access data files. The start check compares a key read from the registry with a table of
' accepted keys; with no match it reads the same start and end dates from three sources, two
' registry values and a file in the system folder, and stops unless all agree and the period fits
' the limits. File work passes through a working copy in the startup folder: New and Open write
' the R array there, Save copies it over the project file, and Save As reads it back before
' writing to a new name. NEWF and NEW1 to NEW7 act as gates: 999 means no project or no base data,
' and the buttons refuse to open forms while they hold it. Form1_Load must run before any file
' command, because it sets savefile.
Imports System.Drawing.Printing
Imports System.Drawing.Printing.PrintDocument
Imports Microsoft.Win32
Imports System.Configuration
Imports System.Configuration.Install
Imports System.Management

Public Class Form1

    ''' <summary>
    ''' The base constructor runs first, then the designer setup that creates every control the
    ''' handlers below are wired to.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' Handed to PageSetupDialog1 in MenuItem8_Click; the same object is reused each time, so
    ''' choices made in the dialog carry over to the next opening.
    ''' </summary>
    Dim Prisetting As New PageSettings
    Dim Strings As String
    Dim PriFont As New Font("MS UI Gothic", 11)
    ''' <summary>
    ''' Key text taken from the registry by PassWordCheckRegistry and compared with the ten KEY_
    ''' entries in Form1_Load; it is cleared again when no entry matched.
    ''' </summary>
    Private KEY002 As String
    ''' <summary>
    ''' Three pairs of start and end dates: Z01 and Z02 from the registry value read by
    ''' RegistryDateAlphaA, Z03 and Z04 from the system-folder file, Z05 and Z06 from Key01 and
    ''' Key02. Form1_Load requires all three pairs to be equal, and only Z01 and Z02 are then
    ''' compared with today.
    ''' </summary>
    Private DateTimeStrZ01 As Date
    Private DateTimeStrZ02 As Date
    Private DateTimeStrZ03 As Date
    Private DateTimeStrZ04 As Date
    Private DateTimeStrZ05 As Date
    Private DateTimeStrZ06 As Date
    ''' <summary>
    ''' Set by every reader that fails and never reset in this class; once true, Form1_Load closes
    ''' the window after the error box.
    ''' </summary>
    Private LoadingError As Boolean
    ''' <summary>
    ''' True once today is past the end date; Timer1_Tick reads it to close the window on an expired
    ''' trial.
    ''' </summary>
    Private TimeOver As Boolean
    ''' <summary>
    ''' Each flag adds one line to the box built by ErrorMsgBox, which clears them all afterwards;
    ''' several can be set in one start.
    ''' </summary>
    Private ErrorNo00101 As Boolean
    Private ErrorNo00102 As Boolean
    Private ErrorNo00103 As Boolean
    Private ErrorNo00104 As Boolean
    Private ErrorNo00105 As Boolean
    Private ErrorNo66601 As Boolean
    Private ErrorNo66602 As Boolean
    Private ErrorNo66605 As Boolean
    Private ErrorNo66606 As Boolean

    ''' <summary>
    ''' Hands out a single shared GOPRI window, creating it on first use and again whenever the
    ''' previous one has been disposed, for example after the user closed it.
    ''' </summary>
    Public Shared ReadOnly Property Instance() As GOPRI
        Get
            ' OrElse stops at the first test, so IsDisposed is never read on Nothing.
            If _instance Is Nothing OrElse _instance.IsDisposed Then
                _instance = New GOPRI
            End If
            Return _instance
        End Get
    End Property
    ''' <summary>
    ''' Shared, so all Form1 instances get the same GOPRI through Instance.
    ''' </summary>
    Private Shared _instance As GOPRI

    ''' <summary>
    ''' Fills the table of ten accepted keys that Form1_Load compares with KEY002; it must run
    ''' before that comparison, otherwise the table is empty.
    ''' </summary>
    Private Sub PassWordCheck()
        KEY_(0) = "<LICENSE_KEY_1>"
        KEY_(1) = "<LICENSE_KEY_1>"
        KEY_(2) = "<LICENSE_KEY_1>"
        KEY_(3) = "<LICENSE_KEY_1>"
        KEY_(4) = "<LICENSE_KEY_1>"
        KEY_(5) = "<LICENSE_KEY_1>"
        KEY_(6) = "<LICENSE_KEY_1>"
        KEY_(7) = "<LICENSE_KEY_2>"
        KEY_(8) = "<LICENSE_KEY_1>"
        KEY_(9) = "<LICENSE_KEY_1>"
    End Sub

    ''' <summary>
    ''' Reads the binary value Key under HKCU\Software\Examplesoft\Galrivio and turns it into the
    ''' key text compared in Form1_Load. A missing subkey or value leaves KEY001 and KEY002
    ''' unchanged.
    ''' </summary>
    Private Sub PassWordCheckRegistry()
        Dim strData As String
        Dim key As Microsoft.Win32.RegistryKey
        Dim C As Integer
        ' A1 is indexed by the byte offset C, so only its even slots are used and the binary value
        ' can be at most 2002 bytes long before C passes the 2000 bound.
        Dim A1(2000) As String
        Dim B1(2000) As String
        ' Opened read-only (False), so this method never changes the registry.
        key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Examplesoft\Galrivio", False)
        If key Is Nothing Then
            'キーがないので何もしない
        Else
            strData = ""
            Dim data As Byte()
            ' The value must be stored as binary; CType throws if it holds a string or a number
            ' instead.
            data = CType(key.GetValue("Key"), Byte())
            If data Is Nothing Then
                'キーがないので何もしない
            Else
                ' Steps two bytes at a time, so each pair of bytes yields one character; an odd
                ' last byte is left out. For 6 bytes C takes 0, 2 and 4.
                For C = 0 To data.Length - 2 Step 2
                    ' Hex writes uppercase digits without leading zeros, for example byte 10
                    ' becomes "A", so the pair text is two to four characters long before it is
                    ' looked up.
                    A1(C) = Hex(data.GetValue(C)) & Hex(data.GetValue(C + 1))
                    ' A pair that matches no case keeps its hex text and is added to the result
                    ' unchanged.
                    Select Case A1(C)
                        Case "23F7"
                            A1(C) = "A"
                        Case "A86F"
                            A1(C) = "B"
                        Case "E75D"
                            A1(C) = "C"
                        Case "4E65"
                            A1(C) = "D"
                        Case "A6E0"
                            A1(C) = "E"
                        Case "B2EA"
                            A1(C) = "F"
                        Case "25C3"
                            A1(C) = "G"
                        Case "32AE"
                            A1(C) = "H"

                        Case "3514"
                            A1(C) = "I"
                        Case "EF45"
                            A1(C) = "J"
                        Case "D862"
                            A1(C) = "K"
                        Case "6F56"
                            A1(C) = "L"
                        Case "DADA"
                            A1(C) = "M"
                        Case "8684"
                            A1(C) = "N"
                        Case "3E83"
                            A1(C) = "O"
                        Case "BBEB"
                            A1(C) = "P"

                        Case "EA73"
                            A1(C) = "Q"
                        Case "A0EB"
                            A1(C) = "R"
                        Case "FA65"
                            A1(C) = "S"
                        Case "32EA"
                            A1(C) = "T"
                        Case "E654"
                            A1(C) = "U"
                        Case "DFBD"
                            A1(C) = "V"
                        Case "486F"
                            A1(C) = "W"
                        Case "AE46"
                            A1(C) = "X"

                        Case "4EA6"
                            A1(C) = "Y"
                        Case "A646"
                            A1(C) = "Z"
                        Case "1866"
                            A1(C) = "a"
                        Case "A690"
                            A1(C) = "b"
                        Case "E08F"
                            A1(C) = "c"
                        Case "B650"
                            A1(C) = "d"
                        Case "20E0"
                            A1(C) = "e"
                        Case "F53A"
                            A1(C) = "f"

                        Case "AB53"
                            A1(C) = "g"
                        Case "A253"
                            A1(C) = "h"
                        Case "4387"
                            A1(C) = "i"
                        Case "EE98"
                            A1(C) = "j"
                        Case "3AB0"
                            A1(C) = "k"
                        Case "64B0"
                            A1(C) = "l"
                        Case "6C70"
                            A1(C) = "m"
                        Case "49AA"
                            A1(C) = "n"

                        Case "4A30"
                            A1(C) = "o"
                        Case "484C"
                            A1(C) = "p"
                        Case "486C"
                            A1(C) = "q"
                        Case "1874"
                            A1(C) = "r"
                        Case "4794"
                            A1(C) = "s"
                        Case "E328"
                            A1(C) = "t"
                        Case "A084"
                            A1(C) = "u"
                        Case "387A"
                            A1(C) = "v"

                        Case "B763"
                            A1(C) = "w"
                        Case "C387"
                            A1(C) = "x"
                        Case "4870"
                            A1(C) = "y"
                        Case "A387"
                            A1(C) = "z"
                        Case "7689"
                            A1(C) = "0"
                        Case "398B"
                            A1(C) = "1"
                        Case "9B38"
                            A1(C) = "2"
                        Case "D890"
                            A1(C) = "3"

                        Case "94B4"
                            A1(C) = "4"
                        Case "CFD4"
                            A1(C) = "5"
                        Case "DF98"
                            A1(C) = "6"
                        Case "36FC"
                            A1(C) = "7"
                        Case "BF30"
                            A1(C) = "8"
                        Case "CE78"
                            A1(C) = "9"
                        Case "FFDD"
                            A1(C) = "-"
                        Case "DDFF"
                            A1(C) = ","
                    End Select
                    ' Each character is put in front of the text built so far, so the result reads
                    ' in reverse pair order: pairs giving x, y, z in turn produce "zyx".
                    strData = A1(C) & strData
                Next
                '値の取得
                key.Close()
                Dim A(10) As String
                Dim B(10) As String
                ' The decoded text must split into exactly three comma-separated fields (UBound
                ' 2); only the middle field is kept. Any other count leaves KEY001 and KEY002 as
                ' they were.
                Dim D As String() = strData.Split(CChar(","))
                If UBound(D) = 2 Then
                    KEY001 = _
                        D(1)
                    KEY002 = _
                        D(1)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Form1_Load may call this up to four times in one start, and the box appears each time;
    ''' ErrorNo000 is the flag Form1_Load tests after Form16 to stop further setup.
    ''' </summary>
    Private Sub Error_000()
        ErrorNo000 = True
        Dim UserMsg(1) As String
        UserMsg(1) = Format("起動設定 ファイル", "") & vbNewLine
        UserMsg(1) = UserMsg(1) & Format("読込エラー Error:000", "") & vbNewLine
        MsgBox(UserMsg(1), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "注意")
        ' Close is requested while Form1_Load is still running, so the rest of Form1_Load keeps
        ' going until it reaches its own ErrorNo000 test.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads GalrivioKey from the same registry subkey and sets the trial start date
    ''' DateTimeStrZ01, the end date DateTimeStrZ02 and UserID. A missing subkey or value sets error
    ''' 001.01; a bad character layout sets 666.01.
    ''' </summary>
    Private Sub RegistryDateAlphaA()
        Dim strData As String
        Dim key As Microsoft.Win32.RegistryKey
        Dim C As Integer
        ' Sized for the long encoded value; the decoded text may be up to about 8000 characters
        ' before the index passes the bound.
        Dim A1(8000) As String
        Dim B1(8000) As String
        ' Same subkey as PassWordCheckRegistry, opened read-only.
        key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Examplesoft\Galrivio", False)
        ' A missing subkey sets 001.01 and leaves all dates and UserID untouched.
        If key Is Nothing Then
            ErrorNo00101 = True
            LoadingError = True
            Exit Sub
        Else
            strData = ""
            Dim data As Byte()
            data = CType(key.GetValue("GalrivioKey"), Byte())
            If data Is Nothing Then
                ErrorNo00101 = True
                LoadingError = True
                Exit Sub
            Else
                ' Same two-byte lookup as in PassWordCheckRegistry, but here each character is
                ' appended, so the text keeps the byte order.
                For C = 0 To data.Length - 2 Step 2
                    A1(C) = Hex(data.GetValue(C)) & Hex(data.GetValue(C + 1))
                    Select Case A1(C)
                        Case "23F7"
                            A1(C) = "A"
                        Case "A86F"
                            A1(C) = "B"
                        Case "E75D"
                            A1(C) = "C"
                        Case "4E65"
                            A1(C) = "D"
                        Case "A6E0"
                            A1(C) = "E"
                        Case "B2EA"
                            A1(C) = "F"
                        Case "25C3"
                            A1(C) = "G"
                        Case "32AE"
                            A1(C) = "H"

                        Case "3514"
                            A1(C) = "I"
                        Case "EF45"
                            A1(C) = "J"
                        Case "D862"
                            A1(C) = "K"
                        Case "6F56"
                            A1(C) = "L"
                        Case "DADA"
                            A1(C) = "M"
                        Case "8684"
                            A1(C) = "N"
                        Case "3E83"
                            A1(C) = "O"
                        Case "BBEB"
                            A1(C) = "P"

                        Case "EA73"
                            A1(C) = "Q"
                        Case "A0EB"
                            A1(C) = "R"
                        Case "FA65"
                            A1(C) = "S"
                        Case "32EA"
                            A1(C) = "T"
                        Case "E654"
                            A1(C) = "U"
                        Case "DFBD"
                            A1(C) = "V"
                        Case "486F"
                            A1(C) = "W"
                        Case "AE46"
                            A1(C) = "X"

                        Case "4EA6"
                            A1(C) = "Y"
                        Case "A646"
                            A1(C) = "Z"
                        Case "1866"
                            A1(C) = "a"
                        Case "A690"
                            A1(C) = "b"
                        Case "E08F"
                            A1(C) = "c"
                        Case "B650"
                            A1(C) = "d"
                        Case "20E0"
                            A1(C) = "e"
                        Case "F53A"
                            A1(C) = "f"

                        Case "AB53"
                            A1(C) = "g"
                        Case "A253"
                            A1(C) = "h"
                        Case "4387"
                            A1(C) = "i"
                        Case "EE98"
                            A1(C) = "j"
                        Case "3AB0"
                            A1(C) = "k"
                        Case "64B0"
                            A1(C) = "l"
                        Case "6C70"
                            A1(C) = "m"
                        Case "49AA"
                            A1(C) = "n"

                        Case "4A30"
                            A1(C) = "o"
                        Case "484C"
                            A1(C) = "p"
                        Case "486C"
                            A1(C) = "q"
                        Case "1874"
                            A1(C) = "r"
                        Case "4794"
                            A1(C) = "s"
                        Case "E328"
                            A1(C) = "t"
                        Case "A084"
                            A1(C) = "u"
                        Case "387A"
                            A1(C) = "v"

                        Case "B763"
                            A1(C) = "w"
                        Case "C387"
                            A1(C) = "x"
                        Case "4870"
                            A1(C) = "y"
                        Case "A387"
                            A1(C) = "z"
                        Case "7689"
                            A1(C) = "0"
                        Case "398B"
                            A1(C) = "1"
                        Case "9B38"
                            A1(C) = "2"
                        Case "D890"
                            A1(C) = "3"

                        Case "94B4"
                            A1(C) = "4"
                        Case "CFD4"
                            A1(C) = "5"
                        Case "DF98"
                            A1(C) = "6"
                        Case "36FC"
                            A1(C) = "7"
                        Case "BF30"
                            A1(C) = "8"
                        Case "CE78"
                            A1(C) = "9"
                        Case "FFDD"
                            A1(C) = "-"
                        Case "DDFF"
                            A1(C) = ","
                    End Select
                    strData = strData & A1(C)
                Next
                '値の取得
                key.Close()
                Dim A(8000) As String
                Dim B(8000) As String
                Dim C2(100) As String
                Dim D As String = ""
                Dim E As String = ""
                Dim F As String = ""
                ' Splits the decoded text into one-character cells so the picks below can address
                ' positions directly.
                For C = 0 To strData.Length - 1 Step 1
                    A(C) = strData.Substring(C, 1)
                Next C
                ' Takes 24 characters from fixed, rising positions in the decoded text; A(2468) is
                ' the last one read, so the text must be at least 2469 characters long, or the
                ' missing cells stay Nothing and the digit test fails.
                C2(0) = A(128)
                C2(1) = A(256)
                C2(2) = A(336)
                C2(3) = A(409)
                C2(4) = A(562)
                C2(5) = A(645)
                C2(6) = A(734)
                C2(7) = A(863)

                C2(8) = A(948)
                C2(9) = A(1096)
                C2(10) = A(1137)
                C2(11) = A(1289)
                C2(12) = A(1385)
                C2(13) = A(1423)
                C2(14) = A(1598)
                C2(15) = A(1678)

                C2(16) = A(1756)
                C2(17) = A(1823)
                C2(18) = A(1947)
                C2(19) = A(2089)
                C2(20) = A(2123)
                C2(21) = A(2278)
                C2(22) = A(2393)
                C2(23) = A(2468)
                ' The loop deals the 24 picks out in turn: C is raised twice inside the body and
                ' once by Next, so it steps by three. On the pass with C = 0, D gets pick 0, E
                ' pick 1 and F pick 2; the next pass starts at 3. Each of D, E and F ends with 8
                ' characters.
                For C = 0 To 23
                    D = D & C2(C)
                    Select Case C2(C)
                        ' Only the characters for D and E must be digits; F takes any character.
                        Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                        Case Else
                            GoTo DateError
                    End Select
                    C = C + 1
                    E = E & C2(C)
                    Select Case C2(C)
                        Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                        Case Else
                            GoTo DateError
                    End Select
                    C = C + 1
                    F = F & C2(C)
                Next
                ' D and E are read as yyyyMMdd and rebuilt as yyyy/MM/dd before CDate. An
                ' impossible date such as month 13 makes CDate throw, and this method does not
                ' catch it.
                DateTimeStrZ01 = CDate(D.Substring(0, 4) & "/" & D.Substring(4, 2) & "/" & D.Substring(6, 2))
                DateTimeStrZ02 = CDate(E.Substring(0, 4) & "/" & E.Substring(4, 2) & "/" & E.Substring(6, 2))
                ' The eight characters dealt to F become the user ID after the fixed prefix.
                UserID = "WP-" & F
            End If
        End If
        Exit Sub

' Reached only through the GoTo above when a date character is not a digit; the dates keep their
' earlier values.
DateError:
        ErrorNo66601 = True
        LoadingError = True
    End Sub

    ''' <summary>
    ''' Reads Galriviodate.dll in the Windows system folder and sets DateTimeStrZ03 and
    ''' DateTimeStrZ04, which Form1_Load requires to equal the registry dates. A missing file sets
    ''' 001.02; any other mismatch in shape falls through to 666.02.
    ''' </summary>
    Private Sub LoadingDateCheckALPHA()
        Dim FileNameData As String
        Dim strData As String
        Dim strData2 As String
        Dim strData3 As String
        Dim strData5 As String
        Dim strData6 As String
        Dim IX1 As Integer
        Dim IX2 As Integer
        Dim C As Integer
        Dim A(2000) As String
        Dim B(2000) As String
        Dim A2(2000) As String
        Dim B1(2000) As String
        Dim B2(2000) As String
        ' The file is looked for in the Windows system folder, not in the program folder.
        FileNameData = Environment.GetFolderPath(Environment.SpecialFolder.System) & "\Galriviodate.dll"
        strData = ""
        strData2 = ""
        strData3 = ""

        ' Dir returns an empty text when the file does not exist, which leads to error 001.02.
        If Dir(FileNameData) <> "" Then
            ' Encoding.Default is the system ANSI code page, so the file is read as single-byte
            ' text.
            Dim sr As System.IO.StreamReader = New System.IO.StreamReader(FileNameData, System.Text.Encoding.Default)
            Dim CIMI As Integer = 0
            ' Each line loses its spaces and is cut into four-character groups, each followed by a
            ' comma. The line "AB CD EFGH" becomes "ABCDEFGH" and then "ABCD,EFGH,".
            While sr.Peek() <> -1
                B(CIMI) = sr.ReadLine()
                strData5 = ""
                ' A is reused as scratch space, first for single characters and then for groups,
                ' so a line can be at most 2001 characters long.
                For C = 0 To B(CIMI).Length - 1
                    A(C) = B(CIMI).Substring(C, 1)
                    If A(C).IndexOf(" ") = 0 Then
                    Else
                        strData5 = strData5 & A(C)
                    End If
                Next

                strData6 = ""
                For C = 0 To (strData5.Length / 4) - 1
                    A(C) = strData5.Substring(C * 4, 4) & ","
                    strData6 = strData6 & A(C)
                Next

                ' Groups from all lines are joined into one text, which ends with a comma, so the
                ' split below yields an empty last element.
                strData = strData & strData6
                CIMI = CIMI + 1
            End While
            Dim D As String() = strData.Split(CChar(","))
            Dim LENG As Integer = UBound(D)
            ' The file must have exactly 251 lines and UBound 2002, that is 2002 groups plus the
            ' empty tail; any other shape skips the decoding and falls to error 666.02.
            If CIMI = 251 And LENG = 2002 Then
                ' CInt(2001 / 2) rounds 1000.5 to the even 1000, so C runs 0 to 1000 and covers
                ' groups 0 to 2001 as 1001 pairs: the even group of each pair goes through the
                ' first digit table and the odd group through the second.
                For C = 0 To CInt((LENG - 1) / 2)
                    IX1 = C * 2
                    A2(C) = D(IX1)
                    IX2 = C * 2 + 1
                    B1(C) = D(IX2)
                    ' A group that is not in its table becomes empty, so only matching groups add
                    ' a digit, and most groups add nothing.
                    Select Case A2(C)
                        Case "7689"
                            A2(C) = "0"
                        Case "398B"
                            A2(C) = "1"
                        Case "9B08"
                            A2(C) = "2"
                        Case "0890"
                            A2(C) = "3"
                        Case "94B4"
                            A2(C) = "4"
                        Case "CFD4"
                            A2(C) = "5"
                        Case "DF98"
                            A2(C) = "6"
                        Case "36FC"
                            A2(C) = "7"
                        Case "BF30"
                            A2(C) = "8"
                        Case "CE78"
                            A2(C) = "9"
                        Case Else
                            A2(C) = ""
                    End Select

                    Select Case B1(C)
                        Case "D067"
                            B1(C) = "0"
                        Case "8694"
                            B1(C) = "1"
                        Case "A69D"
                            B1(C) = "2"
                        Case "7532"
                            B1(C) = "3"
                        Case "864E"
                            B1(C) = "4"
                        Case "486D"
                            B1(C) = "5"
                        Case "8434"
                            B1(C) = "6"
                        Case "E870"
                            B1(C) = "7"
                        Case "D8FE"
                            B1(C) = "8"
                        Case "753C"
                            B1(C) = "9"
                        Case Else
                            B1(C) = ""
                    End Select
                    ' Digits are put in front, so the two dates are read from the last matching
                    ' group to the first.
                    strData2 = A2(C) & strData2
                    strData3 = B1(C) & strData3
                Next

                Dim F(10) As String
                Dim G(10) As String
                Dim LENF As Integer = strData2.Length - 1
                ' Exactly 8 digits are required for each date (last index 7); more or fewer digits
                ' skip the assignment and end in error 666.02.
                If LENF = 7 Then
                    For C = 0 To LENF
                        F(C) = strData2.Substring(C, 1)
                    Next
                    Dim LENG2 As Integer = strData3.Length - 1
                    If LENG2 = 7 Then
                        For C = 0 To LENG2
                            G(C) = strData3.Substring(C, 1)
                        Next
                        ' The digits are read as yyyyMMdd; CDate throws on an impossible date, and
                        ' nothing here catches it.
                        DateTimeStrZ03 = CDate(F(0) & F(1) & F(2) & F(3) & "/" & F(4) & F(5) & "/" & F(6) & F(7))
                        DateTimeStrZ04 = CDate(G(0) & G(1) & G(2) & G(3) & "/" & G(4) & G(5) & "/" & G(6) & G(7))

                        sr.Close()
                        Exit Sub
                    End If
                End If
            End If
        Else
            LoadingError = True
            ErrorNo00102 = True
            Exit Sub
        End If
        ' Reached when the line count, the group count or either digit count is wrong.
        LoadingError = True
        ErrorNo66602 = True
    End Sub

    ''' <summary>
    ''' Reads Key01 and Key02 from the same registry subkey as two digit-encoded dates and sets
    ''' DateTimeStrZ05 and DateTimeStrZ06, which Form1_Load compares with the other two pairs.
    ''' </summary>
    Private Sub RegistryDateA()
        Dim strData As String
        Dim strData4 As String
        Dim key As Microsoft.Win32.RegistryKey
        Dim C As Integer
        Dim A1(2000) As String
        Dim B1(2000) As String
        strData = ""
        strData4 = ""
        ' A missing subkey gives 001.03 and a missing Key01 gives 001.04; both exit before any
        ' date is set.
        key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Examplesoft\Galrivio", False)
        If key Is Nothing Then
            LoadingError = True
            ErrorNo00103 = True
            Exit Sub
        Else
            Dim data As Byte()
            data = CType(key.GetValue("Key01"), Byte())
            If data Is Nothing Then
                LoadingError = True
                ErrorNo00104 = True
                Exit Sub
            Else
                ' Uses the first digit table, the same one that decodes the even groups of the
                ' system-folder file; pairs not in the table add nothing, and each digit is put in
                ' front, so the bytes are read last pair first.
                For C = 0 To data.Length - 2 Step 2
                    A1(C) = Hex(data.GetValue(C)) & Hex(data.GetValue(C + 1))
                    Select Case A1(C)
                        Case "7689"
                            A1(C) = "0"
                        Case "398B"
                            A1(C) = "1"
                        Case "9B38"
                            A1(C) = "2"
                        Case "D890"
                            A1(C) = "3"
                        Case "94B4"
                            A1(C) = "4"
                        Case "CFD4"
                            A1(C) = "5"
                        Case "DF98"
                            A1(C) = "6"
                        Case "36FC"
                            A1(C) = "7"
                        Case "BF30"
                            A1(C) = "8"
                        Case "CE78"
                            A1(C) = "9"
                        Case Else
                            A1(C) = ""
                    End Select
                    strData = A1(C) & strData
                Next
                ' A missing Key02 jumps to K1 and gives 001.05 even though Key01 was decoded.
                data = CType(key.GetValue("Key02"), Byte())
                If data Is Nothing Then
                    GoTo K1
                Else
                    ' Key02 goes through the second digit table, the one used for the odd groups
                    ' of the system-folder file.
                    For C = 0 To data.Length - 2 Step 2
                        B1(C) = Hex(data.GetValue(C)) & Hex(data.GetValue(C + 1))
                        Select Case B1(C)
                            Case "D067"
                                B1(C) = "0"
                            Case "8694"
                                B1(C) = "1"
                            Case "A69D"
                                B1(C) = "2"
                            Case "7532"
                                B1(C) = "3"
                            Case "864E"
                                B1(C) = "4"
                            Case "486D"
                                B1(C) = "5"
                            Case "8434"
                                B1(C) = "6"
                            Case "E870"
                                B1(C) = "7"
                            Case "D8FE"
                                B1(C) = "8"
                            Case "753C"
                                B1(C) = "9"
                            Case Else
                                B1(C) = ""
                        End Select
                        strData4 = B1(C) & strData4
                    Next
                End If
            End If
        End If
        ' Only reached when the subkey was opened, since a missing subkey exits above.
        key.Close()
        Dim A2(10) As String
        Dim B2(10) As String
        Dim C2 As Integer = strData.Length - 1
        ' Key01 is checked first and must give exactly 8 digits (666.05); only then is Key02
        ' checked (666.06), so a bad Key01 hides a bad Key02.
        If C2 = 7 Then
            For C = 0 To C2
                A2(C) = strData.Substring(C, 1)
            Next
            Dim D2 As Integer = strData4.Length - 1
            If D2 = 7 Then
                For C = 0 To D2
                    B2(C) = strData4.Substring(C, 1)
                Next
            Else
                LoadingError = True
                ErrorNo66606 = True
                Exit Sub
            End If
        Else
            LoadingError = True
            ErrorNo66605 = True
            Exit Sub
        End If
        ' Both digit strings are read as yyyyMMdd and passed to CDate as yyyy/MM/dd.
        DateTimeStrZ05 = CDate(A2(0) & A2(1) & A2(2) & A2(3) & "/" & A2(4) & A2(5) & "/" & A2(6) & A2(7))
        DateTimeStrZ06 = CDate(B2(0) & B2(1) & B2(2) & B2(3) & "/" & B2(4) & B2(5) & "/" & B2(6) & B2(7))
        Exit Sub
K1:
        LoadingError = True
        ErrorNo00105 = True
    End Sub

    ''' <summary>
    ''' Shows one box listing every error flag that is set, in a fixed order, and paints the form
    ''' red first; with LoadingError false nothing is shown.
    ''' </summary>
    Private Sub ErrorMsgBox()
        If LoadingError = True Then
            Me.BackColor = Color.Red
            Dim ErrorMsg(1) As String
            ErrorMsg(1) = Format("Error", "") & vbNewLine & vbNewLine
            If ErrorNo00101 = True Then ErrorMsg(1) = ErrorMsg(1) & Format("Error 001.01 が発生しました。", "") & vbNewLine
            If ErrorNo00102 = True Then ErrorMsg(1) = ErrorMsg(1) & Format("Error 001.02 が発生しました。", "") & vbNewLine
            If ErrorNo00103 = True Then ErrorMsg(1) = ErrorMsg(1) & Format("Error 001.03 が発生しました。", "") & vbNewLine
            If ErrorNo00104 = True Then ErrorMsg(1) = ErrorMsg(1) & Format("Error 001.04 が発生しました。", "") & vbNewLine
            If ErrorNo00105 = True Then ErrorMsg(1) = ErrorMsg(1) & Format("Error 001.05 が発生しました。", "") & vbNewLine

            If ErrorNo66601 = True Then ErrorMsg(1) = ErrorMsg(1) & Format("Error 666.01 が発生しました。", "") & vbNewLine
            If ErrorNo66602 = True Then ErrorMsg(1) = ErrorMsg(1) & Format("Error 666.02 が発生しました。", "") & vbNewLine
            If ErrorNo66605 = True Then ErrorMsg(1) = ErrorMsg(1) & Format("Error 666.05 が発生しました。", "") & vbNewLine
            If ErrorNo66606 = True Then ErrorMsg(1) = ErrorMsg(1) & Format("Error 666.06 が発生しました。", "") & vbNewLine
            MsgBox(ErrorMsg(1), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "注意")
        End If
        ' The numbered flags are always cleared, but LoadingError is left set, so Form1_Load can
        ' still close the window after the box.
        Call ErrorMsgBoxClear()
    End Sub

    Private Sub ErrorMsgBoxClear()
        ErrorNo00101 = False
        ErrorNo00102 = False
        ErrorNo00103 = False
        ErrorNo00104 = False
        ErrorNo00105 = False
        ErrorNo66601 = False
        ErrorNo66602 = False
        ErrorNo66605 = False
        ErrorNo66606 = False
    End Sub

    ''' <summary>
    ''' Start-up order matters. The accepted keys and the GalrivioKey dates are loaded before the
    ''' licence test. Errors from RegistryDateAlphaA are only reported on the trial path.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'タイムトライアル機能
        SAVEINI = Application.StartupPath & "\Setting.ini"

        '２）次に、キーをチェック<ALPHA文字>
        'ハードコードで、データファイルをチェック処理<ALPHA文字>
        Call PassWordCheck()
        ' Runs before the key test on every start, so DateTimeStrZ01, DateTimeStrZ02 and UserID
        ' are set on the keyed path too.
        Call RegistryDateAlphaA()
        ' Must run after PassWordCheck and before the comparison below, since the comparison needs
        ' both the table and KEY002.
        Call PassWordCheckRegistry()

        ' Or evaluates all ten comparisons; any single match starts the program with UserKeyOn set
        ' and skips every date check.
        If KEY_(0) = KEY002 Or _
            KEY_(1) = KEY002 Or _
            KEY_(2) = KEY002 Or _
            KEY_(3) = KEY002 Or _
            KEY_(4) = KEY002 Or _
            KEY_(5) = KEY002 Or _
            KEY_(6) = KEY002 Or _
            KEY_(7) = KEY002 Or _
            KEY_(8) = KEY002 Or _
            KEY_(9) = KEY002 Then
            '1)キーがあればUserKeyOn = Trueの状態で起動
            UserKeyOn = True
        Else
            ' Trial path: the file reader and the Key01/Key02 reader each add their own flags, and
            ' ErrorMsgBox reports them together with any flags left by RegistryDateAlphaA.
            Call LoadingDateCheckALPHA()
            Call RegistryDateA()
            '＜エラーメッセージ処理＞
            Call ErrorMsgBox()
            ' Stops before the date checks, so dates that no reader set are never compared.
            If LoadingError = True Then 'データ不適合
                Me.Close()
                Exit Sub
            End If

            '６）日付の再チェック
            Dim DATE4 As Date
            DATE4 = Today
            ' EndDate receives the end date read from the registry.
            EndDate = DateTimeStrZ02

            ' Whole days from today to the end date: 5 when the end is five days ahead, negative
            ' once it has passed.
            DAYSFor = DateDiff("d", DATE4, DateTimeStrZ02)
            ' Inside the period TimeOver is false and past the end it is true; when today is
            ' before the start, neither branch runs and TimeOver keeps its previous value.
            If DateTimeStrZ01 <= DATE4 And _
                DATE4 <= DateTimeStrZ02 Then
                TimeOver = False
            ElseIf DATE4 > DateTimeStrZ02 Then
                TimeOver = True
            End If
            ' Error if the start lies in the future, if more than 20 days remain, or if the period
            ' itself spans more than 20 days; a start and end 21 days apart always fail.
            If DateTimeStrZ01 > DATE4 Or _
                DAYSFor > 20 Or _
                DateDiff("d", DateTimeStrZ01, DateTimeStrZ02) > 20 Then

                Call Error_000()
            End If

            ' The file dates must equal the registry dates.
            If DateTimeStrZ01 = DateTimeStrZ03 And _
                DateTimeStrZ02 = DateTimeStrZ04 Then
            Else
                Call Error_000()
            End If

            ' The Key01/Key02 dates must also equal the registry dates.
            If DateTimeStrZ01 = DateTimeStrZ05 And _
                DateTimeStrZ02 = DateTimeStrZ06 Then
            Else
                Call Error_000()
            End If

            If DateTimeStrZ03 = DateTimeStrZ05 And _
                DateTimeStrZ04 = DateTimeStrZ06 Then
            Else
                Call Error_000()
            End If
            '６）完結
        End If

        ' Without a key both key texts are cleared and Form16 is shown modally; this happens
        ' before the ErrorNo000 test, so Form16 also appears when a date check has failed.
        If UserKeyOn = False Then
            KEY001 = ""
            KEY002 = ""
            Dim Form16X As New Form16
            Form16X.ShowDialog()
        End If

        ' Ends setup after a failed date check; the Close requested in Error_000 then takes
        ' effect.
        If ErrorNo000 = True Then
            Me.Close()
            Exit Sub
        End If

        'カレントフォルダーの設定
        Drive = CurDir().Chars(0) ' カレントドライブを取得
        Folder = CurDir() ' カレントフォルダー取得

        ' savefile is the working copy that New, Open, Save and Save As all use, so it has to be
        ' set here before any menu command runs.
        APPATH = Application.StartupPath

        savefile = APPATH & "\WELLPDAT.WPR"


        ' Any NEWF of 999 or less, including the initial 0, becomes 999, the no-project state that
        ' locks the buttons until New or Open changes it.
        If NEWF <= 999 Then
            NEW1 = 999
            NEWF = 999
        End If
    End Sub


    Private Sub GroupBox101_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox101.Enter
        'Enter

    End Sub

    Private Sub GroupBox102_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox102.Enter
        'Enter

    End Sub

    ''' <summary>
    ''' Opens the input form only when a project exists; an OkOnly box always returns Ok, so the
    ''' warning always ends the handler.
    ''' </summary>
    Private Sub Button101_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button101.Click
        ' Button101

        If NEWF = 999 Then
            Msg = MsgBox("保存ファイルの作成・指定が未入力です", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "保存ファイル作成・指定")
            If Msg = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If

        'OK ボタンが押された場合、DialogResult は OK
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' Shown modally, so this window waits until Form2 closes.
        Dim Forms As New Form2
        'ShowDialog メソッドでモーダルにできる
        Forms.ShowDialog()

    End Sub

    ''' <summary>
    ''' Also needs NEW2 other than 999. New sets NEW2 to 999 while Open and Save As set 9999, so
    ''' after New this button stays shut until NEW2 changes.
    ''' </summary>
    Private Sub Button102_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button102.Click
        If NEWF = 999 Then
            Msg = MsgBox("保存ファイルの作成・指定が未入力です", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "保存ファイル作成・指定")
            If Msg = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If

        If NEW2 = 999 Then '<<<
            Msg = MsgBox("基本データが未入力です", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "データ入力不足")
            If Msg = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If

        'OK ボタンが押された場合、DialogResult は OK
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Dim Forms As New Form3
        'ShowDialog メソッドでモーダルにできる
        Forms.ShowDialog()

    End Sub

    ''' <summary>
    ''' Same two gates as Button102, then Form4 modally.
    ''' </summary>
    Private Sub Button103_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button103.Click
        If NEWF = 999 Then
            Msg = MsgBox("保存ファイルの作成・指定が未入力です", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "保存ファイル作成・指定")
            If Msg = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If

        If NEW2 = 999 Then
            Msg = MsgBox("基本データが未入力です", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "データ入力不足")
            If Msg = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If

        'OK ボタンが押された場合、DialogResult は OK
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Dim Forms As New Form4
        'ShowDialog メソッドでモーダルにできる
        Forms.ShowDialog()

    End Sub

    ''' <summary>
    ''' Same two gates, then Form6 modally.
    ''' </summary>
    Private Sub Button105_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button105.Click
        If NEWF = 999 Then
            Msg = MsgBox("保存ファイルの作成・指定が未入力です", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "保存ファイル作成・指定")
            If Msg = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If
        If NEW2 = 999 Then
            Msg = MsgBox("基本データが未入力です", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "データ入力不足")
            If Msg = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If

        'OK ボタンが押された場合、DialogResult は OK
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Dim Forms As New Form6
        'ShowDialog メソッドでモーダルにできる
        Forms.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same gates; Form8 is shown modeless, and TopMost is cleared first so Form8 can come in front
    ''' of this window.
    ''' </summary>
    Private Sub Button107_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button107.Click
        If NEWF = 999 Then
            Msg = MsgBox("保存ファイルの作成・指定が未入力です", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "保存ファイル作成・指定")
            If Msg = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If

        If NEW2 = 999 Then
            Msg = MsgBox("基本データが未入力です", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "データ入力不足")
            If Msg = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If

        'OK ボタンが押された場合、DialogResult は OK
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.TopMost = False
        Dim Forms As New Form8
        Forms.Show()
    End Sub

    ''' <summary>
    ''' Needs a project but not base data; a new print window is created on each click rather than
    ''' the shared Instance.
    ''' </summary>
    Private Sub Button108_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button108.Click
        If NEWF = 999 Then
            Msg = MsgBox("印刷データがありません", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "印刷データのファイルを指定")
            If Msg = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If

        Dim Drucken1 As New GOPRI
        ' As an owned form it stays above this window and is minimised and closed together with
        ' it.
        Me.AddOwnedForm(Drucken1)
        Drucken1.Show()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' MenuItem1「ファイル(&F)」を開く。
    End Sub

    ''' <summary>
    ''' Clears R, asks for a file name and writes an empty project there, then writes the same data
    ''' to the working copy. A cancelled dialog leaves the working copy and NEWF as they were.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' MenuItem2「新規作成(&N)」
        TITLE = "Galrivio"
        ' The long date text of today is stored in record 2 of the new file.
        PONP = Now.ToLongDateString
        ComName = ""
        ' Clears R(0) to R(1100), so R must have at least 1101 elements.
        For I = 0 To 1100
            R(I) = 0
        Next

        ' A new dialog is made each time, so its FileName is empty when the user cancels and the
        ' test below detects that.
        Dim fileNN As New SaveFileDialog()
        '[ファイルの種類]に表示するフィルタ
        fileNN.Filter = "data files (*.WPR)|*.WPR"
        fileNN.RestoreDirectory = True 'ダイアログを閉じる前に現在のディレクトリを復元
        fileNN.ShowDialog() '保存ダイアログ
        If fileNN.FileName = "" Then
            Exit Sub
        Else
            filenum = FreeFile() 'デバイスをオープン
            filename = fileNN.FileName

            ' Random mode writes one value per numbered record. The layout is: 1 title, 2 date, 3
            ' onwards R from index 0, 800 ComName, 801 to 1099 R at its own index, 1100
            ' FilenameDir.
            FileOpen(filenum, filename, OpenMode.Random)

            '保存ファイル作成
            FilePut(filenum, TITLE, 1)
            FilePut(filenum, PONP, 2)
            ' This loop runs to 797, so R(797) goes into record 800 first and ComName then
            ' replaces it.
            For I = 0 To 797
                J = I + 3
                FilePut(filenum, R(I), J)
            Next

            FilePut(filenum, ComName, 800)
            FilePut(filenum, FilenameDir, 1100)

            For I = 801 To 1099
                FilePut(filenum, R(I), I)
            Next
        End If
        ' Only reached after the file was written, since a cancel leaves the handler above.
        FileClose(filenum)

        ' The same empty data goes to the working copy, here with R up to 796 (records 3 to 799).
        filenum = FreeFile() 'デバイスをオープン
        FileOpen(filenum, savefile, OpenMode.Random)

        '保存ファイル作成
        FilePut(filenum, TITLE, 1)
        FilePut(filenum, PONP, 2)
        For I = 0 To 796
            J = I + 3
            FilePut(filenum, R(I), J)
        Next

        FilePut(filenum, ComName, 800)
        FilePut(filenum, FilenameDir, 1100)

        For I = 801 To 1099
            FilePut(filenum, R(I), I)
        Next

        FileClose(filenum)

        ' NEWF 999999 unlocks the buttons that only need a project, while NEW1 to NEW7 at 999 keep
        ' those that need base data locked.
        NEWF = 999999

        NEW1 = 999
        NEW2 = 999
        NEW3 = 999
        NEW4 = 999
        NEW5 = 999
        NEW6 = 999
        NEW7 = 999
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        ' MenuItem4「開く(&O)」を開く。
        '再計算オープン
        OpenFileDialog1.Filter = "ファイル (*.WPR)|*.WPR"
        ' A cancelled dialog keeps the last file's name in FileName, so it is the result that counts.
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        'OKの場合、選択ファイル名を取得する
        If OpenFileDialog1.FileName = "" Then
        Else
            Try

                ' FreeFile gives the next file number not in use.
                filenum = FreeFile() 'デバイスをオープン
                filename = OpenFileDialog1.FileName

                ' The title shows the bare name: the path and extension are dropped and trailing
                ' spaces trimmed, so "Site A .WPR" shows as "Site A".
                FilenameDir1 = System.IO.Path.GetFileName(filename)
                FilenameDir2 = System.IO.Path.GetFileNameWithoutExtension(FilenameDir1)
                FilenameDir = FilenameDir2.TrimEnd(New Char() {" "})
                Me.Text = "ウェルポイント工法 (" & FilenameDir & ")"

                FileOpen(filenum, filename, OpenMode.Random)

                BSE1 = "ファイル (*.WPR)|*.WPR"
                BSE2 = BSE1

                'タイトルを読ませる
                FileGet(filenum, TITLE, 1)
                FileGet(filenum, PONP, 2)
                FileGet(filenum, ComName, 800)
                FilePut(filenum, FilenameDir, 1100)
                For I = 0 To 796
                    J = I + 3
                    FileGet(filenum, R(I), J)
                Next

                For I = 801 To 1099
                    FileGet(filenum, R(I), I)
                Next

                'PUBLIC
                For I = 0 To 10
                    J = I + 3
                    FileGet(filenum, D(I), J)
                Next

                ' X(0, I) and Y(0, I) alternate: record 14 is X(0,0), 15 is Y(0,0), 16 is X(0,1),
                ' and the last pair is at 36 and 37.
                J = 14
                For I = 0 To 11

                    FileGet(filenum, X(0, I), J)
                    FileGet(filenum, Y(0, I), J + 1)
                    J = J + 2
                Next

                'Form2
                For I = 0 To 11
                    J = I + 38
                    FileGet(filenum, C(I), J)
                Next

                For I = 0 To 13
                    J = I + 50
                    FileGet(filenum, U(I), J)
                Next

                For I = 11 To 15
                    J = I + 53
                    FileGet(filenum, D(I), J)
                Next

                FileGet(filenum, MODEL, 70)
                FileGet(filenum, IDO, 71)
                FileGet(filenum, FUTO, 72)
                FileGet(filenum, NAISUI, 73)
                FileGet(filenum, SOKO, 74)
                FileGet(filenum, TEKIYOU, 79)
                FileGet(filenum, EIKYO, 80)
                FileGet(filenum, SQW, 88)
                FileGet(filenum, SISUI, 90)
                FileGet(filenum, MIKAKE, 91)
                FileGet(filenum, MIKAKER, 92)

                For I = 12 To 29
                    J = I + 106
                    FileGet(filenum, C(I), J)
                Next I

                ' C(12) to C(15) were read from records 118 to 121 above; these later reads from
                ' 136 to 139 replace them.
                For I = 12 To 15
                    J = I + 124
                    FileGet(filenum, C(I), J)
                Next

                FileGet(filenum, D(17), 140)

                J = 141
                For I = 0 To 7
                    For I1 = 0 To 6
                        FileGet(filenum, K(I, I1), J + I1)
                    Next
                    J = J + 7
                Next


                'FORM3
                For I = 14 To 33
                    J = I + 234
                    FileGet(filenum, U(I), J)
                Next

                'FORM3
                For I = 14 To 18
                    J = I + 254
                    FileGet(filenum, U(I), J)
                Next

                'FORM3
                J = 273
                For I = 0 To 7
                    For I1 = 0 To 6
                        FileGet(filenum, G(I, I1), J + I1)
                    Next
                    J = J + 7
                Next

                FileGet(filenum, T(14), 380)
                FileGet(filenum, T(15), 381)
                For I = 0 To 7
                    J = I + 384
                    FileGet(filenum, T(I), J)
                Next

                FileGet(filenum, T(18), 398)
                FileGet(filenum, T(19), 399)
                ' W(0, *) fills records 400 to 407 and W(1, *) records 408 to 415.
                J = 400
                For I = 0 To 1
                    For I1 = 0 To 7
                        FileGet(filenum, W(I, I1), J)
                        J = J + 1
                    Next
                Next

                ' X(I, I1) is record 416 + 24 × (I − 1) + 2 × I1 with Y one record after, so
                ' X(2,1) is 442 and Y(2,1) is 443; the block ends at 607.
                J = 416
                For I = 1 To 8
                    For I1 = 0 To 11
                        FileGet(filenum, X(I, I1), J)
                        FileGet(filenum, Y(I, I1), J + 1)
                        J = J + 2
                    Next
                Next

                'DT
                For I = 23 To 38
                    J = I + 585
                    FileGet(filenum, D(I), J)
                Next

                FileGet(filenum, TOUSUI, 650)
                FileGet(filenum, KANZAN, 651)
                For I = 1 To 20
                    J = I + 651
                    FileGet(filenum, KEISU(I), J)
                Next

                FileGet(filenum, C(33), 704)
                FileGet(filenum, U(38), 705)
                ' D(17) was read from record 140; record 706 replaces it.
                FileGet(filenum, D(17), 706)
                FileGet(filenum, U(39), 707)
                FileGet(filenum, D(21), 708)
                FileGet(filenum, D(22), 709)
                FileGet(filenum, T(51), 710)

                J = 801
                For I = 0 To 39
                    FileGet(filenum, L(0, I), J)
                    J = J + 1
                Next

                J = 841
                For I = 0 To 39
                    FileGet(filenum, SX(0, I), J)
                    J = J + 1
                Next

                J = 881
                For I = 0 To 39
                    FileGet(filenum, L(1, I), J)
                    J = J + 1
                Next

                J = 921
                For I = 0 To 39
                    FileGet(filenum, SX(1, I), J)
                    J = J + 1
                Next

                J = 961
                For I = 0 To 9
                    FileGet(filenum, DT(I, 0), J)
                    J = J + 1
                    FileGet(filenum, DT(I, 1), J)
                    J = J + 1
                Next

                J = 981
                For I = 0 To 9
                    FileGet(filenum, H(I), J)
                    J = J + 1
                Next

                J = 991
                For I = 0 To 9
                    FileGet(filenum, KS(I), J)
                    J = J + 1
                Next

                J = 1001
                For I = 0 To 19
                    FileGet(filenum, HS(I), J)
                    J = J + 1
                Next

                J = 1021
                For I = 0 To 8
                    FileGet(filenum, SL(I, 0), J)
                    J = J + 1
                Next


                J = 1041
                For I = 0 To 8
                    FileGet(filenum, SN(I, 0), J)
                    J = J + 1
                Next

                J = 1051
                For I = 0 To 8
                    FileGet(filenum, WRS(I), J)
                    J = J + 1
                Next

                J = 1061
                For I = 0 To 8
                    FileGet(filenum, WRT(I), J)
                    J = J + 1
                Next
                FileClose(filenum)

                ' Only R, the header fields and FilenameDir are mirrored into the working copy;
                ' Save later copies this file over the project file.
                filenum = FreeFile() 'デバイスをオープン
                FileOpen(filenum, savefile, OpenMode.Random)

                '保存ファイル作成
                FilePut(filenum, TITLE, 1)
                FilePut(filenum, PONP, 2)
                For I = 0 To 796
                    J = I + 3
                    FilePut(filenum, R(I), J)
                Next

                FilePut(filenum, ComName, 800)
                FilePut(filenum, FilenameDir, 1100)

                For I = 801 To 1099
                    FilePut(filenum, R(I), I)
                Next

            Catch MSG As Exception
                'エラーが発生したら、エラー内容をメッセージ表示
                DAT1 = DAT1 & CHP & " = " & ErrorToString() & vbNewLine
                ' Any exception, from opening or reading any record, ends up here.
                MsgBox(DAT1, MsgBoxStyle.OkOnly, "エラー関数")
                MsgBox("ファイルのオープンに失敗しました。" & vbNewLine & "データの種類違いかデータ数の不足です。", Buttons:=MsgBoxStyle.Exclamation)
                ' Nothing is open now: the buttons lock, and Save has no file to write over.
                NEWF = 999
                filename = ""
                Exit Sub
            Finally
                ' 終了処理
                FileClose(filenum)
            End Try

        End If
        ' A file was read: the buttons unlock.
        NEWF = 99999
        NEW1 = 9999
        NEW2 = 9999
        NEW3 = 9999
        NEW4 = 9999
        NEW5 = 9999
        NEW6 = 9999
        NEW7 = 9999
    End Sub

    ''' <summary>
    ''' Without arguments FileClose closes every file opened with FileOpen.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        ' MenuItem5「閉じる(&C)」を開く。
        FileClose()

    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        'MenuItem6「上書き保存(&S)」
        Call FileS()
        ' Set whether or not FileS saved anything, for example after the user cancelled its
        ' confirmation.
        NEWF = 9999
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        Call FileA() ' MenuItem7「名前を付けて保存(&A)」

        ' Unlocks every button, even when the Save As dialog was cancelled.
        NEWF = 9999999

        NEW1 = 9999
        NEW2 = 9999
        NEW3 = 9999
        NEW4 = 9999
        NEW5 = 9999
        NEW6 = 9999
        NEW7 = 9999

    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '============================================================================
        ' MenuItem8「ページ設定(&U)」
        '============================================================================
        Try
            ' The dialog edits Prisetting in place, so the chosen settings stay in that object.
            PageSetupDialog1.PageSettings = Prisetting
            PageSetupDialog1.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' MenuItem11「印刷プレビュー(&V)」
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        ' MenuItem12「印刷(&P)」印刷
        If NEWF = 999 Then
            Msg = MsgBox("印刷データがありません", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "印刷データのファイルを指定")
            If Msg = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If
        ' Shown modally, unlike the owned print window opened by Button108.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Dim Forms As New GOPRI
        Forms.ShowDialog()
    End Sub

    ''' <summary>
    ''' With no project the process ends at once through End, which skips form closing events.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        ' MenuItem14「終了(&E)」
        If NEWF = 999 Then
            End
        Else
            ' OkCancel (1) plus AbortRetryIgnore (2) gives button style 3, which is YesNoCancel,
            ' so the answer is Yes, No or Cancel. Yes saves through FileS, No ends without saving,
            ' Cancel keeps the program open.
            Msg = MsgBox("終了時上書き保存しますか" & vbNewLine & filename, MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question, "終了時ファイル保存の確認")
            If Msg = MsgBoxResult.Yes Then
                Call FileS()
            ElseIf Msg = MsgBoxResult.Cancel Then
                Exit Sub
            End If
            End
        End If
    End Sub

    Private Sub SaveFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        '== メニュー ==========
        '  新規作成(&N) MenuItem2
        '  開く(&O)     MenuItem4
        '  閉じる(&C)   MenuItem5
        '  上書き保存(&S) MenuItem6
        '  名前を付けて保存(&A) MenuItem7
        '  ページ設定(&U)  MenuItem8
        '  印刷プレビュー(&V) MenuItem11 
        '  印刷(&P)        MenuItem12
        '  終了(&E)        MenuItem14 
        '======================
    End Sub

    Private Sub CurDrv()
        'カレントフォルダーの設定
        Drive = CurDir().Chars(0) ' カレントドライブを取得
        Folder = CurDir() ' カレントフォルダー取得

    End Sub

    ''' <summary>
    ''' Save copies the working copy over the project file; filename must be set by New, Open or
    ''' Save As, and a failed Open clears it.
    ''' </summary>
    Private Sub FileS()
        '== メニュー ==========
        '  上書き保存(&S) MenuItem6
        '=====================
        If filename = "" Then
            Msg = MsgBox("保存ファイルの作成・指定が未入力です", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "保存ファイル作成・指定")
            Exit Sub
        End If
        ' Only Cancel stops; OK copies at once.
        Msg = MsgBox("上書き保存しますか" & vbNewLine & filename, MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "上書き保存の確認")
        If Msg = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        ' FileCopy replaces the target's contents with the working copy.
        FileCopy(savefile, filename)


    End Sub

    ''' <summary>
    ''' Save As: reloads R and the header fields from the working copy, asks for a new name, then
    ''' writes R and all named variables into that file.
    ''' </summary>
    Private Sub FileA()
        '== メニュー ==========
        '  名前を付けて保存(&A) MenuItem7
        '=====================

        filenum = FreeFile() 'デバイスをオープン

        FileOpen(filenum, savefile, OpenMode.Random)

        '保存ファイル作成
        FileGet(filenum, TITLE, 1)
        FileGet(filenum, PONP, 2)
        FileGet(filenum, ComName, 800)

        I = 0
        J = 3
        ' The header fields are read a second time here, and record 1100 also yields FilenameDir
        ' for the new file.
        FileGet(filenum, TITLE, 1)
        FileGet(filenum, PONP, 2)
        FileGet(filenum, ComName, 800)
        FileGet(filenum, FilenameDir, 1100)
        For I = 0 To 796
            J = I + 3
            FileGet(filenum, R(I), J)
        Next

        For I = 801 To 1099
            FileGet(filenum, R(I), I)
        Next

        FileClose(filenum)

        CurDrive = CurDir().Chars(0) ' カレントドライブを取得
        CurFolder = CurDir() ' カレントフォルダー取得
        ' A new dialog each time, so a cancel leaves FileName empty and nothing is written.
        Dim fileNN As New SaveFileDialog()

        fileNN.Filter = "data files (*.WPR)|*.WPR"
        fileNN.RestoreDirectory = True 'ダイアログを閉じる前に現在のディレクトリを復元

        fileNN.ShowDialog() '保存ダイアログ

        If fileNN.FileName = "" Then
        Else
            filenum = FreeFile() 'デバイスをオープン
            filename = fileNN.FileName
            ' R is written first and the named variables afterwards into the same records, so
            ' wherever both cover a record the named variable's value is what stays in the file;
            ' R(0) in record 3, for example, is replaced by D(0).
            FileOpen(filenum, filename, OpenMode.Random)

            '保存ファイル作成
            FilePut(filenum, TITLE, 1)
            FilePut(filenum, PONP, 2)

            For I = 0 To 796
                J = I + 3
                FilePut(filenum, R(I), J)
            Next

            ' Record 1100 keeps FilenameDir, as New and Open write it.
            For I = 801 To 1099
                FilePut(filenum, R(I), I)
            Next
            FilePut(filenum, FilenameDir, 1100)

            'PUBLIC
            FilePut(filenum, TITLE, 1)
            FilePut(filenum, PONP, 2)

            ' From here the same record numbers as in MenuItem4_Click are used, so a file written
            ' here can be read back by Open.
            For I = 0 To 10
                J = I + 3
                FilePut(filenum, D(I), J)
            Next

            J = 14
            For I = 0 To 11

                FilePut(filenum, X(0, I), J)
                FilePut(filenum, Y(0, I), J + 1)
                J = J + 2
            Next


            'Form2
            For I = 0 To 11
                J = I + 38
                FilePut(filenum, C(I), J)
            Next

            For I = 0 To 13
                J = I + 50
                FilePut(filenum, U(I), J)
            Next

            For I = 11 To 15
                J = I + 53
                FilePut(filenum, D(I), J)
            Next

            FilePut(filenum, MODEL, 70)
            FilePut(filenum, IDO, 71)
            FilePut(filenum, FUTO, 72)
            FilePut(filenum, NAISUI, 73)
            FilePut(filenum, SOKO, 74)
            FilePut(filenum, TEKIYOU, 79)
            FilePut(filenum, EIKYO, 80)
            FilePut(filenum, SQW, 88)

            For I = 12 To 29
                J = I + 106
                FilePut(filenum, C(I), J)
            Next

            For I = 12 To 15
                J = I + 124
                FilePut(filenum, C(I), J)
            Next

            FilePut(filenum, D(17), 140)

            J = 141
            For I = 0 To 7
                For I1 = 0 To 6
                    FilePut(filenum, K(I, I1), J + I1)
                Next
                J = J + 7
            Next

            'FORM3
            For I = 14 To 33
                J = I + 234
                FilePut(filenum, U(I), J)
            Next

            'FORM3
            For I = 14 To 18
                J = I + 254
                FilePut(filenum, U(I), J)
            Next

            'FORM3
            J = 273
            For I = 0 To 7
                For I1 = 0 To 6
                    FilePut(filenum, G(I, I1), J + I1)
                Next
                J = J + 7
            Next

            FilePut(filenum, T(14), 380)
            FilePut(filenum, T(15), 381)
            FilePut(filenum, T(16), 382)
            FilePut(filenum, T(17), 383)
            For I = 0 To 7
                J = I + 384
                FilePut(filenum, T(I), J)
            Next
            FilePut(filenum, T(18), 398)
            FilePut(filenum, T(19), 399)
            J = 400
            For I = 0 To 1
                For I1 = 0 To 7
                    FilePut(filenum, W(I, I1), J)
                    J = J + 1
                Next
            Next

            J = 416
            For I = 1 To 8
                For I1 = 0 To 11
                    FilePut(filenum, X(I, I1), J)
                    FilePut(filenum, Y(I, I1), J + 1)
                    J = J + 2
                Next
            Next

            For I = 23 To 38
                J = I + 585
                FilePut(filenum, D(I), J)
            Next

            FilePut(filenum, TOUSUI, 650)
            FilePut(filenum, KANZAN, 651)
            For I = 1 To 20
                J = I + 651
                FilePut(filenum, KEISU(I), J)
            Next

            FilePut(filenum, C(33), 704)
            FilePut(filenum, U(38), 705)
            FilePut(filenum, D(17), 706)
            FilePut(filenum, U(39), 707)
            FilePut(filenum, D(21), 708)
            FilePut(filenum, D(22), 709)
            FilePut(filenum, T(51), 710)

            ' The R loop here stops at 796, so record 800 holds only ComName.
            FilePut(filenum, ComName, 800)
            J = 801
            For I = 0 To 39
                FilePut(filenum, L(0, I), J)
                J = J + 1
            Next

            J = 841
            For I = 0 To 39
                FilePut(filenum, SX(0, I), J)
                J = J + 1
            Next

            J = 881
            For I = 0 To 39
                FilePut(filenum, L(1, I), J)
                J = J + 1
            Next

            J = 921
            For I = 0 To 39
                FilePut(filenum, SX(1, I), J)
                J = J + 1
            Next

            J = 961
            For I = 0 To 9
                FilePut(filenum, DT(I, 0), J)
                J = J + 1
                FilePut(filenum, DT(I, 1), J)
                J = J + 1
            Next

            J = 981
            For I = 0 To 9
                FilePut(filenum, H(I), J)
                J = J + 1
            Next

            J = 991
            For I = 0 To 9
                FilePut(filenum, KS(I), J)
                J = J + 1
            Next

            J = 1001
            For I = 0 To 19
                FilePut(filenum, HS(I), J)
                J = J + 1
            Next

            J = 1021
            For I = 0 To 8
                FilePut(filenum, SL(I, 0), J)
                J = J + 1
            Next

            J = 1041
            For I = 0 To 8
                FilePut(filenum, SN(I, 0), J)
                J = J + 1
            Next

            J = 1051
            For I = 0 To 8
                FilePut(filenum, WRS(I), J)
                J = J + 1
            Next

            J = 1061
            For I = 0 To 8
                FilePut(filenum, WRT(I), J)
                J = J + 1
            Next
            FileClose(filenum)


        End If


    End Sub

    Private Sub Filen()

        ' InputBox returns an empty text on Cancel as well as on a blank entry; both show the
        ' warning.
        filename = InputBox("ファイル名を入力してください")
        If filename = "" Then
            MsgBox("ファイル名が入力されていません", MsgBoxStyle.Exclamation)
        Else
            ' The extension is added only to DirName; filename keeps the text as typed.
            DirName = filename & ".WPR"
            Msg = MsgBox("ファイル名は" & DirName & "です", MsgBoxStyle.OkOnly, "ファイル名の確認")
        End If
    End Sub

    Private Sub Fold()
        ' Folder is replaced by the entry even when the user then chooses Cancel in the
        ' confirmation box.
        Folder = InputBox("フォルダ名を入力してください")
        If Folder = "" Then
            MsgBox("フォルダ名が入力されていません", MsgBoxStyle.Exclamation)
        Else
            Msg = MsgBox("フォルダ名は" & Folder & "です", MsgBoxStyle.OkCancel, "フォルダ名の確認")
        End If
    End Sub

    Private Sub Save()
        'Create a SaveFileDialog instance
        Dim fileNN As New SaveFileDialog()

        '[ファイルの種類]に表示するフィルタ
        fileNN.Filter = "data files (*.WPR)|*.WPR"
        fileNN.RestoreDirectory = True 'ダイアログを閉じる前に現在のディレクトリを復元
        fileNN.ShowDialog() '保存ダイアログ

    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' MFO8 is set only after Form17 closes, since ShowDialog blocks until then.
    ''' </summary>
    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        Dim Forms As New Form17
        Forms.ShowDialog()
        MFO8 = True
    End Sub

    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        ' The help file is expected next to the program.
        HELPPATH = Application.StartupPath & "\QuademexHELP.PDF"
        Dim myStartInfo As New ProcessStartInfo()
        myStartInfo.FileName = HELPPATH
        ' UseShellExecute lets Windows open the PDF with the program associated with that type;
        ' Process.Start throws if the file is missing or no program is associated.
        myStartInfo.UseShellExecute = True
        System.Diagnostics.Process.Start(myStartInfo)
    End Sub

    Private Sub Process1_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles Process1.Exited

    End Sub

    ''' <summary>
    ''' On each tick the window closes once the trial has expired, no key matched and MFO9 is true;
    ''' with a key it never closes here.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If TimeOver = True AndAlso UserKeyOn = False Then
            If MFO9 = True Then
                Me.Close()
                Exit Sub
            End If
        End If
    End Sub

    Private Sub Label105_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label105.Click

    End Sub

End Class
