' Handles the PrintPage event of PrintDocument23 and draws one page of the report: the page frame,
' then a section 4 table of stream-bed parameters, then a section 5 table of debris-flow values.
' Values come from entries of the PR array, and units come from BSE2 with a raised "3" added. The
' layout is kept in variables not declared here (VIEWX, J, J1, Y5, Y2, LINE1), and each is
' overwritten as drawing proceeds. The second table's vertical position is taken from the Y5 value
' the first table leaves behind, so the sections must be drawn in this order.
Partial Public Class GOPRI

    '----------------------------------------------------------------
    'プリント設定・プレビュー
    '----------------------------------------------------------------

    Private Sub PrintDocument23_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument23.PrintPage
        ' PrintSetting receives the event arguments before anything is drawn, so all later drawing
        ' on e.Graphics happens after it.
        Call PrintSetting(e)
        '復旧２号（昭和62年総理府建設省令第１６号）
        '
        PNO = PNO + 1               '頁
        ' PNO has already been advanced, so the page helpers below see this page's number, not the
        ' previous one's.
        PrintArea(e.Graphics)       '頁設定
        GridLine(e.Graphics)        '罫線
        DateTime(e.Graphics)        '日付
        PageNumber(e.Graphics)      '頁数
        PageFooter(e.Graphics)      '　　文末
        '=================moto ===============================
        Dim myGraphic As System.Drawing.Graphics = e.Graphics
        PrintArea(e.Graphics)       '頁設定
        GridLine(e.Graphics)        '罫線
        DateTime(e.Graphics)        '日付
        PageNumber(e.Graphics)      '頁数
        PageFooter(e.Graphics)      '　　文末
        '**************************************
        myGraphic.DrawString(Str(BPNON), FONTAP, Brushes.Black, 20, 1100)   '頁数

        '////////////////////////////////////////////////////////
        '//
        X5 = 116    '140907 
        Y5 = 100

        X6 = 132
        myGraphic.DrawString("4.　渓流データ", FONTAP, Brushes.Black, X6, Y5)
        '//
        '////////////////////////////////////////////////////////
        '..................................................
        J = 132            '罫線始点
        ' 132 + 352 = 484 spans 11 rows of 32: one header row plus the ten parameter rows below.
        J1 = J + 352            '罫線終点
        VIEWX(1) = 132
        VIEWX(2) = 196
        VIEWX(3) = 460
        VIEWX(4) = 508
        VIEWX(5) = 572
        VIEWX(6) = 700
        For I = J To J1 Step 32 '罫線
            myGraphic.DrawLine(Pens.Black, VIEWX(1), I, VIEWX(6), I)
        Next
        myGraphic.DrawLine(Pens.Black, VIEWX(1), J, VIEWX(1), J1)
        ' Vertical rules are drawn at VIEWX(1) and VIEWX(3) through VIEWX(6) only, so the item
        ' column is one cell from 132 to 460 and VIEWX(2) adds no rule.
        For I = 3 To 6
            myGraphic.DrawLine(Pens.Black, VIEWX(I), J, VIEWX(I), J1)
        Next I
        '-----------------------------
        Y5 = J + 8
        Y2 = 32   'PITCH
        ' Each header is drawn at the midpoint of its column, for example (132+460)/2 = 296 for
        ' the item column, using stringFormat01.
        myGraphic.DrawString("項　　　　　　　　 目", FONTAP, Brushes.Black, (VIEWX(1) + VIEWX(3)) / 2, Y5, stringFormat01)
        myGraphic.DrawString("記号", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5, stringFormat01)
        myGraphic.DrawString("単位", FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, Y5, stringFormat01)
        myGraphic.DrawString("数　 　 値", FONTAP, Brushes.Black, (VIEWX(5) + VIEWX(6)) / 2, Y5, stringFormat01)
        '-----------------------------
        Y5 = J + 8 - Y2 * 10
        ' Y5 was set to 140 − 320 = −180, so row k sits at Y5 + 32·(10+k). For k=1 that gives −180
        ' + 352 = 172, which is 8 below the rule at 164, directly under the header row.
        myGraphic.DrawString("渓　床　勾　配", FONTAP, Brushes.Black, VIEWX(1) + 8, Y5 + Y2 * 11)
        myGraphic.DrawString("θ", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5 + Y2 * 11, stringFormat01)
        myGraphic.DrawString("度", FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, Y5 + Y2 * 11, stringFormat01)
        ' Values are anchored 8 units inside the right edge (700 − 8 = 692) with stringFormat02.
        ' Each row draws one PR entry: indices 9–16 plus 32 and 34 in this table.
        myGraphic.DrawString(PR(9), FONTAP, Brushes.Black, VIEWX(6) - 8, Y5 + Y2 * 11, stringFormat02)
        '140907 
        myGraphic.DrawString("流速計算地点上流100mの平均渓床勾配", FONTAP, Brushes.Black, VIEWX(1) + 8, Y5 + Y2 * 12)
        myGraphic.DrawString("θ1", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5 + Y2 * 12, stringFormat01)
        myGraphic.DrawString("度", FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, Y5 + Y2 * 12, stringFormat01)
        myGraphic.DrawString(PR(10), FONTAP, Brushes.Black, VIEWX(6) - 8, Y5 + Y2 * 12, stringFormat02)
        myGraphic.DrawString("流下部の平均渓床勾配", FONTAP, Brushes.Black, VIEWX(1) + 8, Y5 + Y2 * 13)
        myGraphic.DrawString("θ2", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5 + Y2 * 13, stringFormat01)
        myGraphic.DrawString("度", FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, Y5 + Y2 * 13, stringFormat01)
        myGraphic.DrawString(PR(11), FONTAP, Brushes.Black, VIEWX(6) - 8, Y5 + Y2 * 13, stringFormat02)

        '
        myGraphic.DrawString("渓床堆積土砂の容積土砂濃度", FONTAP, Brushes.Black, VIEWX(1) + 8, Y5 + Y2 * 14)
        myGraphic.DrawString("Ｃ*", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5 + Y2 * 14, stringFormat01)
        myGraphic.DrawString(PR(12), FONTAP, Brushes.Black, VIEWX(6) - 8, Y5 + Y2 * 14, stringFormat02)
        myGraphic.DrawString("渓床堆積土砂のせん断抵抗角", FONTAP, Brushes.Black, VIEWX(1) + 8, Y5 + Y2 * 15)
        myGraphic.DrawString("φ", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5 + Y2 * 15, stringFormat01)
        myGraphic.DrawString("度", FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, Y5 + Y2 * 15, stringFormat01)
        myGraphic.DrawString(PR(13), FONTAP, Brushes.Black, VIEWX(6) - 8, Y5 + Y2 * 15, stringFormat02)
        myGraphic.DrawString("堆積層の砂礫の密度", FONTAP, Brushes.Black, VIEWX(1) + 8, Y5 + Y2 * 16)
        myGraphic.DrawString("σ", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5 + Y2 * 16, stringFormat01)
        '
        LINE1 = (myGraphic.MeasureString(BSE2, FONTAP).Width) / 2 - 4  '３文字分の長さ
        ' LINE1 was just set to half the measured width of BSE2, minus 4. Because BSE2 is drawn on
        ' the column midpoint, midpoint + LINE1 lands near its right end.
        myGraphic.DrawString(BSE2, FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, Y5 + Y2 * 16, stringFormat01)
        '
        myGraphic.DrawString("3", FONTMP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2 + LINE1, Y5 + Y2 * 16 - 4)
        myGraphic.DrawString(PR(32), FONTAP, Brushes.Black, VIEWX(6) - 8, Y5 + Y2 * 16, stringFormat02)
        myGraphic.DrawString("堆積層の水の密度", FONTAP, Brushes.Black, VIEWX(1) + 8, Y5 + Y2 * 17)
        myGraphic.DrawString("ρ", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5 + Y2 * 17, stringFormat01)
        myGraphic.DrawString(BSE2, FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, Y5 + Y2 * 17, stringFormat01)
        myGraphic.DrawString("3", FONTMP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2 + LINE1, Y5 + Y2 * 17 - 4)
        myGraphic.DrawString(PR(34), FONTAP, Brushes.Black, VIEWX(6) - 8, Y5 + Y2 * 17, stringFormat02)
        myGraphic.DrawString("堆積層の砂礫の平均粒径", FONTAP, Brushes.Black, VIEWX(1) + 8, Y5 + Y2 * 18)
        myGraphic.DrawString("ｄm", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5 + Y2 * 18, stringFormat01)
        myGraphic.DrawString("ｍ", FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, Y5 + Y2 * 18, stringFormat01)
        myGraphic.DrawString(PR(14), FONTAP, Brushes.Black, VIEWX(6) - 8, Y5 + Y2 * 18, stringFormat02)
        '
        myGraphic.DrawString("堆積層の砂礫の単位体積重量", FONTAP, Brushes.Black, VIEWX(1) + 8, Y5 + Y2 * 19)
        myGraphic.DrawString("γs", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5 + Y2 * 19, stringFormat01)
        myGraphic.DrawString(BSE2, FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, Y5 + Y2 * 19, stringFormat01)
        myGraphic.DrawString("3", FONTMP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2 + LINE1, Y5 + Y2 * 19 - 4)
        myGraphic.DrawString(PR(15), FONTAP, Brushes.Black, VIEWX(6) - 8, Y5 + Y2 * 19, stringFormat02)
        myGraphic.DrawString("粗　度　係　数", FONTAP, Brushes.Black, VIEWX(1) + 8, Y5 + Y2 * 20)
        myGraphic.DrawString("ｎ", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5 + Y2 * 20, stringFormat01)
        ' The last row, k=10, is at −180 + 640 = 460, which fits inside the final cell between the
        ' rules at 452 and 484.
        myGraphic.DrawString(PR(16), FONTAP, Brushes.Black, VIEWX(6) - 8, Y5 + Y2 * 20, stringFormat02)
        '
        X5 = 116
        ' −180 + 32·22 = 524, a baseline two pitches below the last row of section 4. The heading
        ' for section 5 goes there.
        Y5 = Y5 + Y2 * 22
        X6 = 148
        myGraphic.DrawString("5.　土石流データ", FONTAP, Brushes.Black, X6, Y5)
        '..................................................
        J = Y5 + 32            '罫線始点　現在のy座標
        ' J is 524 + 32 = 556, so J1 = 684. That gives rules at 556, 588, 620, 652 and 684: a
        ' header row and three data rows.
        J1 = J + 128            '罫線終点
        VIEWX(1) = 132
        VIEWX(2) = 196
        VIEWX(3) = 460
        VIEWX(4) = 508
        VIEWX(5) = 572
        VIEWX(6) = 700
        ' The VIEWX columns above are the same as in section 4, so the two tables line up
        ' vertically.
        For I = J To J1 Step 32 '罫線
            myGraphic.DrawLine(Pens.Black, VIEWX(1), I, VIEWX(6), I)
        Next
        myGraphic.DrawLine(Pens.Black, VIEWX(1), J, VIEWX(1), J1)
        For I = 3 To 6
            myGraphic.DrawLine(Pens.Black, VIEWX(I), J, VIEWX(I), J1)
        Next I
        '-----------------------------
        Y5 = J + 8
        Y2 = 32 'PITCH

        myGraphic.DrawString("項　　　　　　　　 目", FONTAP, Brushes.Black, (VIEWX(1) + VIEWX(3)) / 2, Y5, stringFormat01)
        myGraphic.DrawString("記号", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5, stringFormat01)
        myGraphic.DrawString("単位", FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, Y5, stringFormat01)
        myGraphic.DrawString("数　 　 値", FONTAP, Brushes.Black, (VIEWX(5) + VIEWX(6)) / 2, Y5, stringFormat01)
        '-----------------------------
        '
        Y5 = J + 8 - Y2 * 10
        '
        myGraphic.DrawString("土石流の単位体積重量", FONTAP, Brushes.Black, VIEWX(1) + 8, Y5 + Y2 * 11)
        ' Y5 is now 564 − 320 = 244, and row 1 is at 244 + 352 = 596, again 8 below the first rule
        ' after the header.
        myGraphic.DrawString("ρd", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5 + Y2 * 11, stringFormat01)
        ' LINE1 is measured again here with the same string and font, so the superscript offset
        ' matches section 4.
        LINE1 = (myGraphic.MeasureString(BSE2, FONTAP).Width) / 2 - 4  '３文字分の長さ
        myGraphic.DrawString(BSE2, FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, Y5 + Y2 * 11, stringFormat01)
        myGraphic.DrawString("3", FONTMP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2 + LINE1, Y5 + Y2 * 11 - 4)
        myGraphic.DrawString(PR(17), FONTAP, Brushes.Black, VIEWX(6) - 8, Y5 + Y2 * 11, stringFormat02)
        '
        myGraphic.DrawString("平均洗掘深", FONTAP, Brushes.Black, VIEWX(1) + 8, Y5 + Y2 * 12)
        myGraphic.DrawString("Ｄe", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5 + Y2 * 12, stringFormat01)
        myGraphic.DrawString("ｍ", FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, Y5 + Y2 * 12, stringFormat01)
        myGraphic.DrawString(PR(18), FONTAP, Brushes.Black, VIEWX(6) - 8, Y5 + Y2 * 12, stringFormat02)
        myGraphic.DrawString("流動中の土石流の土砂濃度", FONTAP, Brushes.Black, VIEWX(1) + 8, Y5 + Y2 * 13)
        myGraphic.DrawString("Ｃd", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5 + Y2 * 13, stringFormat01)

        ' The concentration row takes PR(53), while the other two rows use PR(17) and PR(18).
        myGraphic.DrawString(PR(53), FONTAP, Brushes.Black, VIEWX(6) - 8, Y5 + Y2 * 13, stringFormat02)

        ' Only this local reference is cleared. The Graphics object itself still belongs to the
        ' PrintPageEventArgs.
        myGraphic = Nothing 'graphics終わり

    End Sub


End Class
