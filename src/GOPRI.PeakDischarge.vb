' Prints one report page on the peak discharge of a debris flow: the estimating formula, the
' water-only peak discharge with its numbers substituted, the sediment concentration, and the
' final debris-flow peak discharge. The page handler first calls the shared page helpers, then
' draws all text and fraction bars straight onto the Graphics object, moving a running vertical
' cursor Y5 down the page. It reads and writes class-level state: the PR strings for computed
' values, the D flags that pick which branches print, the PTEXT scratch strings, the LINE width
' variables, and the page counter PNO.
Option Strict Off
Option Explicit On
Partial Public Class GOPRI

    Private Sub PrintDocument4_PrintPage(ByVal sender As System.Object, _
        ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
        Handles PrintDocument4.PrintPage
        ' PrintSetting receives the whole event args and runs before any drawing, so page settings
        ' are in place before the helper calls below draw the frame, grid, date, page number and
        ' footer.
        Call PrintSetting(e)
        ' PNO is incremented before PageNumber runs, so that call sees the count including this
        ' page.
        PNO += 1
        Call PrintArea(e.Graphics)
        Call GridLine(e.Graphics)
        Call DateTime(e.Graphics)
        Call PageNumber(e.Graphics)
        Call PageFooter(e.Graphics)

        With e.Graphics
            ' Str puts a leading space before a non-negative number; the value is drawn near the
            ' bottom-left of the page at a fixed position.
            .DrawString(Str(BPNON), FONTAP, Brushes.Black, 20, 1100)

            ' X5 to X9 are the left edges of successive indent levels; Y5 is the running cursor
            ' that every section below advances.
            J = 528 : X5 = 116 : Y5 = 100
            X6 = 132 : X7 = 148 : X8 = 164 : X9 = 188

            .DrawString("§3." & ChrW(&H3000) & "土石流の流動", FONTAP, Brushes.Black, X5, Y5)

            .DrawString("1." & ChrW(&H3000) & "土石流の流量", FONTAP, Brushes.Black, X6, Y5 + 32)
            .DrawString(ChrW(&H3000) & "（1）" & ChrW(&H3000) & "土石流のピーク流量", FONTAP, Brushes.Black, X6, Y5 + 64)
            .DrawString("   土石流の発生過程には、(a)渓床堆積物が流水により強く侵食されて土石流になる。", FONTAP, Brushes.Black, X7, Y5 + 84)
            .DrawString("(b)山腹崩壊土砂がそのまま土石流になる。(c)山腹崩壊土砂が流れをせき止めて天然", FONTAP, Brushes.Black, X7, Y5 + 104)
            .DrawString("ダムを形成し、それが決壊して土石流になる等が考えられる。(b),(c)についてはピーク流", FONTAP, Brushes.Black, X7, Y5 + 124)
            .DrawString("量を推定する方法が無いので、(a)について計画値を設定する。", FONTAP, Brushes.Black, X7, Y5 + 144)
            .DrawString("   土石流のピーク流量（Ｑsp）は、水のみの対象流量（Ｑp）との間に、下記のような関係", FONTAP, Brushes.Black, X7, Y5 + 164)
            .DrawString("があるとして求める。", FONTAP, Brushes.Black, X7, Y5 + 184)

            ' Moves the cursor past the seven lines of introduction, from 100 to 316, for the
            ' heading at 44.
            Y5 = Y5 + 216

            ' Every fraction is laid out by measuring: LINE2 is the width of the left side
            ' including the equals sign, and LINE3 is the denominator width. The bar runs from
            ' X8+LINE2 for LINE3 pixels, and numerator and denominator are drawn with
            ' stringFormat01 at the bar's midpoint, X8+LINE2+LINE3/2.
            Dim DSZ As SizeF
            DSZ = .MeasureString("Ｑsp ", FONTAP)
            LINE1 = DSZ.Width
            DSZ = .MeasureString("Ｑsp ＝ ", FONTAP)
            LINE2 = DSZ.Width
            DSZ = .MeasureString(" Ｃ* － Ｃd ", FONTAP)
            LINE3 = DSZ.Width

            .DrawString(ChrW(&H3000) & "   1）" & ChrW(&H3000) & "推定式", FONTAP, Brushes.Black, X6, Y5)

            Y5 = Y5 + 32
            ' The left side is drawn 8 pixels lower than the numerator so it lines up vertically
            ' with the bar at Y5+16.
            .DrawString("Ｑsp ＝ ", FONTAP, Brushes.Black, X8, Y5 + 8)
            .DrawString("Ｃ*", FONTAP, Brushes.Black, X8 + LINE2 + LINE3 / 2, Y5, stringFormat01)
            .DrawString("Ｃ* － Ｃd", FONTAP, Brushes.Black, X8 + LINE2 + LINE3 / 2, Y5 + 16, stringFormat01)
            .DrawString(" × Ｑp", FONTAP, Brushes.Black, X8 + LINE2 + LINE3, Y5 + 8)
            .DrawLine(Pens.Black, X8 + LINE2, Y5 + 16, X8 + LINE2 + LINE3, Y5 + 16)

            Y5 = Y5 + 48
            .DrawString("ここに、", FONTAP, Brushes.Black, X9 - 16, Y5)
            .DrawString("Ｑsp", FONTAP, Brushes.Black, X9 + 55, Y5, stringFormat02)
            .DrawString("：土石流のピーク流量（m  /sec）", FONTAP, Brushes.Black, X9 + 58, Y5)
            DSZ = .MeasureString("：土石流のピーク流量（m ", FONTAP)
            LINE1 = DSZ.Width
            ' Cubic superscripts are drawn as a separate "3" in FONTMP, 2 pixels above the line.
            ' The text measured up to "m " gives the x offset, so the digit sits in the blank left
            ' inside "m  /sec".
            .DrawString("3", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 - 2)
            .DrawString("Ｑp", FONTAP, Brushes.Black, X9 + 55, Y5 + 20, stringFormat02)
            .DrawString("：水のみのピーク流量（m  /sec）", FONTAP, Brushes.Black, X9 + 58, Y5 + 20)
            DSZ = .MeasureString("：水のみのピーク流量（m ", FONTAP)
            LINE1 = DSZ.Width
            .DrawString("3", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 + 18)

            Y5 = Y5 + 40
            .DrawString("Ｃ*", FONTAP, Brushes.Black, X9 + 55, Y5, stringFormat02)
            .DrawString("：渓床堆積土砂の容積土砂濃度（＝１－ｎ，ｎ：間隙率）", FONTAP, Brushes.Black, X9 + 58, Y5)
            .DrawString("Ｃd", FONTAP, Brushes.Black, X9 + 55, Y5 + 20, stringFormat02)
            .DrawString("：流動中の土石流の土砂濃度", FONTAP, Brushes.Black, X9 + 58, Y5 + 20)

            Y5 = Y5 + 52
            .DrawString(ChrW(&H3000) & "   2）" & ChrW(&H3000) & "水のみのピーク流量：Ｑp（m  /sec）", FONTAP, Brushes.Black, X6, Y5)
            DSZ = .MeasureString("Ｑp ", FONTAP)
            LINE1 = DSZ.Width
            DSZ = .MeasureString("Ｑp ＝ ", FONTAP)
            LINE2 = DSZ.Width
            DSZ = .MeasureString(" 3.6 ", FONTAP)
            LINE3 = DSZ.Width
            ' The heading text is measured up to the unit so the superscript at 82 follows "m" in
            ' the heading.
            DSZ = .MeasureString(ChrW(&H3000) & "   2）" & ChrW(&H3000) & "水のみのピーク流量：Ｑp（m ", FONTAP)
            LINE4 = DSZ.Width
            .DrawString("3", FONTMP, Brushes.Black, X6 + LINE4, Y5 - 2)

            Y5 = Y5 + 32
            .DrawString("Ｑp ＝ ", FONTAP, Brushes.Black, X8, Y5 + 8)
            .DrawString("1", FONTAP, Brushes.Black, X8 + LINE2 + LINE3 / 2, Y5, stringFormat01)
            .DrawString("3.6", FONTAP, Brushes.Black, X8 + LINE2 + LINE3 / 2, Y5 + 16, stringFormat01)
            .DrawString("・ｒe・Ａ・ｆ", FONTAP, Brushes.Black, X8 + LINE2 + LINE3, Y5 + 8)
            .DrawLine(Pens.Black, X8 + LINE2, Y5 + 16, X8 + LINE2 + LINE3, Y5 + 16)

            Y5 = Y5 + 36
            ' PTEXT(7) joins three PR strings with multiplication signs, giving the substituted
            ' form of re·A·f. It reuses the LINE2 and LINE3 widths from the symbolic formula, so
            ' this fraction is the same size as the one above.
            PTEXT(7) = " × " & PR(8) & " × " & PR(6) & " × " & PR(33)
            .DrawString("＝ ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 8)
            .DrawString("1", FONTAP, Brushes.Black, X8 + LINE2 + LINE3 / 2, Y5, stringFormat01)
            .DrawString("3.6", FONTAP, Brushes.Black, X8 + LINE2 + LINE3 / 2, Y5 + 16, stringFormat01)
            .DrawString(PTEXT(7), FONTAP, Brushes.Black, X8 + LINE2 + LINE3, Y5 + 8)
            .DrawLine(Pens.Black, X8 + LINE2, Y5 + 16, X8 + LINE2 + LINE3, Y5 + 16)

            Y5 = Y5 + 36
            DSZ = .MeasureString("＝ " & PR(47) & " m", FONTAP)
            LINE4 = DSZ.Width
            .DrawString("＝ " & PR(47) & " m  /sec", FONTAP, Brushes.Black, X8 + LINE1, Y5)
            ' LINE4 comes from a string ending in " m", and 4 pixels are taken back so the "3"
            ' lands close after the "m".
            .DrawString("3", FONTMP, Brushes.Black, X8 + LINE1 + LINE4 - 4, Y5 - 2)

            Y5 = Y5 + 32
            .DrawString("ここに、", FONTAP, Brushes.Black, X9 - 16, Y5)
            .DrawString("Ｑp", FONTAP, Brushes.Black, X9 + 55, Y5, stringFormat02)
            .DrawString("：水のみのピーク流量（m  /sec）", FONTAP, Brushes.Black, X9 + 58, Y5)
            DSZ = .MeasureString("：水のみのピーク流量（m ", FONTAP)
            LINE1 = DSZ.Width
            .DrawString("3", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 - 2)
            .DrawString("ｒe", FONTAP, Brushes.Black, X9 + 55, Y5 + 20, stringFormat02)
            .DrawString("：洪水到達時間内平均降雨強度（mm/hr）", FONTAP, Brushes.Black, X9 + 58, Y5 + 20)
            .DrawString("Ａ", FONTAP, Brushes.Black, X9 + 55, Y5 + 40, stringFormat02)
            .DrawString("：流域面積（km  ）", FONTAP, Brushes.Black, X9 + 58, Y5 + 40)
            DSZ = .MeasureString("：流域面積（km", FONTAP)
            LINE1 = DSZ.Width
            .DrawString("2", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 + 38)
            .DrawString("ｆ", FONTAP, Brushes.Black, X9 + 55, Y5 + 60, stringFormat02)
            .DrawString("：流出係数（先行降雨の影響を考慮する）", FONTAP, Brushes.Black, X9 + 58, Y5 + 60)

            Y5 = Y5 + 92
            .DrawString(ChrW(&H3000) & "   3）" & ChrW(&H3000) & "流動中の土石流の土砂濃度：Ｃd", FONTAP, Brushes.Black, X6, Y5)
            Y5 = Y5 + 32

            ' When D(35) is 2, Cd is shown as computed from the formula with values substituted.
            ' Any other value prints only the input Cd, PR(53).
            If D(35) = 2 Then
                DSZ = .MeasureString("Ｃd ", FONTAP)
                LINE1 = DSZ.Width
                DSZ = .MeasureString("Ｃd ＝ ", FONTAP)
                LINE2 = DSZ.Width
                DSZ = .MeasureString(" （σ－ρ）（tanφ－tanθ） ", FONTAP)
                LINE3 = DSZ.Width
                .DrawString("Ｃd ＝ ", FONTAP, Brushes.Black, X8, Y5 + 8)
                .DrawString("ρtanθ", FONTAP, Brushes.Black, X8 + LINE2 + LINE3 / 2, Y5, stringFormat01)
                .DrawString("（σ－ρ）（tanφ－tanθ）", FONTAP, Brushes.Black, X8 + LINE2 + LINE3 / 2, Y5 + 16, stringFormat01)
                .DrawLine(Pens.Black, X8 + LINE2, Y5 + 16, X8 + LINE2 + LINE3, Y5 + 16)

                Y5 = Y5 + 36
                ' PTEXT(1) and PTEXT(2) are read here but not assigned in this method, so they
                ' must already hold the tangent strings before the page prints.
                PTEXT(8) = PR(34) & " × " & PTEXT(2)
                PTEXT(9) = "（ " & PR(32) & " － " & PR(34) & " ）" & "×（ " & PTEXT(1) & " － " & PTEXT(2) & " ）"
                ' The numeric fraction's bar uses LINE4, the width of the substituted denominator,
                ' instead of LINE3 from the symbolic form, so the bar fits the longer numeric
                ' text.
                DSZ = .MeasureString(PTEXT(9), FONTAP)
                LINE4 = DSZ.Width
                DSZ = .MeasureString(" ＝ " & PR(40), FONTAP)
                LINE5 = DSZ.Width
                .DrawString("＝ ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 8)
                .DrawString(PTEXT(8), FONTAP, Brushes.Black, X8 + LINE2 + LINE4 / 2, Y5, stringFormat01)
                .DrawString(PTEXT(9), FONTAP, Brushes.Black, X8 + LINE2 + LINE4 / 2, Y5 + 16, stringFormat01)
                .DrawLine(Pens.Black, X8 + LINE2, Y5 + 16, X8 + LINE2 + LINE4, Y5 + 16)
                .DrawString(" ＝ " & PR(40), FONTAP, Brushes.Black, X8 + LINE2 + LINE4, Y5 + 8)
                ' When D(36) is 1, the computed Cd is followed by the adopted design value PR(53)
                ' and a note 48 pixels below. The extra 32 at 153 plus the 48 at 156 put the
                ' legend 80 pixels down, clear of the note.
                If D(36) = 1 Then
                    .DrawString(" ⇒ 設計Ｃd＝ " & PR(53), FONTAP, Brushes.Black, X8 + LINE2 + LINE4 + LINE5, Y5 + 8)
                    .DrawString("  ＊流動中の土石流の土砂濃度の計算値が不適切なので実測値の一般値を採用する。", FONTAP, Brushes.Black, X8, Y5 + 48)
                    Y5 = Y5 + 32
                End If

                Y5 = Y5 + 48
                .DrawString("ここに、", FONTAP, Brushes.Black, X9 - 16, Y5)
                .DrawString("Ｃd", FONTAP, Brushes.Black, X9 + 55, Y5, stringFormat02)
                .DrawString("：流動中の土石流の土砂濃度", FONTAP, Brushes.Black, X9 + 58, Y5)
                Y5 = Y5 + 20
                .DrawString("θ", FONTAP, Brushes.Black, X9 + 55, Y5, stringFormat02)
                .DrawString("：渓床勾配（度）", FONTAP, Brushes.Black, X9 + 58, Y5)
                .DrawString("φ", FONTAP, Brushes.Black, X9 + 55, Y5 + 20, stringFormat02)
                .DrawString("：渓床堆積土砂のせん断抵抗角（度）", FONTAP, Brushes.Black, X9 + 58, Y5 + 20)
                .DrawString("σ", FONTAP, Brushes.Black, X9 + 55, Y5 + 40, stringFormat02)
                .DrawString("：堆積層の砂礫の密度（" & BSE2 & "  ）", FONTAP, Brushes.Black, X9 + 58, Y5 + 40)
                DSZ = .MeasureString("：堆積層の砂礫の密度（" & BSE2, FONTAP)
                LINE1 = DSZ.Width
                .DrawString("3", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 + 38)
                .DrawString("ρ", FONTAP, Brushes.Black, X9 + 55, Y5 + 60, stringFormat02)
                .DrawString("：堆積層の水の密度（" & BSE2 & "  ）", FONTAP, Brushes.Black, X9 + 58, Y5 + 60)
                DSZ = .MeasureString("：堆積層の水の密度（" & BSE2, FONTAP)
                LINE1 = DSZ.Width
                .DrawString("3", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 + 58)

                ' Advances past the four symbol rows of the legend, which were drawn 20 pixels
                ' apart from Y5.
                Y5 = Y5 + 60
            Else
                .DrawString("  " & ChrW(&H3000) & "流動中の土石流の土砂濃度は入力値による。", FONTAP, Brushes.Black, X8, Y5)
                .DrawString("Ｃd ＝ " & PR(53), FONTAP, Brushes.Black, X8, Y5 + 32)
                ' Together with the 32 at 183, this puts the next heading 32 pixels below the "Ｃd
                ' ＝" line printed at Y5+32.
                Y5 = Y5 + 32
            End If

            Y5 = Y5 + 32
            .DrawString(ChrW(&H3000) & "   4）" & ChrW(&H3000) & "土石流のピーク流量：Ｑsp（m  /sec）", FONTAP, Brushes.Black, X6, Y5)
            DSZ = .MeasureString(ChrW(&H3000) & "   4）" & ChrW(&H3000) & "土石流のピーク流量：Ｑsp（m", FONTAP)
            LINE4 = DSZ.Width
            .DrawString("3", FONTMP, Brushes.Black, X6 + LINE4 - 4, Y5 - 2)

            Y5 = Y5 + 32
            DSZ = .MeasureString("Ｑsp ", FONTAP)
            LINE1 = DSZ.Width
            DSZ = .MeasureString("Ｑsp ＝ ", FONTAP)
            LINE2 = DSZ.Width
            ' The denominator text joins PR(12) and the Cd value PR(53) used above. Its measured
            ' width, with a space on each side, sets the bar length, so the bar grows with the
            ' number of digits.
            PTEXT(6) = PR(12) & " － " & PR(53)
            DSZ = .MeasureString(" " & PTEXT(6) & " ", FONTAP)
            LINE3 = DSZ.Width
            .DrawString("Ｑsp ＝ ", FONTAP, Brushes.Black, X8, Y5 + 8)


            .DrawString(PR(12), FONTAP, Brushes.Black, X8 + LINE2 + LINE3 / 2, Y5, stringFormat01)
            .DrawString(PTEXT(6), FONTAP, Brushes.Black, X8 + LINE2 + LINE3 / 2, Y5 + 16, stringFormat01)
            .DrawLine(Pens.Black, X8 + LINE2, Y5 + 16, X8 + LINE2 + LINE3, Y5 + 16)
            ' The multiplier PR(47) is the water-only peak discharge printed at 102, so the two
            ' sections show the same figure.
            .DrawString(" × " & PR(47), FONTAP, Brushes.Black, X8 + LINE2 + LINE3, Y5 + 8)

            Y5 = Y5 + 36
            ' The same measure-then-offset placement as at 100 puts the cubic superscript after
            ' the "m" of the final result PR(48).
            DSZ = .MeasureString("＝ " & PR(48) & " m", FONTAP)
            LINE4 = DSZ.Width
            .DrawString("＝ " & PR(48) & " m  /sec", FONTAP, Brushes.Black, X8 + LINE1, Y5)
            .DrawString("3", FONTMP, Brushes.Black, X8 + LINE1 + LINE4 - 4, Y5 - 2)
        End With
    End Sub

End Class
