' Loads a saved record file when the GOPRI form opens and turns its contents into the strings and
' contents entries that the print preview uses. Imports System.Math lets Tan, Sin and PI below be
' used without qualification. The load handler reads a title, a name string, numeric records and
' two 40-by-8 tables from the random-access file named by savefile into R, D, B and W. It then
' formats them into PR, builds three trigonometric strings in PTEXT and picks unit suffixes. A
' layout number in PageCount(4), derived from D(19), D(25) and D(41), alone selects which list of
' page:heading strings goes into TAB. Finally the form is put into its starting view and TAB(0) to
' TAB(J) are added to ListBox1.
Imports System.Math

Partial Public Class GOPRI

    ''' <summary>
    ''' Runs on each load of the form, and its steps must stay in this order. Every read happens
    ''' between FileOpen and FileClose. The PR strings are built only after the file values are in
    ''' memory. The TAB list depends on PageCount(4), so the page-count block must run before the
    ''' Select Case that fills TAB.
    ''' </summary>
    Private Sub GOPRI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '置換/連結コマンドボタン使用時の処理
        If NEWF = 999 Then Exit Sub

        '写真のファイル名指定
        Dim GRAPPATH0 As String
        ' When NEWF is 999 the handler has already returned above, so R, D, B, W, PR and TAB keep
        ' whatever they held before. The image paths are built from the process's current working
        ' directory rather than the executable's folder, so they follow whatever directory the
        ' program was started from.
        GRAPPATH0 = System.IO.Directory.GetCurrentDirectory()
        ' Path.Combine only joins the folder and file name; nothing in this handler checks that
        ' any of the four images exists.
        GRAPPATH1 = System.IO.Path.Combine(GRAPPATH0, "Image22.jpg")
        GRAPPATH2 = System.IO.Path.Combine(GRAPPATH0, "Image4.jpg")
        GRAPPATH3 = System.IO.Path.Combine(GRAPPATH0, "Image55.jpg")
        GRAPPATH4 = System.IO.Path.Combine(GRAPPATH0, "Image66.jpg")

        'PRINTEXラベルの初期化
        '-------------------------------------
        '最初にアクセスしたいデータの場所を見つけます
        '-------------------------
        filenum = FreeFile()
        ' FreeFile hands back an unused file number. The file is opened in Random mode so each
        ' FileGet below can fetch a record by its number instead of reading in sequence. The same
        ' number stays open until FileClose further down.
        FileOpen(filenum, savefile, OpenMode.Random)
        '-----------------------------------------
        '最初にあるデータを読み込みます
        '---------------------------
        FileGet(filenum, TITLE, 1)
        ' Record 1 holds the title and record 2 the name string. Numeric data starts at record 3,
        ' which is why every numeric loop below begins at 3.
        FileGet(filenum, ComName, 2)

        For I = 3 To 1000
            ' Records 3 to 1000 are read by their own number into R, so R(n) mirrors record n.
            FileGet(filenum, R(I), I)
        Next I
        For I = 3 To 80
            ' D is filled from records 3 to 80, the same record numbers that start R, so D(n) and
            ' R(n) come from one record. D is the array this handler later tests and formats.
            FileGet(filenum, D(I), I)
        Next I
        ' J is reused here as a running base record number and later as the last TAB index; each
        ' use sets it just before it is needed.
        J = 100
        For I = 0 To 39
            For I1 = 0 To 7
                ' The 40 rows of B are packed eight records per row from record 100, so row I,
                ' column I1 sits at record 100 + 8*I + I1. For example, row 0 uses records 100 to
                ' 107 and row 39 uses 412 to 419.
                FileGet(filenum, B(I, I1), J + I1)
            Next I1
            J = J + 8
        Next I
        '斜面堆積物データ
        J = 600
        For I = 0 To 39
            For I1 = 0 To 7
                ' W uses the same eight-per-row layout from record 600, so row 0 is records 600 to
                ' 607 and row 39 ends at record 919. Both table blocks lie inside the 3 to 1000
                ' range already read into R.
                FileGet(filenum, W(I, I1), J + I1)
            Next I1
            J = J + 8
        Next I

        '--------------------------------
        LINE1 = Len(ComName)
        '文字列用変数
        PR(1) = TITLE
        ' PR is a string table indexed by record number. Slots 1 and 2 take the two text records
        ' unchanged, and LINE1 above holds the character length of ComName.
        PR(2) = ComName
        '数値変数
        For I = 3 To 1000
            ' Each record from 3 to 1000 is read again into the scalar A and formatted with
            ' grouping and three decimals, so 1234.5 becomes "1,234.500". These strings are only
            ' defaults: later steps overwrite selected D slots and the whole ranges 100 to 419 and
            ' 600 to 919.
            FileGet(filenum, A, I)
            PR(I) = Format(A, "###,##0.000")
        Next I
        '他の数値用変数
        PR(26) = Format(D(26), "0.000000E+0")
        PR(27) = Format(D(27), "0.000000E+0")
        PR(39) = Format(D(39), "###,###,##0.0")
        PR(47) = Format(D(47), "###,###,##0.00")
        PR(48) = Format(D(48), "###,###,##0.00")
        PR(49) = Format(D(49), "###,###,##0.0")
        PR(54) = Format(D(54), "###,###,##0.0")
        PR(68) = Format(D(68), "0.000000E+0")
        ' D(69) is the only value here kept at four decimals.
        PR(69) = Format(D(69), "###,##0.0000")
        PR(70) = Format(D(70), "0.000000E+0")
        PR(71) = Format(D(71), "0.000000E+0")
        PR(72) = Format(D(72), "0.000000E+0")
        PR(73) = Format(D(73), "###,###,##0.0")
        PR(75) = Format(D(75), "###,###,##0.0")
        PR(76) = Format(D(76), "###,###,##0.0")
        ' Slots not listed in this block, such as PR(40), keep the three-decimal text from the
        ' loop above.
        PR(80) = Format(D(80), "###,###,##0.0")
        '特殊な場合だけ

        '地質連番（文字A,B,C）
        Select Case D(77)
            ' D(77) is a coded choice printed as text: 1, 2 and 3 print A, B and C, and 4 prints
            ' OK. Any other value matches no case, so PR(77) keeps the numeric text written by the
            ' earlier loop.
            Case 1
                PR(77) = "A"
            Case 2
                PR(77) = "B"
            Case 3
                PR(77) = "C"
            Case 4
                PR(77) = "OK"
        End Select
        '表データ
        J = 100
        For I = 0 To 39
            ' Each B row becomes eight PR slots at the same numbers as its records. Column 0 is a
            ' whole number, columns 1 to 3 have one decimal and columns 4 to 7 have three. For row
            ' 2, J is 116 and the row fills PR(116) to PR(123).
            PR(J + 0) = Format(B(I, 0), "##0")
            PR(J + 1) = Format(B(I, 1), "###,##0.0")
            PR(J + 2) = Format(B(I, 2), "###,##0.0")
            PR(J + 3) = Format(B(I, 3), "###,##0.0")
            PR(J + 4) = Format(B(I, 4), "###,##0.000")
            PR(J + 5) = Format(B(I, 5), "###,##0.000")
            PR(J + 6) = Format(B(I, 6), "###,##0.000")
            PR(J + 7) = Format(B(I, 7), "###,##0.000")
            ' As in the read loop, J must grow by 8 per row or one row's strings would overwrite
            ' the next.
            J = J + 8
        Next I
        '斜面堆積物データ
        J = 600
        For I = 0 To 39
            ' W rows use the same slot layout from 600. Column 4 has one decimal, column 5 three
            ' and column 6 one, and column 7 holds a coded choice instead of a number.
            PR(J + 0) = Format(W(I, 0), "##0")
            PR(J + 1) = Format(W(I, 1), "###,##0.0")
            PR(J + 2) = Format(W(I, 2), "###,##0.0")
            PR(J + 3) = Format(W(I, 3), "###,##0.0")
            PR(J + 4) = Format(W(I, 4), "###,##0.0")
            PR(J + 5) = Format(W(I, 5), "###,##0.000")
            PR(J + 6) = Format(W(I, 6), "###,##0.0")
            ' Column 7 uses the same 1-to-4 code as D(77). A value outside 1 to 4 leaves PR(J + 7)
            ' holding the number text from the earlier record loop.
            Select Case W(I, 7)
                Case 1
                    PR(J + 7) = "A"
                Case 2
                    PR(J + 7) = "B"
                Case 3
                    PR(J + 7) = "C"
                Case 4
                    PR(J + 7) = "OK"
            End Select
            J = J + 8
        Next I
        'PR文字列
        PTEXT(1) = Format(Tan(D(13) * PI / 180), "##0.000")
        PTEXT(2) = Format(Tan(D(9) * PI / 180), "##0.000")
        PTEXT(3) = Format(Sin(D(9) * PI / 180), "##0.000")

        '単位の書き込み
        If D(3) = 1 Then
            '工学単位
            BSE1 = " tf " : BSE2 = " tf/m " : BSE3 = " tf/m2 "
            BSE4 = " tf/m3 " : BSE5 = " kg " : BSE6 = " kg/cm "
            BSE7 = " kg/cm2 " : BSE8 = " kg/cm3 "
        Else
            ' Any D(3) other than 1, including 0, selects this kN and N set. Both sets fill all
            ' eight BSE fields, force through force per volume, each padded with a space on both
            ' sides so it can sit directly after a number.
            BSE1 = " kN " : BSE2 = " kN/m " : BSE3 = " kN/m2 "
            BSE4 = " kN/m3 " : BSE5 = " N " : BSE6 = " N/mm "
            BSE7 = " N/mm2 " : BSE8 = " N/mm3 "
        End If

        For I = 0 To 20
            ' All 21 PageCount slots are cleared so nothing from an earlier load survives; only
            ' slot 4 is set below.
            PageCount(I) = 0
        Next I

        '計算書ページカウントのセット
        'MODEL: 傾斜度急か＝1 And 土石流単独で発生か＝1　Then
        If D(19) = 1 And D(25) = 1 Then
            'filerwトレース用か＝1　Then
            If D(41) = 1 Then
                ' PageCount(4) becomes a layout number from 1 to 8. The pair D(19), D(25) gives a
                ' base of 2 for (1,1), 1 for (2,2), 3 for (1,2) and 4 for anything else, and D(41)
                ' = 1 adds 4. For example, D(19) = 1, D(25) = 2 and D(41) = 1 give 7.
                PageCount(4) = 6
            Else
                PageCount(4) = 2
            End If
            'MODEL: 傾斜度急区間か＝2 And 土石流単独発生か＝2　Then
        ElseIf D(19) = 2 And D(25) = 2 Then
            'filerwトレース用か＝1　Then
            If D(41) = 1 Then
                PageCount(4) = 5
            Else
                PageCount(4) = 1
            End If
            'MODEL: 傾斜度急区間か＝1 And 土石流単独発生か＝2　Then
        ElseIf D(19) = 1 And D(25) = 2 Then
            'filerwトレース用か＝1　Then
            If D(41) = 1 Then
                PageCount(4) = 7
            Else
                PageCount(4) = 3
            End If
            '傾斜度急か＝2 And 土石流単独発生か＝1　Then
        Else
            'filerwトレース用か＝1　Then
            If D(41) = 1 Then
                ' This Else catches every D(19), D(25) pair not tested above, such as 2 and 1 or
                ' values other than 1 and 2, so all of them produce layout 4 or 8.
                PageCount(4) = 8
            Else
                PageCount(4) = 4
            End If
        End If

        ' All needed records are now in memory, so the file is closed before any control is
        ' changed.
        FileClose(filenum)

        ''目次印刷処理
        WAKUSEN = 1
        ' Together with WAKUSEN = 1, these settings put the form into its starting view: one
        ' preview column and the spinner at 0. The contents heading added to ListBox1 at the end
        ' is also numbered 0.
        PrintPreviewControl1.Visible = True
        PrintPreviewControl1.Columns = 1
        NumericUpDown1.Value = 0
        ''ｸﾞﾙｰﾌﾟﾎﾞｯｸｽ非表示
        GroupBoxA.Enabled = False
        ' All six group boxes are disabled, and the six NumericUpDown controls below are too, so
        ' none of them can be edited in the starting view.
        GroupBoxB.Enabled = False
        GroupBoxC.Enabled = False
        GroupBoxA2.Enabled = False
        GroupBoxB2.Enabled = False
        GroupBoxC2.Enabled = False

        ''ｸﾞﾙｰﾌﾟﾎﾞｯｸｽ非表示
        NumericUpDownAX.Enabled = False
        NumericUpDownAY.Enabled = False
        NumericUpDownBX.Enabled = False
        NumericUpDownBY.Enabled = False
        NumericUpDownCX.Enabled = False
        NumericUpDownCY.Enabled = False

        '全ページ共通 ''' 2010/06/08 追加
        '機能追加 ''' 2010/06/21 BPAGE0 → BPNOM 変更
        BPNOM = 20 ''' 2010/06/21 BPAGE0 → BPNOM 変更

        ' Each TAB entry is a page number, a colon and a heading, so "4:1. 土石流の発生条件" belongs on
        ' page 4. Entries 0 to 5 are the same in every layout, and the Select below fills the rest
        ' from index 6.
        TAB(0) = "1:§1. 流域データ"
        TAB(1) = "1:1. 流域の代表的地質"
        TAB(2) = "1:2. 発生が予測される土石流のタイプ"
        TAB(3) = "1:3. 流域面積・降雨量デー"
        TAB(4) = "2:4. 渓流データ"
        TAB(5) = "2:5. 土石流データ"
        ' The layout number picks the contents list. Layouts 5 to 8 repeat layouts 1 to 4 and add
        ' a three-entry section at the end. Layout 1 adds no data entry at index 6, layouts 2 and
        ' 6 add two, and layouts 3, 4, 7 and 8 add one, which shifts every later index.
        Select Case PageCount(4)
            Case 1
                TAB(6) = "3:§2. 土石流発生条件の照査"
                TAB(7) = "3:1. 土石流の発生条件"
                TAB(8) = "4:§3. 土石流の流動"
                TAB(9) = "4:1. 土石流の流量"
                TAB(10) = "4:(1) 土石流のピーク流量"
                TAB(11) = "4:1) 推定式"
                TAB(12) = "4:2) 水のみのピーク流量"
                TAB(13) = "4:3) 流動中の土石流の土砂濃度"
                TAB(14) = "4:4）土石流のピーク流量"
                TAB(15) = "5:(2) 総土石流の規模"
                ' Each layout uses the same two tests to choose among three versions of the volume
                ' section. D(38) = 1 with D(6) <= 3 gives five sub-entries, D(38) = 1 with a
                ' larger D(6) gives one, and any D(38) other than 1 gives two. Because the count
                ' shifts every later index, each branch ends by setting J to its own last index.
                If D(38) = 1 Then
                    'MODEL: 推定式の選択=3　Then
                    If D(6) <= 3 Then
                        TAB(16) = "5:1) 推定式"
                        TAB(17) = "5:2) 土石流による洗掘長"
                        TAB(18) = "5:3) 土石流の流下幅[現河川の川幅]"
                        TAB(19) = "5:4) 平均洗掘深"
                        TAB(20) = "5:5) 総土石流の規模"
                        '''' 本格計算ファイルで使用－完了
                        TAB(21) = "6:2. 土石流の流速"
                        TAB(22) = "7:3. 土石流の流下幅"
                        TAB(23) = "7:(1) 流下幅計算時ピーク流量"
                        TAB(24) = "7:(2) 流下幅計算時土石流のピーク流量"
                        TAB(25) = "7:(3) 流下幅"
                        TAB(26) = "8:4. 土石流の波高"
                        TAB(27) = "8:(1) 土石流の波高"
                        '''' 本格計算ファイルで使用－完了
                        TAB(28) = "9:§4. 土石流の停止・堆積範囲"
                        TAB(29) = "9:1. 土石流の停止堆積長"
                        TAB(30) = "9:2. 土石流の停止堆積幅"
                        TAB(31) = "9:3. 土石流の停止堆積高"
                        ' J marks the last TAB index filled and limits the ListBox loop at the
                        ' end. It must equal the last index assigned, or the loop would list an
                        ' entry left from an earlier load or stop short.
                        J = 31
                        ' J1 is 20 in every branch, the same value given to BPNOM above.
                        J1 = 20
                        '                    最小ページ数10'Case 1-3 ,6-8
                    Else
                        ' This version replaces the five-entry estimate with one entry, so
                        ' everything after it moves down by four and the list ends at 27 instead
                        ' of 31.
                        TAB(16) = "5:1) 過去の実績よりの推定"
                        TAB(17) = "6:2. 土石流の流速"
                        TAB(18) = "7:3. 土石流の流下幅"
                        TAB(19) = "7:(1) 流下幅計算時ピーク流量"
                        TAB(20) = "7:(2) 流下幅計算時土石流のピーク流量"
                        TAB(21) = "7:(3) 流下幅"
                        TAB(22) = "8:4. 土石流の波高"
                        TAB(23) = "8:(1) 土石流の波高"
                        TAB(24) = "9:§4. 土石流の停止・堆積範囲"
                        TAB(25) = "9:1. 土石流の停止堆積長"
                        TAB(26) = "9:2. 土石流の停止堆積幅"
                        TAB(27) = "9:3. 土石流の停止堆積高"
                        J = 27
                        J1 = 20
                    End If
                    '最小ページ数 9
                Else
                    '最小ページ数13'Case 4,9
                    TAB(16) = "5:1) 道路土工指針による推定"
                    ' With D(38) not 1 the section has two entries, so this list ends at 28, one
                    ' more than the single-entry version.
                    TAB(17) = "5:2) 土石流による洗掘長"
                    TAB(18) = "6:2. 土石流の流速"
                    TAB(19) = "7:3. 土石流の流下幅"
                    TAB(20) = "7:(1) 流下幅計算時ピーク流量"
                    TAB(21) = "7:(2) 流下幅計算時土石流のピーク流量"
                    TAB(22) = "7:(3) 流下幅"
                    TAB(23) = "8:4. 土石流の波高"
                    TAB(24) = "8:(1) 土石流の波高"
                    TAB(25) = "9:§4. 土石流の停止・堆積範囲"
                    TAB(26) = "9:1. 土石流の停止堆積長"
                    TAB(27) = "9:2. 土石流の停止堆積幅"
                    TAB(28) = "9:3. 土石流の停止堆積高"
                    J = 28
                    J1 = 20
                End If
            Case 2
                ' Layout 2 puts two extra data entries on page 3. That moves the checks and flow
                ' sections one page later than in layout 1 and adds the bend wave-height,
                ' curvature and impact sections.
                TAB(6) = "3:6. 流下屈曲度の照査データ"
                TAB(7) = "3:7. 土石流礫衝突データ"
                TAB(8) = "4:§2. 土石流発生条件の照査"
                TAB(9) = "4:1. 土石流の発生条件"
                TAB(10) = "5:§3. 土石流の流動"
                TAB(11) = "5:1. 土石流の流量"
                TAB(12) = "5:(1) 土石流のピーク流量"
                TAB(13) = "5:1) 推定式"
                TAB(14) = "5:2) 水のみのピーク流量"
                TAB(15) = "5:3) 流動中の土石流の土砂濃度"
                TAB(16) = "5:4）土石流のピーク流量"
                TAB(17) = "6:(2) 総土石流の規模"
                'MODEL: 推定式の選択=3　Then'Case 2-5 ,
                If D(38) = 1 Then
                    If D(6) <= 3 Then
                        TAB(18) = "6:1) 推定式"
                        TAB(19) = "6:2) 土石流による洗掘長"
                        TAB(20) = "6:3) 土石流の流下幅[現河川の川幅]"
                        TAB(21) = "6:4) 平均洗掘深"
                        TAB(22) = "6:5) 総土石流の規模"
                        TAB(23) = "7:2. 土石流の流速"
                        TAB(24) = "8:3. 土石流の流下幅"
                        TAB(25) = "8:(1) 流下幅計算時ピーク流量"
                        TAB(26) = "8:(2) 流下幅計算時土石流のピーク流量"
                        TAB(27) = "8:(3) 流下幅"
                        TAB(28) = "9:4. 土石流の波高"
                        TAB(29) = "9:(1) 土石流の波高"
                        TAB(30) = "9:(2) 湾曲部の波高"
                        ' Only layouts 2, 3, 6 and 7 include the curvature checks on page 10:
                        ' water-level rise, radius, central angle and an overall result.
                        TAB(31) = "10:5. 土石流の流下屈曲度"
                        TAB(32) = "10:(1) 流路湾曲部外湾部の水位上昇の照査"
                        TAB(33) = "10:(2) 流路の曲率半径の照査"
                        TAB(34) = "10:(3) 流路の中心角の照査"
                        TAB(35) = "10:(4) 総合判定"
                        TAB(36) = "11:§4. 土石流の停止・堆積範囲"
                        TAB(37) = "11:1. 土石流の停止堆積長"
                        TAB(38) = "11:2. 土石流の停止堆積幅"
                        TAB(39) = "11:3. 土石流の停止堆積高"
                        ' Impact entries appear only in layouts 2, 4, 6 and 8, the same layouts
                        ' that list impact data at TAB(6) or TAB(7).
                        TAB(40) = "12:§5. 土石流による衝撃力"
                        TAB(41) = "12:1. 土石流の流体力"
                        TAB(42) = "13:2. 土石流による礫の衝突力"
                        ' This longest branch of layout 2 fills indices 6 to 42.
                        J = 42
                        J1 = 20
                    Else
                        TAB(18) = "6:1) 過去の実績よりの推定"
                        TAB(19) = "7:2. 土石流の流速"
                        TAB(20) = "8:3. 土石流の流下幅"
                        TAB(21) = "8:(1) 流下幅計算時ピーク流量"
                        TAB(22) = "8:(2) 流下幅計算時土石流のピーク流量"
                        TAB(23) = "8:(3) 流下幅"
                        TAB(24) = "9:4. 土石流の波高"
                        TAB(25) = "9:(1) 土石流の波高"
                        TAB(26) = "9:(2) 湾曲部の波高"
                        TAB(27) = "10:5. 土石流の流下屈曲度"
                        TAB(28) = "10:(1) 流路湾曲部外湾部の水位上昇の照査"
                        TAB(29) = "10:(2) 流路の曲率半径の照査"
                        TAB(30) = "10:(3) 流路の中心角の照査"
                        TAB(31) = "10:(4) 総合判定"
                        TAB(32) = "11:§4. 土石流の停止・堆積範囲"
                        TAB(33) = "11:1. 土石流の停止堆積長"
                        TAB(34) = "11:2. 土石流の停止堆積幅"
                        TAB(35) = "11:3. 土石流の停止堆積高"
                        TAB(36) = "12:§5. 土石流による衝撃力"
                        TAB(37) = "12:1. 土石流の流体力"
                        TAB(38) = "13:2. 土石流による礫の衝突力"
                        J = 38
                        J1 = 20
                    End If
                    '最小ページ数14'Case 2-4
                Else
                    '最小ページ数18'Case 6

                    TAB(18) = "6:1) 道路土工指針による推定"
                    TAB(19) = "6:2) 土石流による洗掘長"
                    TAB(20) = "7:2. 土石流の流速"
                    TAB(21) = "8:3. 土石流の流下幅"
                    TAB(22) = "8:(1) 流下幅計算時ピーク流量"
                    TAB(23) = "8:(2) 流下幅計算時土石流のピーク流量"
                    TAB(24) = "8:(3) 流下幅"
                    TAB(25) = "9:4. 土石流の波高"
                    TAB(26) = "9:(1) 土石流の波高"
                    TAB(27) = "9:(2) 湾曲部の波高"
                    TAB(28) = "10:5. 土石流の流下屈曲度"
                    TAB(29) = "10:(1) 流路湾曲部外湾部の水位上昇の照査"
                    TAB(30) = "10:(2) 流路の曲率半径の照査"
                    TAB(31) = "10:(3) 流路の中心角の照査"
                    TAB(32) = "10:(4) 総合判定"
                    TAB(33) = "11:§4. 土石流の停止・堆積範囲"
                    TAB(34) = "11:1. 土石流の停止堆積長"
                    TAB(35) = "11:2. 土石流の停止堆積幅"
                    TAB(36) = "11:3. 土石流の停止堆積高"
                    TAB(37) = "12:§5. 土石流による衝撃力"
                    TAB(38) = "12:1. 土石流の流体力"
                    TAB(39) = "13:2. 土石流による礫の衝突力"
                    J = 39
                    J1 = 20
                End If
            Case 3
                ' Layout 3 has only the curvature data entry at index 6, so from there its indices
                ' run one lower than in layout 2. It has no impact section, so the stopping
                ' section is its last.
                TAB(6) = "3:6. 流下屈曲度の照査データ"
                TAB(7) = "4:§2. 土石流発生条件の照査"
                TAB(8) = "4:1. 土石流の発生条件"
                TAB(9) = "5:§3. 土石流の流動"
                TAB(10) = "5:1. 土石流の流量"
                TAB(11) = "5:(1) 土石流のピーク流量"
                TAB(12) = "5:1) 推定式"
                TAB(13) = "5:2) 水のみのピーク流量"
                TAB(14) = "5:3) 流動中の土石流の土砂濃度"
                TAB(15) = "5:4）土石流のピーク流量"
                TAB(16) = "6:(2) 総土石流の規模"
                'MODEL: 推定式の選択=3　Then'Case 6-8 ,
                If D(38) = 1 Then
                    'MODEL: 推定式の選択=3　Then'new
                    If D(6) <= 3 Then
                        TAB(17) = "6:1) 推定式"
                        TAB(18) = "6:2) 土石流による洗掘長"
                        TAB(19) = "6:3) 土石流の流下幅[現河川の川幅]"
                        TAB(20) = "6:4) 平均洗掘深"
                        TAB(21) = "6:5) 総土石流の規模"
                        TAB(22) = "7:2. 土石流の流速"
                        TAB(23) = "8:3. 土石流の流下幅"
                        TAB(24) = "8:(1) 流下幅計算時ピーク流量"
                        TAB(25) = "8:(2) 流下幅計算時土石流のピーク流量"
                        TAB(26) = "8:(3) 流下幅"
                        TAB(27) = "9:4. 土石流の波高"
                        TAB(28) = "9:(1) 土石流の波高"
                        TAB(29) = "9:(2) 湾曲部の波高"
                        TAB(30) = "10:5. 土石流の流下屈曲度"
                        TAB(31) = "10:(1) 流路湾曲部外湾部の水位上昇の照査"
                        TAB(32) = "10:(2) 流路の曲率半径の照査"
                        TAB(33) = "10:(3) 流路の中心角の照査"
                        TAB(34) = "10:(4) 総合判定"
                        TAB(35) = "11:§4. 土石流の停止・堆積範囲"
                        TAB(36) = "11:1. 土石流の停止堆積長"
                        TAB(37) = "11:2. 土石流の停止堆積幅"
                        TAB(38) = "11:3. 土石流の停止堆積高"
                        J = 38
                        J1 = 20
                    Else
                        TAB(17) = "6:1) 過去の実績よりの推定"
                        TAB(18) = "7:2. 土石流の流速"
                        TAB(19) = "8:3. 土石流の流下幅"
                        TAB(20) = "8:(1) 流下幅計算時ピーク流量"
                        TAB(21) = "8:(2) 流下幅計算時土石流のピーク流量"
                        TAB(22) = "8:(3) 流下幅"
                        TAB(23) = "9:4. 土石流の波高"
                        TAB(24) = "9:(1) 土石流の波高"
                        TAB(25) = "9:(2) 湾曲部の波高"
                        TAB(26) = "10:5. 土石流の流下屈曲度"
                        TAB(27) = "10:(1) 流路湾曲部外湾部の水位上昇の照査"
                        TAB(28) = "10:(2) 流路の曲率半径の照査"
                        TAB(29) = "10:(3) 流路の中心角の照査"
                        TAB(30) = "10:(4) 総合判定"
                        TAB(31) = "11:§4. 土石流の停止・堆積範囲"
                        TAB(32) = "11:1. 土石流の停止堆積長"
                        TAB(33) = "11:2. 土石流の停止堆積幅"
                        TAB(34) = "11:3. 土石流の停止堆積高"
                        J = 34
                        J1 = 20
                    End If
                    '最小ページ数12'Case 7 最小ページ数9
                Else
                    '最小ページ数12'Case 10
                    TAB(17) = "6:1) 道路土工指針による推定"
                    TAB(18) = "6:2) 土石流による洗掘長"
                    TAB(19) = "7:2. 土石流の流速"
                    TAB(20) = "8:3. 土石流の流下幅"
                    TAB(21) = "8:(1) 流下幅計算時ピーク流量"
                    TAB(22) = "8:(2) 流下幅計算時土石流のピーク流量"
                    TAB(23) = "8:(3) 流下幅"
                    TAB(24) = "9:4. 土石流の波高"
                    TAB(25) = "9:(1) 土石流の波高"
                    TAB(26) = "9:(2) 湾曲部の波高"
                    TAB(27) = "10:5. 土石流の流下屈曲度"
                    TAB(28) = "10:(1) 流路湾曲部外湾部の水位上昇の照査"
                    TAB(29) = "10:(2) 流路の曲率半径の照査"
                    TAB(30) = "10:(3) 流路の中心角の照査"
                    TAB(31) = "10:(4) 総合判定"
                    TAB(32) = "11:§4. 土石流の停止・堆積範囲"
                    TAB(33) = "11:1. 土石流の停止堆積長"
                    TAB(34) = "11:2. 土石流の停止堆積幅"
                    TAB(35) = "11:3. 土石流の停止堆積高"
                    J = 35
                    J1 = 20
                End If
            Case 4
                ' Layout 4 has only the impact data entry at index 6. It keeps the impact section
                ' but drops the bend wave-height and curvature entries, so its stopping section
                ' starts on page 10.
                TAB(6) = "3:6. 土石流礫衝突データ"
                TAB(7) = "4:§2. 土石流発生条件の照査"
                TAB(8) = "4:1. 土石流の発生条件"
                TAB(9) = "5:§3. 土石流の流動"
                TAB(10) = "5:1. 土石流の流量"
                TAB(11) = "5:(1) 土石流のピーク流量"
                TAB(12) = "5:1) 推定式"
                TAB(13) = "5:2) 水のみのピーク流量"
                TAB(14) = "5:3) 流動中の土石流の土砂濃度"
                TAB(15) = "5:4）土石流のピーク流量"
                TAB(16) = "6:(2) 総土石流の規模"
                'MODEL: 推定式の選択=3　Then
                If D(38) = 1 Then
                    If D(6) <= 3 Then
                        TAB(17) = "6:1) 推定式"
                        TAB(18) = "6:2) 土石流による洗掘長"
                        TAB(19) = "6:3) 土石流の流下幅[現河川の川幅]"
                        TAB(20) = "6:4) 平均洗掘深"
                        TAB(21) = "6:5) 総土石流の規模"
                        TAB(22) = "7:2. 土石流の流速"
                        TAB(23) = "8:3. 土石流の流下幅"
                        TAB(24) = "8:(1) 流下幅計算時ピーク流量"
                        TAB(25) = "8:(2) 流下幅計算時土石流のピーク流量"
                        TAB(26) = "8:(3) 流下幅"
                        TAB(27) = "9:4. 土石流の波高"
                        TAB(28) = "9:(1) 土石流の波高"
                        TAB(29) = "10:§4. 土石流の停止・堆積範囲"
                        TAB(30) = "10:1. 土石流の停止堆積長"
                        TAB(31) = "10:2. 土石流の停止堆積幅"
                        TAB(32) = "10:3. 土石流の停止堆積高"
                        TAB(33) = "11:§5. 土石流による衝撃力"
                        TAB(34) = "11:1. 土石流の流体力"
                        TAB(35) = "12:2. 土石流による礫の衝突力"
                        J = 35
                        J1 = 20
                    Else
                        TAB(17) = "6:1) 過去の実績よりの推定"
                        TAB(18) = "7:2. 土石流の流速"
                        TAB(19) = "8:3. 土石流の流下幅"
                        TAB(20) = "8:(1) 流下幅計算時ピーク流量"
                        TAB(21) = "8:(2) 流下幅計算時土石流のピーク流量"
                        TAB(22) = "8:(3) 流下幅"
                        TAB(23) = "9:4. 土石流の波高"
                        TAB(24) = "9:(1) 土石流の波高"
                        TAB(25) = "10:§4. 土石流の停止・堆積範囲"
                        TAB(26) = "10:1. 土石流の停止堆積長"
                        TAB(27) = "10:2. 土石流の停止堆積幅"
                        TAB(28) = "10:3. 土石流の停止堆積高"
                        TAB(29) = "11:§5. 土石流による衝撃力"
                        TAB(30) = "11:1. 土石流の流体力"
                        TAB(31) = "12:2. 土石流による礫の衝突力"
                        J = 31
                        J1 = 20
                    End If
                    '最小ページ数11'Case 11 最小ページ数8
                Else
                    '最小ページ数14'Case 12

                    TAB(17) = "6:1) 道路土工指針による推定"
                    TAB(18) = "6:2) 土石流による洗掘長"
                    TAB(19) = "7:2. 土石流の流速"
                    TAB(20) = "8:3. 土石流の流下幅"
                    TAB(21) = "8:(1) 流下幅計算時ピーク流量"
                    TAB(22) = "8:(2) 流下幅計算時土石流のピーク流量"
                    TAB(23) = "8:(3) 流下幅"
                    TAB(24) = "9:4. 土石流の波高"
                    TAB(25) = "9:(1) 土石流の波高"
                    TAB(26) = "10:§4. 土石流の停止・堆積範囲"
                    TAB(27) = "10:1. 土石流の停止堆積長"
                    TAB(28) = "10:2. 土石流の停止堆積幅"
                    TAB(29) = "10:3. 土石流の停止堆積高"
                    TAB(30) = "11:§5. 土石流による衝撃力"
                    TAB(31) = "11:1. 土石流の流体力"
                    TAB(32) = "12:2. 土石流による礫の衝突力"
                    J = 32
                    J1 = 20
                End If
            Case 5
                ' Layout 5 starts exactly like layout 1 and ends with three entries for the check
                ' dam section on pages 10 and 11. Each J here is three more than in layout 1: 34,
                ' 30 and 31 against 31, 27 and 28.
                TAB(6) = "3:§2. 土石流発生条件の照査"
                TAB(7) = "3:1. 土石流の発生条件"
                TAB(8) = "4:§3. 土石流の流動"
                TAB(9) = "4:1. 土石流の流量"
                TAB(10) = "4:(1) 土石流のピーク流量"
                TAB(11) = "4:1) 推定式"
                TAB(12) = "4:2) 水のみのピーク流量"
                TAB(13) = "4:3) 流動中の土石流の土砂濃度"
                TAB(14) = "4:4）土石流のピーク流量"
                TAB(15) = "5:(2) 総土石流の規模"
                'MODEL: 推定式の選択=3　Then
                If D(38) = 1 Then
                    If D(6) <= 3 Then
                        TAB(16) = "5:1) 推定式"
                        TAB(17) = "5:2) 土石流による洗掘長"
                        TAB(18) = "5:3) 土石流の流下幅[現河川の川幅]"
                        TAB(19) = "5:4) 平均洗掘深"
                        TAB(20) = "5:5) 総土石流の規模"
                        TAB(21) = "6:2. 土石流の流速"
                        TAB(22) = "7:3. 土石流の流下幅"
                        TAB(23) = "7:(1) 流下幅計算時ピーク流量"
                        TAB(24) = "7:(2) 流下幅計算時土石流のピーク流量"
                        TAB(25) = "7:(3) 流下幅"
                        TAB(26) = "8:4. 土石流の波高"
                        TAB(27) = "8:(1) 土石流の波高"
                        TAB(28) = "9:§4. 土石流の停止・堆積範囲"
                        TAB(29) = "9:1. 土石流の停止堆積長"
                        TAB(30) = "9:2. 土石流の停止堆積幅"
                        TAB(31) = "9:3. 土石流の停止堆積高"
                        TAB(32) = "10:§5. 土石流整備量"
                        TAB(33) = "10:1. 土石流整備量（砂防ダム）データ"
                        TAB(34) = "11:2. 土石流整備量（砂防ダム）の照査"
                        J = 34
                        J1 = 20
                    Else
                        TAB(16) = "5:1) 過去の実績よりの推定"
                        TAB(17) = "6:2. 土石流の流速"
                        TAB(18) = "7:3. 土石流の流下幅"
                        TAB(19) = "7:(1) 流下幅計算時ピーク流量"
                        TAB(20) = "7:(2) 流下幅計算時土石流のピーク流量"
                        TAB(21) = "7:(3) 流下幅"
                        TAB(22) = "8:4. 土石流の波高"
                        TAB(23) = "8:(1) 土石流の波高"
                        TAB(24) = "9:§4. 土石流の停止・堆積範囲"
                        TAB(25) = "9:1. 土石流の停止堆積長"
                        TAB(26) = "9:2. 土石流の停止堆積幅"
                        TAB(27) = "9:3. 土石流の停止堆積高"
                        TAB(28) = "10:§5. 土石流整備量"
                        TAB(29) = "10:1. 土石流整備量（砂防ダム）データ"
                        TAB(30) = "11:2. 土石流整備量（砂防ダム）の照査"
                        J = 30
                        J1 = 20
                    End If
                    '最小ページ数13'Case 7 最小ページ数10
                Else
                    '最小ページ数15'Case 8



                    TAB(16) = "5:1) 道路土工指針による推定"
                    TAB(17) = "5:2) 土石流による洗掘長"
                    TAB(18) = "6:2. 土石流の流速"
                    TAB(19) = "7:3. 土石流の流下幅"
                    TAB(20) = "7:(1) 流下幅計算時ピーク流量"
                    TAB(21) = "7:(2) 流下幅計算時土石流のピーク流量"
                    TAB(22) = "7:(3) 流下幅"
                    TAB(23) = "8:4. 土石流の波高"
                    TAB(24) = "8:(1) 土石流の波高"
                    TAB(25) = "9:§4. 土石流の停止・堆積範囲"
                    TAB(26) = "9:1. 土石流の停止堆積長"
                    TAB(27) = "9:2. 土石流の停止堆積幅"
                    TAB(28) = "9:3. 土石流の停止堆積高"
                    TAB(29) = "10:§5. 土石流整備量"
                    TAB(30) = "10:1. 土石流整備量（砂防ダム）データ"
                    TAB(31) = "11:2. 土石流整備量（砂防ダム）の照査"
                    J = 31
                    J1 = 20
                End If
            Case 6
                ' Layout 6 is layout 2 with the dam section added as §6 on pages 14 and 15, giving
                ' J values of 45, 41 and 42.
                TAB(6) = "3:6. 流下屈曲度の照査データ"
                TAB(7) = "3:7. 土石流礫衝突データ"
                TAB(8) = "4:§2. 土石流発生条件の照査"
                TAB(9) = "4:1. 土石流の発生条件"
                TAB(10) = "5:§3. 土石流の流動"
                TAB(11) = "5:1. 土石流の流量"
                TAB(12) = "5:(1) 土石流のピーク流量"
                TAB(13) = "5:1) 推定式"
                TAB(14) = "5:2) 水のみのピーク流量"
                TAB(15) = "5:3) 流動中の土石流の土砂濃度"
                TAB(16) = "5:4）土石流のピーク流量"
                TAB(17) = "6:(2) 総土石流の規模"
                'MODEL: 推定式の選択=3　Then
                If D(38) = 1 Then
                    If D(6) <= 3 Then
                        TAB(18) = "6:1) 推定式"
                        TAB(19) = "6:2) 土石流による洗掘長"
                        TAB(20) = "6:3) 土石流の流下幅[現河川の川幅]"
                        TAB(21) = "6:4) 平均洗掘深"
                        TAB(22) = "6:5) 総土石流の規模"
                        TAB(23) = "7:2. 土石流の流速"
                        TAB(24) = "8:3. 土石流の流下幅"
                        TAB(25) = "8:(1) 流下幅計算時ピーク流量"
                        TAB(26) = "8:(2) 流下幅計算時土石流のピーク流量"
                        TAB(27) = "8:(3) 流下幅"
                        TAB(28) = "9:4. 土石流の波高"
                        TAB(29) = "9:(1) 土石流の波高"
                        TAB(30) = "9:(2) 湾曲部の波高"
                        TAB(31) = "10:5. 土石流の流下屈曲度"
                        TAB(32) = "10:(1) 流路湾曲部外湾部の水位上昇の照査"
                        TAB(33) = "10:(2) 流路の曲率半径の照査"
                        TAB(34) = "10:(3) 流路の中心角の照査"
                        TAB(35) = "10:(4) 総合判定"
                        TAB(36) = "11:§4. 土石流の停止・堆積範囲"
                        TAB(37) = "11:1. 土石流の停止堆積長"
                        TAB(38) = "11:2. 土石流の停止堆積幅"
                        TAB(39) = "11:3. 土石流の停止堆積高"
                        TAB(40) = "12:§5. 土石流による衝撃力"
                        TAB(41) = "12:1. 土石流の流体力"
                        TAB(42) = "13:2. 土石流による礫の衝突力"
                        TAB(43) = "14:§6. 土石流整備量"
                        TAB(44) = "14:1. 土石流整備量（砂防ダム）データ"
                        TAB(45) = "15:2. 土石流整備量（砂防ダム）の照査"
                        J = 45
                        J1 = 20
                    Else
                        TAB(18) = "6:1) 過去の実績よりの推定"
                        TAB(19) = "7:2. 土石流の流速"
                        TAB(20) = "8:3. 土石流の流下幅"
                        TAB(21) = "8:(1) 流下幅計算時ピーク流量"
                        TAB(22) = "8:(2) 流下幅計算時土石流のピーク流量"
                        TAB(23) = "8:(3) 流下幅"
                        TAB(24) = "9:4. 土石流の波高"
                        TAB(25) = "9:(1) 土石流の波高"
                        TAB(26) = "9:(2) 湾曲部の波高"
                        TAB(27) = "10:5. 土石流の流下屈曲度"
                        TAB(28) = "10:(1) 流路湾曲部外湾部の水位上昇の照査"
                        TAB(29) = "10:(2) 流路の曲率半径の照査"
                        TAB(30) = "10:(3) 流路の中心角の照査"
                        TAB(31) = "10:(4) 総合判定"
                        TAB(32) = "11:§4. 土石流の停止・堆積範囲"
                        TAB(33) = "11:1. 土石流の停止堆積長"
                        TAB(34) = "11:2. 土石流の停止堆積幅"
                        TAB(35) = "11:3. 土石流の停止堆積高"
                        TAB(36) = "12:§5. 土石流による衝撃力"
                        TAB(37) = "12:1. 土石流の流体力"
                        TAB(38) = "13:2. 土石流による礫の衝突力"
                        TAB(39) = "14:§6. 土石流整備量"
                        TAB(40) = "14:1. 土石流整備量（砂防ダム）データ"
                        TAB(41) = "15:2. 土石流整備量（砂防ダム）の照査"
                        J = 41
                        J1 = 20
                    End If
                    '最小ページ数16'Case 9 最小ページ数13
                Else
                    '最小ページ数18'Case 12
                    TAB(18) = "6:1) 道路土工指針による推定"
                    TAB(19) = "6:2) 土石流による洗掘長"
                    TAB(20) = "7:2. 土石流の流速"
                    TAB(21) = "8:3. 土石流の流下幅"
                    TAB(22) = "8:(1) 流下幅計算時ピーク流量"
                    TAB(23) = "8:(2) 流下幅計算時土石流のピーク流量"
                    TAB(24) = "8:(3) 流下幅"
                    TAB(25) = "9:4. 土石流の波高"
                    TAB(26) = "9:(1) 土石流の波高"
                    TAB(27) = "9:(2) 湾曲部の波高"
                    TAB(28) = "10:5. 土石流の流下屈曲度"
                    TAB(29) = "10:(1) 流路湾曲部外湾部の水位上昇の照査"
                    TAB(30) = "10:(2) 流路の曲率半径の照査"
                    TAB(31) = "10:(3) 流路の中心角の照査"
                    TAB(32) = "10:(4) 総合判定"
                    TAB(33) = "11:§4. 土石流の停止・堆積範囲"
                    TAB(34) = "11:1. 土石流の停止堆積長"
                    TAB(35) = "11:2. 土石流の停止堆積幅"
                    TAB(36) = "11:3. 土石流の停止堆積高"
                    TAB(37) = "12:§5. 土石流による衝撃力"
                    TAB(38) = "12:1. 土石流の流体力"
                    TAB(39) = "13:2. 土石流による礫の衝突力"
                    TAB(40) = "14:§6. 土石流整備量"
                    TAB(41) = "14:1. 土石流整備量（砂防ダム）データ"
                    TAB(42) = "15:2. 土石流整備量（砂防ダム）の照査"
                    J = 42
                    J1 = 20
                End If
            Case 7
                ' Layout 7 is layout 3 with the dam section added as §5 on pages 12 and 13,
                ' numbered 5 because layout 3 has no impact section.
                TAB(6) = "3:6. 流下屈曲度の照査データ"
                TAB(7) = "4:§2. 土石流発生条件の照査"
                TAB(8) = "4:1. 土石流の発生条件"
                TAB(9) = "5:§3. 土石流の流動"
                TAB(10) = "5:1. 土石流の流量"
                TAB(11) = "5:(1) 土石流のピーク流量"
                TAB(12) = "5:1) 推定式"
                TAB(13) = "5:2) 水のみのピーク流量"
                TAB(14) = "5:3) 流動中の土石流の土砂濃度"
                TAB(15) = "5:4）土石流のピーク流量"
                TAB(16) = "6:(2) 総土石流の規模"
                'MODEL: 推定式の選択=3　Then
                If D(38) = 1 Then
                    If D(6) <= 3 Then
                        TAB(17) = "6:1) 推定式"
                        TAB(18) = "6:2) 土石流による洗掘長"
                        TAB(19) = "6:3) 土石流の流下幅[現河川の川幅]"
                        TAB(20) = "6:4) 平均洗掘深"
                        TAB(21) = "6:5) 総土石流の規模"
                        TAB(22) = "7:2. 土石流の流速"
                        TAB(23) = "8:3. 土石流の流下幅"
                        TAB(24) = "8:(1) 流下幅計算時ピーク流量"
                        TAB(25) = "8:(2) 流下幅計算時土石流のピーク流量"
                        TAB(26) = "8:(3) 流下幅"
                        TAB(27) = "9:4. 土石流の波高"
                        TAB(28) = "9:(1) 土石流の波高"
                        TAB(29) = "9:(2) 湾曲部の波高"
                        TAB(30) = "10:5. 土石流の流下屈曲度"
                        TAB(31) = "10:(1) 流路湾曲部外湾部の水位上昇の照査"
                        TAB(32) = "10:(2) 流路の曲率半径の照査"
                        TAB(33) = "10:(3) 流路の中心角の照査"
                        TAB(34) = "10:(4) 総合判定"
                        TAB(35) = "11:§4. 土石流の停止・堆積範囲"
                        TAB(36) = "11:1. 土石流の停止堆積長"
                        TAB(37) = "11:2. 土石流の停止堆積幅"
                        TAB(38) = "11:3. 土石流の停止堆積高"
                        TAB(39) = "12:§5. 土石流整備量"
                        TAB(40) = "12:1. 土石流整備量（砂防ダム）データ"
                        TAB(41) = "13:2. 土石流整備量（砂防ダム）の照査"
                        J = 41
                        J1 = 20
                    Else
                        TAB(17) = "6:1) 過去の実績よりの推定"
                        TAB(18) = "7:2. 土石流の流速"
                        TAB(19) = "8:3. 土石流の流下幅"
                        TAB(20) = "8:(1) 流下幅計算時ピーク流量"
                        TAB(21) = "8:(2) 流下幅計算時土石流のピーク流量"
                        TAB(22) = "8:(3) 流下幅"
                        TAB(23) = "9:4. 土石流の波高"
                        TAB(24) = "9:(1) 土石流の波高"
                        TAB(25) = "9:(2) 湾曲部の波高"
                        TAB(26) = "10:5. 土石流の流下屈曲度"
                        TAB(27) = "10:(1) 流路湾曲部外湾部の水位上昇の照査"
                        TAB(28) = "10:(2) 流路の曲率半径の照査"
                        TAB(29) = "10:(3) 流路の中心角の照査"
                        TAB(30) = "10:(4) 総合判定"
                        TAB(31) = "11:§4. 土石流の停止・堆積範囲"
                        TAB(32) = "11:1. 土石流の停止堆積長"
                        TAB(33) = "11:2. 土石流の停止堆積幅"
                        TAB(34) = "11:3. 土石流の停止堆積高"
                        TAB(35) = "12:§5. 土石流整備量"
                        TAB(36) = "12:1. 土石流整備量（砂防ダム）データ"
                        TAB(37) = "13:2. 土石流整備量（砂防ダム）の照査"
                        J = 37
                        J1 = 20
                    End If
                    '最小ページ数14'Case 11 最小ページ数11
                Else
                    '最小ページ数16'Case 12

                    TAB(17) = "6:1) 道路土工指針による推定"
                    TAB(18) = "6:2) 土石流による洗掘長"
                    TAB(19) = "7:2. 土石流の流速"
                    TAB(20) = "8:3. 土石流の流下幅"
                    TAB(21) = "8:(1) 流下幅計算時ピーク流量"
                    TAB(22) = "8:(2) 流下幅計算時土石流のピーク流量"
                    TAB(23) = "8:(3) 流下幅"
                    TAB(24) = "9:4. 土石流の波高"
                    TAB(25) = "9:(1) 土石流の波高"
                    TAB(26) = "9:(2) 湾曲部の波高"
                    TAB(27) = "10:5. 土石流の流下屈曲度"
                    TAB(28) = "10:(1) 流路湾曲部外湾部の水位上昇の照査"
                    TAB(29) = "10:(2) 流路の曲率半径の照査"
                    TAB(30) = "10:(3) 流路の中心角の照査"
                    TAB(31) = "10:(4) 総合判定"
                    TAB(32) = "11:§4. 土石流の停止・堆積範囲"
                    TAB(33) = "11:1. 土石流の停止堆積長"
                    TAB(34) = "11:2. 土石流の停止堆積幅"
                    TAB(35) = "11:3. 土石流の停止堆積高"
                    TAB(36) = "12:§5. 土石流整備量"
                    TAB(37) = "12:1. 土石流整備量（砂防ダム）データ"
                    TAB(38) = "13:2. 土石流整備量（砂防ダム）の照査"
                    J = 38
                    J1 = 20
                End If
            Case 8
                ' Layout 8 is layout 4 with the dam section added as §6 on pages 13 and 14, giving
                ' J values of 38, 34 and 35.
                TAB(6) = "3:6. 土石流礫衝突データ"
                TAB(7) = "4:§2. 土石流発生条件の照査"
                TAB(8) = "4:1. 土石流の発生条件"
                TAB(9) = "5:§3. 土石流の流動"
                TAB(10) = "5:1. 土石流の流量"
                TAB(11) = "5:(1) 土石流のピーク流量"
                TAB(12) = "5:1) 推定式"
                TAB(13) = "5:2) 水のみのピーク流量"
                TAB(14) = "5:3) 流動中の土石流の土砂濃度"
                TAB(15) = "5:4）土石流のピーク流量"
                TAB(16) = "6:(2) 総土石流の規模"
                'MODEL: 推定式の選択=3　Then
                If D(38) = 1 Then
                    'MODEL: 推定式の選択=3　Then'new
                    If D(6) <= 3 Then
                        TAB(17) = "6:1) 推定式"
                        TAB(18) = "6:2) 土石流による洗掘長"
                        TAB(19) = "6:3) 土石流の流下幅[現河川の川幅]"
                        TAB(20) = "6:4) 平均洗掘深"
                        TAB(21) = "6:5) 総土石流の規模"
                        TAB(22) = "7:2. 土石流の流速"
                        TAB(23) = "8:3. 土石流の流下幅"
                        TAB(24) = "8:(1) 流下幅計算時ピーク流量"
                        TAB(25) = "8:(2) 流下幅計算時土石流のピーク流量"
                        TAB(26) = "8:(3) 流下幅"
                        TAB(27) = "9:4. 土石流の波高"
                        TAB(28) = "9:(1) 土石流の波高"
                        TAB(29) = "10:§4. 土石流の停止・堆積範囲"
                        TAB(30) = "10:1. 土石流の停止堆積長"
                        TAB(31) = "10:2. 土石流の停止堆積幅"
                        TAB(32) = "10:3. 土石流の停止堆積高"
                        TAB(33) = "11:§5. 土石流による衝撃力"
                        TAB(34) = "11:1. 土石流の流体力"
                        TAB(35) = "12:2. 土石流による礫の衝突力"
                        TAB(36) = "13:§6. 土石流整備量"
                        TAB(37) = "13:1. 土石流整備量（砂防ダム）データ"
                        TAB(38) = "14:2. 土石流整備量（砂防ダム）の照査"
                        J = 38
                        J1 = 20
                    Else
                        TAB(17) = "6:1) 過去の実績よりの推定"
                        TAB(18) = "7:2. 土石流の流速"
                        TAB(19) = "8:3. 土石流の流下幅"
                        TAB(20) = "8:(1) 流下幅計算時ピーク流量"
                        TAB(21) = "8:(2) 流下幅計算時土石流のピーク流量"
                        TAB(22) = "8:(3) 流下幅"
                        TAB(23) = "9:4. 土石流の波高"
                        TAB(24) = "9:(1) 土石流の波高"
                        TAB(25) = "10:§4. 土石流の停止・堆積範囲"
                        TAB(26) = "10:1. 土石流の停止堆積長"
                        TAB(27) = "10:2. 土石流の停止堆積幅"
                        TAB(28) = "10:3. 土石流の停止堆積高"
                        TAB(29) = "11:§5. 土石流による衝撃力"
                        TAB(30) = "11:1. 土石流の流体力"
                        TAB(31) = "12:2. 土石流による礫の衝突力"
                        TAB(32) = "13:§6. 土石流整備量"
                        TAB(33) = "13:1. 土石流整備量（砂防ダム）データ"
                        TAB(34) = "14:2. 土石流整備量（砂防ダム）の照査"
                        J = 34
                        J1 = 20
                    End If
                    '最小ページ数14'Case 12 最小ページ数12
                Else
                    '最小ページ数17'Case 16
                    TAB(17) = "6:1) 道路土工指針による推定"
                    TAB(18) = "6:2) 土石流による洗掘長"
                    TAB(19) = "7:2. 土石流の流速"
                    TAB(20) = "8:3. 土石流の流下幅"
                    TAB(21) = "8:(1) 流下幅計算時ピーク流量"
                    TAB(22) = "8:(2) 流下幅計算時土石流のピーク流量"
                    TAB(23) = "8:(3) 流下幅"
                    TAB(24) = "9:4. 土石流の波高"
                    TAB(25) = "9:(1) 土石流の波高"
                    TAB(26) = "10:§4. 土石流の停止・堆積範囲"
                    TAB(27) = "10:1. 土石流の停止堆積長"
                    TAB(28) = "10:2. 土石流の停止堆積幅"
                    TAB(29) = "10:3. 土石流の停止堆積高"
                    TAB(30) = "11:§5. 土石流による衝撃力"
                    TAB(31) = "11:1. 土石流の流体力"
                    TAB(32) = "12:2. 土石流による礫の衝突力"
                    TAB(33) = "13:§6. 土石流整備量"
                    TAB(34) = "13:1. 土石流整備量（砂防ダム）データ"
                    TAB(35) = "14:2. 土石流整備量（砂防ダム）の照査"
                    J = 35
                    J1 = 20
                End If
        End Select

        ' A blank line, the contents heading numbered 0 and another blank line go in before the
        ' entries. ListBox1 is not cleared in this handler, so these items are only appended.
        ListBox1.Items.Add("")
        ListBox1.Items.Add("0:  ***   目　　　次   ***")
        ListBox1.Items.Add("")
        ' TAB(0) to TAB(J) are listed in order, so the J chosen above decides how many entries
        ' appear. For example, layout 1 with D(38) = 1 and D(6) <= 3 lists 32 entries.
        For I = 0 To J
            ListBox1.Items.Add(TAB(I))
        Next I

    End Sub
End Class
