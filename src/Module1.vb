' Holds the program's shared state as public module fields and one helper that asks Windows for
' the installed service-pack text. Module members are shared and need no qualifier, so any routine
' in the project can read or write these fields directly. A value seen by one routine therefore
' depends on which other routines have set it before. The Installer1 import lets code here use
' that class's shared members without a qualifier.
Imports Microsoft.Win32
Imports QUADEMEX.Installer1
Imports System.Runtime.InteropServices

Module Module1
    ''' <summary>
    ''' The ANSI entry point is named exactly, because ExactSpelling stops any A/W suffix search.
    ''' The structure is passed ByRef so Windows can fill it in.
    ''' </summary>
    <DllImport("kernel32", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True)> _
    Private Function GetVersionExA(ByRef lpVersionInformation As OSVERSIONINFO) As Short
    End Function

    ''' <summary>
    ''' The field order and sizes must match the native ANSI structure: five 32-bit integers
    ''' followed by a 128-byte inline buffer.
    ''' </summary>
    Private Structure OSVERSIONINFO
        Dim dwOSVersionInfoSize As Integer
        Dim dwMajorVersion As Integer
        Dim dwMinorVersion As Integer
        Dim dwBuildNumber As Integer
        Dim dwPlatformId As Integer
        ''' <summary>
        ''' ByValTStr places the 128-character buffer inside the structure, and the marshaller ends
        ''' the managed string at the first null.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=128), VBFixedString(128)> Dim szCSDVersion As String
    End Structure

    Public Function getServicePack() As String
        Dim osinfo As OSVERSIONINFO
        Dim retvalue As Short
        ' 148 is 5 × 4 bytes plus 128 bytes. Windows uses this size field to tell which structure
        ' layout it was given.
        osinfo.dwOSVersionInfoSize = 148

        ' The return value is not checked. If the buffer is never filled, szCSDVersion stays
        ' Nothing, and Len reports 0 for it.
        retvalue = GetVersionExA(osinfo)

        ' An empty version string maps to a fixed message rather than an empty result.
        If Len(osinfo.szCSDVersion) = 0 Then
            getServicePack = "No Service Pack Installed"
        Else
            getServicePack = osinfo.szCSDVersion
        End If
    End Function

    ''' <summary>
    ''' VB array bounds are upper indexes, so D(40) has 41 elements and G(7, 6) has 8 × 7 = 56.
    ''' </summary>
    Public D(40) As Double
    Public T(60) As Double, C(40) As Double, G(7, 6) As Double
    Public U(40) As Double, X(8, 11) As Double, Y(8, 11) As Double, K(7, 6) As Double
    ''' <summary>
    ''' R(1100) holds 1101 values and W(2, 7) holds 3 × 8.
    ''' </summary>
    Public R(1100) As Double, W(2, 7) As Double, L(1, 40) As Double, SX(1, 40) As Double, SVIEW(30) As Double
    Public DT(9, 1) As Double, H(9) As Double, H0 As Double, H1 As Double
    Public KS(20) As Double, WRS(10) As Double, WRT(10) As Double, HS(19) As Double
    Public SL(19, 1) As Double, SN(10, 1) As Double, KEISU(20) As Double
    Public GKAN As Double, GKAN1 As Double, FORU As Double
    Public LINEX(40) As Integer, LINEY(40) As Integer, VIEWX(30) As Integer, VIEWY(30) As Integer
    Public TABSET(50) As Integer
    Public SISUI As Double, MIKAKE As Double, MIKAKER As Double
    Public D1 As Double, D2 As Double, D3 As Double, A As Double, GX As Double, GY As Double
    Public U1 As Double, U2 As Double, U3 As Double, C1 As Double, Q As Double, Q29 As Double, Q33 As Double
    Public QT1 As Double, QT2 As Double, ST1 As Double, ST2 As Double
    Public T1 As Double, T2 As Double, T3 As Double, TK As Double, K1 As Double, FF As Double, SI As Double, P As Double, S As Double, R33 As Double
    Public L11 As Double, LMAX As Double, L22 As Double, Q11 As Double, ER As Double
    Public PONPCO As Double, EIKYO As Double, SUII As Double, NAISUI As Double
    Public RAMDA1 As Double, RAMDA2 As Double, LW As Double, LWPL As Double, LWPL1 As Double
    Public S6 As Double, S7 As Double, S3 As Double
    Public PLANXMIN As Double, PLANYMIN As Double, DWPXMIN As Double, DWPYMIN As Double
    Public XMAX As Double, YMAX As Double, XMAX2 As Double, YMAX2 As Double
    Public GSCALE As Double, SSCALE As Double, XSCALE As Double, YSCALE As Double, XSSCALE As Double, YSSCALE As Double
    Public TOUSUI As Double, KANZAN As Double, LL As Double, DISPW As Double, DISPH As Double, TEIKA As Double, SQW As Double, QWW As Double, FORU2 As Double
    Public WELLR As Integer
    Public X1 As Integer, X2 As Integer, Y1 As Integer, Y2 As Integer
    Public X3 As Integer, Y3 As Integer, X4 As Integer, Y4 As Integer, X5 As Integer, Y5 As Integer, X6 As Integer, Y6 As Integer
    Public PLANX As Integer, PLANY As Integer, PLANX1 As Integer, PLANY1 As Integer
    Public NEWF As Integer, NEW1 As Integer, NEW2 As Integer, NEW3 As Integer, NEW4 As Integer, NEW5 As Integer, NEW6 As Integer, NEW7 As Integer, OLD As Integer
    Public PAGENO As Integer
    Public LINE11 As Integer, LINE12 As Integer, LINE13 As Integer, LINE14 As Integer, LINE15 As Integer
    Public LINE16 As Integer, LINE17 As Integer, LINE18 As Integer, LINE19 As Integer, LINE20 As Integer
    Public LINE21 As Integer, LINE1 As Integer, LINE2 As Integer, LINE3 As Integer, LINE4 As Integer, LINE5 As Integer
    Public LINE6 As Integer, LINE7 As Integer, LINE8 As Integer, LINE9 As Integer, LINE10 As Integer
    Public PNO As Integer, CHP As Integer, B(40) As Integer
    Public PLANSIZEX As Integer, PLANSIZEY As Integer, WAKUSEN As Integer
    Public MODEL As Integer, IDO As Integer, FUTO As Integer, SOKO As Integer, TEKIYOU As Integer
    ''' <summary>
    ''' PR and PTEXT each hold 1201 strings, and SENT holds 3.
    ''' </summary>
    Public TITLE As String, PONP As String, PR(1200) As String, SENT(2) As String
    Public DAT1 As String, DAT2 As String, DAT3 As String, DAT4 As String, DAT5 As String, DAT6 As String
    Public DAT7 As String, DAT8 As String, DAT9 As String, DAT10 As String, DAT11 As String, DAT12 As String
    Public DAT13 As String, DAT14 As String, DAT15 As String, DAT16 As String, DAT17 As String
    Public DAT18 As String, DAT19 As String, DAT20 As String, DAT21 As String
    Public DAT101 As String, DAT102 As String, DAT103 As String, DAT110 As String, DAT111 As String, PTEXT(1200) As String
    Public TAB(80) As String
    ''' <summary>
    ''' These fields are shared by every routine, so a value assigned in one place is seen by all
    ''' the others.
    ''' </summary>
    Public I As Integer, I1 As Integer, I2 As Integer, I3 As Integer, I4 As Integer, I5 As Integer, I6 As Integer, I7 As Integer, I8 As Integer, I9 As Integer, I999 As Integer
    Public J As Integer, J1 As Integer, J2 As Integer, J3 As Integer, J4 As Integer, J5 As Integer, J6 As Integer, J7 As Integer, J8 As Integer, J9 As Integer, J10 As Integer
    Public J11 As Integer, J12 As Integer, J13 As Integer, J14 As Integer, J15 As Integer
    Public J16 As Integer, J17 As Integer, J18 As Integer, J19 As Integer, J20 As Integer
    Public JR As Integer, JRP As Integer, filenum As Integer, Msg As Integer, Msg1 As Integer, Msg2 As Integer
    Public chars As Integer, lines As Integer
    Public P1 As Integer, P2 As Integer, P3 As Integer, P4 As Integer, P5 As Integer, P6 As Integer, P7 As Integer, P8 As Integer, P9 As Integer, P10 As Integer
    Public P11 As Integer, P12 As Integer, P13 As Integer
    Public FilenameDir As String, FilenameDir1 As String, FilenameDir2 As String
    Public PageCount(20) As Integer
    Public ANS1 As String, ANS2 As String, ANS3 As String, ANS4 As String, ANS5 As String, ANS6 As String, ANS7 As String, ANS8 As String, ANS9 As String, ANS10 As String, ANS11 As String, ANS12 As String
    Public GRAPPATH As String, PNAME As String, ANS13 As String
    Public GRAPPATH1 As String, GRAPPATH2 As String, GRAPPATH3 As String, GRAPPATH4 As String, GRAPPATH5 As String, GRAPPATH6 As String, GRAPPATH7 As String
    Public GRAPPATH8 As String, GRAPPATH9 As String, GRAPPATH10 As String, GRAPPATH11 As String, GRAPPATH12 As String, GRAPPATH13 As String, GRAPPATH22 As String
    Public BSE1 As String, BSE2 As String, BSE3 As String, BSE4 As String, BSE5 As String, BSE6 As String, BSE7 As String, BSE8 As String, BSE9 As String, BSE10 As String, BSE11 As String, BSE12 As String
    Public TBNO As String, TBNOX As String, TBNOY As String, filename As String, DirName As String, NEWorOLD As String, ComName As String, TBNMX As String, TBNMY As String, TBX As String, TBY As String, TBX1 As String, TBY1 As String
    Public Tx As String, Ty As String
    Public drawflag As Boolean, frm10 As Boolean
    Public Drive As Char, CurDrive As Char, Folder As String, CurFolder As String, APPATH As String, HELPPATH As String
    Public savefile As String, prifile As String, printers As String, pStrings As String
    Public xprfile As String, xprprifile As String
    ''' <summary>
    ''' In VB.NET one As clause types every name before it, so DAYSFor is a String too. EndDate
    ''' defaults to Date.MinValue until it is set.
    ''' </summary>
    Public DAYSFor, UserID As String, KEY001 As String, UserKeyOn As Boolean, ErrorNo000 As Boolean, EndDate As Date
    ''' <summary>
    ''' KEY_ holds 11 strings, indexed 0 to 10.
    ''' </summary>
    Public KEY_(10) As String
    Public A000 As String
    Public A001 As String
    Public A002 As String
    Public A003 As String
    Public A004 As String
    Public A005 As String
    Public A006 As String
    Public A007 As String
    Public A008 As String
    Public A009 As String
    Public A010 As String
    Public A011 As String
    Public A012 As String
    Public A013 As String
    Public A014 As String
    Public A015 As String
    Public A016 As String
    Public A017 As String
    Public A018 As String
    Public A019 As String
    Public A020 As String
    Public A021 As String
    Public DIR00001 As String
    Public LR As Double
    Public YR As Double
    Public DefaultSettingX As Integer, DefaultSettingY As Integer
    ''' <summary>
    ''' vxslo_ holds 221 doubles.
    ''' </summary>
    Public vxslo_(220) As Double
    Public SavefileName001 As String, SAVEINI As String, CreateAndLastWritetime As Boolean
    ''' <summary>
    ''' Each of the four arrays holds 51 doubles.
    ''' </summary>
    Public T_(50) As Double, E_(50) As Double, Y_(50) As Double, G_(50) As Double, XXX As Integer, YYY As Integer
    Public SCAL As Integer, XSCAL As Integer, YSCAL As Integer, XYPLUS As Integer, SCALPLUS As Integer
    Public YAM As Integer, PLUSZERO As Integer, Dec As Integer, RowNo As Integer
    Public VXAX As Double, VXAY As Double, PictureSizeX As Integer, PictureSizeY As Integer
    ''' <summary>
    ''' Boolean fields start as False until some routine sets them.
    ''' </summary>
    Public PrintX As Integer, PrintY As Integer, GraphicOn As Boolean, NextPage As Boolean, GraphicDefault As Boolean, ExcelDefault As Boolean, MFO2 As Boolean, MFO3 As Boolean, MFO3A As Boolean, MFO4 As Boolean, MFO41 As Boolean, PMFO4 As Boolean, MKFO4 As Boolean
    Public MFO5 As Boolean, MFO6 As Boolean, MFO6A As Boolean, MFO7 As Boolean, MFO7A As Boolean, MFO7B As Boolean, MFO8 As Boolean, MFO8A As Boolean, MFO9 As Boolean, MFO9D As Boolean, MFO9A As Boolean, MFO9B As Boolean, MFO9C As Boolean
    Public TextNo_001 As Double, D_T As Boolean, A_T As Boolean, U_T As Boolean, C_T As Boolean, Q_T As Boolean, T_T As Boolean, K_T As Boolean, Q11_T As Boolean, L11_T As Boolean, L22_T As Boolean, R33_T As Boolean
End Module
