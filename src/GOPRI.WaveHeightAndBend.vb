' Prints two report pages for a debris-flow check. Each page comes from a PrintPage handler that
' first draws the shared page furniture, then lays out Japanese text, formulas and verdicts. The
' numeric array D(...) decides which branch is printed, and the preformatted strings PR(...)
' supply the numbers shown, so both must hold matching results before printing starts. The first
' page derives the wave height Hd and, when D(19) is 1, the bend height Hd'. The second page
' checks Hd', the width-to-radius ratio and the central angle against limits, then gives an
' overall verdict. Layout relies on a shared vertical cursor Y5 and on width fields LINE1 to
' LINE4, which each formula overwrites.
Option Strict Off
Option Explicit On
Partial Public Class GOPRI
	
    ''' <summary>
    ''' Draws the section 4 page: Hd = Qsp / (Bd·V) with its substituted values and, only when D(19)
    ''' equals 1, Hd' = Hd + α·(Bd·V)²/(R·g).
    ''' </summary>
    Private Sub PrintDocument11_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument11.PrintPage
        Call PrintSetting(e)
        ' PNO is a page count shared across the print handlers; each handler shown advances it
        ' once per page, before the page furniture is drawn.
        PNO = PNO + 1
        Call PrintArea(e.Graphics)
        Call GridLine(e.Graphics)
        Call DateTime(e.Graphics)
        Call PageNumber(e.Graphics)
        Call PageFooter(e.Graphics)

        With e.Graphics
            .DrawString(Str(BPNON), FONTAP, Brushes.Black, 20, 1100)

            '----書き込み開始
            X5 = 116 : Y5 = 100 : X6 = 132 : X7 = 148 : X8 = 164 : X9 = 188

            .DrawString("4.　土石流の波高", FONTAP, Brushes.Black, X6, Y5)
            .DrawString("   土石流の波高は計算による方法によるが、最終的な波高の決定に当っては現地調査", FONTAP, Brushes.Black, X7, Y5 + 32)
            .DrawString("等を実施して総合的に決定することが望ましい。", FONTAP, Brushes.Black, X7, Y5 + 52)
            ' D(19) = 1 adds the bend sentence and also enables the whole (2) block below. The
            ' cursor ends at 100+72+32 = 204 when it is set, or at 100+52+32 = 184 otherwise.
            If D(19) = 1 Then
                .DrawString("なお、湾曲部では流れが集中して水位が上昇するので、これを考慮すること。", FONTAP, Brushes.Black, X7, Y5 + 72)
                Y5 = Y5 + 72 + 32
            Else
                Y5 = Y5 + 52 + 32
            End If

            ' Fraction layout used throughout: LINE2 is the width of the left-hand side including
            ' "＝" and LINE3 is the bar width. The numerator sits at Y5, the denominator and bar at
            ' Y5+16, and "＝" at Y5+8 to line up with the bar; the cursor then advances 40.
            LINE1 = .MeasureString("Ｈd ", FONTAP).Width
            LINE2 = .MeasureString("Ｈd ＝ ", FONTAP).Width
            LINE3 = .MeasureString(" Ｂd・Ｖ ", FONTAP).Width
            .DrawString("　（1）　土石流の波高：Ｈd（ｍ)", FONTAP, Brushes.Black, X6, Y5) : Y5 = Y5 + 32
            .DrawString("Ｈd ＝ ", FONTAP, Brushes.Black, X8, Y5 + 8)
            ' The x used is the bar's midpoint, X8+LINE2+LINE3/2, so numerator and denominator are
            ' placed relative to the bar's centre.
            .DrawString("Ｑsp", FONTAP, Brushes.Black, X8 + LINE2 + LINE3 / 2, Y5, stringFormat01)
            .DrawString(" Ｂd・Ｖ ", FONTAP, Brushes.Black, X8 + LINE2 + LINE3 / 2, Y5 + 16, stringFormat01)
            .DrawLine(Pens.Black, X8 + LINE2, Y5 + 16, X8 + LINE2 + LINE3, Y5 + 16) : Y5 = Y5 + 40

            ' PR(48) fills the Qsp position and PR(58) × PR(57) fills the Bd·V position. The bar
            ' is re-measured to this substituted text so a long number still fits under it.
            PTEXT(19) = " " & PR(58) & " × " & PR(57) & " "
            LINE3 = .MeasureString(PTEXT(19), FONTAP).Width
            ' X8+LINE1 is the width of "Ｈd ", so this "＝" lines up under the "＝" of the symbolic
            ' line above.
            .DrawString("＝ ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 8)
            .DrawString(PR(48), FONTAP, Brushes.Black, X8 + LINE2 + LINE3 / 2, Y5, stringFormat01)
            .DrawString(PTEXT(19), FONTAP, Brushes.Black, X8 + LINE2 + LINE3 / 2, Y5 + 16, stringFormat01)
            .DrawLine(Pens.Black, X8 + LINE2, Y5 + 16, X8 + LINE2 + LINE3, Y5 + 16) : Y5 = Y5 + 40
            ' PR(59) is the printed Hd, and the bend formula reuses it as its first term.
            .DrawString("＝ " & PR(59) & " ｍ", FONTAP, Brushes.Black, X8 + LINE1, Y5)

            Y5 = Y5 + 32
            .DrawString("ここに、", FONTAP, Brushes.Black, X9 - 16, Y5)
            .DrawString("Ｈd", FONTAP, Brushes.Black, X9 + 55, Y5, stringFormat02)
            .DrawString("：土石流の波高（ｍ)", FONTAP, Brushes.Black, X9 + 58, Y5)
            .DrawString("Ｑsp", FONTAP, Brushes.Black, X9 + 55, Y5 + 20, stringFormat02)
            .DrawString("：土石流のピーク流量（m  /sec）", FONTAP, Brushes.Black, X9 + 58, Y5 + 20)
            ' The m³ superscript is placed by measuring the legend up to "m " and drawing the
            ' FONTMP digit 2 units higher there; the double space in the legend leaves the gap for
            ' it.
            LINE1 = .MeasureString("：土石流のピーク流量（m ", FONTAP).Width
            .DrawString("3", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 + 18)
            .DrawString("Ｂd", FONTAP, Brushes.Black, X9 + 55, Y5 + 40, stringFormat02)
            .DrawString("：土石流の流下幅（ｍ）", FONTAP, Brushes.Black, X9 + 58, Y5 + 40)
            .DrawString("Ｖ", FONTAP, Brushes.Black, X9 + 55, Y5 + 60, stringFormat02)
            .DrawString("：土石流の流速（ｍ/sec）", FONTAP, Brushes.Black, X9 + 58, Y5 + 60)
            Y5 = Y5 + 60 + 32
            If D(19) = 1 Then
                LINE1 = .MeasureString("Ｈ'd ", FONTAP).Width
                LINE2 = .MeasureString("Ｈ'd ＝ ", FONTAP).Width 'Ｈ'd、＝の最大長さ
                LINE3 = .MeasureString(" Ｂd・Ｖ ", FONTAP).Width '分母の長さ
                LINE4 = .MeasureString("Ｈd ＋ α ", FONTAP).Width '（Ｈd＝＋α）の長さ
                .DrawString("　（2）　湾曲部の波高：Ｈd'（ｍ)", FONTAP, Brushes.Black, X6, Y5) : Y5 = Y5 + 32
                .DrawString("Ｈd' ＝ Ｈd ＋ α", FONTAP, Brushes.Black, X8, Y5 + 8)
                .DrawString(" Ｂd・Ｖ ", FONTAP, Brushes.Black, X8 + LINE2 + LINE4 + LINE3 / 2, Y5, stringFormat01)
                ' The exponent squares Bd·V. It is drawn in FONTMP at the bar's right end, 2 units
                ' above the numerator row.
                .DrawString("2", FONTMP, Brushes.Black, X8 + LINE2 + LINE4 + LINE3, Y5 - 2)
                .DrawString(" Ｒ・ｇ ", FONTAP, Brushes.Black, X8 + LINE2 + LINE4 + LINE3 / 2, Y5 + 16, stringFormat01)
                .DrawLine(Pens.Black, X8 + LINE2 + LINE4, Y5 + 16, X8 + LINE2 + LINE4 + LINE3, Y5 + 16) : Y5 = Y5 + 40

                PTEXT(20) = " " & PR(58) & " × " & PR(57) & " "
                ' Gravity is the literal 9.8 rather than an array value. PR(21) fills the R
                ' position and PR(23), inside PTEXT(22), fills the α position.
                PTEXT(21) = " " & PR(21) & " × 9.8 "
                PTEXT(22) = " " & PR(59) & " ＋ " & PR(23) & " × "
                ' Two extra spaces widen the measured numerator so that the exponent, drawn 4
                ' units inside the bar end, and the bar, extended 8 beyond LINE3, clear the
                ' digits.
                LINE3 = .MeasureString(PTEXT(20) & "  ", FONTAP).Width
                ' LINE4 becomes the width of the "Hd ＋ α ×" substitution, mirroring its role on
                ' the symbolic line, so the fraction starts right after it.
                LINE4 = .MeasureString(PTEXT(22), FONTAP).Width
                .DrawString("＝ " & PTEXT(22), FONTAP, Brushes.Black, X8 + LINE1, Y5 + 8)
                .DrawString(PTEXT(20), FONTAP, Brushes.Black, X8 + LINE2 + LINE4 + LINE3 / 2, Y5, stringFormat01)
                .DrawString("2", FONTMP, Brushes.Black, X8 + LINE2 + LINE4 + LINE3 - 4, Y5 - 2)
                .DrawString(PTEXT(21), FONTAP, Brushes.Black, X8 + LINE2 + LINE4 + LINE3 / 2, Y5 + 16, stringFormat01)
                .DrawLine(Pens.Black, X8 + LINE2 + LINE4, Y5 + 16, X8 + LINE2 + LINE4 + LINE3 + 8, Y5 + 16) : Y5 = Y5 + 40
                ' PR(60) is printed as Hd', and the section 5 page compares against the same
                ' entry.
                .DrawString("＝ " & PR(60) & " ｍ", FONTAP, Brushes.Black, X8 + LINE1, Y5)
                Y5 = Y5 + 32
                .DrawString("ここに、", FONTAP, Brushes.Black, X9 - 16, Y5)
                .DrawString("Ｈd'", FONTAP, Brushes.Black, X9 + 55, Y5, stringFormat02)
                .DrawString("：土石流の湾曲部の波高（ｍ)", FONTAP, Brushes.Black, X9 + 58, Y5)
                .DrawString("Ｈd", FONTAP, Brushes.Black, X9 + 55, Y5 + 20, stringFormat02)
                .DrawString("：土石流の波高（ｍ)", FONTAP, Brushes.Black, X9 + 58, Y5 + 20)
                .DrawString("Ｑsp", FONTAP, Brushes.Black, X9 + 55, Y5 + 40, stringFormat02)
                .DrawString("：土石流のピーク流量（m  /sec）", FONTAP, Brushes.Black, X9 + 58, Y5 + 40)
                LINE1 = .MeasureString("：土石流のピーク流量（m ", FONTAP).Width
                .DrawString("3", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 + 38)
                .DrawString("Ｂd", FONTAP, Brushes.Black, X9 + 55, Y5 + 60, stringFormat02)
                .DrawString("：土石流の流下幅（ｍ）", FONTAP, Brushes.Black, X9 + 58, Y5 + 60)
                ' This 20-unit shift moves the rest of the legend down one row. α, V, R and g then
                ' fall 80, 100, 120 and 140 below the "ここに" row instead of overlapping Ｂd at 60.
                Y5 = Y5 + 20
                .DrawString("α", FONTAP, Brushes.Black, X9 + 55, Y5 + 60, stringFormat02)
                .DrawString("：渓流流路の係数", FONTAP, Brushes.Black, X9 + 58, Y5 + 60)
                .DrawString("Ｖ", FONTAP, Brushes.Black, X9 + 55, Y5 + 80, stringFormat02)
                .DrawString("：土石流の流速（ｍ/sec）", FONTAP, Brushes.Black, X9 + 58, Y5 + 80)
                .DrawString("Ｒ", FONTAP, Brushes.Black, X9 + 55, Y5 + 100, stringFormat02)
                .DrawString("：渓流流路の曲率半径（ｍ）", FONTAP, Brushes.Black, X9 + 58, Y5 + 100)
                .DrawString("ｇ", FONTAP, Brushes.Black, X9 + 55, Y5 + 120, stringFormat02)
                .DrawString("：重力の加速度（ｍ/sec　）", FONTAP, Brushes.Black, X9 + 58, Y5 + 120)
                LINE1 = .MeasureString("：重力の加速度（ｍ/sec", FONTAP).Width
                .DrawString("2", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 + 118)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Draws the section 5 page: the VIEW1 figure, then three bend checks (bank height against Hd',
    ''' width-to-radius ratio, central angle), each with a verdict, and a summary repeating all
    ''' three.
    ''' </summary>
    Private Sub PrintDocument24_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument24.PrintPage
        Call PrintSetting(e)
        PNO = PNO + 1
        Call PrintArea(e.Graphics)
        Call GridLine(e.Graphics)
        Call DateTime(e.Graphics)
        Call PageNumber(e.Graphics)
        Call PageFooter(e.Graphics)

        With e.Graphics
            .DrawString(Str(BPNON), FONTAP, Brushes.Black, 20, 1100)

            '----書き込み開始
            X5 = 116 : Y5 = 100 : X6 = 132 : X7 = 148 : X8 = 164 : X9 = 188

            .DrawString("5.　土石流の流下屈曲度", FONTAP, Brushes.Black, X6, Y5)
            .DrawString("   一般に土石流は直進性が強いため、流路が極端に湾曲していると、この屈曲部", FONTAP, Brushes.Black, X7, Y5 + 32)
            .DrawString("に沿って流下できずに流路の外湾部方向へ渓岸や護岸を乗り越えて直進する場合", FONTAP, Brushes.Black, X7, Y5 + 52)
            .DrawString("があり、土石流が流路の沿って流れるか否かを判定する。", FONTAP, Brushes.Black, X7, Y5 + 72)

            ' GRAPPATH, X1 and Y1 are assigned just before VIEW1. Y1 = 210 also anchors the
            ' caption at Y1+190 = 400 and the text at Y1+222 = 432, so moving the figure moves
            ' everything below it.
            GRAPPATH = GRAPPATH2
            X1 = 290 : Y1 = 210
            Call VIEW1(e.Graphics)

            .DrawString("図－2.5.1　流路の屈曲に対する検討", FONTAP, Brushes.Black, 400, Y1 + 190, stringFormat01)

            Y5 = Y1 + 222
            .DrawString("　（1）　流路湾曲部外湾部の水位上昇の照査", FONTAP, Brushes.Black, X6, Y5) : Y5 = Y5 + 32
            ' Equality passes: a bank height equal to Hd' prints "≧" and the sufficient sentence.
            ' The test reads D(24) and D(60), while the printed numbers come from PR(24) and
            ' PR(60).
            If D(24) >= D(60) Then
                .DrawString("渓岸・護岸の高さ ＝ " & PR(24) & " ｍ ≧ Ｈd' ＝ " & PR(60) & " ｍ", FONTAP, Brushes.Black, X8, Y5)
                .DrawString("故に、渓岸・護岸の高さは外湾部の水位上昇に対して安全です。", FONTAP, Brushes.Black, X8, Y5 + 32)
            Else
                .DrawString("渓岸・護岸の高さ ＝ " & PR(24) & " ｍ ＜ Ｈd' ＝ " & PR(60) & " ｍ", FONTAP, Brushes.Black, X8, Y5)
                .DrawString("故に、渓岸・護岸の高さは外湾部の水位上昇に対して不足しています。", FONTAP, Brushes.Black, X8, Y5 + 32)
            End If
            Y5 = Y5 + 64
            .DrawString("ここに、", FONTAP, Brushes.Black, X9 - 16, Y5)
            .DrawString("Ｈd'", FONTAP, Brushes.Black, X9 + 55, Y5, stringFormat02)
            .DrawString("：土石流の流路湾曲部の波高（ｍ)", FONTAP, Brushes.Black, X9 + 58, Y5)

            Y5 = Y5 + 32
            .DrawString("　（2）　流路の曲率半径の照査", FONTAP, Brushes.Black, X6, Y5)
            Dim TEXTSIZE As SizeF
            LINE1 = .MeasureString(" Ｂ ", FONTAP).Width
            LINE2 = .MeasureString(" Ｂ ≦ ", FONTAP).Width
            LINE3 = .MeasureString(" Ｒ ", FONTAP).Width '分母の長さ
            ' PTEXT(22) is reused here as the comparison suffix, overwriting its section 4
            ' content. The 0.1 limit is inclusive, so D(61) = 0.1 prints "≦ 0.1" and the
            ' sufficient verdict.
            If D(61) > 0.1 Then
                PTEXT(22) = " ＞ 0.1 "
            Else
                PTEXT(22) = " ≦ 0.1 "
            End If
            Y5 = Y5 + 32
            .DrawString("Ｂ", FONTAP, Brushes.Black, X8 + LINE3 / 2, Y5, stringFormat01)
            .DrawString("Ｒ", FONTAP, Brushes.Black, X8 + LINE3 / 2, Y5 + 16, stringFormat01)
            .DrawString(" ≦ 0.1 の場合、流路幅に対して曲率半径は安全となる", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 8)
            .DrawLine(Pens.Black, X8, Y5 + 16, X8 + LINE3, Y5 + 16)
            Y5 = Y5 + 48
            TEXTSIZE = .MeasureString(PR(20), FONTAP)
            ' The bar must span the wider of B (PR(20)) and R (PR(21)); if PR(21) is longer, its
            ' width becomes LINE3 and PR(20) is centred above it.
            If TEXTSIZE.Width > .MeasureString(PR(21), FONTAP).Width Then ' Ｂ と Ｒ の長い方
                LINE3 = .MeasureString(PR(20), FONTAP).Width
            Else
                LINE3 = .MeasureString(PR(21), FONTAP).Width
            End If
            ' LINE4 is the width of " ＝ " plus the ratio, so the "＞/≦ 0.1" suffix starts right
            ' after the printed ratio.
            LINE4 = .MeasureString(" ＝ " & PR(61), FONTAP).Width
            .DrawString(PR(20), FONTAP, Brushes.Black, X8 + LINE3 / 2, Y5, stringFormat01)
            .DrawString(PR(21), FONTAP, Brushes.Black, X8 + LINE3 / 2, Y5 + 16, stringFormat01)
            .DrawString(" ＝ " & PR(61), FONTAP, Brushes.Black, X8 + LINE3, Y5 + 8)
            .DrawString(PTEXT(22), FONTAP, Brushes.Black, X8 + LINE3 + LINE4, Y5 + 8)
            .DrawLine(Pens.Black, X8, Y5 + 16, X8 + LINE3, Y5 + 16)
            If D(61) <= 0.1 Then
                .DrawString("故に、流路幅に対して曲率半径は安全です。", FONTAP, Brushes.Black, X8, Y5 + 48)
            Else
                .DrawString("故に、流路幅に対して曲率半径が不足しています。", FONTAP, Brushes.Black, X8, Y5 + 48)
            End If
            Y5 = Y5 + 80
            .DrawString("ここに、", FONTAP, Brushes.Black, X9 - 16, Y5)
            .DrawString("Ｂ", FONTAP, Brushes.Black, X9 + 55, Y5, stringFormat02)
            .DrawString("：流路幅（ｍ）", FONTAP, Brushes.Black, X9 + 58, Y5)
            .DrawString("Ｒ", FONTAP, Brushes.Black, X9 + 55, Y5 + 20, stringFormat02)
            .DrawString("：流路の屈曲部曲率半径（ｍ）", FONTAP, Brushes.Black, X9 + 58, Y5 + 20)

            Y5 = Y5 + 52
            .DrawString("　（3）　流路の中心角の照査", FONTAP, Brushes.Black, X6, Y5)
            ' The limit is inclusive at 30: D(22) = 30 prints "≦ 30°" and the acceptable sentence,
            ' and only values above 30 are reported as too large.
            If D(22) > 30 Then
                PTEXT(23) = " ＞ 30° "
            Else
                PTEXT(23) = " ≦ 30° "
            End If
            Y5 = Y5 + 32
            .DrawString("θd ＝ " & PR(22) & PTEXT(23), FONTAP, Brushes.Black, X8, Y5)
            If D(22) <= 30 Then
                .DrawString("故に、流路の中心角は３０度以下なので屈曲角度は安全です。", FONTAP, Brushes.Black, X8, Y5 + 32)
            Else
                .DrawString("故に、流路の中心角は３０度以上なので屈曲角度が大き過ぎます。", FONTAP, Brushes.Black, X8, Y5 + 32)
            End If
            Y5 = Y5 + 64
            .DrawString("ここに、", FONTAP, Brushes.Black, X9 - 16, Y5)
            .DrawString("θd", FONTAP, Brushes.Black, X9 + 55, Y5, stringFormat02)
            .DrawString("：流路の中心角（度）", FONTAP, Brushes.Black, X9 + 58, Y5)

            Y5 = Y5 + 32
            .DrawString("　（4）　総合判定", FONTAP, Brushes.Black, X6, Y5)
            ' The summary re-tests the same three conditions as (1) to (3), so a changed threshold
            ' or comparison must be changed in both places.
            If D(24) >= D(60) Then
                .DrawString("ａ．渓岸・護岸の高さは外湾部の水位上昇に対して安全です。", FONTAP, Brushes.Black, X8, Y5 + 32)
            Else
                .DrawString("ａ．渓岸・護岸の高さは外湾部の水位上昇に対して不足しています。", FONTAP, Brushes.Black, X8, Y5 + 32)
            End If
            If D(61) <= 0.1 Then
                .DrawString("ｂ．流路幅に対して曲率半径は安全です。", FONTAP, Brushes.Black, X8, Y5 + 64)
            Else
                .DrawString("ｂ．流路幅に対して曲率半径が不足しています。", FONTAP, Brushes.Black, X8, Y5 + 64)
            End If
            If D(22) <= 30 Then
                .DrawString("ｃ．流路の中心角の屈曲角度は安全です。", FONTAP, Brushes.Black, X8, Y5 + 96)
            Else
                .DrawString("ｃ．流路の中心角の屈曲角度が大き過ぎます。", FONTAP, Brushes.Black, X8, Y5 + 96)
            End If
            Y5 = Y5 + 128
            ' The statement that the flow follows the channel needs all three tests to pass; any
            ' single failure selects the overflow sentence instead.
            If D(24) >= D(60) And D(61) <= 0.1 And D(22) <= 30 Then
                .DrawString("   以上各項目の流下に対する照査項目は満足しており、当該水路の土石流は流路に", FONTAP, Brushes.Black, X7, Y5)
                .DrawString("沿って流下する。", FONTAP, Brushes.Black, X7, Y5 + 20)
            Else
                .DrawString("   以上各項目の流下に対する照査項目は満足しておらず、当該水路の土石流は流路", FONTAP, Brushes.Black, X7, Y5)
                .DrawString("に沿って流下せず水路外に直進性を保ちつつ溢流します。", FONTAP, Brushes.Black, X7, Y5 + 20)
            End If

        End With
    End Sub

End Class
