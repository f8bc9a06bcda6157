' Loads a saved project from the random-access file named by savefile into shared arrays and
' scalars, then prepares the print-preview form from them. Each value is fetched by a fixed record
' number, so the record layout here must match the one used to write the file. Where two loops
' read into the same elements, the later read sets the final value. After loading, the record
' values are turned into display text in PR by record number, the minimum plan coordinates and the
' page split are worked out, and the totals for the chosen state are summed. The file is then
' closed before the controls and contents list are set up.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Drawing.Printing
Imports System.IO
Partial Public Class GOPRI
    Inherits System.Windows.Forms.Form

    Private Sub GOPRI_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' A NEWF of 999 leaves every shared value and control as it already is, and no file is
        ' opened.
        If NEWF = 999 Then Exit Sub
        Dim s As String
        ' The figure paths are built from the process's current working directory rather than the
        ' executable's folder, so they depend on where the program was started.
        s = Directory.GetCurrentDirectory
        GRAPPATH1 = s + "\Fig-TYPE1.jpg"
        GRAPPATH2 = s + "\Fig-TYPE2.jpg"
        GRAPPATH3 = s + "\Fig-TYPE3.jpg"
        GRAPPATH4 = s + "\Fig-TYPE4.jpg"
        GRAPPATH5 = s + "\Fig-TYPE5.jpg"
        GRAPPATH6 = s + "\Fig-TYPE6.jpg"
        GRAPPATH7 = s + "\Fig-TYPE7.jpg"
        GRAPPATH8 = s + "\Fig-TYPE8.jpg"
        GRAPPATH9 = s + "\Fig-TYPE9.jpg"
        GRAPPATH10 = s + "\Fig-TYPE10.jpg"
        GRAPPATH11 = s + "\Fig-TYPE111.jpg"
        GRAPPATH12 = s + "\Fig-TYPE11.jpg"
        GRAPPATH13 = s + "\Fig-TYPE12.jpg"

        ' The file is opened in Random mode with the default record length. Every FileGet below
        ' addresses a 1-based record number, and the target variable's type decides how that
        ' record is decoded.
        filenum = FreeFile()
        FileOpen(filenum, savefile, OpenMode.Random)

        FileGet(filenum, TITLE, 1)
        FileGet(filenum, PONP, 2)
        'D(I) 
        I = 0
        ' Records 3 to 13 fill D(0) to D(10): J is I + 3, so I = 0 reads record 3 and I = 10 reads
        ' record 13.
        Do
            J = I + 3
            FileGet(filenum, D(I), J)
            I = I + 1
        Loop Until I > 10
        'X,Y(0,I) I=0 to 11
        J = 14
        I = 0
        Do
            FileGet(filenum, X(0, I), J)
            FileGet(filenum, Y(0, I), J + 1)
            J = J + 2
            I = I + 1
        Loop Until I > 11
        'C(I)    
        I = 0
        ' C(0..11) come from records 38..49, U(0..13) from 50..63 and D(11..15) from 64..68,
        ' continuing directly after the point pairs.
        Do
            J = I + 38
            FileGet(filenum, C(I), J)
            I = I + 1
        Loop Until I > 11
        'U(I) 
        I = 0
        Do
            J = I + 50
            FileGet(filenum, U(I), J)
            I = I + 1
        Loop Until I > 13
        'D(I) I=11 to 15
        I = 11
        Do
            J = I + 53
            FileGet(filenum, D(I), J)
            I = I + 1
        Loop Until I > 15

        FileGet(filenum, D(21), 708)
        FileGet(filenum, D(22), 709)

        FileGet(filenum, C(4), 42)
        FileGet(filenum, U(2), 52)
        FileGet(filenum, C(11), 49)
        FileGet(filenum, U(11), 61)

        ' Single scalars sit in records 70..80 and 88..95, after D(15) at record 68.
        FileGet(filenum, MODEL, 70)
        FileGet(filenum, IDO, 71)
        FileGet(filenum, FUTO, 72)
        FileGet(filenum, NAISUI, 73)
        FileGet(filenum, SOKO, 74)
        FileGet(filenum, LL, 75)
        FileGet(filenum, GKAN, 76)
        FileGet(filenum, RAMDA1, 77)
        FileGet(filenum, RAMDA2, 78)
        FileGet(filenum, TEKIYOU, 79)
        FileGet(filenum, EIKYO, 80)


        FileGet(filenum, SQW, 88)
        FileGet(filenum, SISUI, 90)
        FileGet(filenum, MIKAKE, 91)
        FileGet(filenum, MIKAKER, 92)
        FileGet(filenum, TEIKA, 93)

        FileGet(filenum, T(12), 396)

        FileGet(filenum, TOUSUI, 650)
        FileGet(filenum, KANZAN, 651)

        FileGet(filenum, T(14), 380)
        FileGet(filenum, T(15), 381)

        FileGet(filenum, LWPL, 675)
        FileGet(filenum, LWPL1, 676)

        FileGet(filenum, T(18), 398)
        FileGet(filenum, T(19), 399)
        FileGet(filenum, U(39), 707)

        'C   I=12 to 29 J=I+106
        'C   I=12 to 15 J=I+124
        'D(17)
        'K(I,J)
        '
        'U(I)
        'G(I,J)

        'T(I) I=12 to 16
        'W(I,J)
        'X,Y(I,J)
        'D(I) I=23 to 38
        'TOUSUI
        'KANZAN

        'DOUBAN(I)　I=1 to 20
        'U(38)
        'D(17)
        'U(39)
        'D(21)
        'D(22)

        'L(I,J)
        'SX(I,J)     

        'DT(I,J)
        'H(I)
        'KS(I)
        'HS(I)

        'SL(I,J)
        'SN(I,J)
        'WRS(I)
        'WRT(I)


        I = 12
        ' C(12..29) are read from records 118..135. The next loop then reads C(12..15) again from
        ' records 136..139, so those four elements end up holding the later records.
        Do
            J = I + 106
            FileGet(filenum, C(I), J)
            I = I + 1
        Loop Until I > 29

        I = 12
        Do
            J = I + 124
            FileGet(filenum, C(I), J)
            I = I + 1
        Loop Until I > 15

        FileGet(filenum, D(17), 140)

        J = 141
        I = 0
        Do
            I1 = 0
            Do
                FileGet(filenum, K(I, I1), J + I1)
                I1 = I1 + 1
            Loop Until I1 > 6
            J = J + 7
            I = I + 1
        Loop Until I > 7

        ' As with C, U(14..33) come from records 248..267, and U(14..18) are then replaced by
        ' records 268..272.
        I = 14
        Do
            J = I + 234
            FileGet(filenum, U(I), J)
            I = I + 1
        Loop Until I > 33

        I = 14
        Do
            J = I + 254
            FileGet(filenum, U(I), J)
            I = I + 1
        Loop Until I > 18

        ' G uses the same 8-by-7 layout as K, starting at record 273 and ending at 328.
        J = 273
        I = 0
        Do
            I1 = 0
            Do
                FileGet(filenum, G(I, I1), J + I1)
                I1 = I1 + 1
            Loop Until I1 > 6
            J = J + 7
            I = I + 1
        Loop Until I > 7

        'T(I) I=12 to 16
        'W(I,J)
        'X,Y(I,J)

        FileGet(filenum, T(14), 380)
        FileGet(filenum, T(15), 381)

        ' T(0..7) are records 384..391.
        I = 0
        Do
            J = I + 384
            FileGet(filenum, T(I), J)
            I = I + 1
        Loop Until I > 7

        FileGet(filenum, T(18), 398)
        FileGet(filenum, T(19), 399)

        ' W(0,0..7) are records 400..407 and W(1,0..7) are 408..415. Here J itself advances for
        ' each value and carries on across rows.
        J = 400
        I = 0
        Do
            I1 = 0
            Do
                FileGet(filenum, W(I, I1), J)
                J = J + 1
                I1 = I1 + 1
            Loop Until I1 > 7
            I = I + 1
        Loop Until I > 1

        ' Outlines 1 to 8 each hold 12 interleaved X,Y pairs, which is 24 records per outline
        ' starting at 416. Outline 1 spans 416..439 and outline 8 ends at 607.
        J = 416
        I = 1
        Do
            I1 = 0
            Do
                FileGet(filenum, X(I, I1), J)
                FileGet(filenum, Y(I, I1), J + 1)
                J = J + 2
                I1 = I1 + 1
            Loop Until I1 > 11
            I = I + 1
        Loop Until I > 8

        ' D(23..38) are records 608..623. From D(31) onward they are used below as point counts
        ' per outline.
        I = 23
        Do
            J = I + 585
            FileGet(filenum, D(I), J)
            I = I + 1
        Loop Until I > 38

        FileGet(filenum, TOUSUI, 650)
        FileGet(filenum, KANZAN, 651)

        ' KEISU is filled from index 1 here: KEISU(1) is record 652 and KEISU(20) is record 671.
        I = 1
        Do
            J = I + 651
            FileGet(filenum, KEISU(I), J)
            I = I + 1
        Loop Until I > 20

        FileGet(filenum, C(33), 704)
        FileGet(filenum, U(38), 705)
        FileGet(filenum, D(17), 706)
        FileGet(filenum, U(39), 707)
        FileGet(filenum, D(21), 708)
        FileGet(filenum, D(22), 709)

        ' Four blocks of 40 records follow record 800: L row 0 at 801..840, SX row 0 at 841..880,
        ' L row 1 at 881..920 and SX row 1 at 921..960.
        J = 801
        I = 0
        Do
            FileGet(filenum, L(0, I), J)
            J = J + 1
            I = I + 1
        Loop Until I > 39

        J = 841
        I = 0
        Do
            FileGet(filenum, SX(0, I), J)
            J = J + 1
            I = I + 1
        Loop Until I > 39

        J = 881
        I = 0
        Do
            FileGet(filenum, L(1, I), J)
            J = J + 1
            I = I + 1
        Loop Until I > 39

        J = 921
        I = 0
        Do
            FileGet(filenum, SX(1, I), J)
            J = J + 1
            I = I + 1
        Loop Until I > 39

        ' DT pairs are interleaved, with DT(I,0) at 961 + 2I and DT(I,1) right after it, covering
        ' 961..980. H, KS and HS then start at 981, 991 and 1001.
        J = 961
        I = 0
        Do
            FileGet(filenum, DT(I, 0), J)
            J = J + 1
            FileGet(filenum, DT(I, 1), J)
            J = J + 1
            I = I + 1
        Loop Until I > 9

        J = 981
        I = 0
        Do
            FileGet(filenum, H(I), J)
            J = J + 1
            I = I + 1
        Loop Until I > 9

        J = 991
        I = 0
        Do
            FileGet(filenum, KS(I), J)
            J = J + 1
            I = I + 1
        Loop Until I > 9

        J = 1001
        I = 0
        Do
            FileGet(filenum, HS(I), J)
            J = J + 1
            I = I + 1
        Loop Until I > 19

        ' SL, SN, WRS and WRT each read nine records into indices 0..8, starting at 1021, 1041,
        ' 1051 and 1061. Only column 0 of SL and SN is filled.
        J = 1021
        I = 0
        Do
            FileGet(filenum, SL(I, 0), J)
            J = J + 1
            I = I + 1
        Loop Until I > 8

        J = 1041
        I = 0
        Do
            FileGet(filenum, SN(I, 0), J)
            J = J + 1
            I = I + 1
        Loop Until I > 8

        J = 1051
        I = 0
        Do
            FileGet(filenum, WRS(I), J)
            J = J + 1
            I = I + 1
        Loop Until I > 8

        J = 1061
        I = 0
        Do
            FileGet(filenum, WRT(I), J)
            J = J + 1
            I = I + 1
        Loop Until I > 8

        ' Record 800 holds the name as a variable-length string, which is why the numeric blocks
        ' restart at 801.
        FileGet(filenum, ComName, 800, False)

        LINE1 = Len(ComName)

        TextBoxC.Text = ComName

        ' PR is indexed by record number, so PR(I) is the display text of record I. The bulk
        ' passes below read each record into A again and format it with three decimals.
        PR(1) = TITLE
        PR(2) = PONP
        I = 3
        Do
            FileGet(filenum, A, I)
            PR(I) = Format(A, "###,##0.000")
            I = I + 1
        Loop Until I > 800

        ' Records 400..407 were already formatted by the first pass; this pass replaces their text
        ' with whole-number text.
        I = 400
        Do
            FileGet(filenum, A, I)
            PR(I) = Format(A, "###,##0")
            I = I + 1
        Loop Until I > 407

        I = 801
        Do
            FileGet(filenum, A, I)
            PR(I) = Format(A, "###,##0.000")
            I = I + 1
        Loop Until I > 960

        ' =====================================================================
        T1 = C(2) - C(4)
        ' From here on, entries overwrite the generic three-decimal text for records that need
        ' another precision or exponent form. PR(0) gets the difference C(2) - C(4), and PR(711)
        ' gets U(1) - U(2).
        PR(0) = Format(T1, "##0.000")
        T2 = U(1) - U(2)
        PR(711) = Format(T2, "##0.000")
        PR(46) = Format(C(8), "###,##0.0000000000")
        PR(47) = Format(C(9), "###,##0.0000000000")
        PR(48) = Format(C(10), "#0.000")
        PR(49) = Format(C(11), "###,###,##0.000")
        PR(57) = Format(U(7), "###,##0.0000000000")
        PR(58) = Format(U(8), "###,##0.0000000000")
        PR(60) = Format(U(10), "#0.000")
        PR(61) = Format(U(11), "###,###,###0.000")
        ' The exponent format gives eight decimals and a two-digit exponent, so 0.000123 becomes
        ' 1.23000000e-04.
        PR(62) = Format(U(12), "0.00000000e+00")
        PR(66) = Format(D(13), "##0")
        PR(118) = Format(C(12), "###,###,##0.000")
        PR(119) = Format(C(13), "###,###,##0.000")
        PR(128) = Format(C(22), "##0")
        PR(131) = Format(C(25), "###,###,##0.000")
        PR(258) = Format(U(24), "##0")
        PR(263) = Format(U(29), "###,###,###0.000")
        PR(259) = Format(U(25), "0.00000000e+00")
        PR(380) = Format(T(14), "0.00000000e+00")
        PR(382) = Format(T(16), "0.00000000e+00")
        PR(399) = Format(T(19), "###,##0.0000000000")
        PR(652) = Format(KEISU(1), "###,##0.0000000000")
        PR(653) = Format(KEISU(2), "###,##0.0000000000")
        PR(654) = Format(KEISU(3), "###,##0.0000000000")
        PR(655) = Format(KEISU(4), "###,##0.0000000000")
        PR(656) = Format(KEISU(5), "###,##0.0000000000")
        PR(657) = Format(KEISU(6), "###,##0.0000000000")
        PR(658) = Format(KEISU(7), "###,##0.0000000000")
        PR(659) = Format(KEISU(8), "###,##0.0000000000")
        PR(660) = Format(KEISU(9), "###,##0.0000000000")
        PR(661) = Format(KEISU(10), "###,##0.0000000000")
        PR(662) = Format(KEISU(11), "###,##0.0000000000")
        PR(663) = Format(KEISU(12), "###,##0.0000000000")
        PR(664) = Format(KEISU(13), "###,##0.0000000000")
        PR(665) = Format(KEISU(14), "###,##0.000")
        PR(666) = Format(KEISU(15), "###,##0.000")
        PR(675) = Format(LWPL, "###,##0.000")
        PR(676) = Format(LWPL1, "###,##0.000")
        PR(91) = Format(MIKAKE, "###,##0.000")
        PR(92) = Format(MIKAKER, "0.00000000e+00")
        PR(380) = Format(T(14), "0.00000000e+00")
        PR(382) = Format(T(16), "0.00000000e+00")
        PR(399) = Format(T(19), "###,##0.0000000000")
        PR(708) = Format(D(21), "###,##0.000")
        PR(709) = Format(D(22), "###,##0.000")
        ' =====================================================================


        PLANXMIN = 0
        PLANYMIN = 0
        ' Both minimums start at 0, so the result is never positive. It is the most negative
        ' coordinate among the first D(5) outline-0 points, or 0 if none is negative or D(5) is 0.
        For I = 0 To D(5) - 1
            PLANXMIN = Math.Min(PLANXMIN, X(0, I))
            PLANYMIN = Math.Min(PLANYMIN, Y(0, I))
        Next

        DWPXMIN = 0
        DWPYMIN = 0
        For I = 1 To D(13)
            For I1 = 0 To D(30 + I) - 1
                DWPXMIN = Math.Min(DWPXMIN, X(I, I1))
                DWPYMIN = Math.Min(DWPYMIN, Y(I, I1))
            Next
        Next
        ' ==========================================================================
        I = 0
        ' PageCount(0..20) are cleared because the split below adds into PageCount(1), (2) and
        ' (3).
        Do
            PageCount(I) = 0
            I = I + 1
        Loop Until I > 20


        ' ======================================
        For I = 0 To D(13) - 1
            PageCount(1) = PageCount(1) + D(31 + I)
        Next

        ' When all outline points total 12 or fewer, one layout holds everything. Otherwise whole
        ' outlines are added until their points would pass 36. With counts 20, 12 and 10, the
        ' total of 42 exceeds 12, and the running sum reaches 32 after two outlines. Adding 10
        ' would give 42, so the loop stops with PageCount(2) = 32, PageCount(3) = 2 and
        ' PageCount(0) = 1 outline left over.
        If PageCount(1) <= 12 Then
            PageCount(4) = 1
            PageCount(3) = D(13)
            PageCount(2) = PageCount(1)
        Else
            PageCount(4) = 2
            For I = 0 To D(13) - 1
                PageCount(2) = PageCount(2) + D(31 + I)
                If PageCount(2) > 36 Then
                    PageCount(2) = PageCount(2) - D(31 + I)
                    Exit For
                End If
                PageCount(3) = PageCount(3) + 1
            Next
            PageCount(0) = D(13) - PageCount(3)
        End If

        '===========================================
        QT1 = 0 : QT2 = 0
        ST1 = 0 : ST2 = 0
        ' QT1, QT2 and ST1 sum columns 2, 3 and 4 of the first D(13) rows of K or G, while ST2
        ' sums W(0, ...) in both branches. J6 is set to the first record of whichever table is
        ' used.
        If D(0) = 1 Then '定常状態
            J6 = 141 '初期値一定(K)
            For I = 0 To D(13) - 1
                QT1 = QT1 + K(I, 2)
                QT2 = QT2 + K(I, 3)
                ST1 = ST1 + K(I, 4)
                ST2 = ST2 + W(0, I)
            Next
        Else '非定常状態
            J6 = 273 '初期値一定(G)
            For I = 0 To D(13) - 1
                QT1 = QT1 + G(I, 2)
                QT2 = QT2 + G(I, 3)
                ST1 = ST1 + G(I, 4)
                ST2 = ST2 + W(0, I)
            Next
        End If

        ' The file is closed only after every read, including the bulk PR passes that read records
        ' again.
        FileClose(filenum)

        '===================================================================
        WAKUSEN = 1


        PrintPreviewControl1.Visible = True
        ' The preview starts visible, showing one page per row, and the page selector is set to
        ' page 1 below.
        PrintPreviewControl1.Columns = 1


        NumericUpDown1.Value = 1


        ' The position group boxes and their X/Y spinners start disabled.
        GroupBoxA.Enabled = False
        GroupBoxB.Enabled = False
        GroupBoxC.Enabled = False

        GroupBoxA2.Enabled = False
        GroupBoxB2.Enabled = False
        GroupBoxC2.Enabled = False

        NumericUpDownAX.Enabled = False
        NumericUpDownAY.Enabled = False
        NumericUpDownBX.Enabled = False
        NumericUpDownBY.Enabled = False
        NumericUpDownCX.Enabled = False
        NumericUpDownCY.Enabled = False

        BPNOM = 20

        ' The contents list puts a page number before each heading. When PageCount(4) is 2, every
        ' entry from §2 onward moves one page later, so 6 becomes 7 and 13 becomes 14.
        ListBox1.Items.Add("")
        ListBox1.Items.Add(" 　　　目　　　次")
        ListBox1.Items.Add("")
        ListBox1.Items.Add(" 1:§1.設計条件")
        ListBox1.Items.Add(" 1:　1.地層・地下水状態")
        ListBox1.Items.Add(" 3:　2.仮想井戸半径・形状範囲")
        ListBox1.Items.Add(" 4:　3.ウェルポイント本数及びヘッダーパイプ設置位置")

        If PageCount(4) = 1 Then
            ' D(0) only changes the wording of the section 2 heading; the page numbers are the
            ' same in both cases.
            If D(0) = 1 Then
                ListBox1.Items.Add(" 6:§2.定常状態の計算")
            Else
                ListBox1.Items.Add(" 6:§2.非定常状態の計算")
            End If

            ListBox1.Items.Add(" 6: 1.地下掘削部全体の必要揚水量")
            ListBox1.Items.Add(" 9: 2.ウェルポイント各段の必要揚水量")
            ListBox1.Items.Add("10: 3.ウェルポイントの必要本数")
            ListBox1.Items.Add("11: 4.単一井戸とみなした場合の水位低下分布")
            ListBox1.Items.Add("13:§3.揚水ポンプの選定")
        Else
            If D(0) = 1 Then
                ListBox1.Items.Add(" 7:§2.定常状態の計算")
            Else
                ListBox1.Items.Add(" 7:§2.非定常状態の計算")
            End If

            ListBox1.Items.Add(" 7: 1.地下掘削部全体の必要揚水量")
            ListBox1.Items.Add("10: 2.ウェルポイント各段の必要揚水量")
            ListBox1.Items.Add("11: 3.ウェルポイントの必要本数")
            ListBox1.Items.Add("12: 4.単一井戸とみなした場合の水位低下分布")
            ListBox1.Items.Add("14:§3.揚水ポンプの選定")
        End If

    End Sub

End Class
