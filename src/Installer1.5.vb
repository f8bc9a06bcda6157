' Reads two eight-digit values from either of two encoded sources: a text file in the system
' folder, or two binary values under a current-user registry key. Both methods turn each
' recognised four-character hex code into one digit through a lookup table. They prepend each
' digit, so the stored order comes out reversed, and they accept the result only when exactly
' eight digits appear. On success, and only while SecondMake is True, the digits are written as
' dddd/dd/dd strings into DateTimeStrX00001 and DateTimeStrY00001. Every failure instead sets
' CheckError plus one ErrorNo flag and returns.
Imports System.IO
Imports System.Configuration.Install
Imports Microsoft.Win32
Imports System.Windows.Forms
Partial Public Class Installer1
    Inherits System.Configuration.Install.Installer

    ''' <summary>
    ''' Reads the file-based source: data codes sit at even positions and end-key codes at odd
    ''' positions of one comma-separated sequence built from the whole file.
    ''' </summary>
    Private Sub LoadingDateCheckALPHA()

        Dim strRecordLine(2000) As String
        Dim strDecrKey(2000) As String

        Dim DecData(2000) As String
        Dim DecEndKey01(2000) As String
        Dim com As String

        ' The file is looked up only in the Windows system folder, under a fixed name.
        com = Environment.GetFolderPath(Environment.SpecialFolder.System) + "\" _
            + "Galriviodate.dll"
        ' Dir returns an empty string when nothing matches, so a missing file sets ErrorNo00102
        ' and returns before any reader is opened.
        If Dir(com) = "" Then
            CheckError = True
            ErrorNo00102 = True
            Exit Sub
        End If

        ' Encoding.Default reads the file with the system's ANSI code page.
        Dim strIn01 As New StreamReader(com, System.Text.Encoding.Default)
        Dim strDEC01 As String
        Dim strDEC02 As String
        Dim strPlainText As String = ""
        Dim strTEMP10 As String
        Dim n As Integer = 0
        Dim strCount As Integer
        Dim blnFilePut As Integer

        ' Each line has its spaces removed and is cut into four-character pieces, each followed by
        ' a comma, all appended to strPlainText.
        While strIn01.Peek <> -1
            strRecordLine(n) = strIn01.ReadLine()
            strTEMP10 = ""
            For k As Integer = 0 To strRecordLine(n).Length - 1
                strDecrKey(k) = strRecordLine(n).Substring(k, 1)
                ' On a one-character string IndexOf(" ") returns 0 only for a space, so every
                ' character except spaces is kept.
                If strDecrKey(k).IndexOf(" ") <> 0 Then
                    strTEMP10 = strTEMP10 + strDecrKey(k)
                End If
            Next

            strDEC02 = ""
            ' Example: 12 kept characters give CInt(12 / 4 - 1) = 2, so k runs 0 to 2 and yields
            ' three pieces.
            For k As Integer = 0 To CInt(strTEMP10.Length / 4 - 1)
                strDecrKey(k) = strTEMP10.Substring(k * 4, 4) + ","
                strDEC02 = strDEC02 + strDecrKey(k)
            Next
            strPlainText = strPlainText + strDEC02
            n = n + 1
        End While


        ' Every piece ends with a comma, so Split leaves one empty element at the end and UBound
        ' equals the number of pieces.
        Dim strDEC10() As String = strPlainText.Split(CChar(","))
        strCount = UBound(strDEC10)


        strDEC01 = ""
        strDEC02 = ""
        ' The data is accepted only with exactly 251 lines and 2002 pieces; any other count skips
        ' straight to ErrorNo66602.
        If n = 251 And strCount = 2002 Then
            ' CInt(2001 / 2) is CInt(1000.5), which rounds to even and gives 1000. The loop then
            ' pairs indexes 0 to 2001, and n is reused as the counter.
            For n = 0 To CInt((strCount - 1) / 2)

                blnFilePut = n * 2
                DecData(n) = strDEC10(blnFilePut)
                blnFilePut = n * 2 + 1
                DecEndKey01(n) = strDEC10(blnFilePut)

                ' An unrecognised code becomes an empty string and adds nothing, so only
                ' recognised codes count toward the eight digits.
                Select Case DecData(n)
                    Case "7689" : DecData(n) = "0"
                    Case "398B" : DecData(n) = "1"
                    Case "9B08" : DecData(n) = "2"
                    Case "0890" : DecData(n) = "3"
                    Case "94B4" : DecData(n) = "4"
                    Case "CFD4" : DecData(n) = "5"
                    Case "DF98" : DecData(n) = "6"
                    Case "36FC" : DecData(n) = "7"
                    Case "BF30" : DecData(n) = "8"
                    Case "CE78" : DecData(n) = "9"
                    Case Else : DecData(n) = ""
                End Select

                Select Case DecEndKey01(n)
                    Case "D067" : DecEndKey01(n) = "0"
                    Case "8694" : DecEndKey01(n) = "1"
                    Case "A69D" : DecEndKey01(n) = "2"
                    Case "7532" : DecEndKey01(n) = "3"
                    Case "864E" : DecEndKey01(n) = "4"
                    Case "486D" : DecEndKey01(n) = "5"
                    Case "8434" : DecEndKey01(n) = "6"
                    Case "E870" : DecEndKey01(n) = "7"
                    Case "D8FE" : DecEndKey01(n) = "8"
                    Case "753C" : DecEndKey01(n) = "9"
                    Case Else : DecEndKey01(n) = ""
                End Select

                ' Prepending reverses the order: digits decoded as 1, 2, 3 build the string "321".
                strDEC01 = DecData(n) + strDEC01
                strDEC02 = DecEndKey01(n) + strDEC02

            Next n

            Dim strDat01(10) As String
            Dim strDat02(10) As String
            Dim strC As Integer
            Dim D As Integer
            strC = strDEC01.Length - 1
            ' Each string must hold exactly eight digits, because the output takes four, two and
            ' two of them around the slashes.
            If strC = 7 Then
                For tempN As Integer = 0 To strC
                    strDat01(tempN) = strDEC01.Substring(tempN, 1)
                Next
                D = strDEC02.Length - 1
                If D = 7 Then
                    For tempN As Integer = 0 To D
                        strDat02(tempN) = strDEC02.Substring(tempN, 1)
                    Next
                    ' When SecondMake is False, valid data returns without an error and without
                    ' writing either string.
                    If SecondMake = True Then
                        DateTimeStrX00001 = strDat01(0) + strDat01(1) + strDat01(2) + strDat01(3) + "/" + strDat01(4) + strDat01(5) + "/" + strDat01(6) + strDat01(7)
                        DateTimeStrY00001 = strDat02(0) + strDat02(1) + strDat02(2) + strDat02(3) + "/" + strDat02(4) + strDat02(5) + "/" + strDat02(6) + strDat02(7)
                    End If

                    ' The reader is closed here on success, and Exit Sub skips the error flags
                    ' below.
                    strIn01.Close()
                    Exit Sub

                End If
            End If

        End If

        ' Reached when the line count, the piece count or either digit count does not match.
        CheckError = True
        ErrorNo66602 = True

    End Sub

    ''' <summary>
    ''' Registry counterpart of the file check. It reads Key01 and Key02 as byte arrays and decodes
    ''' each pair of bytes into a digit, using the same error-flag pattern.
    ''' </summary>
    Private Sub RegistryDateA()
        Dim strKey01_1 As String
        Dim strKey01_2 As String
        Dim key01 As RegistryKey

        Dim strDEC(2000) As String
        Dim DecEndKey(2000) As String
        Dim Ct As Integer
        Dim R As Integer

        ' The False argument opens the key read-only. A missing key returns Nothing and leads to
        ' ErrorNo00103.
        key01 = Registry.CurrentUser.OpenSubKey("Software\Vendor\GalriVio", False)

        If key01 Is Nothing = False Then

            strKey01_1 = ""
            strKey01_2 = ""

            ' A value that is absent casts to Nothing, which sends Key01 to ErrorNo00104 and Key02
            ' to ErrorNo00105.
            Dim Tempkey01 As [Byte]() = CType(key01.GetValue("Key01"), [Byte]())  '+++++++++++++++++++++++ Key01
            If Tempkey01 Is Nothing = False Then

                ' The loop's own step plus R = R + 1 moves by two, giving the pairs (0,1), (2,3)
                ' and so on. With 5 bytes, R takes 0 and 2, and byte 4 is ignored.
                For R = 0 To Tempkey01.Length - 2
                    Ct = R + 1
                    ' Hex gives uppercase digits with no leading zero, so a byte below 16 adds
                    ' only one character to the code.
                    strDEC(R) = Hex(Tempkey01.GetValue(R)) _
                              + Hex(Tempkey01.GetValue(Ct))

                    Select Case strDEC(R)
                        Case "7689" : strDEC(R) = "0"
                        Case "398B" : strDEC(R) = "1"
                        Case "9B38" : strDEC(R) = "2"
                        Case "D890" : strDEC(R) = "3"
                        Case "94B4" : strDEC(R) = "4"
                        Case "CFD4" : strDEC(R) = "5"
                        Case "DF98" : strDEC(R) = "6"
                        Case "36FC" : strDEC(R) = "7"
                        Case "BF30" : strDEC(R) = "8"
                        Case "CE78" : strDEC(R) = "9"
                        Case Else : strDEC(R) = ""
                    End Select

                    ' Prepending reverses the stored order, just as in the file method.
                    strKey01_1 = strDEC(R) + strKey01_1
                    R = R + 1

                Next

                Dim Tempkey02 As [Byte]() = CType(key01.GetValue("Key02"), [Byte]()) '+++++++++++++++++++++++ Key02
                If Tempkey02 Is Nothing = False Then

                    For R = 0 To Tempkey02.Length - 2
                        Ct = R + 1
                        DecEndKey(R) = Hex(Tempkey02.GetValue(R)) _
                                  + Hex(Tempkey02.GetValue(Ct))

                        Select Case DecEndKey(R)
                            Case "D067" : DecEndKey(R) = "0"
                            Case "8694" : DecEndKey(R) = "1"
                            Case "A69D" : DecEndKey(R) = "2"
                            Case "7532" : DecEndKey(R) = "3"
                            Case "864E" : DecEndKey(R) = "4"
                            Case "486D" : DecEndKey(R) = "5"
                            Case "8434" : DecEndKey(R) = "6"
                            Case "E870" : DecEndKey(R) = "7"
                            Case "D8FE" : DecEndKey(R) = "8"
                            Case "753C" : DecEndKey(R) = "9"
                            Case Else : DecEndKey(R) = ""

                        End Select

                        strKey01_2 = DecEndKey(R) + strKey01_2
                        R = R + 1

                    Next

                    ' The key is closed once both values have been read.
                    key01.Close()
                Else
                    CheckError = True
                    ErrorNo00105 = True
                    Exit Sub
                End If

                Dim Ksuji26(10) As String
                Dim kan2(10) As String

                Dim KEYCount As Integer
                Dim D11 As Integer
                KEYCount = strKey01_1.Length - 1
                ' Key01 must decode to exactly eight digits, or ErrorNo66605 is set.
                If KEYCount = 7 Then
                    For R = 0 To KEYCount
                        Ksuji26(R) = strKey01_1.Substring(R, 1)
                    Next
                    D11 = strKey01_2.Length - 1

                    ' Key02 must also decode to exactly eight digits, or ErrorNo66606 is set.
                    If D11 = 7 Then
                        For R = 0 To D11
                            kan2(R) = strKey01_2.Substring(R, 1)
                        Next

                        ' Output is written only while SecondMake is True; otherwise the method
                        ' succeeds silently.
                        If SecondMake = True Then
                            DateTimeStrX00001 = Ksuji26(0) + Ksuji26(1) + Ksuji26(2) + Ksuji26(3) + "/" + Ksuji26(4) + Ksuji26(5) + "/" + Ksuji26(6) + Ksuji26(7)
                            DateTimeStrY00001 = kan2(0) + kan2(1) + kan2(2) + kan2(3) + "/" + kan2(4) + kan2(5) + "/" + kan2(6) + kan2(7)
                        End If
                    Else
                        CheckError = True
                        ErrorNo66606 = True
                        Exit Sub
                    End If
                Else
                    CheckError = True
                    ErrorNo66605 = True
                    Exit Sub

                End If
            Else
                CheckError = True
                ErrorNo00104 = True
                Exit Sub
            End If

        Else
            CheckError = True
            ErrorNo00103 = True
            Exit Sub

        End If
    End Sub

End Class
