' Two print-page handlers each draw one page of a debris-flow report: section 4 (stopping and
' deposition length, width and height) and section 5 (fluid force). Each handler calls
' PrintSetting, advances the shared page counter PNO, and draws the page frame, grid, date, page
' number and footer. It then writes Japanese text and formulas at fixed coordinates, filling in
' values already held in PR and D. The shared fields X5–X9 act as indent columns and Y5 as a
' running vertical cursor, while LINE1–LINE5 hold measured string widths that position
' superscripts, exponents and fraction parts. PTEXT slots are reused as scratch strings for the
' substituted formula lines.
Partial Public Class GOPRI

    Private Sub PrintDocument7_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument7.PrintPage
        Call PrintSetting(e)
        ' The shared counter goes up once for each PrintPage event this document raises.
        PNO = PNO + 1
        PrintArea(e.Graphics)       'プリントエリア枠印刷
        GridLine(e.Graphics)    '方眼出力
        DateTime(e.Graphics)        '作成日時
        PageNumber(e.Graphics)      '頁番印刷
        PageFooter(e.Graphics)  'BOSAI-3

        Dim g As Graphics = e.Graphics

        ' BPNON is printed at a fixed spot near the bottom-left of the page, outside the Y5 flow.
        g.DrawString(Str(BPNON), FONTAP, Brushes.Black, 20.0F, 1100.0F)
        ' The columns step 16 units apart (116, 132, 148, 164), and X9 = 188 is the left edge of
        ' the symbol legend blocks. Y5 restarts at 100 on every page.
        X5 = 116 : Y5 = 100
        X6 = 132 : X7 = 148 : X8 = 164 : X9 = X8 + 24

        g.DrawString("§4.　土石流の停止・堆積範囲", FONTAP, Brushes.Black, X5, Y5)
        g.DrawString("1.　土石流の停止堆積長", FONTAP, Brushes.Black, X6, Y5 + 32)

        g.DrawString("  土石流の停止堆積長は、堆積値の地形条件、土石流流量及び後続流流量とその継", FONTAP, Brushes.Black, X7, Y5 + 64)
        g.DrawString("続時間によって異なるが、昭和51年9月小豆島に発生した土石流の調査から、導かれた", FONTAP, Brushes.Black, X7, Y5 + 84)
        g.DrawString("推定式により停止長を求める。", FONTAP, Brushes.Black, X7, Y5 + 104)

        Dim Wsiz As SizeF

        ' LINE1 is the width of the left side up to the "＝", so later lines that start with "＝ "
        ' at X8+LINE1 line up under the first formula's equals sign. LINE2 runs past the "＝ " and
        ' lines up the right-hand sides.
        Wsiz = g.MeasureString("logＬ ", FONTAP) : LINE1 = Wsiz.Width
        Wsiz = g.MeasureString("logＬ ＝ ", FONTAP) : LINE2 = Wsiz.Width
        Wsiz = g.MeasureString(" 0.42・log ", FONTAP) : LINE3 = Wsiz.Width
        Y5 = Y5 + 136
        g.DrawString("logＬ ＝ 0.42・log（tanθ×Ｑr）＋ 0.935 　より", FONTAP, Brushes.Black, X8, Y5)
        g.DrawString("Ｌ ＝ ", FONTAP, Brushes.Black, X8 + LINE2, Y5 + 32, stringFormat02)
        g.DrawString("exp[ 0.42・log（tanθ×Ｑr）＋ 0.935 ] 　として", FONTAP, Brushes.Black, X8 + LINE2, Y5 + 32)

        ' D(11) is taken as degrees and converted to radians before Tan. For example, 10° gives
        ' tan ≈ 0.1763, which is formatted to "0.176".
        PTEXT(25) = Format(Math.Tan(D(11) * Math.PI / 180), "##0.000")
        ' Builds the substituted form of the formula from the tangent above and PR(39), the value
        ' shown in place of Ｑr. The result printed below comes from PR(62) and is not recomputed
        ' here.
        PTEXT(24) = "exp[ 0.42 × log(" & PTEXT(25) & " × " & PR(39) & " ) ＋ 0.935 ]"
        g.DrawString("＝ ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 56)
        g.DrawString(PTEXT(24), FONTAP, Brushes.Black, X8 + LINE2, Y5 + 56)

        g.DrawString("＝ " & PR(62) & " ｍ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 80)

        Y5 = Y5 + 112

        g.DrawString("ここに、", FONTAP, Brushes.Black, X9 - 16, Y5)
        g.DrawString("Ｌ", FONTAP, Brushes.Black, X9 + 55, Y5, stringFormat02)
        g.DrawString("：土石流の停止堆積長（ｍ)", FONTAP, Brushes.Black, X9 + 58, Y5)
        g.DrawString("θ", FONTAP, Brushes.Black, X9 + 55, Y5 + 20, stringFormat02)
        g.DrawString("：渓床勾配（度）", FONTAP, Brushes.Black, X9 + 58, Y5 + 20)
        g.DrawString("Ｑr", FONTAP, Brushes.Black, X9 + 55, Y5 + 40, stringFormat02)
        g.DrawString("：土石流の全量（m　）", FONTAP, Brushes.Black, X9 + 58, Y5 + 40)

        ' The legend text leaves a blank after "m". Measuring up to that blank lets the smaller
        ' FONTMP "3" fall into the gap, drawn 2 units higher as a cube superscript.
        Wsiz = g.MeasureString("：土石流の全量（m ", FONTAP) : LINE1 = Wsiz.Width
        g.DrawString("3", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 + 38)

        Y5 = Y5 + 72

        g.DrawString("2.　土石流の停止堆積幅", FONTAP, Brushes.Black, X6, Y5)

        ' When D(4) is 1, the sand-gravel layout is used: a figure plus Ba = 30·Qsp^1/2. Any other
        ' value selects the mud-flow text with Ba = 3·Qsp^1/2. Both paths leave Y5 below their
        ' legend for section 3.
        If (D(4) = 1) Then

            ' GRAPPATH, X1 and Y1 are shared fields set just before VIEW1 is called with the page
            ' graphics. The caption at Y1+160 and the 192-unit advance of Y5 leave room below that
            ' drawing.
            GRAPPATH = GRAPPATH4 : X1 = 250 : Y1 = Y5 + 30 : VIEW1(e.Graphics)

            g.DrawString("図－4.1　土石流の停止・堆積範囲", FONTAP, Brushes.Black, 400.0F, Y1 + 160, stringFormat01)

            Y5 = Y5 + 192

            g.DrawString("砂礫型土石流の堆積幅は、土石流の停止堆積開始より、扇状の平面形状を呈して堆積する。", FONTAP, Brushes.Black, X7, Y5 + 32)

            Wsiz = g.MeasureString("Ｂa ", FONTAP) : LINE1 = Wsiz.Width
            Wsiz = g.MeasureString("Ｂa ＝ ", FONTAP) : LINE2 = Wsiz.Width
            Wsiz = g.MeasureString("30Ｑsp", FONTAP) : LINE3 = Wsiz.Width

            Y5 = Y5 + 64
            g.DrawString("Ｂa ＝ 30Ｑsp", FONTAP, Brushes.Black, X8, Y5)
            ' The "1/2" exponent goes right after "Ｂa ＝ 30Ｑsp" (LINE2 + LINE3) and 2 units higher,
            ' so it reads as a power of Ｑsp.
            g.DrawString("1/2", FONTMP, Brushes.Black, X8 + LINE2 + LINE3, Y5 - 2)

            Y5 = Y5 + 24

            PTEXT(26) = " 30 × " & PR(48)

            ' LINE3 is re-measured on the substituted text. The "1/2" then follows the number in
            ' PR(48) rather than the symbol. Because this line starts at X8+LINE1 with "＝ ",
            ' adding LINE2 lands it at the same offset.
            Wsiz = g.MeasureString(PTEXT(26), FONTAP) : LINE3 = Wsiz.Width

            g.DrawString("＝ " & PTEXT(26), FONTAP, Brushes.Black, X8 + LINE1, Y5)
            g.DrawString("1/2", FONTMP, Brushes.Black, X8 + LINE2 + LINE3, Y5 - 2)

            ' PR(63) supplies the width result. The same slot is printed in the mud-flow branch.
            g.DrawString("＝ " & PR(63) & " ｍ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 24)

            Y5 = Y5 + 56

            g.DrawString("ここに、", FONTAP, Brushes.Black, X9 - 16, Y5)
            g.DrawString("Ｂa", FONTAP, Brushes.Black, X9 + 55, Y5, stringFormat02)
            g.DrawString("：土石流の停止堆積幅（ｍ)", FONTAP, Brushes.Black, X9 + 58, Y5)
            g.DrawString("Ｑsp", FONTAP, Brushes.Black, X9 + 55, Y5 + 20, stringFormat02)
            g.DrawString("：土石流のピーク流量（m  /sec）", FONTAP, Brushes.Black, X9 + 58, Y5 + 20)
            Wsiz = g.MeasureString("：土石流のピーク流量（m ", FONTAP) : LINE1 = Wsiz.Width
            g.DrawString("3", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 + 18)

            Y5 = Y5 + 52

        Else
            g.DrawString("  泥流型土石流の堆積幅は、砂礫型と異なり河道を流下しながら堆積する性質がある。", FONTAP, Brushes.Black, X7, Y5 + 32)
            ' Spaces are left after "３Ｑsp" so the small " 1/2 " drawn next can sit in the gap, 2
            ' units above the text line.
            g.DrawString("従って、自然水路の川幅（Ｂa）がＢa≧３Ｑsp   であれば、この河道に沿って流れ停", FONTAP, Brushes.Black, X7, Y5 + 52)

            Wsiz = g.MeasureString("従って、自然水路の川幅（Ｂa）がＢa≧３Ｑsp", FONTAP) : LINE1 = Wsiz.Width
            g.DrawString(" 1/2 ", FONTMP, Brushes.Black, X7 + LINE1, Y5 + 50)

            g.DrawString("止する。", FONTAP, Brushes.Black, X7, Y5 + 72)

            Wsiz = g.MeasureString("Ｂa ", FONTAP) : LINE1 = Wsiz.Width
            Wsiz = g.MeasureString("Ｂa ＝ ", FONTAP) : LINE2 = Wsiz.Width
            Wsiz = g.MeasureString("３Ｑsp ", FONTAP) : LINE3 = Wsiz.Width

            ' The three text lines above take 20 units each, so Y5 moves past them before the
            ' formula.
            Y5 = Y5 + 104
            g.DrawString("Ｂa ＝ ３Ｑsp", FONTAP, Brushes.Black, X8, Y5)
            g.DrawString("1/2", FONTMP, Brushes.Black, X8 + LINE2 + LINE3, Y5 - 2)

            Y5 = Y5 + 24

            PTEXT(26) = " 3 × " & PR(48)

            Wsiz = g.MeasureString(PTEXT(26), FONTAP) : LINE3 = Wsiz.Width

            g.DrawString("＝ " & PTEXT(26), FONTAP, Brushes.Black, X8 + LINE1, Y5)
            ' The exponent sits after the substituted "3 × PR(48)" text, using the same LINE2 +
            ' LINE3 placement as the symbolic line.
            g.DrawString(" 1/2 ", FONTMP, Brushes.Black, X8 + LINE2 + LINE3, Y5 - 2)

            g.DrawString("＝ " & PR(63) & " ｍ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 24)

            Y5 = Y5 + 56

            g.DrawString("ここに、", FONTAP, Brushes.Black, X9 - 16, Y5)
            g.DrawString("Ｂa", FONTAP, Brushes.Black, X9 + 55, Y5, stringFormat02)
            g.DrawString("：土石流の堆積幅（ｍ)", FONTAP, Brushes.Black, X9 + 58, Y5)
            g.DrawString("Ｑsp", FONTAP, Brushes.Black, X9 + 55, Y5 + 20, stringFormat02)
            g.DrawString("：土石流のピーク流量（m  /sec）", FONTAP, Brushes.Black, X9 + 58, Y5 + 20)

            Wsiz = g.MeasureString("：土石流のピーク流量（m ", FONTAP) : LINE1 = Wsiz.Width

            g.DrawString("3", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 + 18)

            Y5 = Y5 + 52
        End If

        ' Section 3 is shared by both branches and begins wherever the chosen branch left Y5.
        g.DrawString("3.　土石流の停止堆積高", FONTAP, Brushes.Black, X6, Y5)

        g.DrawString("  土石流の停止堆積高は、先端部の堆積高のみならず、後続流による土砂堆積高も検", FONTAP, Brushes.Black, X7, Y5 + 32)
        g.DrawString("討する必要があるが、一般的には先頭高≧後続流高であるので先頭高に留意する。", FONTAP, Brushes.Black, X7, Y5 + 52)

        Wsiz = g.MeasureString("Ｈa ", FONTAP) : LINE1 = Wsiz.Width
        Wsiz = g.MeasureString("Ｈa ＝ ", FONTAP) : LINE2 = Wsiz.Width
        Wsiz = g.MeasureString("Ｈd ", FONTAP) : LINE3 = Wsiz.Width
        Y5 = Y5 + 84
        g.DrawString("Ｈa ＝ Ｈd", FONTAP, Brushes.Black, X8, Y5)
        ' Only PR(64) is printed here. Ｈa is shown equal to the wave height Ｈd, with no further
        ' computation.
        g.DrawString("＝ " & PR(64) & " ｍ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 20)

        Y5 = Y5 + 52
        g.DrawString("ここに、", FONTAP, Brushes.Black, X9 - 16, Y5)
        g.DrawString("Ｈa", FONTAP, Brushes.Black, X9 + 55, Y5, stringFormat02)
        g.DrawString("：土石流の停止堆積高（ｍ)", FONTAP, Brushes.Black, X9 + 58, Y5)
        g.DrawString("Ｈd", FONTAP, Brushes.Black, X9 + 55, Y5 + 20, stringFormat02)
        g.DrawString("：土石流の波高（ｍ)", FONTAP, Brushes.Black, X9 + 58, Y5 + 20)

        ' Clearing the local reference leaves the Graphics object to the print event that supplied
        ' it.
        g = Nothing
    End Sub
    Private Sub PrintDocument8_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument8.PrintPage
        Call PrintSetting(e)
        PNO = PNO + 1
        PrintArea(e.Graphics) : GridLine(e.Graphics) : DateTime(e.Graphics) : PageNumber(e.Graphics) : PageFooter(e.Graphics)

        Dim g As Graphics = e.Graphics
        g.DrawString(Str(BPNON), FONTAP, Brushes.Black, 20.0F, 1100.0F)

        X5 = 116 : Y5 = 100
        X6 = 132 : X7 = 148 : X8 = 164 : X9 = X8 + 24

        g.DrawString("§5.　土石流による衝撃力", FONTAP, Brushes.Black, X5, Y5)
        g.DrawString("1.　土石流の流体力", FONTAP, Brushes.Black, X6, Y5 + 32)

        Y5 = Y5 + 64

        Dim Wsiz As SizeF

        ' LINE2 plus LINE4 (the width of "α ") mark the left end of the ρd/ｇ fraction bar, and
        ' LINE3 gives its length. The numerator and denominator are drawn at the bar's midpoint,
        ' 16 units apart, with the bar between them.
        Wsiz = g.MeasureString("Ｆd ", FONTAP) : LINE1 = Wsiz.Width
        Wsiz = g.MeasureString("Ｆd ＝ ", FONTAP) : LINE2 = Wsiz.Width
        Wsiz = g.MeasureString(" ρd ", FONTAP) : LINE3 = Wsiz.Width
        Wsiz = g.MeasureString("α ", FONTAP) : LINE4 = Wsiz.Width
        Wsiz = g.MeasureString(" Ｈd・Ｖ ", FONTAP) : LINE5 = Wsiz.Width

        g.DrawString("Ｆd ＝ α", FONTAP, Brushes.Black, X8, Y5 + 8)
        g.DrawString(" ρd ", FONTAP, Brushes.Black, X8 + LINE2 + LINE4 + LINE3 / 2, Y5, stringFormat01)
        g.DrawString(" ｇ ", FONTAP, Brushes.Black, X8 + LINE2 + LINE4 + LINE3 / 2, Y5 + 16, stringFormat01)
        g.DrawLine(Pens.Black, X8 + LINE2 + LINE4, Y5 + 16, X8 + LINE2 + LINE4 + LINE3, Y5 + 16)
        g.DrawString(" Ｈd・Ｖ ", FONTAP, Brushes.Black, X8 + LINE2 + LINE4 + LINE3, Y5 + 8)
        ' The squared exponent goes after " Ｈd・Ｖ " and is raised 2 units above the line.
        g.DrawString("2", FONTMP, Brushes.Black, X8 + LINE2 + LINE4 + LINE3 + LINE5, Y5 + 6)

        Y5 = Y5 + 40

        ' PTEXT(27) substitutes PR(59) and PR(57) for Ｈd and Ｖ. The coefficient PR(66) and the
        ' numerator PR(17) are placed separately.
        PTEXT(27) = " × " & PR(59) & " × " & PR(57) & " "
        Wsiz = g.MeasureString(" " & PR(17) & " ", FONTAP)

        ' The fraction bar takes the wider of the numerator and the fixed " 9.8 " denominator. A
        ' short value such as "1.8" falls back to the 9.8 width, so the bar always spans both
        ' numbers.
        If (Wsiz.Width > g.MeasureString(" 9.8 ", FONTAP).Width) Then
            LINE3 = g.MeasureString(" " & PR(17) & " ", FONTAP).Width
        Else
            LINE3 = g.MeasureString(" 9.8 ", FONTAP).Width
        End If

        ' LINE4 is re-measured on PR(66) with " × ", so the numeric fraction starts after the
        ' coefficient value rather than after "α ".
        LINE4 = g.MeasureString("" & PR(66) & " × ", FONTAP).Width
        LINE5 = g.MeasureString(PTEXT(27), FONTAP).Width

        g.DrawString("＝ " & PR(66) & " × ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 8)
        g.DrawString(" " & PR(17) & " ", FONTAP, Brushes.Black, X8 + LINE2 + LINE4 + LINE3 / 2, Y5, stringFormat01)
        g.DrawString(" 9.8 ", FONTAP, Brushes.Black, X8 + LINE2 + LINE4 + LINE3 / 2, Y5 + 16, stringFormat01)
        g.DrawLine(Pens.Black, X8 + LINE2 + LINE4, Y5 + 16, X8 + LINE2 + LINE4 + LINE3, Y5 + 16)
        g.DrawString(PTEXT(27), FONTAP, Brushes.Black, X8 + LINE2 + LINE4 + LINE3, Y5 + 8)
        g.DrawString("2", FONTMP, Brushes.Black, X8 + LINE2 + LINE4 + LINE3 + LINE5, Y5 + 6)

        Y5 = Y5 + 40

        ' PR(67) is the printed force result. BSE1 supplies the unit text here and in the legend.
        g.DrawString("＝ " & PR(67) & " " & BSE1, FONTAP, Brushes.Black, X8 + LINE1, Y5)
        Y5 = Y5 + 32
        g.DrawString("ここに、", FONTAP, Brushes.Black, X9 - 16, Y5)
        g.DrawString("Ｆd", FONTAP, Brushes.Black, X9 + 55, Y5, stringFormat02)
        g.DrawString("：土石流による流体力（" & BSE1 & ")", FONTAP, Brushes.Black, X9 + 58, Y5)
        g.DrawString("α", FONTAP, Brushes.Black, X9 + 55, Y5 + 20, stringFormat02)
        g.DrawString("：力を受ける側の形状による係数", FONTAP, Brushes.Black, X9 + 58, Y5 + 20)
        g.DrawString("ρ", FONTAP, Brushes.Black, X9 + 55, Y5 + 40, stringFormat02)
        g.DrawString("：土石流の単位体積重量（" & BSE2 & "  ）", FONTAP, Brushes.Black, X9 + 58, Y5 + 40)
        ' The superscript "3" is placed after the BSE2 unit text, within the spaces left before
        ' "）".
        LINE1 = g.MeasureString("：土石流の単位体積重量（" & BSE2, FONTAP).Width
        g.DrawString("3", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 + 38)
        g.DrawString("ｇ", FONTAP, Brushes.Black, X9 + 55, Y5 + 60, stringFormat02)
        g.DrawString("：重力の加速度（ｍ/sec　）", FONTAP, Brushes.Black, X9 + 58, Y5 + 60)
        LINE1 = g.MeasureString("：重力の加速度（ｍ/sec", FONTAP).Width
        g.DrawString("2", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 + 58)
        g.DrawString("Ｈd", FONTAP, Brushes.Black, X9 + 55, Y5 + 80, stringFormat02)
        g.DrawString("：土石流の波高（ｍ)", FONTAP, Brushes.Black, X9 + 58, Y5 + 80)
        g.DrawString("Ｖ", FONTAP, Brushes.Black, X9 + 55, Y5 + 100, stringFormat02)
        g.DrawString("：土石流の流速（ｍ/sec）", FONTAP, Brushes.Black, X9 + 58, Y5 + 100)
        ' This closing note goes at Y5+132, below the six 20-unit legend rows.
        g.DrawString("  土石流の流体力は、渓床よりＨd/2の高さの所に、水平に作用する。", FONTAP, Brushes.Black, X7, Y5 + 132)

        g = Nothing
    End Sub

End Class
