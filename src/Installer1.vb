' Builds a 2501-character random string with 24 characters taken from two input strings placed at
' fixed positions, turns each character into a four-digit hex code, and stores the resulting bytes
' as a binary value in a per-user registry key. The two input strings (X and Y) come from the
' class fields DateTimeStrX00001 and DateTimeStrY00001 after RegistryDateA or
' LoadingDateCheckALPHA runs, or from Todaysdate01 and Todaysdate02. Which source is used depends
' on the SecondMake and SecondMakeR flags. The filler is drawn fresh on each call, so the stored
' bytes differ between calls even when the inputs are the same.
Imports System.Configuration.Install
Imports Microsoft.Win32
Imports System.Security.Permissions
Imports System.Data.SqlClient
Imports System.Management

Partial Public Class Installer1
    Inherits System.Configuration.Install.Installer

    ''' <summary>
    ''' Runs in four stages: pick the X and Y strings, generate the filler, embed the slash-free X/Y
    ''' characters, then hex-encode the result and write it to the registry. It returns nothing; its
    ''' only lasting effects are the registry value and the cleared DateTimeStr fields.
    ''' </summary>
    Private Sub RegistryDateAlpha()

        ' j and k hold the high and low nibble of the hex pair being converted. They are not reset
        ' between pairs, so a character outside 0-9 and A-F keeps the previous pair's digit.
        Dim j As Integer
        Dim k As Integer

        Dim DirectString As String
        Dim SplitString As String

        ' These arrays are sized for this method's fixed lengths. ResultHexArray needs indices
        ' 0-2500 for the filler characters, and ReduxHexArray needs about 5000 hex pairs.
        Dim ResultHexArray(4000) As String
        Dim ProcessHexArray(4000) As String
        Dim ReduxHexArray(8000) As String
        Dim ProcessReduxHexArray(8000) As String

        ' These per-character buffers allow indices 0-100, so X and Y, and the strings built from
        ' them, must stay within 101 characters.
        Dim ToStrArray(100) As String
        Dim FromStrArray(100) As String
        Dim ProductTryArray(100) As String
        Dim FromDateArray(100) As String
        Dim ToDateArray(100) As String

        Dim ToDateStringX As String
        Dim ToDateStringY As String
        Dim ToDateString03b As String
        Dim ToDateString01 As String
        Dim ToDateString02 As String

        Dim q As Integer

        ' RandomString1 holds one filler character per index from 0 to 2500, which is 2501
        ' characters in all.
        Dim RandomString1(2500) As String
        Dim ToString As String

        Dim RandomArray(1000) As String
        Dim RandomSum As String


        ' One Random instance, seeded from the clock, feeds all of the filler, the eight-character
        ' RandomArray and the single replacement digit, so these values follow from one sequence.
        Dim RandomX As New Random

        ' With both flags set, the values are read after RegistryDateA; with only SecondMake set,
        ' they are read after LoadingDateCheckALPHA. Either helper must fill DateTimeStrX00001 and
        ' DateTimeStrY00001 before the copy below.
        If SecondMake = True Then

            If SecondMakeR = True Then

                RegistryDateA()

                ToDateStringX = DateTimeStrX00001
                ToDateStringY = DateTimeStrY00001

                ' The shared fields are emptied once copied, so a later caller cannot pick up
                ' these values by mistake.
                DateTimeStrX00001 = ""
                DateTimeStrY00001 = ""

            Else

                LoadingDateCheckALPHA()

                ToDateStringX = DateTimeStrX00001
                ToDateStringY = DateTimeStrY00001

                DateTimeStrX00001 = ""
                DateTimeStrY00001 = ""


            End If


        Else

            ' Without SecondMake, neither helper runs, and the two strings come directly from the
            ' Todaysdate fields.
            ToDateStringX = Todaysdate01
            ToDateStringY = Todaysdate02

        End If

        ToString = ""

        Dim i As Integer

        ' Each pass draws a number and replaces it with one character. All 62 possible values have
        ' a case, so every slot ends up as a letter or digit.
        For i = 0 To 2500

            ' Next(1, 63) returns 1 to 62, since the upper bound is excluded. That matches the 26
            ' upper-case letters, 26 lower-case letters and 10 digits in the Select below.
            RandomString1(i) = Convert.ToString(RandomX.Next(1, 63))

            Select Case RandomString1(i)

                Case "1"

                    RandomString1(i) = "A"

                Case "2"

                    RandomString1(i) = "B"

                Case "3"

                    RandomString1(i) = "C"

                Case "4"

                    RandomString1(i) = "D"

                Case "5"

                    RandomString1(i) = "E"

                Case "6"

                    RandomString1(i) = "F"

                Case "7"

                    RandomString1(i) = "G"

                Case "8"

                    RandomString1(i) = "H"

                Case "9"

                    RandomString1(i) = "I"

                Case "10"

                    RandomString1(i) = "J"

                Case "11"

                    RandomString1(i) = "K"

                Case "12"

                    RandomString1(i) = "L"

                Case "13"

                    RandomString1(i) = "M"

                Case "14"

                    RandomString1(i) = "N"

                Case "15"

                    RandomString1(i) = "O"

                Case "16"

                    RandomString1(i) = "P"

                Case "17"

                    RandomString1(i) = "Q"

                Case "18"

                    RandomString1(i) = "R"

                Case "19"

                    RandomString1(i) = "S"

                Case "20"

                    RandomString1(i) = "T"

                Case "21"

                    RandomString1(i) = "U"

                Case "22"

                    RandomString1(i) = "V"

                Case "23"

                    RandomString1(i) = "W"

                Case "24"

                    RandomString1(i) = "X"

                Case "25"

                    RandomString1(i) = "Y"

                Case "26"

                    RandomString1(i) = "Z"

                Case "27"

                    RandomString1(i) = "a"

                Case "28"

                    RandomString1(i) = "b"

                Case "29"

                    RandomString1(i) = "c"

                Case "30"

                    RandomString1(i) = "d"

                Case "31"

                    RandomString1(i) = "e"

                Case "32"

                    RandomString1(i) = "f"

                Case "33"

                    RandomString1(i) = "g"

                Case "34"

                    RandomString1(i) = "h"

                Case "35"

                    RandomString1(i) = "i"

                Case "36"

                    RandomString1(i) = "j"

                Case "37"

                    RandomString1(i) = "k"

                Case "38"

                    RandomString1(i) = "l"

                Case "39"

                    RandomString1(i) = "m"

                Case "40"

                    RandomString1(i) = "n"

                Case "41"

                    RandomString1(i) = "o"

                Case "42"

                    RandomString1(i) = "p"

                Case "43"

                    RandomString1(i) = "q"

                Case "44"

                    RandomString1(i) = "r"

                Case "45"

                    RandomString1(i) = "s"

                Case "46"

                    RandomString1(i) = "t"

                Case "47"

                    RandomString1(i) = "u"

                Case "48"

                    RandomString1(i) = "v"

                Case "49"

                    RandomString1(i) = "w"

                Case "50"

                    RandomString1(i) = "x"

                Case "51"

                    RandomString1(i) = "y"

                Case "52"

                    RandomString1(i) = "z"

                Case "53"

                    RandomString1(i) = "0"

                Case "54"

                    RandomString1(i) = "1"

                Case "55"

                    RandomString1(i) = "2"

                Case "56"

                    RandomString1(i) = "3"

                Case "57"

                    RandomString1(i) = "4"

                Case "58"

                    RandomString1(i) = "5"

                Case "59"

                    RandomString1(i) = "6"

                Case "60"

                    RandomString1(i) = "7"

                Case "61"

                    RandomString1(i) = "8"

                Case "62"

                    RandomString1(i) = "9"

            End Select

        Next i

        RandomSum = ""

        ' Eight characters are drawn, at indices 0-7. These supply the third character of each
        ' triple in ToDateString03b.
        For i = 0 To 7

            ' Next(1, 37) returns 1 to 36, which maps onto the 26 upper-case letters and the 10
            ' digits below. There are no lower-case letters in this set.
            RandomArray(i) = Convert.ToString(RandomX.Next(1, 37))

            Select Case RandomArray(i)

                Case "1"

                    RandomArray(i) = "A"

                Case "2"

                    RandomArray(i) = "B"

                Case "3"

                    RandomArray(i) = "C"

                Case "4"

                    RandomArray(i) = "D"

                Case "5"

                    RandomArray(i) = "E"

                Case "6"

                    RandomArray(i) = "F"

                Case "7"

                    RandomArray(i) = "G"

                Case "8"

                    RandomArray(i) = "H"

                Case "9"

                    RandomArray(i) = "I"

                Case "10"

                    RandomArray(i) = "J"

                Case "11"

                    RandomArray(i) = "K"

                Case "12"

                    RandomArray(i) = "L"

                Case "13"

                    RandomArray(i) = "M"

                Case "14"

                    RandomArray(i) = "N"

                Case "15"

                    RandomArray(i) = "O"

                Case "16"

                    RandomArray(i) = "P"

                Case "17"

                    RandomArray(i) = "Q"

                Case "18"

                    RandomArray(i) = "R"

                Case "19"

                    RandomArray(i) = "S"

                Case "20"

                    RandomArray(i) = "T"

                Case "21"

                    RandomArray(i) = "U"

                Case "22"

                    RandomArray(i) = "V"

                Case "23"

                    RandomArray(i) = "W"

                Case "24"

                    RandomArray(i) = "X"

                Case "25"

                    RandomArray(i) = "Y"

                Case "26"

                    RandomArray(i) = "Z"

                Case "27"

                    RandomArray(i) = "0"

                Case "28"

                    RandomArray(i) = "1"

                Case "29"

                    RandomArray(i) = "2"

                Case "30"

                    RandomArray(i) = "3"

                Case "31"

                    RandomArray(i) = "4"

                Case "32"

                    RandomArray(i) = "5"

                Case "33"

                    RandomArray(i) = "6"

                Case "34"

                    RandomArray(i) = "7"

                Case "35"

                    RandomArray(i) = "8"

                Case "36"

                    RandomArray(i) = "9"

            End Select

        Next i

        ' Indexes the last character of X. An empty X gives -1, so the loop below does not run.
        Dim ToDateLength As Integer = ToDateStringX.Length - 1

        ToDateString01 = ""
        ToDateString02 = ""
        ToDateString03b = ""

        For q = 0 To ToDateLength

            ToStrArray(q) = ToDateStringX.Substring(q, 1)

            ' Each piece is a single character, so IndexOf("/") is 0 only when that character is a
            ' slash. The test therefore keeps every character except slashes; for example
            ' "ab/cd/efgh" becomes "abcdefgh".
            If ToStrArray(q).IndexOf("/") <> 0 Then

                ToDateString01 = ToDateString01 + ToStrArray(q)

            End If

        Next

        ' The slash-free X is split into single characters so that the interleaving loop can take
        ' one at a time by index.
        For q = 0 To ToDateString01.Length - 1

            ProductTryArray(q) = ToDateString01.Substring(q, 1)

        Next

        ' Y goes through the same slash removal as X, and its characters are split into
        ' FromDateArray.
        For q = 0 To ToDateStringY.Length - 1

            FromStrArray(q) = ToDateStringY.Substring(q, 1)
            If FromStrArray(q).IndexOf("/") <> 0 Then

                ToDateString02 = ToDateString02 + FromStrArray(q)

            End If
        Next

        For q = 0 To ToDateString02.Length - 1

            FromDateArray(q) = ToDateString02.Substring(q, 1)

        Next

        ' Position 5 of the random block is overwritten with a digit from 0 to 9, since Next(0,
        ' 10) excludes 10. This slot is always numeric, whatever was drawn earlier.
        RandomArray(5) = Convert.ToString(RandomX.Next(0, 10))

        ' Builds triples of X character, Y character and random character for indices 0-7. With at
        ' least eight slash-free characters in each input, the result is 24 characters long. For
        ' example, X "abcdefgh" and Y "12345678" start "a1?b2?", where each ? is random. A missing
        ' entry is Nothing, which + treats as empty, so shorter inputs give a shorter string.
        For q = 0 To 7

            ToDateString03b = ToDateString03b + ProductTryArray(q) + FromDateArray(q) + RandomArray(q)

        Next

        For q = 0 To 7

            RandomSum = RandomSum + RandomArray(q)

        Next

        ' Splits the interleaved string so that its characters can be dropped into the filler one
        ' by one.
        For q = 0 To ToDateString03b.Length - 1

            ToDateArray(q) = ToDateString03b.Substring(q, 1)

        Next

        ' The 24 characters overwrite filler at fixed, rising positions from 128 to 2468, so they
        ' appear in order inside the random text. If fewer than 24 exist, the later slots get
        ' Nothing, and that contributes nothing when the characters are joined.
        RandomString1(128) = ToDateArray(0)
        RandomString1(256) = ToDateArray(1)
        RandomString1(336) = ToDateArray(2)
        RandomString1(409) = ToDateArray(3)
        RandomString1(562) = ToDateArray(4)
        RandomString1(645) = ToDateArray(5)
        RandomString1(734) = ToDateArray(6)
        RandomString1(863) = ToDateArray(7)
        RandomString1(948) = ToDateArray(8)
        RandomString1(1096) = ToDateArray(9)
        RandomString1(1137) = ToDateArray(10)
        RandomString1(1289) = ToDateArray(11)
        RandomString1(1385) = ToDateArray(12)
        RandomString1(1423) = ToDateArray(13)
        RandomString1(1598) = ToDateArray(14)
        RandomString1(1678) = ToDateArray(15)
        RandomString1(1756) = ToDateArray(16)
        RandomString1(1823) = ToDateArray(17)
        RandomString1(1947) = ToDateArray(18)
        RandomString1(2089) = ToDateArray(19)
        RandomString1(2123) = ToDateArray(20)
        RandomString1(2278) = ToDateArray(21)
        RandomString1(2393) = ToDateArray(22)
        RandomString1(2468) = ToDateArray(23)

        ' Joins all 2501 slots into one string. If every slot holds one character, it is 2501
        ' characters long.
        For q = 0 To 2500

            ToString = ToString + RandomString1(q)


        Next

        DirectString = ToString

        Dim z As Integer
        Dim y As Integer

        y = DirectString.Length - 1

        SplitString = ""

        ' Each character is replaced by a four-hex-digit code from the fixed table below, so 2501
        ' characters normally produce 10004 hex digits.
        For z = 0 To y

            ResultHexArray(z) = DirectString.Substring(z, 1)


            ' The codes cover the 62 letters and digits, plus "-" and ",". Any other character is
            ' not matched and is appended unchanged.
            Select Case ResultHexArray(z)

                Case "A"

                    ResultHexArray(z) = "23F7"

                Case "B"

                    ResultHexArray(z) = "A86F"

                Case "C"

                    ResultHexArray(z) = "E75D"

                Case "D"

                    ResultHexArray(z) = "4E65"

                Case "E"

                    ResultHexArray(z) = "A6E0"

                Case "F"

                    ResultHexArray(z) = "B2EA"

                Case "G"

                    ResultHexArray(z) = "25C3"

                Case "H"

                    ResultHexArray(z) = "32AE"

                Case "I"

                    ResultHexArray(z) = "3514"

                Case "J"

                    ResultHexArray(z) = "EF45"

                Case "K"

                    ResultHexArray(z) = "D862"

                Case "L"

                    ResultHexArray(z) = "6F56"

                Case "M"

                    ResultHexArray(z) = "DADA"

                Case "N"

                    ResultHexArray(z) = "8684"

                Case "O"

                    ResultHexArray(z) = "3E83"

                Case "P"

                    ResultHexArray(z) = "BBEB"

                Case "Q"

                    ResultHexArray(z) = "EA73"

                Case "R"

                    ResultHexArray(z) = "A0EB"

                Case "S"

                    ResultHexArray(z) = "FA65"

                Case "T"

                    ResultHexArray(z) = "32EA"

                Case "U"

                    ResultHexArray(z) = "E654"

                Case "V"

                    ResultHexArray(z) = "DFBD"

                Case "W"

                    ResultHexArray(z) = "486F"

                Case "X"

                    ResultHexArray(z) = "AE46"

                Case "Y"

                    ResultHexArray(z) = "4EA6"

                Case "Z"

                    ResultHexArray(z) = "A646"

                Case "a"

                    ResultHexArray(z) = "1866"

                Case "b"

                    ResultHexArray(z) = "A690"

                Case "c"

                    ResultHexArray(z) = "E08F"

                Case "d"

                    ResultHexArray(z) = "B650"

                Case "e"

                    ResultHexArray(z) = "20E0"

                Case "f"

                    ResultHexArray(z) = "F53A"

                Case "g"

                    ResultHexArray(z) = "AB53"

                Case "h"

                    ResultHexArray(z) = "A253"

                Case "i"

                    ResultHexArray(z) = "4387"

                Case "j"

                    ResultHexArray(z) = "EE98"

                Case "k"

                    ResultHexArray(z) = "3AB0"

                Case "l"

                    ResultHexArray(z) = "64B0"

                Case "m"

                    ResultHexArray(z) = "6C70"

                Case "n"

                    ResultHexArray(z) = "49AA"

                Case "o"

                    ResultHexArray(z) = "4A30"

                Case "p"

                    ResultHexArray(z) = "484C"

                Case "q"

                    ResultHexArray(z) = "486C"

                Case "r"

                    ResultHexArray(z) = "1874"

                Case "s"

                    ResultHexArray(z) = "4794"

                Case "t"

                    ResultHexArray(z) = "E328"

                Case "u"

                    ResultHexArray(z) = "A084"

                Case "v"

                    ResultHexArray(z) = "387A"

                Case "w"

                    ResultHexArray(z) = "B763"

                Case "x"

                    ResultHexArray(z) = "C387"

                Case "y"

                    ResultHexArray(z) = "4870"

                Case "z"

                    ResultHexArray(z) = "A387"

                Case "0"

                    ResultHexArray(z) = "7689"

                Case "1"

                    ResultHexArray(z) = "398B"

                Case "2"

                    ResultHexArray(z) = "9B38"

                Case "3"

                    ResultHexArray(z) = "D890"

                Case "4"

                    ResultHexArray(z) = "94B4"

                Case "5"

                    ResultHexArray(z) = "CFD4"

                Case "6"

                    ResultHexArray(z) = "DF98"

                Case "7"

                    ResultHexArray(z) = "36FC"

                Case "8"

                    ResultHexArray(z) = "BF30"

                Case "9"

                    ResultHexArray(z) = "CE78"

                ' The "-" and "," cases can only arise from characters of X or Y that pass the
                ' slash filter, because the filler itself contains only letters and digits.
                Case "-"

                    ResultHexArray(z) = "FFDD"

                Case ","

                    ResultHexArray(z) = "DDFF"


            End Select

            ' Builds the full hex text, which the second stage below reads back two digits at a
            ' time.
            SplitString = SplitString + ResultHexArray(z)


        Next

        Dim reg As RegistryKey

        ' CreateSubKey opens the subkey under HKEY_CURRENT_USER for writing, creating it if it
        ' does not exist. No administrator rights are needed for this hive.
        reg = Registry.CurrentUser.CreateSubKey("Software\Jordan\Galrivio")

        Dim stringToHexConverter As Integer
        Dim arrayCount As Integer

        ' Sets the last pair index to convert. For 10004 hex digits, 10004 / 2 - 2 gives 5000, so
        ' pairs 0 through 5000 become bytes. CInt rounds any .5 result from an odd length.
        arrayCount = CInt(SplitString.Length / 2 - 2)

        ' The byte buffer has 8001 entries and is written whole, so entries after the converted
        ' pairs stay zero in the stored value.
        Dim registryValue(8000) As Byte

        ' Takes each two-character slice starting at offset 2 × index and turns it into one byte
        ' value.
        For stringToHexConverter = 0 To arrayCount

            ReduxHexArray(stringToHexConverter) = SplitString.Substring((stringToHexConverter) * 2, 2)


            ' The first hex digit is mapped to its value from 0 to 15, and this becomes the high
            ' nibble.
            Select Case ReduxHexArray(stringToHexConverter).Substring(0, 1)


                Case "0"

                    j = 0

                Case "1"

                    j = 1

                Case "2"

                    j = 2

                Case "3"

                    j = 3

                Case "4"

                    j = 4

                Case "5"

                    j = 5

                Case "6"

                    j = 6

                Case "7"

                    j = 7

                Case "8"

                    j = 8

                Case "9"

                    j = 9

                Case "A"

                    j = 10

                Case "B"

                    j = 11

                Case "C"

                    j = 12

                Case "D"

                    j = 13

                Case "E"

                    j = 14

                Case "F"

                    j = 15

            End Select

            ' The second hex digit is mapped the same way, and this becomes the low nibble.
            Select Case ReduxHexArray(stringToHexConverter).Substring(1, 1)

                Case "0"

                    k = 0

                Case "1"

                    k = 1

                Case "2"

                    k = 2

                Case "3"

                    k = 3

                Case "4"

                    k = 4

                Case "5"

                    k = 5

                Case "6"

                    k = 6

                Case "7"

                    k = 7

                Case "8"

                    k = 8

                Case "9"

                    k = 9

                Case "A"

                    k = 10

                Case "B"

                    k = 11

                Case "C"

                    k = 12

                Case "D"

                    k = 13

                Case "E"

                    k = 14

                Case "F"

                    k = 15

            End Select

            ' Combines the two nibbles into a value from 0 to 255, so CByte cannot overflow. For
            ' example, "3F" gives 3 × 16 + 15 = 63.
            Dim sum As Integer = j * 16 + k

            registryValue(stringToHexConverter) = CByte(sum)

        Next

        ' Passing a Byte array makes SetValue store a binary value, and any existing value of that
        ' name is replaced.
        reg.SetValue("GalrivioKey", registryValue)

        ' Closes the key handle opened by CreateSubKey, which writes the value out and releases
        ' the handle.
        reg.Close()

    End Sub

End Class
