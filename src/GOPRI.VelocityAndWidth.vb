' Two print-page handlers of the GOPRI form draw fixed report pages: one for section 2, the
' debris-flow velocity worked through Manning's formula, and one for section 3, the flow width
' built up from the water peak discharge and the debris-flow peak discharge. Each handler calls
' PrintSetting, advances the shared page counter PNO, draws the frame, date, page number and
' footer, and then lays out text with absolute coordinates. Both share the class-level cursor Y5,
' the column positions X5–X9 and the measured widths LINE1–LINE5, so each page resets them before
' use. The computed values are not calculated here; they arrive as ready-made strings in PR and
' PTEXT and are only placed on the page.
Option Strict Off
Option Explicit On
Partial Public Class GOPRI
    Private Sub PrintDocument6_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument6.PrintPage
        Call PrintSetting(e)
        ' Advanced before the frame helpers run, so any helper that reads PNO sees this
        ' page's number.
        PNO = PNO + 1
        PrintArea(e.Graphics)                               '印刷外枠
        GridLine(e.Graphics)                                '印刷二重枠内部
        DateTime(e.Graphics)                                '印刷日付
        PageNumber(e.Graphics)                              '頁数印刷
        PageFooter(e.Graphics)                              '頁フッタ印刷
        With e.Graphics
            ' Str gives a positive number a leading space, so BPNON prints one space in from the
            ' fixed left position (20, 1100) near the bottom of the page.
            .DrawString(Str(BPNON), FONTAP, Brushes.Black, 20, 1100)
            ' The X columns are indents for heading, body, formula and legend; Y5 is a downward
            ' cursor that every block below advances by fixed steps, so inserting a line means
            ' shifting every later Y5 increment.
            X5 = 116
            Y5 = 100
            X6 = 132
            X7 = 148
            X8 = 164
            X9 = 188

            .DrawString("2.　土石流の流速", FONTAP, Brushes.Black, X6, Y5)
            .DrawString("  焼岳、滑川、桜島の資料を整理[「土石流の水深と流速の観測結果の検討｣(山本一郎", FONTAP, Brushes.Black, X7, Y5 + 32)
            .DrawString("田中次郎、新砂防Vol37,No4）した結果として、土石流の流速はマニングの等流式で表す", FONTAP, Brushes.Black, X7, Y5 + 52)
            .DrawString("ことができるとしており、ここではマニングの式を準用する。", FONTAP, Brushes.Black, X7, Y5 + 72)

            ' LINE1 is the width of "Ｖ ", so later rows starting at X8 + LINE1 put their "＝" under
            ' the first row's "＝"; LINE2 marks where the fraction bar starts and LINE3 is the
            ' fraction's width.
            LINE1 = .MeasureString("Ｖ ", FONTAP).Width
            LINE2 = .MeasureString("Ｖ ＝ ", FONTAP).Width
            LINE3 = .MeasureString(" ｎ ", FONTAP).Width
            LINE4 = .MeasureString("ｈ", FONTAP).Width
            LINE5 = .MeasureString("1/2（sinθ）", FONTAP).Width
            Y5 = Y5 + 104


            .DrawString("Ｖ ＝ ", FONTAP, Brushes.Black, X8, Y5 + 8)
            ' Fraction pattern: the numerator sits at Y5 and the denominator at Y5 + 16, both
            ' passed the bar's midpoint X8 + LINE2 + LINE3/2 with stringFormat01; the bar is at Y5
            ' + 16 and the surrounding text at Y5 + 8.
            .DrawString("1", FONTAP, Brushes.Black, X8 + LINE2 + LINE3 / 2, Y5, stringFormat01)
            .DrawString("ｎ", FONTAP, Brushes.Black, X8 + LINE2 + LINE3 / 2, Y5 + 16, stringFormat01)
            ' The run of spaces after ｈ leaves room for the small 2/3 exponent drawn at X8 + LINE2
            ' + LINE3 + LINE4, and the 1/2 exponent lands after the width of "1/2（sinθ）".
            .DrawString("ｈ       （sinθ）", FONTAP, Brushes.Black, X8 + LINE2 + LINE3, Y5 + 8)
            .DrawLine(Pens.Black, X8 + LINE2, Y5 + 16, X8 + LINE2 + LINE3, Y5 + 16)
            .DrawString("2/3", FONTMP, Brushes.Black, X8 + LINE2 + LINE3 + LINE4, Y5 + 6)
            .DrawString("1/2", FONTMP, Brushes.Black, X8 + LINE2 + LINE3 + LINE4 + LINE5, Y5 + 6)
            Y5 = Y5 + 36


            ' The widths are measured again from the actual value strings, so the bar spans the
            ' printed denominator and the exponents follow whatever length the substituted values
            ' have.
            LINE3 = .MeasureString(" " & PR(16) & " ", FONTAP).Width
            LINE4 = .MeasureString(" × " & PR(59) & " ", FONTAP).Width
            LINE5 = .MeasureString("    × " & PTEXT(3) & " ", FONTAP).Width
            .DrawString("＝ ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 8)
            .DrawString("1", FONTAP, Brushes.Black, X8 + LINE2 + LINE3 / 2, Y5, stringFormat01)
            .DrawString(PR(16), FONTAP, Brushes.Black, X8 + LINE2 + LINE3 / 2, Y5 + 16, stringFormat01)
            .DrawString(" × " & PR(59), FONTAP, Brushes.Black, X8 + LINE2 + LINE3, Y5 + 8)
            .DrawString("2/3", FONTMP, Brushes.Black, X8 + LINE2 + LINE3 + LINE4, Y5 + 6)
            ' The leading spaces before "×" skip over the 2/3 exponent drawn at the same X just
            ' before it.
            .DrawString("     × " & PTEXT(3), FONTAP, Brushes.Black, X8 + LINE2 + LINE3 + LINE4, Y5 + 8)
            .DrawString("1/2", FONTMP, Brushes.Black, X8 + LINE2 + LINE3 + LINE4 + LINE5, Y5 + 6)

            .DrawLine(Pens.Black, X8 + LINE2, Y5 + 16, X8 + LINE2 + LINE3, Y5 + 16)

            Y5 = Y5 + 40
            .DrawString("＝ " & PR(57) & " ｍ/sec", FONTAP, Brushes.Black, X8 + LINE1, Y5)

            Y5 = Y5 + 12
            .DrawString("ここに、", FONTAP, Brushes.Black, X9 - 16, Y5 + 20)
            ' Legend symbols are drawn at X9 + 55 with stringFormat02 while the descriptions start
            ' at X9 + 58, so each colon follows its symbol with a 3-unit gap.
            .DrawString("Ｖ", FONTAP, Brushes.Black, X9 + 55, Y5 + 20, stringFormat02)
            .DrawString("：土石流の平均流速（ｍ/sec）", FONTAP, Brushes.Black, X9 + 58, Y5 + 20)
            .DrawString("ｎ", FONTAP, Brushes.Black, X9 + 55, Y5 + 40, stringFormat02)
            .DrawString("：粗度係数", FONTAP, Brushes.Black, X9 + 58, Y5 + 40)
            .DrawString("ｈ", FONTAP, Brushes.Black, X9 + 55, Y5 + 60, stringFormat02)
            .DrawString("：土石流の波高（ｍ）", FONTAP, Brushes.Black, X9 + 58, Y5 + 60)
            .DrawString("θ", FONTAP, Brushes.Black, X9 + 55, Y5 + 80, stringFormat02)
            .DrawString("：渓床勾配（度）", FONTAP, Brushes.Black, X9 + 58, Y5 + 80)
        End With
    End Sub
    ''' <summary>
    ''' The page follows the same start-up order as the velocity page: settings, page number
    ''' increment, then the frame helpers.
    ''' </summary>
    Private Sub PrintDocument27_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument27.PrintPage
        Call PrintSetting(e)
        PNO = PNO + 1
        PrintArea(e.Graphics)                               '印刷外枠
        GridLine(e.Graphics)                                '印刷二重枠内部
        DateTime(e.Graphics)                                '印刷日付
        PageNumber(e.Graphics)                              '頁数印刷
        PageFooter(e.Graphics)                              '頁フッタ印刷

        With e.Graphics
            .DrawString(Str(BPNON), FONTAP, Brushes.Black, 20, 1100)
            X5 = 116
            Y5 = 100
            X6 = 132
            X7 = 148
            X8 = 164
            X9 = 188

            .DrawString("3.　土石流の流下幅", FONTAP, Brushes.Black, X6, Y5)
            .DrawString("   流下幅については計算による方法によるが、最終的な流下幅の決定に当っては現地調", FONTAP, Brushes.Black, X7, Y5 + 32)
            .DrawString("査等を実施して総合的に決定することが望ましい。", FONTAP, Brushes.Black, X7, Y5 + 52)
            .DrawString("①横過地点の川幅が非常に小さい狭さく部であったり、河道が曲流している場合では、計", FONTAP, Brushes.Black, X7, Y5 + 72)
            .DrawString("算値よりも小さくなる場合がある。", FONTAP, Brushes.Black, X7, Y5 + 92)
            .DrawString("②泥流型土石流では、自然河道の両側が比較的堅い地盤等で流下時に洗掘する恐れ", FONTAP, Brushes.Black, X7, Y5 + 112)
            .DrawString("がない場合は、計算値よりも狭い河道でも流下しうることがある。", FONTAP, Brushes.Black, X7, Y5 + 132)
            Y5 = Y5 + 152
            ' D(4) = 1 picks the gravel-type wording with a 1.0 km² limit; any other value prints
            ' the mud-flow wording with a 2.0 km² limit.
            If D(4) = 1 Then
                .DrawString("③砂れき型土石流では、流域面積が1.0km  を超える場合は流域面積を1.0km　として計", FONTAP, Brushes.Black, X7, Y5)
                ' The main line holds two spaces after each "km"; LINE1 and LINE2 measure the text
                ' up to those gaps so the small "2" superscripts fill them, raised by 2 units.
                LINE1 = .MeasureString("③砂れき型土石流では、流域面積が1.0km", FONTAP).Width
                LINE2 = .MeasureString("③砂れき型土石流では、流域面積が1.0km を超える場合は流域面積を1.0km", FONTAP).Width
                .DrawString("2", FONTMP, Brushes.Black, X7 + LINE1 - 2, Y5 - 2)
                .DrawString("2", FONTMP, Brushes.Black, X7 + LINE2, Y5 - 2)
                .DrawString("算する。これは、これより大きい面積を有する地点までは一般的に土石流状態で土砂が流", FONTAP, Brushes.Black, X7, Y5 + 20)
                .DrawString("下しないためである。", FONTAP, Brushes.Black, X7, Y5 + 40)
            Else
                .DrawString("③泥流型土石流では、流域面積が2.0km  を超える場合は流域面積を2.0km　として計算", FONTAP, Brushes.Black, X7, Y5)
                LINE1 = .MeasureString("③泥流型土石流では、流域面積が2.0km", FONTAP).Width
                LINE2 = .MeasureString("③泥流型土石流では、流域面積が2.0km を超える場合は流域面積を2.0km", FONTAP).Width
                .DrawString("2", FONTMP, Brushes.Black, X7 + LINE1 - 2, Y5 - 2)
                .DrawString("2", FONTMP, Brushes.Black, X7 + LINE2, Y5 - 2)
                .DrawString("する。これは、これより大きい面積を有する地点までは一般的に土石流状態で土砂が流下", FONTAP, Brushes.Black, X7, Y5 + 20)
                .DrawString("しないためである。", FONTAP, Brushes.Black, X7, Y5 + 40)
                PTEXT(15) = "2.0"
            End If
            ' PTEXT(15) is the area factor printed in the Qp substitution line below. With D(4) =
            ' 1 and D(6) = 1.5 it becomes "1.0"; with D(4) = 2 and D(6) = 3 it becomes "2.0"; with
            ' D(6) at or below the limit, or D(4) neither 1 nor 2, the PR(6) string is used. And
            ' is not short-circuiting here, but both sides are plain comparisons.
            If D(4) = 1 And D(6) > 1 Then
                PTEXT(15) = "1.0"
            ElseIf D(4) = 2 And D(6) > 2 Then
                PTEXT(15) = "2.0"
            Else
                PTEXT(15) = PR(6)
            End If
            Y5 = Y5 + 72
            LINE1 = .MeasureString("Ｑp ", FONTAP).Width
            LINE2 = .MeasureString("Ｑp ＝ ", FONTAP).Width
            LINE3 = .MeasureString(" 3.6 ", FONTAP).Width
            ' LINE4 measures the heading up to "m", so the superscript "3" lands in the two-space
            ' gap before "/sec".
            LINE4 = .MeasureString("　（1）　流下幅計算時ピーク流量：Ｑp（m", FONTAP).Width
            .DrawString("　（1）　流下幅計算時ピーク流量：Ｑp（m  /sec）", FONTAP, Brushes.Black, X6, Y5)
            .DrawString("3", FONTMP, Brushes.Black, X6 + LINE4 - 4, Y5 - 2)

            Y5 = Y5 + 32
            .DrawString("Ｑp ＝ ", FONTAP, Brushes.Black, X8, Y5 + 8)
            .DrawString("1", FONTAP, Brushes.Black, X8 + LINE2 + LINE3 / 2, Y5, stringFormat01)
            .DrawString("3.6", FONTAP, Brushes.Black, X8 + LINE2 + LINE3 / 2, Y5 + 16, stringFormat01)
            .DrawString("・ｒe・Ａ・ｆ", FONTAP, Brushes.Black, X8 + LINE2 + LINE3, Y5 + 8)
            .DrawLine(Pens.Black, X8 + LINE2, Y5 + 16, X8 + LINE2 + LINE3, Y5 + 16)

            Y5 = Y5 + 36
            ' The factors follow the symbolic order ・ｒe・Ａ・ｆ, with the capped area from PTEXT(15)
            ' in the Ａ position between PR(8) and PR(33).
            PTEXT(16) = " × " & PR(8) & " × " & PTEXT(15) & " × " & PR(33)
            .DrawString("＝ ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 8)
            .DrawString("1", FONTAP, Brushes.Black, X8 + LINE2 + LINE3 / 2, Y5, stringFormat01)
            .DrawString("3.6", FONTAP, Brushes.Black, X8 + LINE2 + LINE3 / 2, Y5 + 16, stringFormat01)
            .DrawString(PTEXT(16), FONTAP, Brushes.Black, X8 + LINE2 + LINE3, Y5 + 8)
            .DrawLine(Pens.Black, X8 + LINE2, Y5 + 16, X8 + LINE2 + LINE3, Y5 + 16)

            Y5 = Y5 + 40
            ' The same superscript technique is used for the result: the measure stops at "m" and
            ' the "3" is pulled back 4 units into the gap.
            LINE4 = .MeasureString("＝ " & PR(78) & " m", FONTAP).Width
            .DrawString("＝ " & PR(78) & " m  /sec", FONTAP, Brushes.Black, X8 + LINE1, Y5)
            .DrawString("3", FONTMP, Brushes.Black, X8 + LINE1 + LINE4 - 4, Y5 - 2)

            Y5 = Y5 + 32
            .DrawString("ここに、", FONTAP, Brushes.Black, X9 - 16, Y5)
            .DrawString("Ｑp", FONTAP, Brushes.Black, X9 + 55, Y5, stringFormat02)
            .DrawString("：水のみのピーク流量（m  /sec）", FONTAP, Brushes.Black, X9 + 58, Y5)
            ' Each legend superscript is placed by measuring its description up to "m " or "km"
            ' and offsetting from X9 + 55. The description itself starts at X9 + 58, so the mark
            ' sits 3 units left of the measured end.
            LINE1 = .MeasureString("：水のみのピーク流量（m ", FONTAP).Width
            .DrawString("3", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 - 2)

            .DrawString("ｒe", FONTAP, Brushes.Black, X9 + 55, Y5 + 20, stringFormat02)
            .DrawString("：洪水到達時間内平均降雨強度（mm/hr）", FONTAP, Brushes.Black, X9 + 58, Y5 + 20)
            .DrawString("Ａ", FONTAP, Brushes.Black, X9 + 55, Y5 + 40, stringFormat02)
            .DrawString("：流域面積（km  ）", FONTAP, Brushes.Black, X9 + 58, Y5 + 40)
            LINE1 = .MeasureString("：流域面積（km", FONTAP).Width
            .DrawString("2", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 + 38)
            .DrawString("ｆ", FONTAP, Brushes.Black, X9 + 55, Y5 + 60, stringFormat02)
            .DrawString("：流出係数（先行降雨の影響を考慮する）", FONTAP, Brushes.Black, X9 + 58, Y5 + 60)

            Y5 = Y5 + 92
            .DrawString("　（2）　流下幅計算時土石流のピーク流量：Ｑsp（m  /sec）", FONTAP, Brushes.Black, X6, Y5)
            LINE4 = .MeasureString("　（2）　流下幅計算時土石流のピーク流量：Ｑsp（m", FONTAP).Width
            .DrawString("3", FONTMP, Brushes.Black, X6 + LINE4 - 4, Y5 - 2)

            LINE1 = .MeasureString("Ｑsp ", FONTAP).Width
            LINE2 = .MeasureString("Ｑsp ＝ ", FONTAP).Width
            LINE3 = .MeasureString(" Ｃ* － Ｃd ", FONTAP).Width
            Y5 = Y5 + 32
            .DrawString("Ｑsp ＝ ", FONTAP, Brushes.Black, X8, Y5 + 8)
            .DrawString("Ｃ*", FONTAP, Brushes.Black, X8 + LINE2 + LINE3 / 2, Y5, stringFormat01)
            .DrawString("Ｃ* － Ｃd", FONTAP, Brushes.Black, X8 + LINE2 + LINE3 / 2, Y5 + 16, stringFormat01)
            .DrawString(" × Ｑp", FONTAP, Brushes.Black, X8 + LINE2 + LINE3, Y5 + 8)
            .DrawLine(Pens.Black, X8 + LINE2, Y5 + 16, X8 + LINE2 + LINE3, Y5 + 16)

            Y5 = Y5 + 40
            ' The denominator string is stored in PTEXT(17) and measured with padding spaces. The
            ' bar then covers the whole "PR(12) － PR(53)" text, and PR(12) alone is centred above
            ' it as the numerator.
            PTEXT(17) = PR(12) & " － " & PR(53)
            LINE3 = .MeasureString(" " & PTEXT(17) & " ", FONTAP).Width
            .DrawString("＝ ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 8)
            .DrawString(PR(12), FONTAP, Brushes.Black, X8 + LINE2 + LINE3 / 2, Y5, stringFormat01)
            .DrawString(PTEXT(17), FONTAP, Brushes.Black, X8 + LINE2 + LINE3 / 2, Y5 + 16, stringFormat01)
            .DrawLine(Pens.Black, X8 + LINE2, Y5 + 16, X8 + LINE2 + LINE3, Y5 + 16)
            ' The multiplier is PR(78), the same string printed as the Qp result above, so the two
            ' figures on the page always match.
            .DrawString(" × " & PR(78), FONTAP, Brushes.Black, X8 + LINE2 + LINE3, Y5 + 8)

            Y5 = Y5 + 40
            LINE4 = .MeasureString("＝ " & PR(79) & " m", FONTAP).Width
            ' PR(79) is the debris-flow peak discharge string; it is reused as the base in the Bd
            ' substitution line.
            .DrawString("＝ " & PR(79) & " m  /sec", FONTAP, Brushes.Black, X8 + LINE1, Y5)
            .DrawString("3", FONTMP, Brushes.Black, X8 + LINE1 + LINE4 - 4, Y5 - 2)

            Y5 = Y5 + 32
            .DrawString("ここに、", FONTAP, Brushes.Black, X9 - 16, Y5)
            .DrawString("Ｑsp", FONTAP, Brushes.Black, X9 + 55, Y5, stringFormat02)
            .DrawString("：土石流のピーク流量（m  /sec）", FONTAP, Brushes.Black, X9 + 58, Y5)
            LINE1 = .MeasureString("：土石流のピーク流量（m ", FONTAP).Width
            .DrawString("3", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 - 2)
            .DrawString("Ｑp", FONTAP, Brushes.Black, X9 + 55, Y5 + 20, stringFormat02)
            .DrawString("：水のみのピーク流量（m  /sec）", FONTAP, Brushes.Black, X9 + 58, Y5 + 20)
            LINE1 = .MeasureString("：水のみのピーク流量（m ", FONTAP).Width
            .DrawString("3", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 + 18)

            Y5 = Y5 + 40
            .DrawString("Ｃ*", FONTAP, Brushes.Black, X9 + 55, Y5, stringFormat02)
            .DrawString("：渓床堆積土砂の容積土砂濃度（＝１－ｎ，ｎ：間隙率）", FONTAP, Brushes.Black, X9 + 58, Y5)
            .DrawString("Ｃd", FONTAP, Brushes.Black, X9 + 55, Y5 + 20, stringFormat02)
            .DrawString("：流動中の土石流の土砂濃度", FONTAP, Brushes.Black, X9 + 58, Y5 + 20)


            Y5 = Y5 + 52
            .DrawString("　（3）　流下幅：Ｂd（ｍ）", FONTAP, Brushes.Black, X6, Y5)

            Y5 = Y5 + 32
            LINE1 = .MeasureString("Ｂd ", FONTAP).Width
            LINE2 = .MeasureString("Ｂd ＝ ", FONTAP).Width
            LINE3 = .MeasureString("3.0 Ｑsp ", FONTAP).Width
            LINE4 = .MeasureString("1/2 ", FONTMP).Width
            ' The width coefficient follows the same D(4) = 1 test as item ③: 3.0 for that case
            ' and 2.0 otherwise. DAT1 feeds both the symbolic and the substituted Bd lines.
            If D(4) = 1 Then
                DAT1 = "3.0"
            Else
                DAT1 = "2.0"
            End If
            .DrawString("Ｂd ＝ " & DAT1 & " Ｑsp", FONTAP, Brushes.Black, X8, Y5)
            .DrawString("1/2", FONTMP, Brushes.Black, X8 + LINE2 + LINE3, Y5 - 2)

            Y5 = Y5 + 24
            PTEXT(18) = "＝ " & DAT1 & " × " & PR(79)
            .DrawString(PTEXT(18), FONTAP, Brushes.Black, X8 + LINE1, Y5)
            ' The substituted line is measured after it is built, so the 1/2 exponent follows
            ' PR(79) whatever its length.
            LINE4 = .MeasureString(PTEXT(18), FONTAP).Width
            .DrawString("1/2", FONTMP, Brushes.Black, X8 + LINE1 + LINE4, Y5 - 2)

            Y5 = Y5 + 24
            ' PR(58) is printed as the final flow width in metres, with no superscript needed.
            .DrawString("＝ " & PR(58) & " ｍ", FONTAP, Brushes.Black, X8 + LINE1, Y5)

            Y5 = Y5 + 32
            .DrawString("ここに、", FONTAP, Brushes.Black, X9 - 16, Y5)
            .DrawString("Ｂd", FONTAP, Brushes.Black, X9 + 55, Y5, stringFormat02)
            .DrawString("：流下幅（ｍ）", FONTAP, Brushes.Black, X9 + 58, Y5)
            .DrawString("Ｑsp", FONTAP, Brushes.Black, X9 + 55, Y5 + 20, stringFormat02)
            .DrawString("：土石流のピーク流量（m  /sec）", FONTAP, Brushes.Black, X9 + 58, Y5 + 20)
            ' This last legend superscript is placed at Y5 + 18 because its description is on the
            ' second legend row at Y5 + 20.
            LINE1 = .MeasureString("：土石流のピーク流量（m ", FONTAP).Width
            .DrawString("3", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 + 18)


        End With
    End Sub
End Class
