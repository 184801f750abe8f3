' Prints a single table-of-contents page for a debris-flow calculation report. The PrintPage
' handler first runs the shared page setup and frame helpers. It then fills the TAB array with
' "page:heading" strings, chosen by PageCount(4) and by the values in D(38) and D(6), and records
' the last filled index in J and the row pitch in J1. Finally it walks TAB(0) through TAB(J) and
' draws each heading with its indent, a leader line and its page number. The page numbers are
' fixed text inside each string, so moving a heading within the report means editing its prefix by
' hand in every branch that lists it.
Option Strict Off
Option Explicit On
Partial Public Class GOPRI
	
    ''' <summary>
    ''' Because e.HasMorePages is never set to True here, it keeps its default of False and the
    ''' print job ends after this one contents page.
    ''' </summary>
    Private Sub PrintDocument26_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument26.PrintPage
        ' Called before any drawing on e.Graphics, so whatever it sets up on the event arguments
        ' is in place before anything on the page is painted.
        Call PrintSetting(e)

        ' PNO is not local to this method and keeps its value between calls. It is set to zero
        ' before the helper calls below, so each print of this page starts from the same value
        ' whichever page was printed before.
        PNO = 0
        ' The frame is drawn first, and in this order. The contents text is drawn only after all
        ' of it, so the text is painted on top of anything these calls put on the page.
        PrintArea(e.Graphics)

        GridLine(e.Graphics)      'グリッド 
        DateTime(e.Graphics)      '日付時間
        PageNumber(e.Graphics)    'ページ番号 
        PageFooter(e.Graphics)    'ページフッダー

        With e.Graphics
            ' For zero or positive numbers, Str adds a leading space (3 becomes " 3"), so BPNON
            ' appears slightly right of x = 20. At y = 1100 it sits below the lowest row any
            ' branch can produce (row 45 at 132 + 45 * 20 = 1032).
            .DrawString(Str(BPNON), FONTAP, Brushes.Black, 20, 1100)

            ' Each entry has the form "page:heading". The drawing loop prints the part before the
            ' first colon as the page number and the part after it as the heading text. Every
            ' entry must therefore contain a colon and have at least one character after it.
            ' Entries 0 to 5 are the same for every layout, so they are set once, before the
            ' Select.
            TAB(0) = "1:§1. 流域データ"
            TAB(1) = "1:1. 流域の代表的地質"
            TAB(2) = "1:2. 発生が予測される土石流のタイプ"
            TAB(3) = "1:3. 流域面積・降雨量デー"
            ' The page prefix moves from 1 to 2 here. None of the prefixes are computed; they are
            ' literal text and must be kept in step with the report pages by hand.
            TAB(4) = "2:4. 渓流データ"
            TAB(5) = "2:5. 土石流データ"

            ' PageCount(4) picks which optional parts appear. Going by the headings: 1 has none; 2
            ' adds channel-bend check data and gravel-collision data; 3 adds bend data only; 4
            ' adds collision data only; 5 adds the sabo-dam maintenance section; 6 has all three;
            ' 7 has bend plus maintenance; 8 has collision plus maintenance. Any other value
            ' matches no Case, so TAB from index 6 upward, J and J1 keep whatever they held
            ' before, and the loop draws those earlier values.
            Select Case PageCount(4) '土石流
                ' Base layout: the five data items end on page 2, §2 follows on page 3, and §3
                ' starts on page 4.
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
                    ' Every case repeats the same two tests to choose how the total debris-flow
                    ' volume is estimated. D(38) = 1 with D(6) <= 3 lists five formula sub-steps.
                    ' D(38) = 1 with D(6) > 3 lists a single past-record estimate. Any other D(38)
                    ' lists two road-earthwork guideline steps. Because the counts are 5, 1 and 2,
                    ' J in each case is 4 lower in the past-record branch and 3 lower in the
                    ' guideline branch than in the formula branch (case 1: 31, 27, 28).
                    If D(38) = 1 Then
                        ' The test is inclusive: D(6) = 3 still takes the five-step formula list,
                        ' while D(6) = 3.5 or 4 takes the past-record list.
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
                            ' J is the index of the last entry written, so the loop draws J + 1
                            ' rows. Here that is 32 rows, the last at y = 132 + 31 * 20 = 752.
                            J = 31
                            ' J1 is the vertical gap between rows. Every branch sets it to 20, and
                            ' the row y positions are I * J1 below the first row.
                            J1 = 20


                        Else
                            ' Only one sub-step follows "(2)" here, so every later entry sits four
                            ' slots earlier than in the formula branch. Its page prefix stays the
                            ' same.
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
                            ' 28 rows; the last is drawn at y = 132 + 27 * 20 = 672.
                            J = 27
                            J1 = 20
                        End If
                    Else
                        ' The guideline estimate has two sub-steps, so later entries sit one slot
                        ' after the past-record branch and three before the formula branch.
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
                        J = 28
                        J1 = 20
                    End If
                ' Case 2 inserts bend-check data and gravel-collision data as items 6 and 7 on
                ' page 3. This pushes §2 to page 4, and most later prefixes are one page higher
                ' than in case 1.
                Case 2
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
                    ' The same three-way estimate choice as case 1. Every entry index is two
                    ' higher because of the two extra data items.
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
                            ' Bend entries (the wave height at the bend and the whole "5."
                            ' bend-degree section on page 10) appear only in cases 2, 3, 6 and 7.
                            ' These are the cases whose item 6 is the bend-check data.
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
                            ' The impact-force section appears only in cases 2, 4, 6 and 8, the
                            ' ones that list gravel-collision data. Without bend entries (cases 4
                            ' and 8) it starts on page 11 instead of 12.
                            TAB(40) = "12:§5. 土石流による衝撃力"
                            TAB(41) = "12:1. 土石流の流体力"
                            TAB(42) = "13:2. 土石流による礫の衝突力"
                            ' 43 rows; the last is drawn at y = 132 + 42 * 20 = 972.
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
                            ' Four fewer entries than the formula branch of this case (42 - 4 =
                            ' 38).
                            J = 38
                            J1 = 20
                        End If
                    Else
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
                        ' Three fewer entries than the formula branch of this case (42 - 3 = 39).
                        J = 39
                        J1 = 20

                    End If
                ' Case 3 lists only the bend-check data as item 6. The impact-force section is
                ' absent, so the list ends with the deposition section on page 11.
                Case 3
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
                            ' 39 rows, ending at y = 132 + 38 * 20 = 892.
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
                    Else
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
                ' Case 4 lists only the gravel-collision data as item 6. With no bend section, the
                ' deposition section moves up to page 10 and impact force follows on pages 11 and
                ' 12.
                Case 4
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
                            ' Without the bend-degree section, §4 takes page 10, one page earlier
                            ' than in cases 2 and 3.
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
                    Else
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
                ' Case 5 is the case 1 layout with the sabo-dam maintenance section appended at
                ' the end on pages 10 and 11.
                Case 5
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
                            ' The maintenance section is numbered by what precedes it. It is §5 in
                            ' cases 5 and 7 and §6 in cases 6 and 8, where the impact-force
                            ' section already takes §5.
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
                    Else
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
                ' Case 6 combines both data items, the bend section, impact force and maintenance,
                ' giving the longest list of any branch.
                Case 6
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
                            ' Maintenance follows impact force here, so it becomes §6 and starts
                            ' on page 14.
                            TAB(43) = "14:§6. 土石流整備量"
                            TAB(44) = "14:1. 土石流整備量（砂防ダム）データ"
                            TAB(45) = "15:2. 土石流整備量（砂防ダム）の照査"
                            ' 45 is the highest index any branch writes, so TAB must hold at least
                            ' 46 entries. The last row lands at y = 132 + 45 * 20 = 1032.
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
                    Else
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
                ' Case 7 has bend data only, with maintenance as §5 on pages 12 and 13, right
                ' after the deposition section.
                Case 7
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
                            ' Here maintenance directly follows §4 on page 12, because this case
                            ' has no impact-force section.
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
                    Else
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
                ' Case 8 has collision data only. Impact force is §5 and maintenance is §6, and
                ' the list ends on page 14.
                Case 8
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
                            ' Maintenance follows the impact force, so it becomes §6 here on page
                            ' 13.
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

                    Else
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


            'タイトル作成
            X1 = 150
            ' X5 is the left edge for top-level "§" headings. The deeper levels are offset from it
            ' by measured text widths rather than fixed amounts.
            X5 = 130
            ' Y5 first holds the title's y position, then is moved down to become the y of row 0.
            Y5 = 100
            ' LINE1 and LINE2 are the widths of sample labels in FONTAP. They are used as indent
            ' steps, so the indents follow the font size.
            LINE1 = .MeasureString("§1.", FONTAP).Width
            LINE2 = .MeasureString("1. ", FONTAP).Width
            LINE3 = .MeasureString("(1) 流路湾曲部外湾部の水位上昇の照査　", FONTAP).Width
            ' The title is drawn at x = 425, with stringFormat01 controlling how the text sits
            ' relative to that point.
            .DrawString("目　　　次", FONTAP, Brushes.Black, 425, Y5, stringFormat01)
            Y5 = Y5 + 32

            ' Runs over TAB(0) through TAB(J) inclusive. Entries above J may still hold text from
            ' an earlier, longer layout, but they are not drawn.
            For I = 0 To J

                ' J2 is the 1-based position of the first colon, e.g. 3 in "10:5. 土石流の流下屈曲度". J3
                ' is the length of the whole entry.
                J2 = InStr(TAB(I), ":")
                J3 = Len(TAB(I))
                ' The rightmost J3 - J2 characters are everything after the colon. For the example
                ' above, DAT1 becomes "5. 土石流の流下屈曲度".
                DAT1 = Strings.Right(TAB(I), J3 - J2)
                ' The leftmost J2 - 1 characters are the page number text, "10" in the example. An
                ' entry without a colon gives J2 = 0 and a length of -1, which Strings.Left
                ' rejects with an exception.
                DAT2 = Strings.Left(TAB(I), J2 - 1)
                ' The indent is chosen from the first heading character only. "§" is the top level
                ' at X5. A half-width "(" is the second level. Everything else, including "1." and
                ' "1)" items, is the first level, so "1) 推定式" lines up with "1. " lines.
                If GetChar(DAT1, 1) = "§" Then
                    X6 = X5
                ElseIf GetChar(DAT1, 1) = "(" Then
                    ' For example, if "§1." measures 30 and "1. " measures 20, a "(1)" heading
                    ' starts at 130 + 30 + 20 = 180 and a "1." heading at 160.
                    X6 = X5 + LINE1 + LINE2
                Else
                    X6 = X5 + LINE1
                End If
                LINE4 = .MeasureString(DAT1, FONTAP).Width
                ' The leader line starts 24 units past the end of the heading text. A heading at x
                ' = 160 measuring 200 wide starts its line at 384.
                X4 = X6 + LINE4 + 24
                .DrawString(DAT1, FONTAP, Brushes.Black, X6, Y5 + I * J1)
                ' The line runs to a fixed x = 630, about 8 units below the row's top. If a
                ' heading ends beyond 606, X4 exceeds 630 and the line is drawn from X4 back to
                ' 630.
                .DrawLine(Pens.Black, X4, (Y5 + I * J1) + 8, 630, (Y5 + I * J1) + 8)

                ' The page number is drawn at x = 700 with stringFormat02 controlling its
                ' placement. DAT2 is printed as text and never parsed as a number.
                .DrawString(DAT2, FONTAP, Brushes.Black, 700, Y5 + I * J1, stringFormat02)

            Next I
        End With
    End Sub


End Class
