' Writes two date strings into a file in the system folder, hidden among random letters and turned
' into space-separated hex pairs. The dates come from the shared Todaysdate01 and Todaysdate02
' fields, or, when SecondMake is set, from DateTimeStrX00001 and DateTimeStrY00001 as they stand
' after RegistryDateAlphaA or RegistryDateA runs. Each date loses its slashes, and its first eight
' characters are planted at every hundredth position of its own random letter string. Each
' character then becomes a four-character code from a table kept per string. The two code strings
' are cut into two-byte groups, padded to 1001 groups each, and written as four X groups and four
' Y groups per line.
Imports System.Configuration.Install
Imports System.Text
Imports System.IO

Partial Public Class Installer1
    Inherits System.Configuration.Install.Installer

#Region " Registration by System Code "

#Region " LOADINGDATECHECKALPHACREATER "

    ''' <summary>
    ''' Builds two 951-letter random strings, plants the date characters at fixed positions, maps
    ''' each character to a 4-digit hex code, and writes the interleaved result as 251 lines to
    ''' Galriviodate.dll in the system folder.
    ''' </summary>
    Private Sub LoadingDateCheckALPHACreater()

        ' AlphaX and AlphaY hold the letter strings with the planted date characters. HexX and
        ' HexY hold the same strings after every character is swapped for its four-character code.
        Dim AlphaX, AlphaY, HexX, HexY As String
        ' One slot per character of AlphaX or AlphaY. 1001 slots leave room for the 951 characters
        ' the letter loop can produce.
        Dim Z00001(1000) As String
        Dim W00001(1000) As String
        ' Groups in "hh hh" form. Only indices 0 to 1000 are ever filled. The last output line
        ' also reads 1001 to 1003, which stay Nothing.
        Dim DTX00001(3000) As String
        Dim DTY00001(3000) As String
        ' The one loop counter shared by every loop. The write loop also advances it by hand.
        Dim DTX00002 As Integer
        ' Index of the last X group cut from HexX. For a full 951-character string this is 950.
        ' DTY00002 plays the same role for HexY.
        Dim DTX00003 As Integer
        Dim DTY00002 As Integer

        ' Raw date strings as read, slashes included. DateX and DateY hold them with the slashes
        ' removed.
        Dim DTX00004 As String
        Dim DTY00003 As String
        Dim DateX As String
        Dim DateY As String
        ' These 101-slot character arrays cap a raw date string at 101 characters. A longer one
        ' throws IndexOutOfRangeException in the splitting loop.
        Dim DTX00005(100) As String
        Dim DTY00004(100) As String
        Dim DTX00006(100) As String
        Dim DTY00005(100) As String
        ' The arrays are String arrays, so the Integer from Random is stored as text ("1" to
        ' "52"). The string Case labels below compare against that text.
        Dim WTX00001 As String
        Dim WTX00002(1000) As String
        Dim WTY00001 As String
        Dim WTY00002(1000) As String

        '乱数の発生開始'
        Dim RND1 As New Random()
        ' DateX must start empty because the slash-stripping loop only appends to it. DateY is
        ' reset the same way before its own loop.
        DateX = ""

        ' SecondMake chooses between re-reading stored dates and using the current ones.
        ' SecondMakeR picks which of the two reading routines runs.
        If SecondMake = True Then
            '＜再製する場合＞'
            If SecondMakeR = True Then
                ' The routine runs first, and the two shared strings are read only afterwards.
                RegistryDateAlphaA()
                DTX00004 = DateTimeStrX00001
                DTY00003 = DateTimeStrY00001
                ' Both shared fields are emptied once copied, so a later reader of them finds
                ' nothing left over from this pass.
                DateTimeStrX00001 = ""
                DateTimeStrY00001 = ""

            Else
                ' Same copy-then-clear sequence as the other branch, after RegistryDateA.
                RegistryDateA()
                DTX00004 = DateTimeStrX00001
                DTY00003 = DateTimeStrY00001
                DateTimeStrX00001 = ""
                DateTimeStrY00001 = ""

            End If

        Else
            '再製しない場合'
            DTX00004 = Todaysdate01
            ' On this path the source fields are used as they are and are not cleared.
            DTY00003 = Todaysdate02
        End If

        '----------------------------------------------------------------------------------------------'

        For DTX00002 = 0 To DTX00004.Length - 1
            '日付の文字列を１文字ずつでバラバラにして'
            DTX00005(DTX00002) = DTX00004.Substring(DTX00002, 1)
            ' Each piece is a single character, so IndexOf("/") returns 0 only for a slash and -1
            ' otherwise. For example, "12/34/56" becomes "123456". An empty date string skips the
            ' loop and leaves DateX empty.
            If DTX00005(DTX00002).IndexOf("/") <> 0 Then
                '"/"だったら反応しない'
                DateX = DateX & DTX00005(DTX00002)
                '"AB/CD/EF"なら"ABCDEF"の文字列に変わる'

            End If
        Next

        ' Copies DateX character by character so the planting step can index it. Only indices 0 to
        ' 7 are read later: extra characters are ignored, and a shorter date leaves the higher
        ' slots Nothing.
        For DTX00002 = 0 To DateX.Length - 1
            '１文字ずつ文字の配列を作成'
            DTY00004(DTX00002) = DateX.Substring(DTX00002, 1)
        Next

        DateY = ""

        '----------------------------------------------------------------------------------------------'

        For DTX00002 = 0 To DTY00003.Length - 1
            '日付の文字列を１文字ずつでバラバラにして'
            DTX00006(DTX00002) = DTY00003.Substring(DTX00002, 1)
            ' Same slash test as for the X date: only a one-character "/" gives 0.
            If DTX00006(DTX00002).IndexOf("/") <> 0 Then
                '"/"だったら反応しない'
                DateY = DateY & DTX00006(DTX00002)
                '"AB/CD/EF"なら"ABCDEF"の文字列に変わる'

            End If
        Next

        ' Indexable copy of DateY. Planting reads only its indices 0 to 7.
        For DTX00002 = 0 To DateY.Length - 1
            '１文字ずつ文字の配列を作成'
            DTY00005(DTX00002) = DateY.Substring(DTX00002, 1)
        Next

        ' Both accumulators start empty, because each pass of the letter loop appends exactly one
        ' slot to each.
        WTX00001 = ""
        WTY00001 = ""

        '----------------------------------------------------------------------------------------'

        For DTX00002 = 0 To 950
            '乱数１～５２を英字に変換'
            WTX00002(DTX00002) = RND1.Next(1, 53)
            ' Next(1, 53) excludes its upper bound, so the value is 1 to 52. Every value has a
            ' case below, so each slot ends as exactly one letter. The X and Y draws are
            ' independent.
            WTY00002(DTX00002) = RND1.Next(1, 53)
            ' Values 1 to 26 map to uppercase A to Z, and 27 to 52 map to lowercase a to z.
            Select Case WTX00002(DTX00002)
                Case "1"
                    WTX00002(DTX00002) = "A"
                Case "2"
                    WTX00002(DTX00002) = "B"
                Case "3"
                    WTX00002(DTX00002) = "C"
                Case "4"
                    WTX00002(DTX00002) = "D"
                Case "5"
                    WTX00002(DTX00002) = "E"
                Case "6"
                    WTX00002(DTX00002) = "F"
                Case "7"
                    WTX00002(DTX00002) = "G"
                Case "8"
                    WTX00002(DTX00002) = "H"
                Case "9"
                    WTX00002(DTX00002) = "I"
                Case "10"
                    WTX00002(DTX00002) = "J"
                Case "11"
                    WTX00002(DTX00002) = "K"
                Case "12"
                    WTX00002(DTX00002) = "L"
                Case "13"
                    WTX00002(DTX00002) = "M"
                Case "14"
                    WTX00002(DTX00002) = "N"
                Case "15"
                    WTX00002(DTX00002) = "O"
                Case "16"
                    WTX00002(DTX00002) = "P"
                Case "17"
                    WTX00002(DTX00002) = "Q"
                Case "18"
                    WTX00002(DTX00002) = "R"
                Case "19"
                    WTX00002(DTX00002) = "S"
                Case "20"
                    WTX00002(DTX00002) = "T"
                Case "21"
                    WTX00002(DTX00002) = "U"
                Case "22"
                    WTX00002(DTX00002) = "V"
                Case "23"
                    WTX00002(DTX00002) = "W"
                Case "24"
                    WTX00002(DTX00002) = "X"
                Case "25"
                    WTX00002(DTX00002) = "Y"
                Case "26"
                    WTX00002(DTX00002) = "Z"
                Case "27"
                    WTX00002(DTX00002) = "a"
                Case "28"
                    WTX00002(DTX00002) = "b"
                Case "29"
                    WTX00002(DTX00002) = "c"
                Case "30"
                    WTX00002(DTX00002) = "d"
                Case "31"
                    WTX00002(DTX00002) = "e"
                Case "32"
                    WTX00002(DTX00002) = "f"
                Case "33"
                    WTX00002(DTX00002) = "g"
                Case "34"
                    WTX00002(DTX00002) = "h"
                Case "35"
                    WTX00002(DTX00002) = "i"
                Case "36"
                    WTX00002(DTX00002) = "j"
                Case "37"
                    WTX00002(DTX00002) = "k"
                Case "38"
                    WTX00002(DTX00002) = "l"
                Case "39"
                    WTX00002(DTX00002) = "m"
                Case "40"
                    WTX00002(DTX00002) = "n"
                Case "41"
                    WTX00002(DTX00002) = "o"
                Case "42"
                    WTX00002(DTX00002) = "p"
                Case "43"
                    WTX00002(DTX00002) = "q"
                Case "44"
                    WTX00002(DTX00002) = "r"
                Case "45"
                    WTX00002(DTX00002) = "s"
                Case "46"
                    WTX00002(DTX00002) = "t"
                Case "47"
                    WTX00002(DTX00002) = "u"
                Case "48"
                    WTX00002(DTX00002) = "v"
                Case "49"
                    WTX00002(DTX00002) = "w"
                Case "50"
                    WTX00002(DTX00002) = "x"
                Case "51"
                    WTX00002(DTX00002) = "y"
                Case "52"
                    WTX00002(DTX00002) = "z"
            End Select

            ' Same 52-value mapping as for X, applied to the separate Y draw.
            Select Case WTY00002(DTX00002)
                Case "1"
                    WTY00002(DTX00002) = "A"
                Case "2"
                    WTY00002(DTX00002) = "B"
                Case "3"
                    WTY00002(DTX00002) = "C"
                Case "4"
                    WTY00002(DTX00002) = "D"
                Case "5"
                    WTY00002(DTX00002) = "E"
                Case "6"
                    WTY00002(DTX00002) = "F"
                Case "7"
                    WTY00002(DTX00002) = "G"
                Case "8"
                    WTY00002(DTX00002) = "H"
                Case "9"
                    WTY00002(DTX00002) = "I"
                Case "10"
                    WTY00002(DTX00002) = "J"
                Case "11"
                    WTY00002(DTX00002) = "K"
                Case "12"
                    WTY00002(DTX00002) = "L"
                Case "13"
                    WTY00002(DTX00002) = "M"
                Case "14"
                    WTY00002(DTX00002) = "N"
                Case "15"
                    WTY00002(DTX00002) = "O"
                Case "16"
                    WTY00002(DTX00002) = "P"
                Case "17"
                    WTY00002(DTX00002) = "Q"
                Case "18"
                    WTY00002(DTX00002) = "R"
                Case "19"
                    WTY00002(DTX00002) = "S"
                Case "20"
                    WTY00002(DTX00002) = "T"
                Case "21"
                    WTY00002(DTX00002) = "U"
                Case "22"
                    WTY00002(DTX00002) = "V"
                Case "23"
                    WTY00002(DTX00002) = "W"
                Case "24"
                    WTY00002(DTX00002) = "X"
                Case "25"
                    WTY00002(DTX00002) = "Y"
                Case "26"
                    WTY00002(DTX00002) = "Z"
                Case "27"
                    WTY00002(DTX00002) = "a"
                Case "28"
                    WTY00002(DTX00002) = "b"
                Case "29"
                    WTY00002(DTX00002) = "c"
                Case "30"
                    WTY00002(DTX00002) = "d"
                Case "31"
                    WTY00002(DTX00002) = "e"
                Case "32"
                    WTY00002(DTX00002) = "f"
                Case "33"
                    WTY00002(DTX00002) = "g"
                Case "34"
                    WTY00002(DTX00002) = "h"
                Case "35"
                    WTY00002(DTX00002) = "i"
                Case "36"
                    WTY00002(DTX00002) = "j"
                Case "37"
                    WTY00002(DTX00002) = "k"
                Case "38"
                    WTY00002(DTX00002) = "l"
                Case "39"
                    WTY00002(DTX00002) = "m"
                Case "40"
                    WTY00002(DTX00002) = "n"
                Case "41"
                    WTY00002(DTX00002) = "o"
                Case "42"
                    WTY00002(DTX00002) = "p"
                Case "43"
                    WTY00002(DTX00002) = "q"
                Case "44"
                    WTY00002(DTX00002) = "r"
                Case "45"
                    WTY00002(DTX00002) = "s"
                Case "46"
                    WTY00002(DTX00002) = "t"
                Case "47"
                    WTY00002(DTX00002) = "u"
                Case "48"
                    WTY00002(DTX00002) = "v"
                Case "49"
                    WTY00002(DTX00002) = "w"
                Case "50"
                    WTY00002(DTX00002) = "x"
                Case "51"
                    WTY00002(DTX00002) = "y"
                Case "52"
                    WTY00002(DTX00002) = "z"
            End Select

            ' Planting runs after the letter mapping in the same pass, so a planted character is
            ' never remapped. X receives DateX characters 0 to 7 at positions 50, 150, ..., 750; Y
            ' receives DateY characters 0 to 7 at 100, 200, ..., 800. With DateX = "123456",
            ' position 550 gets "6". Positions 650 and 750 get Nothing, which appends as an empty
            ' string, so AlphaX ends at 949 characters.
            If DTX00002 = 50 Then
                WTX00002(50) = DTY00004(0)
            End If

            If DTX00002 = 100 Then
                WTY00002(100) = DTY00005(0)
            End If

            If DTX00002 = 150 Then
                WTX00002(150) = DTY00004(1)
            End If

            If DTX00002 = 200 Then
                WTY00002(200) = DTY00005(1)
            End If

            If DTX00002 = 250 Then
                WTX00002(250) = DTY00004(2)
            End If

            If DTX00002 = 300 Then
                WTY00002(300) = DTY00005(2)
            End If

            If DTX00002 = 350 Then
                WTX00002(350) = DTY00004(3)
            End If

            If DTX00002 = 400 Then
                WTY00002(400) = DTY00005(3)
            End If

            If DTX00002 = 450 Then
                WTX00002(450) = DTY00004(4)
            End If

            If DTX00002 = 500 Then
                WTY00002(500) = DTY00005(4)
            End If

            If DTX00002 = 550 Then
                WTX00002(550) = DTY00004(5)
            End If

            If DTX00002 = 600 Then
                WTY00002(600) = DTY00005(5)
            End If

            If DTX00002 = 650 Then
                WTX00002(650) = DTY00004(6)
            End If

            If DTX00002 = 700 Then
                WTY00002(700) = DTY00005(6)
            End If

            If DTX00002 = 750 Then
                WTX00002(750) = DTY00004(7)
            End If

            If DTX00002 = 800 Then
                WTY00002(800) = DTY00005(7)
            End If

            ' Slots are appended in index order. Slot k therefore sits at string position k only
            ' while no earlier slot was Nothing.
            WTX00001 = WTX00001 & WTX00002(DTX00002)
            WTY00001 = WTY00001 & WTY00002(DTX00002)
        Next

        '----------------------------------------------------------------------------------------'

        AlphaX = WTX00001
        ' These two strings are the only input the code-mapping loops read.
        AlphaY = WTY00001

        '----------------------------------------------------------------------------------------'

        HexX = ""

        ' Each character of AlphaX is replaced by a four-character code from the X table. AlphaY
        ' uses a different table, so the same character maps differently in the two strings.
        For DTX00002 = 0 To AlphaX.Length - 1
            '文字列を１文字ずつでバラバラにして'
            Z00001(DTX00002) = AlphaX.Substring(DTX00002, 1)
            ' The table covers A to Z and a to z for the random letters, and 0 to 9 for planted
            ' date digits. A character outside these matches no case and stays a single character.
            ' The four-character cutting below assumes every character was replaced.
            Select Case Z00001(DTX00002)
                Case "A"
                    Z00001(DTX00002) = "23F7"
                Case "B"
                    Z00001(DTX00002) = "A86F"
                Case "C"
                    Z00001(DTX00002) = "E75D"
                Case "D"
                    Z00001(DTX00002) = "4E65"
                Case "E"
                    Z00001(DTX00002) = "A6E0"
                Case "F"
                    Z00001(DTX00002) = "B2EA"
                Case "G"
                    Z00001(DTX00002) = "25C3"
                Case "H"
                    Z00001(DTX00002) = "32AE"
                Case "I"
                    Z00001(DTX00002) = "3514"
                Case "J"
                    Z00001(DTX00002) = "EF45"
                Case "K"
                    Z00001(DTX00002) = "D862"
                Case "L"
                    Z00001(DTX00002) = "6F56"
                Case "M"
                    Z00001(DTX00002) = "DADA"
                Case "N"
                    Z00001(DTX00002) = "8684"
                Case "O"
                    Z00001(DTX00002) = "3E83"
                Case "P"
                    Z00001(DTX00002) = "BBEB"
                Case "Q"
                    Z00001(DTX00002) = "EA73"
                Case "R"
                    Z00001(DTX00002) = "A0EB"
                Case "S"
                    Z00001(DTX00002) = "FA65"
                Case "T"
                    Z00001(DTX00002) = "32EA"
                Case "U"
                    Z00001(DTX00002) = "E654"
                Case "V"
                    Z00001(DTX00002) = "DFBD"
                Case "W"
                    Z00001(DTX00002) = "486F"
                Case "X"
                    Z00001(DTX00002) = "AE46"
                Case "Y"
                    Z00001(DTX00002) = "4EA6"
                Case "Z"
                    Z00001(DTX00002) = "A646"
                Case "a"
                    Z00001(DTX00002) = "1866"
                Case "b"
                    Z00001(DTX00002) = "A690"
                Case "c"
                    Z00001(DTX00002) = "E08F"
                Case "d"
                    Z00001(DTX00002) = "B650"
                Case "e"
                    Z00001(DTX00002) = "20E0"
                Case "f"
                    Z00001(DTX00002) = "F53A"
                Case "g"
                    Z00001(DTX00002) = "AB53"
                Case "h"
                    Z00001(DTX00002) = "A253"
                Case "i"
                    Z00001(DTX00002) = "4387"
                Case "j"
                    Z00001(DTX00002) = "EE98"
                Case "k"
                    Z00001(DTX00002) = "3AB0"
                Case "l"
                    Z00001(DTX00002) = "64B0"
                Case "m"
                    Z00001(DTX00002) = "6C70"
                Case "n"
                    Z00001(DTX00002) = "49AA"
                Case "o"
                    Z00001(DTX00002) = "4A30"
                Case "p"
                    Z00001(DTX00002) = "484C"
                Case "q"
                    Z00001(DTX00002) = "486C"
                Case "r"
                    Z00001(DTX00002) = "0874"
                Case "s"
                    Z00001(DTX00002) = "4794"
                Case "t"
                    Z00001(DTX00002) = "E328"
                Case "u"
                    Z00001(DTX00002) = "A084"
                Case "v"
                    Z00001(DTX00002) = "387A"
                Case "w"
                    Z00001(DTX00002) = "B763"
                Case "x"
                    Z00001(DTX00002) = "C387"
                Case "y"
                    Z00001(DTX00002) = "4870"
                Case "z"
                    Z00001(DTX00002) = "A387"
                Case "0"
                    Z00001(DTX00002) = "7689"
                Case "1"
                    Z00001(DTX00002) = "398B"
                Case "2"
                    Z00001(DTX00002) = "9B08"
                Case "3"
                    Z00001(DTX00002) = "0890"
                Case "4"
                    Z00001(DTX00002) = "94B4"
                Case "5"
                    Z00001(DTX00002) = "CFD4"
                Case "6"
                    Z00001(DTX00002) = "DF98"
                Case "7"
                    Z00001(DTX00002) = "36FC"
                Case "8"
                    Z00001(DTX00002) = "BF30"
                Case "9"
                    Z00001(DTX00002) = "CE78"
            End Select
            ' Each code is put in front of the string so far, so HexX holds the codes in reverse.
            ' For 951 characters, HexX is 3804 long, with character 950's code at offset 0 and
            ' character 0's code at offset 3800.
            HexX = Z00001(DTX00002) & HexX
        Next

        HexY = ""

        ' Same per-character replacement for AlphaY, using the Y table.
        For DTX00002 = 0 To AlphaY.Length - 1
            '文字列を１文字ずつでバラバラにして'
            W00001(DTX00002) = AlphaY.Substring(DTX00002, 1)
            ' Same coverage as the X table: letters plus the digits 0 to 9, with any other
            ' character left as a single character.
            Select Case W00001(DTX00002)
                Case "A"
                    W00001(DTX00002) = "EA64"
                Case "B"
                    W00001(DTX00002) = "2587"
                Case "C"
                    W00001(DTX00002) = "7983"
                Case "D"
                    W00001(DTX00002) = "AEA3"
                Case "E"
                    W00001(DTX00002) = "EEC2"
                Case "F"
                    W00001(DTX00002) = "4328"
                Case "G"
                    W00001(DTX00002) = "398D"
                Case "H"
                    W00001(DTX00002) = "1587"
                Case "I"
                    W00001(DTX00002) = "FD68"
                Case "J"
                    W00001(DTX00002) = "87B2"
                Case "K"
                    W00001(DTX00002) = "287B"
                Case "L"
                    W00001(DTX00002) = "3C87"
                Case "M"
                    W00001(DTX00002) = "4EAF"
                Case "N"
                    W00001(DTX00002) = "87B0"
                Case "O"
                    W00001(DTX00002) = "AE82"
                Case "P"
                    W00001(DTX00002) = "EA48"
                Case "Q"
                    W00001(DTX00002) = "2498"
                Case "R"
                    W00001(DTX00002) = "39EE"
                Case "S"
                    W00001(DTX00002) = "F213"
                Case "T"
                    W00001(DTX00002) = "5C38"
                Case "U"
                    W00001(DTX00002) = "3CCB"
                Case "V"
                    W00001(DTX00002) = "DFAF"
                Case "W"
                    W00001(DTX00002) = "76FE"
                Case "X"
                    W00001(DTX00002) = "4B97"
                Case "Y"
                    W00001(DTX00002) = "234E"
                Case "Z"
                    W00001(DTX00002) = "E036"
                Case "a"
                    W00001(DTX00002) = "4354"
                Case "b"
                    W00001(DTX00002) = "A642"
                Case "c"
                    W00001(DTX00002) = "EF63"
                Case "d"
                    W00001(DTX00002) = "EEEF"
                Case "e"
                    W00001(DTX00002) = "DFE0"
                Case "f"
                    W00001(DTX00002) = "45AC"
                Case "g"
                    W00001(DTX00002) = "DFFD"
                Case "h"
                    W00001(DTX00002) = "BC38"
                Case "i"
                    W00001(DTX00002) = "74FD"
                Case "j"
                    W00001(DTX00002) = "BACF"
                Case "k"
                    W00001(DTX00002) = "76EE"
                Case "l"
                    W00001(DTX00002) = "45C5"
                Case "m"
                    W00001(DTX00002) = "A57B"
                Case "n"
                    W00001(DTX00002) = "B758"
                Case "o"
                    W00001(DTX00002) = "57B7"
                Case "p"
                    W00001(DTX00002) = "A464"
                Case "q"
                    W00001(DTX00002) = "6435"
                Case "r"
                    W00001(DTX00002) = "A44D"
                Case "s"
                    W00001(DTX00002) = "4546"
                Case "t"
                    W00001(DTX00002) = "3558"
                Case "u"
                    W00001(DTX00002) = "530C"
                Case "v"
                    W00001(DTX00002) = "6964"
                Case "w"
                    W00001(DTX00002) = "6482"
                Case "x"
                    W00001(DTX00002) = "E069"
                Case "y"
                    W00001(DTX00002) = "4540"
                Case "z"
                    W00001(DTX00002) = "52BB"
                Case "0"
                    W00001(DTX00002) = "D067"
                Case "1"
                    W00001(DTX00002) = "8694"
                Case "2"
                    W00001(DTX00002) = "A69D"
                Case "3"
                    W00001(DTX00002) = "7532"
                Case "4"
                    W00001(DTX00002) = "864E"
                Case "5"
                    W00001(DTX00002) = "486D"
                Case "6"
                    W00001(DTX00002) = "8434"
                Case "7"
                    W00001(DTX00002) = "E870"
                Case "8"
                    W00001(DTX00002) = "D8FE"
                Case "9"
                    W00001(DTX00002) = "753C"
            End Select
            ' Prepending reverses HexY just as HexX is reversed.
            HexY = W00001(DTX00002) & HexY
        Next

        '----------------------------------------------------------------------------------------'

        DTX00003 = CInt(HexX.Length / 4 - 1)

        ' The loop limit DTX00003 comes from HexX.Length / 4 - 1. For a full string, 3804 / 4 - 1
        ' = 950, so groups 0 to 950 are cut.
        For DTX00002 = 0 To DTX00003
            ' Takes the four-character group starting at offset 4 times the index.
            DTX00001(DTX00002) = HexX.Substring(DTX00002 * 4, 4)
            ' Splits the group into two halves with a space between, so "23F7" becomes "23 F7".
            DTX00001(DTX00002) = DTX00001(DTX00002).Substring(0, 2) & " " & DTX00001(DTX00002).Substring(2, 2)
        Next

        ' Fills every slot after the last real group, up to 1000, with "01 23". This always leaves
        ' 1001 X groups; a full string gets 50 padding groups (951 to 1000).
        For DTX00002 = DTX00003 + 1 To 1000
            DTX00001(DTX00002) = "01 23"
        Next

        ' Last Y group index, found the same way as for X (950 for a full string).
        DTY00002 = CInt(HexY.Length / 4 - 1)

        For DTX00002 = 0 To DTY00002
            DTY00001(DTX00002) = HexY.Substring(DTX00002 * 4, 4)
            ' Same two-halves split as for X, applied to the Y group.
            DTY00001(DTX00002) = DTY00001(DTX00002).Substring(0, 2) & " " & DTY00001(DTX00002).Substring(2, 2)
        Next

        For DTX00002 = DTY00002 + 1 To 1000
            ' Y padding uses "45 67", so the padded tails of the two streams differ.
            DTY00001(DTX00002) = "45 67"
        Next

        '----------------------------------------------------------------------------------------'
        Dim DateSaveplace As String = Environment.GetFolderPath(Environment.SpecialFolder.System) & "\Galriviodate.dll"
        ' CreateNew throws IOException if Galriviodate.dll already exists, so any earlier file
        ' must be gone before this runs. FileShare.None keeps other opens out until Close.
        Dim Datefs As New FileStream(DateSaveplace, FileMode.CreateNew, FileAccess.Write, FileShare.None)
        ' Encoding.Default is the system ANSI code page. The text written is only hex digits and
        ' spaces.
        Dim DateW As New StreamWriter(Datefs, Encoding.Default)

        ' The body adds 3 to the counter and Next adds 1, so the counter takes the values 0, 4,
        ' ..., 1000, giving 251 lines. Each line alternates X and Y groups for four indices: 8
        ' groups, or 16 two-character pairs. At 1000, indices 1001 to 1003 are Nothing and join as
        ' empty strings. The last line is therefore "01 23 45 67" followed by six spaces when both
        ' strings were full length.
        For DTX00002 = 0 To 1000
            DateW.WriteLine(DTX00001(DTX00002 + 0) & " " & DTY00001(DTX00002 + 0) & " " & DTX00001(DTX00002 + 1) & " " & DTY00001(DTX00002 + 1) & " " & DTX00001(DTX00002 + 2) & " " & DTY00001(DTX00002 + 2) & " " & DTX00001(DTX00002 + 3) & " " & DTY00001(DTX00002 + 3))
            ' This manual advance sets the step of four. Changing it changes the line count and
            ' which groups share a line.
            DTX00002 = DTX00002 + 3
        Next

        ' Close also closes the underlying FileStream, which releases the FileShare.None lock.
        DateW.Flush()
        DateW.Close()

    End Sub

#End Region

#End Region

End Class
