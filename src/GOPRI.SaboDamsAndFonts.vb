' Prints two report pages on sediment-control dams and handles the font and option controls that
' feed the print layout. Each PrintPage handler first runs the shared page setup (PrintSetting,
' the PNO counter, grid, border, timestamp, page number, footer) and then draws its own content.
' That content comes from preformatted strings in PR and numbers in D. D(42) sets how many dam
' rows are drawn, and D(25)=1 shifts section and figure numbers from 5 to 6. The font buttons,
' checkbox and list box each end by calling PageSet so the preview picks up the changed settings.
Partial Public Class GOPRI

#Region "印刷処理"
    '-----土石流整備量算定資料-----
    Private Sub PrintDocument9_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument9.PrintPage
        ' PNO is incremented after PrintSetting and before PageNumber/PageFooter, so those helpers
        ' see the number of the page being printed now.
        Call PrintSetting(e)
        'ページ数を＋１
        PNO += 1
        '印刷範囲（グリッド）
        PrintArea(e.Graphics)
        '枠罫線
        GridLine(e.Graphics)
        'データ出力日時
        DateTime(e.Graphics)
        'ページ番号（連番）
        PageNumber(e.Graphics)
        'ページ番号 (河川名ー節略名ー元、次ー通しページ番号)
        '流域名ー節略名ー数字（00)：最終頁の総ページ
        PageFooter(e.Graphics)

        ' BPNON is printed near the bottom-left corner as processing information; everything else
        ' below is positioned from the X/Y fields set in this block.
        With e.Graphics


            '処理情報
            .DrawString(Str(BPNON), FONTAP, Brushes.Black, 20.0!, 1100.0!)

            '項目
            X5 = 116
            ' X5, X6 and X7 step right by 16 as indentation levels for the section heading,
            ' subheading and body text, which sit at Y5, Y5+32 and Y5+64/84.
            Y5 = 100
            X6 = 132
            X7 = 148
            X8 = 164
            X9 = 188

            ' D(25)=1 selects section 6 and figure 6.x; any other value gives section 5. The same
            ' test is repeated for the caption below so heading and figure numbers stay
            ' consistent.
            If D(25) = 1 Then
                .DrawString("§6.　土石流整備量", FONTAP, Brushes.Black, X5, Y5)
            Else
                .DrawString("§5.　土石流整備量", FONTAP, Brushes.Black, X5, Y5)
            End If
            .DrawString("1.　土石流整備量（砂防ダム）データ", FONTAP, Brushes.Black, X6, Y5 + 32)
            .DrawString("　対象渓流の照査地点から上流に設置されている土砂流出防止施設についてのデータ", FONTAP, Brushes.Black, X7, Y5 + 64)
            .DrawString("より土石流整備量（率）を求める。", FONTAP, Brushes.Black, X7, Y5 + 84)

            '土石流整備量（砂防ダム）データ
            GRAPPATH = GRAPPATH1
            ' GRAPPATH, X1 and Y1 are assigned just before VIEW1 is called; the caption and the
            ' table below are then positioned from Y1 (caption at 220+130=350, table top at
            ' 220+162=382).
            X1 = 250
            Y1 = 220
            Call VIEW1(e.Graphics)

            If D(25) = 1 Then
                .DrawString("図－6.1　土石流整備量（砂防ダム）データ", FONTAP, Brushes.Black, 416.0!, Y1 + 130, stringFormat01)
            Else
                .DrawString("図－5.1　土石流整備量（砂防ダム）データ", FONTAP, Brushes.Black, 416.0!, Y1 + 130, stringFormat01)
            End If

            '砂防ダム一覧
            VIEWX(1) = 104 : VIEWX(2) = 140 : VIEWX(3) = 224
            ' VIEWX(1..9) are the nine vertical rule positions, giving eight columns: a 36-wide
            ' number column followed by seven 84-wide value columns from 140 to 728.
            VIEWX(4) = 308 : VIEWX(5) = 392 : VIEWX(6) = 476
            VIEWX(7) = 560 : VIEWX(8) = 644 : VIEWX(9) = 728
            ' The header band is 68 tall (J to J3) and each dam row is 24 tall. With D(42)=3 the
            ' loop draws rules at 450, 474, 498 and 522, so J4 ends at 522 and the vertical rules
            ' run from 382 to 522. With D(42)=0 only the header is ruled.
            J = Y1 + 162
            J2 = D(42) 'NO
            .DrawLine(Pens.Black, 104, J, 728, J)
            J3 = J + 68
            For I = 0 To J2
                J4 = J3 + I * 24
                .DrawLine(Pens.Black, VIEWX(1), J4, VIEWX(9), J4)
            Next
            .DrawLine(Pens.Black, VIEWX(1), J, VIEWX(1), J3)
            For I = 1 To 9
                .DrawLine(Pens.Black, VIEWX(I), J, VIEWX(I), J4)
            Next
            ' Each header label is drawn at the midpoint of its column, e.g. (104+140)/2=122 for
            ' the number column, on three text lines at J+5, J+25 and J+49.
            .DrawString("番号", FONTAP, Brushes.Black, (VIEWX(1) + VIEWX(2)) / 2, J + 17, stringFormat01)
            .DrawString("計画堆砂", FONTAP, Brushes.Black, (VIEWX(2) + VIEWX(3)) / 2, J + 5, stringFormat01)
            .DrawString("勾配", FONTAP, Brushes.Black, (VIEWX(2) + VIEWX(3)) / 2, J + 25, stringFormat01)
            .DrawString("1/mの分母", FONTAP, Brushes.Black, (VIEWX(2) + VIEWX(3)) / 2, J + 49, stringFormat01)
            .DrawString("計画調節", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, J + 5, stringFormat01)
            .DrawString("勾配", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, J + 25, stringFormat01)
            .DrawString("1/m'の分母", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, J + 49, stringFormat01)
            .DrawString("現河床", FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, J + 5, stringFormat01)
            .DrawString("勾配", FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, J + 25, stringFormat01)
            .DrawString("1/nの分母", FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, J + 49, stringFormat01)
            .DrawString("平均", FONTAP, Brushes.Black, (VIEWX(5) + VIEWX(6)) / 2, J + 5, stringFormat01)
            .DrawString("堆砂幅", FONTAP, Brushes.Black, (VIEWX(5) + VIEWX(6)) / 2, J + 25, stringFormat01)
            .DrawString("ｂ(ｍ)", FONTAP, Brushes.Black, (VIEWX(5) + VIEWX(6)) / 2, J + 49, stringFormat01)
            .DrawString("ダム", FONTAP, Brushes.Black, (VIEWX(6) + VIEWX(7)) / 2, J + 5, stringFormat01)
            .DrawString("有効高", FONTAP, Brushes.Black, (VIEWX(6) + VIEWX(7)) / 2, J + 25, stringFormat01)
            .DrawString("ｈ(ｍ)", FONTAP, Brushes.Black, (VIEWX(6) + VIEWX(7)) / 2, J + 49, stringFormat01)
            .DrawString("河床平均", FONTAP, Brushes.Black, (VIEWX(7) + VIEWX(8)) / 2, J + 5, stringFormat01)
            .DrawString("堆積厚", FONTAP, Brushes.Black, (VIEWX(7) + VIEWX(8)) / 2, J + 25, stringFormat01)
            .DrawString("Ｄe(ｍ)", FONTAP, Brushes.Black, (VIEWX(7) + VIEWX(8)) / 2, J + 49, stringFormat01)
            .DrawString("平均", FONTAP, Brushes.Black, (VIEWX(8) + VIEWX(9)) / 2, J + 5, stringFormat01)
            .DrawString("洗掘幅", FONTAP, Brushes.Black, (VIEWX(8) + VIEWX(9)) / 2, J + 25, stringFormat01)
            .DrawString("Ｂ(ｍ)", FONTAP, Brushes.Black, (VIEWX(8) + VIEWX(9)) / 2, J + 49, stringFormat01)
            ' J5 puts the first row's text 5 below the first row rule (J3=J+68). PR holds 8
            ' strings per dam starting at index 100: PR(J6) is the number and PR(J6+1..J6+7) fill
            ' columns 2 to 8. For example, the second dam uses PR(108..115).
            J5 = J + 73
            J6 = 100
            For I = 0 To D(42) - 1 'NO
                .DrawString(PR(J6), FONTAP, Brushes.Black, (VIEWX(1) + VIEWX(2)) / 2, J5, stringFormat01)
                For I1 = 1 To 7 '7ITEMS ２．３～９．１０
                    ' Values are anchored 4 units left of each column's right rule, VIEWX(I1+2)-4,
                    ' and drawn with stringFormat02.
                    .DrawString(PR(I1 + J6), FONTAP, Brushes.Black, VIEWX(I1 + 2) - 4, J5, stringFormat02)
                Next
                J6 = J6 + 8
                J5 = J5 + 24
            Next

        End With
    End Sub

    '-----土石流整備量の照査-----
    Private Sub PrintDocument10_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument10.PrintPage
        ' The second page uses the same header sequence as the first, with its own table layout
        ' and a derivation legend.
        Call PrintSetting(e)

        'ページ数を＋１
        PNO += 1
        '印刷範囲（グリッド）
        PrintArea(e.Graphics)
        '枠罫線
        GridLine(e.Graphics)
        'データ出力日時
        DateTime(e.Graphics)
        'ページ番号（連番）
        PageNumber(e.Graphics)
        'ページ番号 (河川名ー節略名ー元、次ー通しページ番号)
        '流域名ー節略名ー数字（00)：最終頁の総ページ
        PageFooter(e.Graphics)

        With e.Graphics

            '処理情報
            .DrawString(Str(BPNON), FONTAP, Brushes.Black, 20.0!, 1100.0!)

            '項目
            X5 = 116
            Y5 = 100
            X6 = 132
            X7 = 148
            X8 = 164
            X9 = 188
            .DrawString("2.　土石流整備量（砂防ダム）の照査", FONTAP, Brushes.Black, X6, Y5)

            '土石流整備量（砂防ダム）データ
            GRAPPATH = GRAPPATH1
            X1 = 250
            ' Y1 is 130 here, so the caption sits at 250 and the table top J at 282.
            Y1 = 130
            Call VIEW1(e.Graphics)

            If D(25) = 1 Then
                .DrawString("図－6.2　土石流整備量（砂防ダム）", FONTAP, Brushes.Black, 416.0!, Y1 + 120, stringFormat01)
            Else
                .DrawString("図－5.2　土石流整備量（砂防ダム）", FONTAP, Brushes.Black, 416.0!, Y1 + 120, stringFormat01)
            End If

            '砂防ダム一覧
            VIEWX(1) = 100 : VIEWX(2) = 150 : VIEWX(3) = 250
            VIEWX(4) = 350 : VIEWX(5) = 450 : VIEWX(6) = 550
            VIEWX(7) = 634 : VIEWX(8) = 694 : VIEWX(9) = 734
            J = Y1 + 152
            ' J2 is one more than the dam count, which adds an extra ruled row for the 合計 (total)
            ' line written after the loop. With D(42)=3 the loop draws five rules, making four
            ' rows.
            J2 = D(42) + 1
            .DrawLine(Pens.Black, VIEWX(1), J, VIEWX(9), J)
            J3 = J + 68
            For I = 0 To J2
                J4 = J3 + I * 24
                .DrawLine(Pens.Black, VIEWX(1), J4, VIEWX(9), J4)
            Next
            .DrawLine(Pens.Black, VIEWX(1), J, VIEWX(1), J3)
            For I = 1 To 9
                .DrawLine(Pens.Black, VIEWX(I), J, VIEWX(I), J4)
            Next
            .DrawString("番号", FONTAP, Brushes.Black, (VIEWX(1) + VIEWX(2)) / 2, J + 17, stringFormat01)
            .DrawString("貯砂量", FONTAP, Brushes.Black, (VIEWX(2) + VIEWX(3)) / 2, J + 10, stringFormat01)
            .DrawString("V1(m  )", FONTAP, Brushes.Black, (VIEWX(2) + VIEWX(3)) / 2, J + 44, stringFormat01)
            ' The unit m³ is built as "V1(m  )" plus a separate "3" in FONTMP. The "3" is placed
            ' at the column midpoint plus half the width of "V1(m", minus 10, so it lands in the
            ' blank gap after the m.
            LINE1 = .MeasureString("V1(m", FONTAP).Width
            .DrawString("3", FONTMP, Brushes.Black, (VIEWX(2) + VIEWX(3)) / 2 + LINE1 / 2 - 10.0!, J + 42)
            .DrawString("調節量", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, J + 10, stringFormat01)
            .DrawString("V2(m  )", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, J + 44, stringFormat01)
            LINE1 = .MeasureString("V2(m", FONTAP).Width
            .DrawString("3", FONTMP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2 + LINE1 / 2 - 10.0!, J + 42)
            .DrawString("扞止量", FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, J + 10, stringFormat01)
            .DrawString("V3(m  )", FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, J + 44, stringFormat01)
            LINE1 = .MeasureString("V2(m", FONTAP).Width
            .DrawString("3", FONTMP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2 + LINE1 / 2 - 10.0!, J + 42)
            .DrawString("整備量", FONTAP, Brushes.Black, (VIEWX(5) + VIEWX(6)) / 2, J + 5, stringFormat01)
            .DrawString("V=V1+V2+V3", FONTAP, Brushes.Black, (VIEWX(5) + VIEWX(6)) / 2, J + 27, stringFormat01)
            .DrawString("(m  )", FONTAP, Brushes.Black, (VIEWX(5) + VIEWX(6)) / 2, J + 49, stringFormat01)
            LINE1 = .MeasureString("(m", FONTAP).Width
            .DrawString("3", FONTMP, Brushes.Black, (VIEWX(5) + VIEWX(6)) / 2 + LINE1 / 2 - 10.0!, J + 47)
            .DrawString("計画", FONTAP, Brushes.Black, (VIEWX(6) + VIEWX(7)) / 2, J + 5, stringFormat01)
            .DrawString("堆砂長", FONTAP, Brushes.Black, (VIEWX(6) + VIEWX(7)) / 2, J + 25, stringFormat01)
            .DrawString("Ｌ(ｍ)", FONTAP, Brushes.Black, (VIEWX(6) + VIEWX(7)) / 2, J + 49, stringFormat01)
            .DrawString("土砂", FONTAP, Brushes.Black, (VIEWX(7) + VIEWX(8)) / 2, J + 5, stringFormat01)
            .DrawString("整備率", FONTAP, Brushes.Black, (VIEWX(7) + VIEWX(8)) / 2, J + 25, stringFormat01)
            .DrawString("(％)", FONTAP, Brushes.Black, (VIEWX(7) + VIEWX(8)) / 2, J + 49, stringFormat01)
            .DrawString("判定", FONTAP, Brushes.Black, (VIEWX(8) + VIEWX(9)) / 2, J + 27, stringFormat01)
            J5 = J + 73
            ' Per-dam strings here start at PR(600) with the same stride of 8. PR(J6+1..J6+6) fill
            ' columns 2 to 7 right-aligned, and PR(J6+7), the judgment, is drawn at the midpoint
            ' of the last column.
            J6 = 600
            For I = 0 To D(42) - 1 'NO
                .DrawString(PR(J6), FONTAP, Brushes.Black, (VIEWX(1) + VIEWX(2)) / 2, J5, stringFormat01)
                For I1 = 1 To 6
                    .DrawString(PR(I1 + J6), FONTAP, Brushes.Black, VIEWX(I1 + 2) - 4, J5, stringFormat02)
                Next
                .DrawString(PR(J6 + 7), FONTAP, Brushes.Black, (VIEWX(8) + VIEWX(9)) / 2, J5, stringFormat01)
                J6 = J6 + 8
                J5 = J5 + 24
            Next
            '合計
            .DrawString("合計", FONTAP, Brushes.Black, (VIEWX(1) + VIEWX(2)) / 2, J5, stringFormat01)
            ' After the loop, J5 points at the extra row. PR(75) goes under 整備量 (right edge of
            ' column 5), PR(76) under 整備率 (right edge of column 7), and PR(77) is the overall
            ' judgment.
            .DrawString(PR(75), FONTAP, Brushes.Black, VIEWX(6) - 4, J5, stringFormat02)
            .DrawString(PR(76), FONTAP, Brushes.Black, VIEWX(8) - 4, J5, stringFormat02)
            .DrawString(PR(77), FONTAP, Brushes.Black, (VIEWX(8) + VIEWX(9)) / 2, J5, stringFormat01)

            ' The 整備率 formula is drawn as a fraction 36 below the table. LINE2 is the width of the
            ' label, and LINE3 is the padded numerator width used both to centre numerator and
            ' denominator and as the length of the fraction bar at Y5+16.
            Y5 = J5 + 36
            '------------------------- 計算 27 -----------------------------------
            LINE2 = .MeasureString("土砂整備率 ＝ ", FONTAP).Width
            LINE3 = .MeasureString(" 貯砂量＋調節量＋扞止量 ", FONTAP).Width
            .DrawString("土砂整備率 ＝ ", FONTAP, Brushes.Black, X8, Y5 + 8)
            .DrawString("貯砂量＋調節量＋扞止量", FONTAP, Brushes.Black, X8 + LINE2 + LINE3 / 2, Y5, stringFormat01)
            .DrawString("流出土砂量", FONTAP, Brushes.Black, X8 + LINE2 + LINE3 / 2, Y5 + 16, stringFormat01)
            .DrawString(" × 100（％）", FONTAP, Brushes.Black, X8 + LINE2 + LINE3, Y5 + 8)
            .DrawLine(Pens.Black, X8 + LINE2, Y5 + 16, X8 + LINE2 + LINE3, Y5 + 16)
            ' In the legend, LINE1 is the label width and LINE2 the width of the widest range
            ' text. Ranges are drawn with stringFormat02 at X7+LINE1+LINE2, and each description
            ' starts after the marker width LINE3. The rows are 20 apart, and the text of B and C
            ' continues onto a second row.
            LINE1 = .MeasureString("判定：土砂整備率　", FONTAP).Width
            LINE2 = .MeasureString("30～74％ ", FONTAP).Width
            LINE3 = .MeasureString(" ---- Ａ： ", FONTAP).Width
            ' Y5 moves down by 16 so the legend starts below the fraction's denominator rather
            ' than at its numerator line.
            Y5 = Y5 + 16
            .DrawString("判定：土砂整備率　", FONTAP, Brushes.Black, X7, Y5 + 32)
            .DrawString("0～29％", FONTAP, Brushes.Black, X7 + LINE1 + LINE2, Y5 + 32, stringFormat02)
            .DrawString(" ----　Ａ：", FONTAP, Brushes.Black, X7 + LINE1 + LINE2 + LINE3, Y5 + 32, stringFormat02)
            .DrawString("土石流による被害危険度が高い", FONTAP, Brushes.Black, X7 + LINE1 + LINE2 + LINE3, Y5 + 32)
            .DrawString("30～74％", FONTAP, Brushes.Black, X7 + LINE1 + LINE2, Y5 + 52, stringFormat02)
            .DrawString(" ----　Ｂ：", FONTAP, Brushes.Black, X7 + LINE1 + LINE2 + LINE3, Y5 + 52, stringFormat02)
            .DrawString("危険度Ａに比べて相対的な危険度は下がるが、まだ", FONTAP, Brushes.Black, X7 + LINE1 + LINE2 + LINE3, Y5 + 52)
            .DrawString("土石流による被害危険度が高い", FONTAP, Brushes.Black, X7 + LINE1 + LINE2 + LINE3, Y5 + 72)
            .DrawString("75～99％", FONTAP, Brushes.Black, X7 + LINE1 + LINE2, Y5 + 92, stringFormat02)
            .DrawString(" ----　Ｃ：", FONTAP, Brushes.Black, X7 + LINE1 + LINE2 + LINE3, Y5 + 92, stringFormat02)
            .DrawString("危険度Ｂに比べて相対的な危険度は下がるが、まだ", FONTAP, Brushes.Black, X7 + LINE1 + LINE2 + LINE3, Y5 + 92)
            .DrawString("土石流による被害の可能性はある", FONTAP, Brushes.Black, X7 + LINE1 + LINE2 + LINE3, Y5 + 112)
            .DrawString("100％以上", FONTAP, Brushes.Black, X7 + LINE1 + LINE2, Y5 + 132, stringFormat02)
            .DrawString(" ---- OK：", FONTAP, Brushes.Black, X7 + LINE1 + LINE2 + LINE3, Y5 + 132, stringFormat02)
            .DrawString("砂防ダムにより危険は回避できる", FONTAP, Brushes.Black, X7 + LINE1 + LINE2 + LINE3, Y5 + 132)

        End With
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' On every tick the picker is reset to today's date, with no time part, so the output date
        ' follows the current day.
        DateTimePickerA.Value = Today
    End Sub
    '----- FONT設定ダイアログボックス -----
    Private Sub ButtonFA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFA.Click

        'ダイアログボックスの表示
        Try
            ' The dialog's return value is not checked, so the redisplay below runs after either
            ' OK or Cancel. The two Try blocks are separate, so a dialog error still lets the
            ' redisplay run.
            FontDialogA.ShowEffects = True
            FontDialogA.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Try
            '文字の再表示
            Call PageSet()
            Call Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub ButtonFB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFB.Click

        'ダイアログボックスの表示
        Try
            ' Same flow as ButtonFA, using FontDialogB.
            FontDialogB.ShowEffects = True
            FontDialogB.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Try
            '文字の再表示
            Call PageSet()
            Call Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub ButtonFC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFC.Click

        'ダイアログボックスの表示
        Try
            ' Same flow as ButtonFA, using FontDialogC.
            FontDialogC.ShowEffects = True
            FontDialogC.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Try
            '文字の再表示
            Call PageSet()
            Call Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub CheckBoxA_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxA.CheckedChanged
        ' Both group boxes follow the checkbox together, and PageSet runs on every change, whether
        ' checking or unchecking.
        GroupBoxA.Enabled = CheckBoxA.Checked
        GroupBoxA2.Enabled = CheckBoxA.Checked
        Call PageSet()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

        ' Val parses the leading digits of the item's first two characters, e.g. "05 …" gives 5,
        ' and yields 0 when they are not numeric. Assigning a value outside the control's
        ' Minimum..Maximum raises an exception from NumericUpDown.
        NumericUpDown1.Value = Val(Strings.Left(ListBox1.SelectedItem, 2))
        Call PageSet()
    End Sub
#End Region
End Class
