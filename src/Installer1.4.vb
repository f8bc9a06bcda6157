' Reads an encoded binary registry value from the current user's hive, turns it into text, and
' takes two eight-digit values from fixed character positions. It stores them as slash-separated
' strings when SecondMake is set. Problems are not thrown: they are recorded in the ErrorNo flags
' together with the CheckError master flag. ErrorMsgBox later turns every set flag into one line
' of a warning box and then clears them all. Button3_Click fixes the order, calling ErrorMsgBox
' last so the box reports what the earlier calls found in the same run.
Imports System
Imports System.Windows.Forms
Imports System.Configuration.Install
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.FileIO
Partial Public Class Installer1
    Inherits System.Configuration.Install.Installer

    ''' <summary>
    ''' Master flag, set together with each ErrorNo flag, so ErrorMsgBox can decide in one test
    ''' whether any message is due.
    ''' </summary>
    Private CheckError As Boolean

    Private SecondMake As Boolean
    Private SecondMakeR As Boolean
    Private Todaysdate01 As String
    Private Todaysdate02 As String

    ''' <summary>
    ''' Each flag adds one line to the warning text. Flags stay set until ErrorMsgBoxClear runs, so
    ''' several problems from one run are reported together.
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
    ''' Hold the first two extracted values in slash form. They are written only when SecondMake is
    ''' True and parsing succeeds; otherwise they keep whatever they held before.
    ''' </summary>
    Private DateTimeStrX00001 As String
    Private DateTimeStrY00001 As String

    ''' <summary>
    ''' ErrorMsgBox comes last so it reports flags raised by the calls before it. It also resets
    ''' them, so the next click starts with no leftover errors.
    ''' </summary>
    Private Sub Button3_Click()
        Call RegistryDateAlphaA()
        Call LoadingDateCheckALPHA()
        Call RegistryDateA()
        Call ErrorMsgBox()
    End Sub

    ''' <summary>
    ''' Builds the text by testing the flags in a fixed order, 001.xx before 666.xx, regardless of
    ''' the order in which they were raised.
    ''' </summary>
    Private Sub ErrorMsgBox()

        Dim TEMPError1(10) As String

        ' If CheckError is False, nothing is shown even when an individual flag is set, so each
        ' place that raises a flag must also set CheckError.
        If CheckError = True Then

            Dim Message As String
            Dim TEMPError2(1) As String

            TEMPError2(1) = Format("Error", "") & vbCrLf & vbCrLf

            If ErrorNo00101 = True Then
                TEMPError2(1) = TEMPError2(1) & Format("Error 001.01 が発生しました。", "") & vbCrLf
            End If

            If ErrorNo00102 = True Then
                TEMPError2(1) = TEMPError2(1) & Format("Error 001.02 が発生しました。", "") & vbCrLf
            End If

            If ErrorNo00103 = True Then
                TEMPError2(1) = TEMPError2(1) & Format("Error 001.03 が発生しました。", "") & vbCrLf
            End If

            If ErrorNo00104 = True Then
                TEMPError2(1) = TEMPError2(1) & Format("Error 001.04 が発生しました。", "") & vbCrLf
            End If

            If ErrorNo00105 = True Then
                TEMPError2(1) = TEMPError2(1) & Format("Error 001.05 が発生しました。", "") & vbCrLf
            End If

            If ErrorNo66601 = True Then
                TEMPError2(1) = TEMPError2(1) & Format("Error 666.01 が発生しました。", "") & vbCrLf
            End If

            If ErrorNo66602 = True Then
                TEMPError2(1) = TEMPError2(1) & Format("Error 666.02 が発生しました。", "") & vbCrLf
            End If

            If ErrorNo66605 = True Then
                TEMPError2(1) = TEMPError2(1) & Format("Error 666.05 が発生しました。", "") & vbCrLf
            End If

            If ErrorNo66606 = True Then
                TEMPError2(1) = TEMPError2(1) & Format("Error 666.06 が発生しました。", "") & vbCrLf
            End If

            Message = TEMPError2(1)
            MsgBox(Message, MsgBoxStyle.Exclamation, "注意")

        End If

        ' Runs whether or not a box was shown, so no flag carries over into the next call.
        ErrorMsgBoxClear()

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

        CheckError = False

    End Sub

    ''' <summary>
    ''' Decodes the registry value and checks the digits it carries. Every failure path records a
    ''' flag and returns normally, leaving the reporting to ErrorMsgBox.
    ''' </summary>
    Private Sub RegistryDateAlphaA()

        Dim TEMPStr1(8000) As String
        Dim TEMPStr2(8000) As String

        Dim regkey As RegistryKey
        ' Opened read-only. A missing key leads to error 001.01 in the outer Else.
        regkey = Registry.CurrentUser.OpenSubKey("Software\ExampleVendor\Galrivio", False)

        If regkey IsNot Nothing Then

            Dim TEMPStrText As String

            TEMPStrText = ""

            Dim TEMPByte() As Byte
            ' A missing value yields Nothing and leads to error 001.01 in the inner Else. A
            ' present value must be stored as binary, because DirectCast only accepts an actual
            ' Byte array.
            TEMPByte = DirectCast(regkey.GetValue("GalrivioKey"), Byte())

            If TEMPByte IsNot Nothing Then

                Dim I As Integer

                For I = 0 To (TEMPByte.Length - 2) Step 2

                    ' Hex writes no leading zero, so bytes 5 and 255 give "5FF". Every key in the
                    ' table below has four digits, so a pair containing a byte below 16 never
                    ' matches.
                    TEMPStr1(I) = Hex(TEMPByte.GetValue(I)) & Hex(TEMPByte.GetValue(I + 1))

                    ' Maps each four-digit pair to one letter, digit, hyphen or comma. A pair with
                    ' no matching case keeps its hex text. That text adds several characters
                    ' instead of one and moves every later character to a higher position.
                    Select Case TEMPStr1(I)

                        Case "23F7"

                            TEMPStr1(I) = "A"

                        Case "A86F"

                            TEMPStr1(I) = "B"

                        Case "E75D"

                            TEMPStr1(I) = "C"

                        Case "4E65"

                            TEMPStr1(I) = "D"

                        Case "A6E0"

                            TEMPStr1(I) = "E"

                        Case "B2EA"

                            TEMPStr1(I) = "F"

                        Case "25C3"

                            TEMPStr1(I) = "G"

                        Case "32AE"

                            TEMPStr1(I) = "H"

                        Case "3514"

                            TEMPStr1(I) = "I"

                        Case "EF45"

                            TEMPStr1(I) = "J"

                        Case "D862"

                            TEMPStr1(I) = "K"

                        Case "6F56"

                            TEMPStr1(I) = "L"

                        Case "DADA"

                            TEMPStr1(I) = "M"

                        Case "8684"

                            TEMPStr1(I) = "N"

                        Case "3E83"

                            TEMPStr1(I) = "O"

                        Case "BBEB"

                            TEMPStr1(I) = "P"

                        Case "EA73"

                            TEMPStr1(I) = "Q"

                        Case "A0EB"

                            TEMPStr1(I) = "R"

                        Case "FA65"

                            TEMPStr1(I) = "S"

                        Case "32EA"

                            TEMPStr1(I) = "T"

                        Case "E654"

                            TEMPStr1(I) = "U"

                        Case "DFBD"

                            TEMPStr1(I) = "V"

                        Case "486F"

                            TEMPStr1(I) = "W"

                        Case "AE46"

                            TEMPStr1(I) = "X"

                        Case "4EA6"

                            TEMPStr1(I) = "Y"

                        Case "A646"

                            TEMPStr1(I) = "Z"

                        Case "1866"

                            TEMPStr1(I) = "a"

                        Case "A690"

                            TEMPStr1(I) = "b"

                        Case "E08F"

                            TEMPStr1(I) = "c"

                        Case "B650"

                            TEMPStr1(I) = "d"

                        Case "20E0"

                            TEMPStr1(I) = "e"

                        Case "F53A"

                            TEMPStr1(I) = "f"

                        Case "AB53"

                            TEMPStr1(I) = "g"

                        Case "A253"

                            TEMPStr1(I) = "h"

                        Case "4387"

                            TEMPStr1(I) = "i"

                        Case "EE98"

                            TEMPStr1(I) = "j"

                        Case "3AB0"

                            TEMPStr1(I) = "k"

                        Case "64B0"

                            TEMPStr1(I) = "l"

                        Case "6C70"

                            TEMPStr1(I) = "m"

                        Case "49AA"

                            TEMPStr1(I) = "n"

                        Case "4A30"

                            TEMPStr1(I) = "o"

                        Case "484C"

                            TEMPStr1(I) = "p"

                        Case "486C"

                            TEMPStr1(I) = "q"

                        Case "1874"

                            TEMPStr1(I) = "r"

                        Case "4794"

                            TEMPStr1(I) = "s"

                        Case "E328"

                            TEMPStr1(I) = "t"

                        Case "A084"

                            TEMPStr1(I) = "u"

                        Case "387A"

                            TEMPStr1(I) = "v"

                        Case "B763"

                            TEMPStr1(I) = "w"

                        Case "C387"

                            TEMPStr1(I) = "x"

                        Case "4870"

                            TEMPStr1(I) = "y"

                        Case "A387"

                            TEMPStr1(I) = "z"

                        Case "7689"

                            TEMPStr1(I) = "0"

                        Case "398B"

                            TEMPStr1(I) = "1"

                        Case "9B38"

                            TEMPStr1(I) = "2"

                        Case "D890"

                            TEMPStr1(I) = "3"

                        Case "94B4"

                            TEMPStr1(I) = "4"

                        Case "CFD4"

                            TEMPStr1(I) = "5"

                        Case "DF98"

                            TEMPStr1(I) = "6"

                        Case "36FC"

                            TEMPStr1(I) = "7"

                        Case "BF30"

                            TEMPStr1(I) = "8"

                        Case "CE78"

                            TEMPStr1(I) = "9"

                        Case "FFDD"

                            TEMPStr1(I) = "-"

                        Case "DDFF"

                            TEMPStr1(I) = ","

                    End Select

                    TEMPStrText = TEMPStrText & TEMPStr1(I)

                Next

                ' The key is closed once the bytes are decoded. The remaining work uses only the
                ' assembled text.
                regkey.Close()

                Dim TEMPStr3(8000) As String
                Dim TEMPStr4(8000) As String
                Dim TEMPStr5(100) As String

                Dim II As Integer

                ' Splits the decoded text into one character per slot so that fixed positions can
                ' be picked. Slots past the end of the text stay Nothing.
                For II = 0 To (TEMPStrText.Length - 1)

                    TEMPStr3(II) = TEMPStrText.Substring(II, 1)

                Next

                ' Takes 24 characters from fixed, increasing positions up to 2468. The text must
                ' be at least 2469 characters long for all of them to be filled.
                TEMPStr5(0) = TEMPStr3(128)
                TEMPStr5(1) = TEMPStr3(256)
                TEMPStr5(2) = TEMPStr3(336)
                TEMPStr5(3) = TEMPStr3(409)
                TEMPStr5(4) = TEMPStr3(562)
                TEMPStr5(5) = TEMPStr3(645)
                TEMPStr5(6) = TEMPStr3(734)
                TEMPStr5(7) = TEMPStr3(863)
                TEMPStr5(8) = TEMPStr3(948)
                TEMPStr5(9) = TEMPStr3(1096)
                TEMPStr5(10) = TEMPStr3(1137)
                TEMPStr5(11) = TEMPStr3(1289)
                TEMPStr5(12) = TEMPStr3(1385)
                TEMPStr5(13) = TEMPStr3(1423)
                TEMPStr5(14) = TEMPStr3(1598)
                TEMPStr5(15) = TEMPStr3(1678)
                TEMPStr5(16) = TEMPStr3(1756)
                TEMPStr5(17) = TEMPStr3(1823)
                TEMPStr5(18) = TEMPStr3(1947)
                TEMPStr5(19) = TEMPStr3(2089)
                TEMPStr5(20) = TEMPStr3(2123)
                TEMPStr5(21) = TEMPStr3(2278)
                TEMPStr5(22) = TEMPStr3(2393)
                TEMPStr5(23) = TEMPStr3(2468)

                Dim DateStrX00001 As String
                Dim DateStrY00001 As String
                Dim DateStrZ00001 As String

                DateStrX00001 = ""
                DateStrY00001 = ""
                DateStrZ00001 = ""

                Dim III As Integer

                ' III is also advanced inside the body, so each pass consumes three characters.
                ' The first of each triple goes to X, the second to Y and the third to Z, giving
                ' eight characters each from the 24. The first two characters of every triple must
                ' be digits; the third is not checked.
                For III = 0 To 23

                    ' Appended before the digit test, so X already holds a failing character when
                    ' the method exits on error.
                    DateStrX00001 = DateStrX00001 & TEMPStr5(III)

                    Select Case TEMPStr5(III)

                        ' A Nothing slot compares equal to an empty string in Visual Basic, so
                        ' text that is too short fails here and raises error 666.01.
                        Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"

                            III = III + 1
                            DateStrY00001 = DateStrY00001 + TEMPStr5(III)

                            Select Case TEMPStr5(III)

                                Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"

                                    III = III + 1
                                    DateStrZ00001 = DateStrZ00001 + TEMPStr5(III)

                                Case Else

                                    ' Exit Sub skips the formatting below, so the DateTimeStr
                                    ' fields keep their previous values after a parse error.
                                    ErrorNo66601 = True
                                    CheckError = True
                                    Exit Sub

                            End Select


                        Case Else

                            ErrorNo66601 = True
                            CheckError = True
                            Exit Sub

                    End Select

                Next

                ' Reaching this point means every triple passed the digit checks, so X and Y each
                ' hold exactly eight digits. They are split as four, two and two: "12345678"
                ' becomes "1234/56/78".
                If SecondMake = True Then

                    DateTimeStrX00001 = DateStrX00001.Substring(0, 4) & "/" & DateStrX00001.Substring(4, 2) & "/" & DateStrX00001.Substring(6, 2)
                    DateTimeStrY00001 = DateStrY00001.Substring(0, 4) & "/" & DateStrY00001.Substring(4, 2) & "/" & DateStrY00001.Substring(6, 2)

                End If

            Else

                ' The key exists but the value is missing. This uses the same error code as a
                ' missing key, so the message cannot tell the two apart.
                ErrorNo00101 = True
                CheckError = True

            End If

        Else

            ErrorNo00101 = True
            CheckError = True

        End If

    End Sub

End Class
