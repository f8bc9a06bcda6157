' Takes two source strings, removes their slash characters, and places up to eight characters of
' each at fixed positions inside a 951-character string of random letters. Each character is then
' swapped for a four-hex-digit code from a per-string table, the codes are joined in reverse order
' and parsed into bytes, and the bytes are written as binary values Key01 and Key02 under a subkey
' of HKEY_CURRENT_USER\Software. The source strings come from shared fields of the partial class
' Installer1, chosen by the SecondMake and SecondMakeR flags. Because the filler is random, two
' runs with the same inputs store different bytes.
Imports Microsoft.Win32

Partial Public Class Installer1
    Inherits System.Configuration.Install.Installer


    ''' <summary>
    ''' Writes the two encoded buffers to the registry. Where both flags are set it first calls
    ''' RegistryDateAlphaA, and where only SecondMake is set it calls LoadingDateCheckALPHA. Either
    ''' helper must leave DateTimeStrX00001 and DateTimeStrY00001 filled before they are read here.
    ''' With SecondMake off, Todaysdate01 and Todaysdate02 are used instead. Each buffer is 2001
    ''' bytes, of which the first 1902 carry data. Any earlier contents of Key01 and Key02 are
    ''' overwritten.
    ''' </summary>
    Private Sub RegistryDate()

        ' S1 and S2 hold the high and low hex digits of a Key01 byte, and S3 and S4 do the same
        ' for Key02. An unmatched digit leaves the value from the previous pair in place.
        Dim S1 As Integer
        Dim S2 As Integer
        Dim S3 As Integer
        Dim S4 As Integer
        ' Holds one table code per character of the 951-character string. Only indices 0 to 950
        ' are filled.
        Dim DateStr01(1000) As String
        Dim DateStr02(1000) As String
        ' Holds the two-digit slices of the hex strings. With 3804 hex digits there are 1902
        ' pairs, which fits in the 3001 slots.
        Dim DateHex01(3000) As String
        Dim DateHex02(3000) As String
        ' Holds the characters of the source strings and of their slash-free copies. A source
        ' string longer than 101 characters would run past index 100.
        Dim DateTemp01(100) As String
        Dim DateTemp02(100) As String
        Dim Datetemp03(100) As String
        Dim Datetemp04(100) As String
        Dim FromDate01 As String
        Dim FromDate02 As String
        Dim TodayDate01 As String
        Dim TodayDate02 As String
        Dim i As Integer
        Dim n00 As String
        Dim n01 As String
        Dim HexStr01 As String
        Dim HexStr02 As String

        ' Holds the letters before they are joined. Index 951 and above are never filled.
        Dim lonstring(1000) As String
        Dim Letstring As String
        Dim lonstring1(1000) As String
        Dim Letstring1 As String


        ' A single Random instance, seeded from the clock, supplies all 1902 filler letters.
        Dim RandomNum As New Random()
        TodayDate01 = ""
        TodayDate02 = ""

        ' The two branches differ only in which helper fills the shared fields. Both then copy the
        ' fields and blank them.
        If SecondMake = True Then
            If SecondMakeR = True Then
                RegistryDateAlphaA()
                FromDate01 = DateTimeStrX00001
                FromDate02 = DateTimeStrY00001

                ' Blanking the shared fields here means a later read of them sees an empty string
                ' unless a helper fills them again.
                DateTimeStrX00001 = ""
                DateTimeStrY00001 = ""
            Else

                LoadingDateCheckALPHA()
                FromDate01 = DateTimeStrX00001
                FromDate02 = DateTimeStrY00001

                DateTimeStrX00001 = ""
                DateTimeStrY00001 = ""

            End If

        Else
            ' This path reads the fields as they stand and leaves them unchanged.
            FromDate01 = Todaysdate01
            FromDate02 = Todaysdate02
        End If
        ' On a one-character string, IndexOf("/") returns 0 only when the character is "/", so
        ' every other character is kept. For example, "ab/cd/efgh" becomes "abcdefgh".
        For i = 0 To FromDate01.Length - 1
            DateTemp01(i) = FromDate01.Substring(i, 1)
            If DateTemp01(i).IndexOf("/") <> 0 Then
                TodayDate01 = TodayDate01 & DateTemp01(i)
            End If
        Next
        ' Splits the slash-free string into single characters so that its first eight can be
        ' placed by index below.
        For i = 0 To TodayDate01.Length - 1
            DateTemp02(i) = TodayDate01.Substring(i, 1)
        Next
        ' Strips slashes from the second source in the same way as the first.
        For i = 0 To FromDate02.Length - 1
            Datetemp03(i) = FromDate02.Substring(i, 1)
            If Datetemp03(i).IndexOf("/") <> 0 Then
                TodayDate02 = TodayDate02 & Datetemp03(i)
            End If
        Next
        For i = 0 To TodayDate02.Length - 1
            Datetemp04(i) = TodayDate02.Substring(i, 1)
        Next

        Letstring = ""
        Letstring1 = ""
        ' Random.Next(1, 53) returns 1 through 52. The Select maps 1 to 26 onto A to Z and 27 to
        ' 52 onto a to z, so a draw of 3 gives "C" and a draw of 28 gives "b". Each of the 951
        ' positions in both strings is filled before the source characters overwrite some of them.
        For i = 0 To 950
            lonstring(i) = CStr(RandomNum.Next(1, 53))
            lonstring1(i) = CStr(RandomNum.Next(1, 53))

            Select Case lonstring(i)

                Case "1"
                    lonstring(i) = "A"
                Case "2"
                    lonstring(i) = "B"
                Case "3"
                    lonstring(i) = "C"
                Case "4"
                    lonstring(i) = "D"
                Case "5"
                    lonstring(i) = "E"
                Case "6"
                    lonstring(i) = "F"
                Case "7"
                    lonstring(i) = "G"
                Case "8"
                    lonstring(i) = "H"
                Case "9"
                    lonstring(i) = "I"
                Case "10"
                    lonstring(i) = "J"
                Case "11"
                    lonstring(i) = "K"
                Case "12"
                    lonstring(i) = "L"
                Case "13"
                    lonstring(i) = "M"
                Case "14"
                    lonstring(i) = "N"
                Case "15"
                    lonstring(i) = "O"
                Case "16"
                    lonstring(i) = "P"
                Case "17"
                    lonstring(i) = "Q"
                Case "18"
                    lonstring(i) = "R"
                Case "19"
                    lonstring(i) = "S"
                Case "20"
                    lonstring(i) = "T"
                Case "21"
                    lonstring(i) = "U"
                Case "22"
                    lonstring(i) = "V"
                Case "23"
                    lonstring(i) = "W"
                Case "24"
                    lonstring(i) = "X"
                Case "25"
                    lonstring(i) = "Y"
                Case "26"
                    lonstring(i) = "Z"
                Case "27"
                    lonstring(i) = "a"
                Case "28"
                    lonstring(i) = "b"
                Case "29"
                    lonstring(i) = "c"
                Case "30"
                    lonstring(i) = "d"
                Case "31"
                    lonstring(i) = "e"
                Case "32"
                    lonstring(i) = "f"
                Case "33"
                    lonstring(i) = "g"
                Case "34"
                    lonstring(i) = "h"
                Case "35"
                    lonstring(i) = "i"
                Case "36"
                    lonstring(i) = "j"
                Case "37"
                    lonstring(i) = "k"
                Case "38"
                    lonstring(i) = "l"
                Case "39"
                    lonstring(i) = "m"
                Case "40"
                    lonstring(i) = "n"
                Case "41"
                    lonstring(i) = "o"
                Case "42"
                    lonstring(i) = "p"
                Case "43"
                    lonstring(i) = "q"
                Case "44"
                    lonstring(i) = "r"
                Case "45"
                    lonstring(i) = "s"
                Case "46"
                    lonstring(i) = "t"
                Case "47"
                    lonstring(i) = "u"
                Case "48"
                    lonstring(i) = "v"
                Case "49"
                    lonstring(i) = "w"
                Case "50"
                    lonstring(i) = "x"
                Case "51"
                    lonstring(i) = "y"
                Case "52"
                    lonstring(i) = "z"
            End Select

            ' Applies the same mapping to the second string's independent draw.
            Select Case lonstring1(i)

                Case "1"
                    lonstring1(i) = "A"
                Case "2"
                    lonstring1(i) = "B"
                Case "3"
                    lonstring1(i) = "C"
                Case "4"
                    lonstring1(i) = "D"
                Case "5"
                    lonstring1(i) = "E"
                Case "6"
                    lonstring1(i) = "F"
                Case "7"
                    lonstring1(i) = "G"
                Case "8"
                    lonstring1(i) = "H"
                Case "9"
                    lonstring1(i) = "I"
                Case "10"
                    lonstring1(i) = "J"
                Case "11"
                    lonstring1(i) = "K"
                Case "12"
                    lonstring1(i) = "L"
                Case "13"
                    lonstring1(i) = "M"
                Case "14"
                    lonstring1(i) = "N"
                Case "15"
                    lonstring1(i) = "O"
                Case "16"
                    lonstring1(i) = "P"
                Case "17"
                    lonstring1(i) = "Q"
                Case "18"
                    lonstring1(i) = "R"
                Case "19"
                    lonstring1(i) = "S"
                Case "20"
                    lonstring1(i) = "T"
                Case "21"
                    lonstring1(i) = "U"
                Case "22"
                    lonstring1(i) = "V"
                Case "23"
                    lonstring1(i) = "W"
                Case "24"
                    lonstring1(i) = "X"
                Case "25"
                    lonstring1(i) = "Y"
                Case "26"
                    lonstring1(i) = "Z"
                Case "27"
                    lonstring1(i) = "a"
                Case "28"
                    lonstring1(i) = "b"
                Case "29"
                    lonstring1(i) = "c"
                Case "30"
                    lonstring1(i) = "d"
                Case "31"
                    lonstring1(i) = "e"
                Case "32"
                    lonstring1(i) = "f"
                Case "33"
                    lonstring1(i) = "g"
                Case "34"
                    lonstring1(i) = "h"
                Case "35"
                    lonstring1(i) = "i"
                Case "36"
                    lonstring1(i) = "j"
                Case "37"
                    lonstring1(i) = "k"
                Case "38"
                    lonstring1(i) = "l"
                Case "39"
                    lonstring1(i) = "m"
                Case "40"
                    lonstring1(i) = "n"
                Case "41"
                    lonstring1(i) = "o"
                Case "42"
                    lonstring1(i) = "p"
                Case "43"
                    lonstring1(i) = "q"
                Case "44"
                    lonstring1(i) = "r"
                Case "45"
                    lonstring1(i) = "s"
                Case "46"
                    lonstring1(i) = "t"
                Case "47"
                    lonstring1(i) = "u"
                Case "48"
                    lonstring1(i) = "v"
                Case "49"
                    lonstring1(i) = "w"
                Case "50"
                    lonstring1(i) = "x"
                Case "51"
                    lonstring1(i) = "y"
                Case "52"
                    lonstring1(i) = "z"
            End Select
        Next

        ' The first source's characters 0 to 7 go to positions 50, 150, ..., 750, one every 100.
        ' The second source's go to positions 100, 200, ..., 800. Characters beyond the eighth are
        ' dropped. If a slash-free string is shorter than eight characters, its unfilled slots are
        ' Nothing, which & joins as empty text. The joined string then comes out shorter than 951
        ' characters, and the later positions shift left.
        lonstring(50) = Datetemp02(0)
        lonstring1(100) = Datetemp04(0)

        lonstring(150) = Datetemp02(1)
        lonstring1(200) = Datetemp04(1)

        lonstring(250) = Datetemp02(2)
        lonstring1(300) = Datetemp04(2)

        lonstring(350) = Datetemp02(3)
        lonstring1(400) = Datetemp04(3)

        lonstring(450) = Datetemp02(4)
        lonstring1(500) = Datetemp04(4)

        lonstring(550) = Datetemp02(5)
        lonstring1(600) = Datetemp04(5)

        lonstring(650) = Datetemp02(6)
        lonstring1(700) = Datetemp04(6)

        lonstring(750) = Datetemp02(7)
        lonstring1(800) = Datetemp04(7)

        ' Joins positions 0 to 950 into two strings of 951 characters each when all eight source
        ' characters are present.
        For i = 0 To 950
            Letstring = Letstring & lonstring(i)
            Letstring1 = Letstring1 & lonstring1(i)
        Next

        HexStr01 = ""
        HexStr02 = ""

        ' Only letters and digits have table entries. Any other character, such as a space or a
        ' colon left in a source string, passes through the Select unchanged as one character
        ' rather than four, which shifts every later hex pair by an odd offset.
        n00 = Letstring
        n01 = Letstring1

        ' Each character becomes a four-digit uppercase hex code from this first table. A full
        ' string gives 951 × 4 = 3804 hex digits.
        For i = 0 To n00.Length - 1
            DateStr01(i) = n00.Substring(i, 1)
            Select Case DateStr01(i)
                Case "A"
                    DateStr01(i) = "23F7"
                Case "B"
                    DateStr01(i) = "A86F"
                Case "C"
                    DateStr01(i) = "E75D"
                Case "D"
                    DateStr01(i) = "4E65"
                Case "E"
                    DateStr01(i) = "A6E0"
                Case "F"
                    DateStr01(i) = "B2EA"
                Case "G"
                    DateStr01(i) = "25C3"
                Case "H"
                    DateStr01(i) = "32AE"
                Case "I"
                    DateStr01(i) = "3514"
                Case "J"
                    DateStr01(i) = "EF45"
                Case "K"
                    DateStr01(i) = "D862"
                Case "L"
                    DateStr01(i) = "6F56"
                Case "M"
                    DateStr01(i) = "DADA"
                Case "N"
                    DateStr01(i) = "8684"
                Case "O"
                    DateStr01(i) = "3E83"
                Case "P"
                    DateStr01(i) = "BBEB"
                Case "Q"
                    DateStr01(i) = "EA73"
                Case "R"
                    DateStr01(i) = "A0EB"
                Case "S"
                    DateStr01(i) = "FA65"
                Case "T"
                    DateStr01(i) = "32EA"
                Case "U"
                    DateStr01(i) = "E654"
                Case "V"
                    DateStr01(i) = "DFBD"
                Case "W"
                    DateStr01(i) = "486F"
                Case "X"
                    DateStr01(i) = "AE46"
                Case "Y"
                    DateStr01(i) = "4EA6"
                Case "Z"
                    DateStr01(i) = "A646"
                Case "a"
                    DateStr01(i) = "1866"
                Case "b"
                    DateStr01(i) = "A690"
                Case "c"
                    DateStr01(i) = "E08F"
                Case "d"
                    DateStr01(i) = "B650"
                Case "e"
                    DateStr01(i) = "20E0"
                Case "f"
                    DateStr01(i) = "F53A"
                Case "g"
                    DateStr01(i) = "AB53"
                Case "h"
                    DateStr01(i) = "A253"
                Case "i"
                    DateStr01(i) = "4387"
                Case "j"
                    DateStr01(i) = "EE98"
                Case "k"
                    DateStr01(i) = "3AB0"
                Case "l"
                    DateStr01(i) = "64B0"
                Case "m"
                    DateStr01(i) = "6C70"
                Case "n"
                    DateStr01(i) = "49AA"
                Case "o"
                    DateStr01(i) = "4A30"
                Case "p"
                    DateStr01(i) = "484C"
                Case "q"
                    DateStr01(i) = "486C"
                Case "r"
                    DateStr01(i) = "1874"
                Case "s"
                    DateStr01(i) = "4794"
                Case "t"
                    DateStr01(i) = "E328"
                Case "u"
                    DateStr01(i) = "A084"
                Case "v"
                    DateStr01(i) = "387A"
                Case "w"
                    DateStr01(i) = "B763"
                Case "x"
                    DateStr01(i) = "C387"
                Case "y"
                    DateStr01(i) = "4870"
                Case "z"
                    DateStr01(i) = "A387"
                Case "0"
                    DateStr01(i) = "7689"
                Case "1"
                    DateStr01(i) = "398B"
                Case "2"
                    DateStr01(i) = "9B38"
                Case "3"
                    DateStr01(i) = "D890"
                Case "4"
                    DateStr01(i) = "94B4"
                Case "5"
                    DateStr01(i) = "CFD4"
                Case "6"
                    DateStr01(i) = "DF98"
                Case "7"
                    DateStr01(i) = "36FC"
                Case "8"
                    DateStr01(i) = "BF30"
                Case "9"
                    DateStr01(i) = "CE78"
            End Select
            ' Prepending rather than appending reverses the order. For input "AB", HexStr01 ends
            ' up as B's code followed by A's code, so the last character of the string leads the
            ' buffer.
            HexStr01 = DateStr01(i) & HexStr01
        Next
        ' The second string uses its own table, so the same character yields a different code in
        ' Key02 than in Key01.
        For i = 0 To n01.Length - 1
            DateStr02(i) = n01.Substring(i, 1)
            Select Case DateStr02(i)
                Case "A"
                    DateStr02(i) = "EA64"
                Case "B"
                    DateStr02(i) = "2587"
                Case "C"
                    DateStr02(i) = "7983"
                Case "D"
                    DateStr02(i) = "AEA3"
                Case "E"
                    DateStr02(i) = "EEC2"
                Case "F"
                    DateStr02(i) = "4328"
                Case "G"
                    DateStr02(i) = "398D"
                Case "H"
                    DateStr02(i) = "1587"
                Case "I"
                    DateStr02(i) = "FD68"
                Case "J"
                    DateStr02(i) = "87B2"
                Case "K"
                    DateStr02(i) = "287B"
                Case "L"
                    DateStr02(i) = "3C87"
                Case "M"
                    DateStr02(i) = "4EAF"
                Case "N"
                    DateStr02(i) = "87B0"
                Case "O"
                    DateStr02(i) = "AE82"
                Case "P"
                    DateStr02(i) = "EA48"
                Case "Q"
                    DateStr02(i) = "2498"
                Case "R"
                    DateStr02(i) = "39EE"
                Case "S"
                    DateStr02(i) = "F213"
                Case "T"
                    DateStr02(i) = "5C38"
                Case "U"
                    DateStr02(i) = "3CCB"
                Case "V"
                    DateStr02(i) = "DFAF"
                Case "W"
                    DateStr02(i) = "76FE"
                Case "X"
                    DateStr02(i) = "4B97"
                Case "Y"
                    DateStr02(i) = "234E"
                Case "Z"
                    DateStr02(i) = "E036"
                Case "a"
                    DateStr02(i) = "4354"
                Case "b"
                    DateStr02(i) = "A642"
                Case "c"
                    DateStr02(i) = "EF63"
                Case "d"
                    DateStr02(i) = "EEEF"
                Case "e"
                    DateStr02(i) = "DFE0"
                Case "f"
                    DateStr02(i) = "45AC"
                Case "g"
                    DateStr02(i) = "DFFD"
                Case "h"
                    DateStr02(i) = "BC38"
                Case "i"
                    DateStr02(i) = "74FD"
                Case "j"
                    DateStr02(i) = "BACF"
                Case "k"
                    DateStr02(i) = "76EE"
                Case "l"
                    DateStr02(i) = "45C5"
                Case "m"
                    DateStr02(i) = "A57B"
                Case "n"
                    DateStr02(i) = "B758"
                Case "o"
                    DateStr02(i) = "57B7"
                Case "p"
                    DateStr02(i) = "A464"
                Case "q"
                    DateStr02(i) = "6435"
                Case "r"
                    DateStr02(i) = "A44D"
                Case "s"
                    DateStr02(i) = "4546"
                Case "t"
                    DateStr02(i) = "3558"
                Case "u"
                    DateStr02(i) = "530C"
                Case "v"
                    DateStr02(i) = "6964"
                Case "w"
                    DateStr02(i) = "6482"
                Case "x"
                    DateStr02(i) = "E069"
                Case "y"
                    DateStr02(i) = "4540"
                Case "z"
                    DateStr02(i) = "52BB"
                Case "0"
                    DateStr02(i) = "D067"
                Case "1"
                    DateStr02(i) = "8694"
                Case "2"
                    DateStr02(i) = "A69D"
                Case "3"
                    DateStr02(i) = "7532"
                Case "4"
                    DateStr02(i) = "864E"
                Case "5"
                    DateStr02(i) = "486D"
                Case "6"
                    DateStr02(i) = "8434"
                Case "7"
                    DateStr02(i) = "E870"
                Case "8"
                    DateStr02(i) = "D8FE"
                Case "9"
                    DateStr02(i) = "753C"
            End Select
            ' The codes are prepended in the same way, so Key02 is also in reverse character
            ' order.
            HexStr02 = DateStr02(i) & HexStr02
        Next

        ' CreateSubKey opens the subkey if it already exists and creates it otherwise, returning
        ' it writable under HKEY_CURRENT_USER.
        Dim key01 As RegistryKey
        ' The subkey name is joined from single-character literals after the "Software\Vendor\"
        ' prefix.
        key01 = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Vendor\" & "W" & "e" & "l" & "l" & "p" & "o" & "i" & "n" & "t")

        ' Both buffers have 2001 bytes. With 1902 data bytes, indices 1902 to 2000 stay zero and
        ' are written along with the data.
        Dim buff01(2000) As Byte
        Dim buff02(2000) As Byte
        Dim ByteVal01 As Integer

        ' The / operator yields a Double, which is exact for an even length. For 3804 digits the
        ' bound is 1902 - 1 = 1901, so pairs 0 to 1901 are read.
        For i = 0 To (HexStr01.Length / 2) - 1
            DateHex01(i) = HexStr01.Substring(i * 2, 2)
            ' Only digits and uppercase A to F are matched, which covers every table code. A
            ' lowercase or other character keeps S1 from the previous pair.
            Select Case DateHex01(i).Substring(0, 1)
                Case "0"
                    S1 = 0
                Case "1"
                    S1 = 1
                Case "2"
                    S1 = 2
                Case "3"
                    S1 = 3
                Case "4"
                    S1 = 4
                Case "5"
                    S1 = 5
                Case "6"
                    S1 = 6
                Case "7"
                    S1 = 7
                Case "8"
                    S1 = 8
                Case "9"
                    S1 = 9
                Case "A"
                    S1 = 10
                Case "B"
                    S1 = 11
                Case "C"
                    S1 = 12
                Case "D"
                    S1 = 13
                Case "E"
                    S1 = 14
                Case "F"
                    S1 = 15
            End Select

            Select Case DateHex01(i).Substring(1, 1)
                Case "0"
                    S2 = 0
                Case "1"
                    S2 = 1
                Case "2"
                    S2 = 2
                Case "3"
                    S2 = 3
                Case "4"
                    S2 = 4
                Case "5"
                    S2 = 5
                Case "6"
                    S2 = 6
                Case "7"
                    S2 = 7
                Case "8"
                    S2 = 8
                Case "9"
                    S2 = 9
                Case "A"
                    S2 = 10
                Case "B"
                    S2 = 11
                Case "C"
                    S2 = 12
                Case "D"
                    S2 = 13
                Case "E"
                    S2 = 14
                Case "F"
                    S2 = 15
            End Select

            ' Combines the two digits in base 16. For example, "A8" gives 10 × 16 + 8 = 168. The
            ' range is 0 to 255, so CByte always fits.
            ByteVal01 = S1 * 16 + S2
            buff01(i) = CByte(ByteVal01)
        Next

        ' A Byte() argument makes SetValue store a binary value holding the whole 2001-byte array.
        key01.SetValue("Key01", buff01)

        ' Parses the second hex string exactly as the first, into buff02.
        For i = 0 To (HexStr02.Length / 2) - 1
            DateHex02(i) = HexStr02.Substring(i * 2, 2)
            Dim ByteVal02 As Integer

            Select Case DateHex02(i).Substring(0, 1)
                Case "0"
                    S3 = 0
                Case "1"
                    S3 = 1
                Case "2"
                    S3 = 2
                Case "3"
                    S3 = 3
                Case "4"
                    S3 = 4
                Case "5"
                    S3 = 5
                Case "6"
                    S3 = 6
                Case "7"
                    S3 = 7
                Case "8"
                    S3 = 8
                Case "9"
                    S3 = 9
                Case "A"
                    S3 = 10
                Case "B"
                    S3 = 11
                Case "C"
                    S3 = 12
                Case "D"
                    S3 = 13
                Case "E"
                    S3 = 14
                Case "F"
                    S3 = 15
            End Select

            Select Case DateHex02(i).Substring(1, 1)
                Case "0"
                    S4 = 0
                Case "1"
                    S4 = 1
                Case "2"
                    S4 = 2
                Case "3"
                    S4 = 3
                Case "4"
                    S4 = 4
                Case "5"
                    S4 = 5
                Case "6"
                    S4 = 6
                Case "7"
                    S4 = 7
                Case "8"
                    S4 = 8
                Case "9"
                    S4 = 9
                Case "A"
                    S4 = 10
                Case "B"
                    S4 = 11
                Case "C"
                    S4 = 12
                Case "D"
                    S4 = 13
                Case "E"
                    S4 = 14
                Case "F"
                    S4 = 15
            End Select

            ' Gives 0 to 255 by the same base-16 rule as ByteVal01.
            ByteVal02 = S3 * 16 + S4
            buff02(i) = CByte(ByteVal02)
        Next

        ' Writes buff02, all 2001 bytes, including the zero tail.
        key01.SetValue("Key02", buff02)

        ' The key is closed only after both values are written. An exception in either loop skips
        ' this call.
        key01.Close()


    End Sub
End Class
