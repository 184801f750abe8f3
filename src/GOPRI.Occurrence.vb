' Prints one page of a report section that checks whether debris-flow initiation conditions are
' met. The event handler first runs the shared page setup, border, grid, date, page-number and
' footer routines. It then draws the explanatory text and typesets formula (2・1) by measuring each
' fragment and adding the widths into running x offsets. Next come the symbol definitions and the
' slope condition, shown first in symbolic form and then with numbers. It ends with one of two
' conclusions chosen by D(46). Class-level fields X5–X9, Y5, LINE1–LINE10 and J–J8 serve as
' scratch coordinates that each block overwrites, while PNO carries a running count across pages.
Option Strict Off
Option Explicit On
Partial Public Class GOPRI
    'グローバル変数---------------------------
    '-----------------------------------------
    'ページ印刷処理**********************************************
    Private Sub PrintDocument3_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument3.PrintPage
        Call PrintSetting(e)
        Dim stringSize As SizeF
        ' PNO is incremented before the header and footer routines run, so any of them that reads
        ' PNO sees the count for this page.
        PNO = PNO + 1
        Call PrintArea(e.Graphics)
        Call GridLine(e.Graphics)
        Call DateTime(e.Graphics)
        Call PageNumber(e.Graphics)
        Call PageFooter(e.Graphics)
        With e.Graphics
            ' Str puts a leading space before a non-negative number, so the text starts slightly
            ' right of x = 20.
            .DrawString(Str(BPNON), FONTAP, Brushes.Black, 20, 1100)
            ' X5 through X9 are indent levels for heading, subheading, body text, formulas and
            ' definitions, each 16 to 24 units deeper than the one before.
            X5 = 116
            Y5 = 100
            X6 = 132
            X7 = 148
            X8 = 164
            X9 = 188
            .DrawString("§2.　土石流発生条件の照査", FONTAP, Brushes.Black, X5, Y5)
            .DrawString("1.　土石流の発生条件", FONTAP, Brushes.Black, X6, Y5 + 32)
            .DrawString("  河床堆積物に起因する土石流については理論的・実験的に次のような考察が加え", FONTAP, Brushes.Black, X7, Y5 + 64)
            .DrawString("られている。谷頭部あるいは渓岸からの崩落により渓床に崩落土が堆積する場合、", FONTAP, Brushes.Black, X7, Y5 + 84)
            .DrawString("崩落土の堆積勾配は空中安息角に近い値となる。高橋はこのような堆積層の表面に", FONTAP, Brushes.Black, X7, Y5 + 104)
            .DrawString("流れが生じた場合の堆積層の安定性を、無限長斜面の平面すべりの発生条件により", FONTAP, Brushes.Black, X7, Y5 + 124)
            .DrawString("理論的、実験的に検討し、次の発生条件式が導かれた。", FONTAP, Brushes.Black, X7, Y5 + 144)
            ' Every formula fragment is measured with the font it is drawn in, so the typeset
            ' layout adapts to whatever fonts FONTAP, FONTMP and FONTSP hold; the exponents use
            ' FONTMP and the braces FONTSP.
            stringSize = .MeasureString("3.6", FONTAP)
            LINE1 = stringSize.Width
            stringSize = .MeasureString(("8g sinθ"), FONTAP)
            LINE2 = stringSize.Width
            stringSize = .MeasureString("Ｃ*(σ/ρ-1)", FONTAP)
            LINE3 = stringSize.Width
            stringSize = .MeasureString("tanφ", FONTAP)
            LINE4 = stringSize.Width
            stringSize = .MeasureString("-1", FONTAP)
            LINE5 = stringSize.Width
            stringSize = .MeasureString("・dm", FONTAP)
            LINE6 = stringSize.Width
            stringSize = .MeasureString("1/2", FONTMP)
            LINE7 = stringSize.Width
            stringSize = .MeasureString("Ａ≧", FONTAP)
            LINE8 = stringSize.Width
            stringSize = .MeasureString("{", FONTSP)
            LINE9 = stringSize.Width
            stringSize = .MeasureString("・", FONTAP)
            LINE10 = stringSize.Width

            ' Skips past the five body lines, the last of which was drawn at Y5 + 144.
            Y5 = Y5 + 176
            ' J is where the 1/2 exponent starts: the widths of "Ａ≧", the 3.6 fraction, a brace,
            ' the 8g sinθ fraction and a closing brace. For example, with LINE8 = 20, LINE1 = 18,
            ' LINE9 = 8 and LINE2 = 50, J = 104 and "1/2" is drawn centred at X8 + 104 + LINE7/2.
            J = LINE8 + LINE1 + LINE9 + LINE2 + LINE9
            ' J1 is the end of the second braced group: four bracket glyphs ({ [ ] }), the dot,
            ' the C* term, the tan fraction and both "-1" terms. The closing brace drawn at J7 +
            ' LINE5 ends exactly at J1, so the 3/2 exponent follows with no gap.
            J1 = J + LINE7 + LINE10 + LINE9 * 4 + LINE3 + LINE4 + LINE5 * 2
            J2 = J1 + LINE7 + LINE6
            J3 = LINE8 + LINE1 + LINE9
            J4 = J3 + LINE2
            J5 = J + LINE7
            J6 = J5 + LINE10 + LINE9 + LINE3
            ' J7 is the x just after "]"; the inner "-1" and "]" are placed by stepping back from
            ' J7, and the outer "-1" starts at J7.
            J7 = J6 + LINE9 * 2 + LINE4 + LINE5
            J8 = J1 + LINE7
            .DrawString("Ａ≧", FONTAP, Brushes.Black, X8, Y5 + 8)
            ' Numerator and denominator are drawn at the midpoint of the fraction bar (offset +
            ' width/2), so stringFormat01 must align text about that point; the bar sits at Y5 +
            ' 16, between the two rows.
            .DrawString("3.6", FONTAP, Brushes.Black, X8 + LINE8 + LINE1 / 2, Y5, stringFormat01)
            .DrawString("re", FONTAP, Brushes.Black, X8 + LINE8 + LINE1 / 2, Y5 + 16, stringFormat01)
            .DrawLine(Pens.Black, X8 + LINE8, Y5 + 16, X8 + LINE8 + LINE1, Y5 + 16)
            .DrawString("{", FONTSP, Brushes.Black, X8 + LINE8 + LINE1, Y5 + 6)
            .DrawString(" 8g sinθ", FONTAP, Brushes.Black, X8 + J3 + LINE2 / 2, Y5, stringFormat01)
            .DrawString(("fr"), FONTAP, Brushes.Black, X8 + J3 + LINE2 / 2, Y5 + 16, stringFormat01)
            .DrawLine(Pens.Black, X8 + J3, Y5 + 16, X8 + J4, Y5 + 16)
            .DrawString("}", FONTSP, Brushes.Black, X8 + J4, Y5 + 6)
            ' The exponents are raised 4 units above the baseline row, and the braces are lowered
            ' 6 units to span both fraction rows.
            .DrawString("1/2", FONTMP, Brushes.Black, X8 + J + LINE7 / 2, Y5 - 4, stringFormat01)
            .DrawString("・", FONTAP, Brushes.Black, X8 + J + LINE7, Y5 + 8)
            .DrawString("{", FONTSP, Brushes.Black, X8 + J5 + LINE10, Y5 + 6)
            .DrawString("Ｃ*(σ/ρ-1)", FONTAP, Brushes.Black, X8 + J5 + LINE10 + LINE9, Y5 + 8)
            .DrawString("[", FONTSP, Brushes.Black, X8 + J6, Y5 + 6)
            .DrawString(("tanφ"), FONTAP, Brushes.Black, X8 + J6 + LINE9 + LINE4 / 2, Y5, stringFormat01)
            .DrawString(("tanθ"), FONTAP, Brushes.Black, X8 + J6 + LINE9 + LINE4 / 2, Y5 + 16, stringFormat01)
            .DrawLine(Pens.Black, X8 + J6 + LINE9, Y5 + 16, X8 + J6 + LINE9 + LINE4, Y5 + 16)
            .DrawString("-1", FONTAP, Brushes.Black, X8 + J7 - LINE9 - LINE5, Y5 + 8)
            .DrawString("]", FONTSP, Brushes.Black, X8 + J7 - LINE9, Y5 + 6)
            .DrawString("-1", FONTAP, Brushes.Black, X8 + J7, Y5 + 8)
            .DrawString("}", FONTSP, Brushes.Black, X8 + J7 + LINE5, Y5 + 6)
            .DrawString("3/2", FONTMP, Brushes.Black, X8 + J1 + LINE7 / 2, Y5 - 4, stringFormat01)
            .DrawString(("・dm"), FONTAP, Brushes.Black, X8 + J8, Y5 + 8)
            .DrawString("3/2", FONTMP, Brushes.Black, X8 + J2 + LINE7 / 2, Y5 - 4, stringFormat01)
            .DrawString("・B", FONTAP, Brushes.Black, X8 + J2 + LINE7, Y5 + 8)
            .DrawString(" ----(2・1)", FONTAP, Brushes.Black, X8 + J2 + LINE7 + LINE6, Y5 + 8)
            Y5 = Y5 + 48
            .DrawString("ここに、", FONTAP, Brushes.Black, X9 - 16, Y5)
            ' Symbols are drawn at X9 + 55 with stringFormat02 and their descriptions start at X9
            ' + 58, so the layout relies on the symbols ending just before the colon.
            .DrawString("Ａ", FONTAP, Brushes.Black, X9 + 55, Y5, stringFormat02)
            .DrawString("：流域面積（km  ）", FONTAP, Brushes.Black, X9 + 58, Y5)
            ' The label leaves two blank spaces after "km". Measuring the text up to "km" gives
            ' the x where the smaller "2" is drawn as a superscript; the same pattern is used for
            ' the other exponents below.
            stringSize = .MeasureString("：流域面積（km", FONTAP)
            LINE1 = stringSize.Width
            .DrawString("2", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 - 2)
            .DrawString(("ｒe"), FONTAP, Brushes.Black, X9 + 55, Y5 + 20, stringFormat02)
            .DrawString("：洪水到達時間内平均降雨強度（mm/hr）", FONTAP, Brushes.Black, X9 + 58, Y5 + 20)
            .DrawString(("ｆr"), FONTAP, Brushes.Black, X9 + 55, Y5 + 40, stringFormat02)
            .DrawString("：摩擦損失係数", FONTAP, Brushes.Black, X9 + 58, Y5 + 40)
            .DrawString("ｇ", FONTAP, Brushes.Black, X9 + 55, Y5 + 60, stringFormat02)
            .DrawString("：重力加速度（m/sec  ）", FONTAP, Brushes.Black, X9 + 58, Y5 + 60)
            stringSize = .MeasureString("：重力加速度（m/sec", FONTAP)
            LINE1 = stringSize.Width
            .DrawString(("2"), FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 + 60 - 2)
            .DrawString("θ", FONTAP, Brushes.Black, X9 + 55, Y5 + 80, stringFormat02)
            .DrawString("：渓床勾配（度）", FONTAP, Brushes.Black, X9 + 58, Y5 + 80)
            .DrawString("Ｃ*", FONTAP, Brushes.Black, X9 + 55, Y5 + 100, stringFormat02)
            .DrawString("：渓床堆積土砂の容積土砂濃度", FONTAP, Brushes.Black, X9 + 58, Y5 + 100)
            .DrawString("φ", FONTAP, Brushes.Black, X9 + 55, Y5 + 120, stringFormat02)
            .DrawString("：渓床堆積土砂のせん断抵抗角（度）", FONTAP, Brushes.Black, X9 + 58, Y5 + 120)
            .DrawString(("ｄm"), FONTAP, Brushes.Black, X9 + 55, Y5 + 140, stringFormat02)
            .DrawString("：堆積層の砂礫の平均粒径（ｍ）", FONTAP, Brushes.Black, X9 + 58, Y5 + 140)
            .DrawString("Ｂ", FONTAP, Brushes.Black, X9 + 55, Y5 + 160, stringFormat02)
            .DrawString("：川幅（ｍ）", FONTAP, Brushes.Black, X9 + 58, Y5 + 160)
            .DrawString("σ", FONTAP, Brushes.Black, X9 + 55, Y5 + 180, stringFormat02)
            ' BSE2 is measured as part of the prefix, so the superscript "3" follows it whatever
            ' its length.
            .DrawString("：堆積層の砂礫の密度（" + BSE2 + "  ）", FONTAP, Brushes.Black, X9 + 58, Y5 + 180)
            stringSize = .MeasureString("：堆積層の砂礫の密度（" + BSE2, FONTAP)
            LINE1 = stringSize.Width
            .DrawString("3", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 + 178)
            .DrawString("ρ", FONTAP, Brushes.Black, X9 + 55, Y5 + 200, stringFormat02)
            .DrawString("：堆積層の水の密度（" + BSE2 + "  ）", FONTAP, Brushes.Black, X9 + 58, Y5 + 200)
            stringSize = .MeasureString("：堆積層の水の密度（" + BSE2, FONTAP)
            LINE1 = stringSize.Width
            .DrawString("3", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 + 198)
            Y5 = Y5 + 232
            .DrawString("ただし（2・1）式は下記の条件式を満足しなければ土石流は発生しない。", FONTAP, Brushes.Black, X7, Y5)
            ' LINE1 is now the width of "tanθ ≧ ". It must still hold this value at the numeric
            ' formula further down, which reuses it for the fraction's left edge.
            stringSize = .MeasureString("tanθ ≧ ", FONTAP)
            LINE1 = stringSize.Width
            stringSize = .MeasureString(" Ｃ*(σ－ρ) tanφ", FONTAP)
            LINE2 = stringSize.Width
            ' The bar widths come from these padded strings rather than from the drawn text, which
            ' leaves a margin on both sides of the fraction.
            stringSize = .MeasureString(" Ｃ*(σ－ρ) ＋ ρ(1＋ho/d) ", FONTAP)
            LINE3 = stringSize.Width
            stringSize = .MeasureString(" Ｃ*(σ－ρ) ＋ 2.4ρ ", FONTAP)
            LINE4 = stringSize.Width
            Y5 = Y5 + 32
            .DrawString("tanθ ≧", FONTAP, Brushes.Black, X8, Y5 + 8)
            .DrawString("Ｃ*(σ－ρ) tanφ", FONTAP, Brushes.Black, X8 + LINE1 + LINE3 / 2, Y5, stringFormat01)
            .DrawString(("Ｃ*(σ－ρ) ＋ ρ(1＋ho/dm)"), FONTAP, Brushes.Black, X8 + LINE1 + LINE3 / 2, Y5 + 16, stringFormat01)
            .DrawLine(Pens.Black, X8 + LINE1, Y5 + 16, X8 + LINE1 + LINE3, Y5 + 16)
            .DrawString("   ho/dm＝1.4（経験則）として式に代入すると", FONTAP, Brushes.Black, X8, Y5 + 40)
            Y5 = Y5 + 72
            .DrawString("tanθ ≧ ", FONTAP, Brushes.Black, X8, Y5 + 8)
            .DrawString("Ｃ*(σ－ρ) tanφ", FONTAP, Brushes.Black, X8 + LINE1 + LINE4 / 2, Y5, stringFormat01)
            .DrawString(("Ｃ*(σ－ρ) ＋ 2.4ρ"), FONTAP, Brushes.Black, X8 + LINE1 + LINE4 / 2, Y5 + 16, stringFormat01)
            .DrawLine(Pens.Black, X8 + LINE1, Y5 + 16, X8 + LINE1 + LINE4, Y5 + 16)
            .DrawString("    として土石流の発生予測が行える。", FONTAP, Brushes.Black, X8, Y5 + 40)

            .DrawString("ここに、", FONTAP, Brushes.Black, X9 - 16, Y5 + 72)
            .DrawString(("ho"), FONTAP, Brushes.Black, X9 + 55, Y5 + 72, stringFormat02)
            .DrawString("：土石流発生時表面流水深（ｍ）", FONTAP, Brushes.Black, X9 + 58, Y5 + 72)
            .DrawString("上記の式より土石流の発生について照査する。", FONTAP, Brushes.Black, X7, Y5 + 104)
            Y5 = Y5 + 136
            ' Numerator and denominator are built in the same shape as the symbolic formula, from
            ' values already held in PR and PTEXT(1).
            PTEXT(4) = PR(12) + " × ( " + PR(32) + " － " + PR(34) + " ) × " + PTEXT(1)
            PTEXT(5) = PR(12) + " × ( " + PR(32) + " － " + PR(34) + " ) + 2.4 × " + PR(34)
            stringSize = .MeasureString(PTEXT(4), FONTAP)
            ' The wider of the two strings sets the bar width so the bar covers both rows. For
            ' example, if the numerator measures 180 and the denominator 210, LINE2 = 210 and both
            ' rows are centred at X8 + LINE1 + 105.
            If stringSize.Width > .MeasureString(PTEXT(5), FONTAP).Width Then
                LINE2 = .MeasureString(PTEXT(4), FONTAP).Width
            Else
                LINE2 = .MeasureString(PTEXT(5), FONTAP).Width
            End If
            ' LINE3 is the x where the value PR(44), drawn with stringFormat02, meets the
            ' following comparison text, so both line up under the "tanθ" above.
            LINE3 = .MeasureString(("tanθ"), FONTAP).Width
            .DrawString("tanθ ≧ ", FONTAP, Brushes.Black, X8, Y5 + 8)
            .DrawString(PTEXT(4), FONTAP, Brushes.Black, X8 + LINE1 + LINE2 / 2, Y5, stringFormat01)
            .DrawString(PTEXT(5), FONTAP, Brushes.Black, X8 + LINE1 + LINE2 / 2, Y5 + 16, stringFormat01)
            .DrawLine(Pens.Black, X8 + LINE1, Y5 + 16, X8 + LINE1 + LINE2, Y5 + 16)
            .DrawString(PR(44), FONTAP, Brushes.Black, X8 + LINE3, Y5 + 40, stringFormat02)
            ' Only D(46) = 1 gives the "occurs" wording. Any other value prints the "<" comparison
            ' and the note that flow checks are still carried out as if a debris flow occurs.
            If D(46) = 1 Then
                .DrawString("≧ " + PR(45), FONTAP, Brushes.Black, X8 + LINE3, Y5 + 40)
                .DrawString("　　故に、土石流が発生します。", FONTAP, Brushes.Black, X8, Y5 + 72)
            Else
                .DrawString("＜ " + PR(45), FONTAP, Brushes.Black, X8 + LINE3, Y5 + 40)
                .DrawString("　　故に、土石流は発生しませんが発生条件式は多くの仮定を含んでおり、参考の", FONTAP, Brushes.Black, X8, Y5 + 72)
                .DrawString("　ため一応発生するものとして流動等の照査をします", FONTAP, Brushes.Black, X8, Y5 + 92)
            End If
        End With
    End Sub
End Class
