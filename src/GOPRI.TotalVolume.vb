' Prints the total debris-flow volume section of a report page, choosing one of three layouts from
' shared numeric inputs and filling them with preformatted value strings. The PrintPage handler
' first runs the shared page setup and frame routines, then writes formula text at absolute
' positions, advancing the running Y5 cursor after each block. D(38) and D(6) select the method:
' the product Qr = Le·B·De, a per-geology rate times area, or 2000 times the peak flow. Numbers
' appear only as PR entries joined into text, so the page does no arithmetic, and PTEXT entries
' carry assembled lines from one step to a later one.
Partial Public Class GOPRI

    Private Sub PrintDocument5_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument5.PrintPage
        ' PrintSetting receives the event args before anything is drawn, so whatever page setup it
        ' performs is in place for all drawing below.
        Call PrintSetting(e)
        Dim g As System.Drawing.Graphics '描画する場所を指定
        Dim sz As System.Drawing.SizeF
        ' PNO goes up by one on every PrintPage call, and PageNumber draws it. It therefore counts
        ' pages actually printed.
        PNO = PNO + 1
        ' The frame, grid, date, page number and footer are drawn first, so the section text drawn
        ' later lies on top of them; each routine gets the same Graphics from the event.
        Call PrintArea(e.Graphics)
        Call GridLine(e.Graphics)
        Call DateTime(e.Graphics)
        Call PageNumber(e.Graphics)
        Call PageFooter(e.Graphics)
        g = e.Graphics
        ' Str adds a leading space for non-negative values, so BPNON lands one space to the right
        ' of the fixed point (20, 1100) near the page bottom.
        g.DrawString(Str(BPNON), FONTAP, Brushes.Black, 20, 1100)  '保存した時のページ数

        ''' テープルの設定
        X5 = 116
        ' Y5 is the single vertical cursor for the whole section: every block draws relative to it
        ' and then advances it, so adding a line means enlarging a later increment or the
        ' following blocks overlap. In the small-area layout it goes 100, then 132 for item 1, 244
        ' for the legend and 336 for item 2.
        Y5 = 100

        ' Indent columns: X6 for headings, X7 for body text, X8 for formula lines and X9 for the
        ' legend block, whose symbols sit at X9+55 and whose descriptions start at X9+58.
        X6 = 132 : X7 = 148 : X8 = 164 : X9 = 188

        g.DrawString("　（2）　総土石流の規模", FONTAP, Brushes.Black, X6, Y5)
        ' D(38) equal to 1 selects the basin-area layouts; any other value falls through to the
        ' road earthwork guideline layout at the bottom. The test is an exact Double comparison,
        ' so the stored value must be exactly 1.
        If (D(38) = 1.0#) Then

            ' D(6) is the value the headings describe as basin area in km²: up to and including 3
            ' prints the Le·B·De formula, anything larger prints the record-based rate method.
            If (D(6) <= 3.0#) Then

                Y5 = Y5 + 32
                g.DrawString("　　 1）　推定式（流域面積が３km  以下の場合）", FONTAP, Brushes.Black, X6, Y5)
                ' Superscripts are built by hand: the main string leaves blank spaces after 'km',
                ' the prefix ending at 'km' is measured, and the small FONTMP '2' is drawn at that
                ' width, 2 units higher. Editing the text before the marker means editing the
                ' measured string to match, or the digit lands in the wrong place.
                sz = g.MeasureString("　　 1）　推定式（流域面積が３km", FONTAP)
                LINE1 = sz.Width
                g.DrawString("2", FONTMP, Brushes.Black, X6 + LINE1, Y5 - 2)
                g.DrawString("  土石流による土石流の全量は", FONTAP, Brushes.Black, X7, Y5 + 32)
                g.DrawString("  　　Ｑr＝Ｌe・Ｂ・Ｄe", FONTAP, Brushes.Black, X7, Y5 + 56)
                g.DrawString("  で示せる。", FONTAP, Brushes.Black, X7, Y5 + 80)
                ' The 112-unit step clears the heading at Y5 plus the three body lines drawn at
                ' +32, +56 and +80.
                Y5 = Y5 + 112
                g.DrawString("ここに、", FONTAP, Brushes.Black, X9 - 16, Y5)
                g.DrawString("Ｑr", FONTAP, Brushes.Black, X9 + 55, Y5, stringFormat02)
                g.DrawString("：土石流の全量（m  ）", FONTAP, Brushes.Black, X9 + 58, Y5)
                sz = g.MeasureString("：土石流の全量（m ", FONTAP)
                LINE1 = sz.Width
                g.DrawString("3", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 - 2)
                g.DrawString("Ｌe", FONTAP, Brushes.Black, X9 + 55, Y5 + 20, stringFormat02)
                g.DrawString("：土石流による洗掘長（ｍ）", FONTAP, Brushes.Black, X9 + 58, Y5 + 20)
                g.DrawString("Ｂ", FONTAP, Brushes.Black, X9 + 55, Y5 + 40, stringFormat02)
                g.DrawString("：土石流の流下幅[現河川の川幅]（ｍ）", FONTAP, Brushes.Black, X9 + 58, Y5 + 40)
                g.DrawString("Ｄe", FONTAP, Brushes.Black, X9 + 55, Y5 + 60, stringFormat02)
                g.DrawString("：平均洗掘深（ｍ）", FONTAP, Brushes.Black, X9 + 58, Y5 + 60)
                Y5 = Y5 + 92
                g.DrawString("　　 2）　土石流による洗掘長：Ｌe（ｍ）", FONTAP, Brushes.Black, X6, Y5)
                ' LINE1 is the width of 'Ｌe ', so the continuation lines that begin with '＝' are
                ' indented by that width and line up under the first line's equals sign.
                sz = g.MeasureString("Ｌe ", FONTAP)
                LINE1 = sz.Width
                sz = g.MeasureString("Ｌe ＝ ", FONTAP)
                LINE2 = sz.Width
                ' LINE3 is the width up to '３Ａ1 ', which is where the '1/2' exponent is placed, 4
                ' units above the baseline.
                sz = g.MeasureString("Ｌe ＝ ３Ａ1 ", FONTAP)
                LINE3 = sz.Width

                Y5 = Y5 + 32
                g.DrawString("Ｌe ＝ ３Ａ1　　 × 1,000", FONTAP, Brushes.Black, X8, Y5)
                g.DrawString("1/2", FONTMP, Brushes.Black, X8 + LINE3, Y5 - 4)
                Y5 = Y5 + 24
                ' PTEXT(10) holds only the left part so that its measured width puts the '1/2'
                ' right after PR(7); with PR(7) as '0.45' the line reads '＝ 3 × 0.45', then the
                ' exponent, then '× 1,000'.
                PTEXT(10) = "＝ 3 × " & PR(7)
                g.DrawString(PTEXT(10) & "　   × 1,000", FONTAP, Brushes.Black, X8 + LINE1, Y5)
                sz = g.MeasureString(PTEXT(10), FONTAP)
                LINE4 = sz.Width
                g.DrawString("1/2", FONTMP, Brushes.Black, X8 + LINE1 + LINE4, Y5 - 2)
                Y5 = Y5 + 24
                ' PR(54) is the Le result shown here and is reused as the first factor of the Qr
                ' product under item 5, so both places show the same string.
                g.DrawString("＝ " & PR(54) & " ｍ", FONTAP, Brushes.Black, X8 + LINE1, Y5)
                Y5 = Y5 + 12

                g.DrawString("ここに、", FONTAP, Brushes.Black, X9 - 16, Y5 + 20)   '計算式
                g.DrawString("Ｌe", FONTAP, Brushes.Black, X9 + 55, Y5 + 20, stringFormat02)
                g.DrawString("：土石流による洗掘長（ｍ）", FONTAP, Brushes.Black, X9 + 58, Y5 + 20)
                g.DrawString("Ａ1", FONTAP, Brushes.Black, X9 + 55, Y5 + 40, stringFormat02)
                g.DrawString("：照査地点より上流の渓床勾配10°以上の流域面積（km  ）", FONTAP, Brushes.Black, X9 + 58, Y5 + 40)
                sz = g.MeasureString("：照査地点より上流の渓床勾配10°以上の流域面積（km", FONTAP)
                LINE1 = sz.Width
                g.DrawString("2", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 + 38)
                Y5 = Y5 + 72
                g.DrawString("　　 3）　土石流の流下幅[現河川の川幅]：Ｂ（ｍ）", FONTAP, Brushes.Black, X6, Y5)
                Y5 = Y5 + 32
                ' The B block repeats the Le layout: LINE1 aligns the '＝' lines and LINE3 places
                ' the '1/2' exponent after '３Ｑp'.
                sz = g.MeasureString("Ｂ ", FONTAP)
                LINE1 = sz.Width
                sz = g.MeasureString("Ｂ ＝ ", FONTAP)
                LINE2 = sz.Width
                sz = g.MeasureString("Ｂ ＝ ３Ｑp ", FONTAP)
                LINE3 = sz.Width
                g.DrawString("Ｂ ＝ ３Ｑp ", FONTAP, Brushes.Black, X8, Y5)
                g.DrawString("1/2", FONTMP, Brushes.Black, X8 + LINE3, Y5 - 2)
                Y5 = Y5 + 24
                ' PR(47) is shown as Qp and PR(52) as the resulting B, which item 5 reuses as the
                ' middle factor.
                PTEXT(11) = "＝ 3 × " & PR(47)
                g.DrawString(PTEXT(11), FONTAP, Brushes.Black, X8 + LINE1, Y5)
                sz = g.MeasureString(PTEXT(11), FONTAP)
                LINE4 = sz.Width
                g.DrawString("1/2", FONTMP, Brushes.Black, X8 + LINE1 + LINE4, Y5 - 2)
                Y5 = Y5 + 24
                g.DrawString("＝ " & PR(52) & " ｍ", FONTAP, Brushes.Black, X8 + LINE1, Y5)
                Y5 = Y5 + 12
                g.DrawString("ここに、", FONTAP, Brushes.Black, X9 - 16, Y5 + 20)   '計算式
                g.DrawString("Ｂ", FONTAP, Brushes.Black, X9 + 55, Y5 + 20, stringFormat02)
                g.DrawString("：土石流の流下幅[現河川の川幅]（ｍ）", FONTAP, Brushes.Black, X9 + 58, Y5 + 20)
                g.DrawString("Ｑp", FONTAP, Brushes.Black, X9 + 55, Y5 + 40, stringFormat02)
                g.DrawString("：水のみのピーク流量（m  /sec）", FONTAP, Brushes.Black, X9 + 58, Y5 + 40)
                sz = g.MeasureString("：水のみのピーク流量（m ", FONTAP)
                LINE1 = sz.Width
                g.DrawString("3", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 + 38)
                Y5 = Y5 + 72
                g.DrawString("　　 4）　平均洗掘深：Ｄe（ｍ）", FONTAP, Brushes.Black, X6, Y5)
                g.DrawString("　     平均洗掘深は、渓流の地域性によって、渓床堆積物の量が異なるため推定値による。", FONTAP, Brushes.Black, X7, Y5 + 32)
                ' De has no formula on this page; PR(55) is printed directly as the estimated
                ' value and reused as the last factor of Qr.
                g.DrawString("Ｄe ＝ " & PR(55) & " ｍ", FONTAP, Brushes.Black, X8, Y5 + 64)
                Y5 = Y5 + 96
                g.DrawString("　　 5）　総土石流の規模：Ｑr（m  ）", FONTAP, Brushes.Black, X6, Y5)
                ' The cubic '3' here sits 4 units left of the measured end of 'm', tighter than
                ' the other cubic markers in this branch.
                sz = g.MeasureString("　　 5）　総土石流の規模：Ｑr（m", FONTAP)
                LINE4 = sz.Width
                g.DrawString("3", FONTMP, Brushes.Black, X6 + LINE4 - 4, Y5 - 2)
                Y5 = Y5 + 32
                sz = g.MeasureString("Ｑr ", FONTAP)
                LINE1 = sz.Width
                sz = g.MeasureString("Ｑr ＝ ", FONTAP)
                LINE2 = sz.Width
                g.DrawString("Ｑr ＝ Ｌe × Ｂ × Ｄe", FONTAP, Brushes.Black, X8, Y5)
                ' The product line repeats PR(54), PR(52) and PR(55) in Le × B × De order, and
                ' PR(39) is printed as the total; nothing is multiplied here, so the factors and
                ' total shown are exactly the strings supplied.
                PTEXT(12) = PR(54) & " × " & PR(52) & " × " & PR(55)
                g.DrawString("＝ " & PTEXT(12), FONTAP, Brushes.Black, X8 + LINE1, Y5 + 20)
                ' Measuring '＝ PR(39) m' without the trailing space places the cubic '3' right
                ' after the 'm' of the drawn line.
                sz = g.MeasureString("＝ " & PR(39) & " m", FONTAP)
                LINE4 = sz.Width
                g.DrawString("＝ " & PR(39) & " m ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 40)
                g.DrawString("3", FONTMP, Brushes.Black, X8 + LINE1 + LINE4, Y5 + 38)

            Else
                ' Larger basins get a record-based estimate: a per-unit-area rate chosen by
                ' geology, multiplied by the area.
                Y5 = Y5 + 32
                g.DrawString("　　 1）　過去の実績よりの推定（流域面積が３km  以上の場合）", FONTAP, Brushes.Black, X6, Y5)
                sz = g.MeasureString("　　 1）　過去の実績よりの推定（流域面積が３km", FONTAP)
                LINE1 = sz.Width
                g.DrawString("2", FONTMP, Brushes.Black, X6 + LINE1 - 4, Y5 - 2)
                g.DrawString("  土石流による土石流の全量は地域の地質により推定する。", FONTAP, Brushes.Black, X7, Y5 + 32)
                Y5 = Y5 + 64
                ' D(5) selects the geology text: 1 granite, 2 volcanic ejecta, 3 Tertiary strata,
                ' 4 fracture zone, 5 other. Each case prints the range and adopted mean, measuring
                ' separately for the '3' and the '2' superscripts, and stores that mean in
                ' PTEXT(13) as text, so code 3 stores '70,000'.
                Select Case D(5)
                    Case 1.0#
                        g.DrawString("  　　花崗岩地帯： 50,000 ～ 150,000 ｍ  ／km  ／１洪水より", FONTAP, Brushes.Black, X7, Y5)
                        sz = g.MeasureString("  　　花崗岩地帯： 50,000 ～ 150,000 ｍ", FONTAP)
                        LINE1 = sz.Width
                        g.DrawString("3", FONTMP, Brushes.Black, X7 + LINE1, Y5 - 2)
                        sz = g.MeasureString("  　　花崗岩地帯： 50,000 ～ 150,000 ｍ  ／km", FONTAP)
                        LINE1 = sz.Width
                        g.DrawString("2", FONTMP, Brushes.Black, X7 + LINE1, Y5 - 2)
                        g.DrawString("  　　平均値として ｑr＝100,000 ｍ  ／km  ／１洪水を採用する。", FONTAP, Brushes.Black, X7, Y5 + 20)
                        sz = g.MeasureString("  　　平均値として ｑr＝100,000 ｍ", FONTAP)
                        LINE1 = sz.Width
                        g.DrawString("3", FONTMP, Brushes.Black, X7 + LINE1, Y5 + 18)
                        sz = g.MeasureString("  　　平均値として ｑr＝100,000 ｍ  ／km", FONTAP)
                        LINE1 = sz.Width
                        g.DrawString("2", FONTMP, Brushes.Black, X7 + LINE1, Y5 + 18)
                        PTEXT(13) = "100,000"
                    Case 2.0#
                        g.DrawString("  　　火山噴出物地帯： 80,000 ～ 200,000 ｍ  ／km  ／１洪水より", FONTAP, Brushes.Black, X7, Y5)
                        sz = g.MeasureString("  　　火山噴出物地帯： 80,000 ～ 200,000 ｍ", FONTAP)
                        LINE1 = sz.Width
                        g.DrawString("3", FONTMP, Brushes.Black, X7 + LINE1, Y5 - 2)
                        sz = g.MeasureString("  　　火山噴出物地帯： 80,000 ～ 200,000 ｍ  ／km", FONTAP)
                        LINE1 = sz.Width
                        g.DrawString("2", FONTMP, Brushes.Black, X7 + LINE1, Y5 - 2)
                        g.DrawString("  　　平均値として ｑr＝140,000 ｍ  ／km  ／１洪水を採用する。", FONTAP, Brushes.Black, X7, Y5 + 20)
                        sz = g.MeasureString("  　　平均値として ｑr＝140,000 ｍ", FONTAP)
                        LINE1 = sz.Width
                        g.DrawString("3", FONTMP, Brushes.Black, X7 + LINE1, Y5 + 18)
                        sz = g.MeasureString("  　　平均値として ｑr＝140,000 ｍ  ／km", FONTAP)
                        LINE1 = sz.Width
                        g.DrawString("2", FONTMP, Brushes.Black, X7 + LINE1, Y5 + 18)
                        PTEXT(13) = "140,000"
                    Case 3.0#
                        g.DrawString("  　　第３紀層地帯： 40,000 ～ 100,000 ｍ  ／km  ／１洪水より", FONTAP, Brushes.Black, X7, Y5)
                        sz = g.MeasureString("  　　第３紀層地帯： 40,000 ～ 100,000 ｍ", FONTAP)
                        LINE1 = sz.Width
                        g.DrawString("3", FONTMP, Brushes.Black, X7 + LINE1, Y5 - 2)
                        sz = g.MeasureString("  　　第３紀層地帯： 40,000 ～ 100,000 ｍ  ／km", FONTAP)
                        LINE1 = sz.Width
                        g.DrawString("2", FONTMP, Brushes.Black, X7 + LINE1, Y5 - 2)
                        g.DrawString("  　　平均値として ｑr＝70,000 ｍ  ／km  ／１洪水を採用する。", FONTAP, Brushes.Black, X7, Y5 + 20)
                        sz = g.MeasureString("  　　平均値として ｑr＝70,000 ｍ", FONTAP)
                        LINE1 = sz.Width
                        g.DrawString("3", FONTMP, Brushes.Black, X7 + LINE1, Y5 + 18)
                        sz = g.MeasureString("  　　平均値として ｑr＝70,000 ｍ  ／km", FONTAP)
                        LINE1 = sz.Width
                        g.DrawString("2", FONTMP, Brushes.Black, X7 + LINE1, Y5 + 18)
                        PTEXT(13) = "70,000"
                    Case 4.0#
                        g.DrawString("  　　破砕帯地帯： 100,000 ～ 200,000 ｍ  ／km  ／１洪水より", FONTAP, Brushes.Black, X7, Y5)
                        sz = g.MeasureString("  　　破砕帯地帯： 100,000 ～ 200,000 ｍ", FONTAP)
                        LINE1 = sz.Width
                        g.DrawString("3", FONTMP, Brushes.Black, X7 + LINE1, Y5 - 2)
                        sz = g.MeasureString("  　　破砕帯地帯： 100,000 ～ 200,000 ｍ  ／km", FONTAP)
                        LINE1 = sz.Width
                        g.DrawString("2", FONTMP, Brushes.Black, X7 + LINE1, Y5 - 2)
                        g.DrawString("  　　平均値として ｑr＝150,000 ｍ  ／km  ／１洪水を採用する。", FONTAP, Brushes.Black, X7, Y5 + 20)
                        sz = g.MeasureString("  　　平均値として ｑr＝150,000 ｍ", FONTAP)
                        LINE1 = sz.Width
                        g.DrawString("3", FONTMP, Brushes.Black, X7 + LINE1, Y5 + 18)
                        sz = g.MeasureString("  　　平均値として ｑr＝150,000 ｍ  ／km", FONTAP)
                        LINE1 = sz.Width
                        g.DrawString("2", FONTMP, Brushes.Black, X7 + LINE1, Y5 + 18)
                        PTEXT(13) = "150,000"
                    Case 5.0#
                        g.DrawString("  　　その他の地帯： 30,000 ～ 80,000 ｍ  ／km  ／１洪水より", FONTAP, Brushes.Black, X7, Y5)
                        sz = g.MeasureString("  　　その他の地帯： 30,000 ～ 80,000 ｍ", FONTAP)
                        LINE1 = sz.Width
                        g.DrawString("3", FONTMP, Brushes.Black, X7 + LINE1, Y5 - 2)
                        sz = g.MeasureString("  　　その他の地帯： 30,000 ～ 80,000 ｍ  ／km", FONTAP)
                        LINE1 = sz.Width
                        g.DrawString("2", FONTMP, Brushes.Black, X7 + LINE1, Y5 - 2)
                        g.DrawString("  　　平均値として ｑr＝55,000 ｍ  ／km  ／１洪水を採用する。", FONTAP, Brushes.Black, X7, Y5 + 20)
                        sz = g.MeasureString("  　　平均値として ｑr＝55,000 ｍ", FONTAP)
                        LINE1 = sz.Width
                        g.DrawString("3", FONTMP, Brushes.Black, X7 + LINE1, Y5 + 18)
                        sz = g.MeasureString("  　　平均値として ｑr＝55,000 ｍ  ／km", FONTAP)
                        LINE1 = sz.Width
                        g.DrawString("2", FONTMP, Brushes.Black, X7 + LINE1, Y5 + 18)
                        PTEXT(13) = "55,000"
                End Select
                ' The 52-unit step clears the two-line rate block, whose second line sits at
                ' Y5+20.
                Y5 = Y5 + 52
                g.DrawString("  但し、流域面積が１０km  を超える場合は０．５倍とする。", FONTAP, Brushes.Black, X7, Y5)
                sz = g.MeasureString("  但し、流域面積が１０km", FONTAP)
                LINE1 = sz.Width
                g.DrawString("2", FONTMP, Brushes.Black, X7 + LINE1 - 4, Y5 - 2)
                ' Only LINE1 matters for the lines below: it indents the '＝' continuation lines
                ' under the equals sign of 'Ｑr ＝'.
                sz = g.MeasureString("Ｑr ", FONTAP)
                LINE1 = sz.Width
                sz = g.MeasureString("Ｑr ＝ ", FONTAP)
                LINE2 = sz.Width

                Y5 = Y5 + 32
                ' Only values strictly above 10 add the 0.5 factor, matching the note just
                ' printed: D(6) = 12 with geology code 1 gives 'PR(6) × 100,000 × 0.5', while
                ' exactly 10 prints 'PR(6) × 100,000'.
                If (D(6) > 10.0#) Then
                    g.DrawString("Ｑr ＝ Ａ・ｑr・0.5", FONTAP, Brushes.Black, X8, Y5)
                    PTEXT(14) = PR(6) & " × " & PTEXT(13) & " × 0.5"
                Else
                    g.DrawString("Ｑr ＝ Ａ・ｑr", FONTAP, Brushes.Black, X8, Y5)
                    PTEXT(14) = PR(6) & " × " & PTEXT(13)
                End If
                ' PTEXT(14) joins the area string PR(6) with the rate text chosen in the Select
                ' Case, so the rate shown always comes from PTEXT(13).
                g.DrawString("＝ " & PTEXT(14), FONTAP, Brushes.Black, X8 + LINE1, Y5 + 20)
                ' In this layout and the guideline layout the cubic '3' is pulled 8 units left of
                ' the measured end, unlike the small-area layout.
                sz = g.MeasureString("＝ " & PR(39) & " m", FONTAP)
                LINE4 = sz.Width
                g.DrawString("＝ " & PR(39) & " m ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 40)
                g.DrawString("3", FONTMP, Brushes.Black, X8 + LINE1 + LINE4 - 8, Y5 + 38)
            End If
        Else
            ' The guideline layout shows the volume as 2000 times the peak debris-flow discharge
            ' PR(48), then the same Le block as the small-area layout, without B, De or a combined
            ' product.
            Y5 = Y5 + 32
            g.DrawString("　   1）　道路土工指針による推定", FONTAP, Brushes.Black, X6, Y5)
            g.DrawString("  土石流による土石流の全量は次式の", FONTAP, Brushes.Black, X7, Y5 + 32)
            g.DrawString("  　　Ｑr＝2000・Ｑsp", FONTAP, Brushes.Black, X7, Y5 + 56)
            g.DrawString("                 　　　　　　　で示せる。", FONTAP, Brushes.Black, X7, Y5 + 80)
            Y5 = Y5 + 112
            sz = g.MeasureString("Ｑr ", FONTAP)
            LINE1 = sz.Width
            sz = g.MeasureString("Ｑr ＝ ", FONTAP)
            LINE2 = sz.Width
            g.DrawString("Ｑr ＝ 2000 × Ｑsp", FONTAP, Brushes.Black, X8, Y5)
            ' PTEXT(12) is rebuilt here with PR(48); it does not carry the Le × B × De text from
            ' the other branch.
            PTEXT(12) = "2000 × " & PR(48)
            g.DrawString("＝ " & PTEXT(12), FONTAP, Brushes.Black, X8 + LINE1, Y5 + 24)
            sz = g.MeasureString("＝ " & PR(39) & " m", FONTAP)
            LINE4 = sz.Width
            g.DrawString("＝ " & PR(39) & " m ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 48)
            g.DrawString("3", FONTMP, Brushes.Black, X8 + LINE1 + LINE4 - 8, Y5 + 46)
            ' The 80-unit step leaves room for the three formula lines drawn at Y5, Y5+24 and
            ' Y5+48; these lines are spaced 24 apart rather than 20.
            Y5 = Y5 + 80
            g.DrawString("ここに、", FONTAP, Brushes.Black, X9 - 16, Y5)
            g.DrawString("Ｑr", FONTAP, Brushes.Black, X9 + 55, Y5, stringFormat02)
            g.DrawString("：土石流の全量（m  ）", FONTAP, Brushes.Black, X9 + 58, Y5)
            sz = g.MeasureString("：土石流の全量（m ", FONTAP)
            LINE1 = sz.Width
            g.DrawString("3", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 - 2)
            g.DrawString("Ｑsp", FONTAP, Brushes.Black, X9 + 55, Y5 + 20, stringFormat02)
            g.DrawString("：土石流のピーク流量（m  /sec）", FONTAP, Brushes.Black, X9 + 58, Y5 + 20)
            sz = g.MeasureString("：土石流のピーク流量（m ", FONTAP)
            LINE1 = sz.Width
            g.DrawString("3", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 + 18)
            Y5 = Y5 + 52
            ' This Le block duplicates the one in the small-area layout; any layout change there
            ' must be copied here to keep the two pages consistent.
            g.DrawString("　　 2）　土石流による洗掘長：Ｌe（ｍ）", FONTAP, Brushes.Black, X6, Y5)
            sz = g.MeasureString("Ｌe ", FONTAP)
            LINE1 = sz.Width
            sz = g.MeasureString("Ｌe ＝ ", FONTAP)
            LINE2 = sz.Width
            sz = g.MeasureString("Ｌe ＝ ３Ａ1 ", FONTAP)
            LINE3 = sz.Width

            Y5 = Y5 + 32
            g.DrawString("Ｌe ＝ ３Ａ1　　 × 1,000", FONTAP, Brushes.Black, X8, Y5)
            g.DrawString("1/2", FONTMP, Brushes.Black, X8 + LINE3, Y5 - 4)
            Y5 = Y5 + 24
            PTEXT(10) = "＝ 3 × " & PR(7)
            g.DrawString(PTEXT(10) & "　   × 1,000", FONTAP, Brushes.Black, X8 + LINE1, Y5)
            sz = g.MeasureString(PTEXT(10), FONTAP)
            LINE4 = sz.Width
            g.DrawString("1/2", FONTMP, Brushes.Black, X8 + LINE1 + LINE4, Y5 - 2)
            Y5 = Y5 + 24
            g.DrawString("＝ " & PR(54) & " ｍ", FONTAP, Brushes.Black, X8 + LINE1, Y5)
            Y5 = Y5 + 12

            g.DrawString("ここに、", FONTAP, Brushes.Black, X9 - 16, Y5 + 20)   '計算式
            g.DrawString("Ｌe", FONTAP, Brushes.Black, X9 + 55, Y5 + 20, stringFormat02)
            g.DrawString("：土石流による洗掘長（ｍ）", FONTAP, Brushes.Black, X9 + 58, Y5 + 20)
            g.DrawString("Ａ1", FONTAP, Brushes.Black, X9 + 55, Y5 + 40, stringFormat02)
            g.DrawString("：照査地点より上流の渓床勾配10°以上の流域面積（km  ）", FONTAP, Brushes.Black, X9 + 58, Y5 + 40)
            sz = g.MeasureString("：照査地点より上流の渓床勾配10°以上の流域面積（km", FONTAP)
            LINE1 = sz.Width
            g.DrawString("2", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 + 38)
        End If

        ' Only the local reference is cleared; the Graphics belongs to the event args and is not
        ' disposed here.
        g = Nothing
    End Sub
End Class
