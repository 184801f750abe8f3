' Prints one page of a debris-flow boulder impact calculation. The PrintDocument12 page handler
' first draws the shared page frame, then typesets the impact force Pd and each intermediate
' quantity (n, k1, k2, α, n1). Each quantity appears first as a symbolic formula, then with values
' from the PR array substituted in, and the page ends with a legend of the symbols. Layout is
' manual: a running baseline Y5 moves down block by block, and the widths LINE1 to LINE11 come
' from MeasureString so that equals signs, fraction bars, radicals and exponents line up. This
' handler only reads PR, BSE1 and BSE2, so they must be filled before printing starts.
Partial Public Class GOPRI

    Private Sub PrintDocument12_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument12.PrintPage
        ' Page setup comes first so that the frame, grid, date, page number and footer routines
        ' below draw with its settings; PNO is advanced before they run, so any of them that reads
        ' it sees this page's count.
        Call PrintSetting(e)


        PNO = PNO + 1

        '   A4の用紙の設定
        PrintArea(e.Graphics)

        '   罫線のﾌﾟﾘﾝﾄ

        GridLine(e.Graphics)

        '   年月日のﾌﾟﾘﾝﾄ
        DateTime(e.Graphics)

        '   頁数のﾌﾟﾘﾝﾄ
        PageNumber(e.Graphics)

        '   頁のﾌｯﾀｰのﾌﾟﾘﾝﾄ
        PageFooter(e.Graphics)

        With e.Graphics
            '   頁数のﾌﾟﾘﾝﾄ

            .DrawString(Str(BPNON), FONTAP, Brushes.Black, 20, 1100)

            ' X6 to X9 are fixed column positions and Y5 is the running top coordinate; every
            ' block below offsets from Y5 and then advances it, so inserting a block means adding
            ' its height to the later increments.
            X5 = 116 : Y5 = 100
            X6 = 132
            X7 = 148
            X8 = 164
            X9 = 188

            Dim a_size As SizeF
            '-------------------------------------
            '   2.      土石流による礫の衝突力
            '-------------------------------------
            .DrawString("2.　土石流による礫の衝突力", FONTAP, Brushes.Black, X6, Y5)

            ' LINE1 is the width of "Ｐd ", which sets the column for the equals sign of every row;
            ' each symbol label is drawn at that same x with stringFormat02. LINE2 is the width of
            ' "Ｐd ＝ ", where every right-hand side starts.
            a_size = .MeasureString("Ｐd ", FONTAP)
            LINE1 = a_size.Width

            a_size = .MeasureString("Ｐd ＝ ", FONTAP)
            LINE2 = a_size.Width

            a_size = .MeasureString("ｎ・α ", FONTAP)
            LINE3 = a_size.Width

            a_size = .MeasureString("   9π", FONTAP)
            LINE4 = a_size.Width

            a_size = .MeasureString("2(ｋ1 ＋ ｋ2)", FONTAP)
            LINE5 = a_size.Width

            ' LINE6 is the width of the whole denominator of n, with the exponent digits included.
            ' It sets the length of the fraction bar and of the radical overbar in block ②.
            a_size = .MeasureString("   9π2(ｋ1 ＋ ｋ2)2 ", FONTAP)
            LINE6 = a_size.Width

            a_size = .MeasureString(" ｍ2 ", FONTAP)
            LINE10 = a_size.Width

            '-------------------------------------
            '   (a)     水叩き部に衝突する礫による衝突力
            '-------------------------------------
            Y5 = Y5 + 32
            '-------------------------------------
            '       ①
            '-------------------------------------
            .DrawString("Ｐd ＝ ｎ・α", FONTAP, Brushes.Black, X8, Y5)
            '   乗数の表示
            .DrawString("3/2", FONTMP, Brushes.Black, X8 + LINE2 + LINE3, Y5 - 2)

            ' LINE11 is the width of the substituted "＝ n × α", so the 3/2 exponent drawn just
            ' below lands at its end, pulled back 8 units to sit against α.
            a_size = .MeasureString("＝ " & PR(68) & " × " & PR(72), FONTAP)
            LINE11 = a_size.Width

            .DrawString("＝ " & PR(68) & " × " & PR(72) & " ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 24)

            '   乗数の表示
            .DrawString("3/2", FONTMP, Brushes.Black, X8 + LINE1 + LINE11 - 8, Y5 + 22)

            ' PR(73) is the resulting Pd, printed with the force unit BSE1.
            .DrawString("＝ " & PR(73) & " " & BSE1, FONTAP, Brushes.Black, X8 + LINE1, Y5 + 48)

            ' Each step here and below is the height of the previous block, worked out by hand: 80
            ' - 20 = 60 units for the three lines of block ①.
            Y5 = Y5 + 80 - 20
            '-------------------------------------
            '       ②
            '-------------------------------------
            .DrawString("ｎ ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 28, stringFormat02)
            ' The x passed for the numerator is LINE2 plus half of LINE6, the midpoint of the
            ' fraction bar, so the numerator is centred when stringFormat01 centres text.
            .DrawString("＝ ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 28)
            '   分子
            .DrawString(" 16Ｒ ", FONTAP, Brushes.Black, X8 + LINE2 + (LINE6 / 2), Y5 + 20, stringFormat01)
            '   分母
            .DrawString("   9π", FONTAP, Brushes.Black, X8 + LINE2, Y5 + 38)

            ' The squared π is drawn in FONTMP just after "   9π". The second "2" uses LINE5,
            ' which was measured with a leading "2" to account for this exponent's width.
            .DrawString("2", FONTMP, Brushes.Black, X8 + LINE2 + LINE4 - 4, Y5 + 36)
            .DrawString(" (ｋ1 ＋ ｋ2) ", FONTAP, Brushes.Black, X8 + LINE2 + LINE4, Y5 + 38)
            .DrawString("2", FONTMP, Brushes.Black, X8 + LINE2 + LINE4 + LINE5 - 8, Y5 + 36)
            ' The bar starts 10 units right of LINE2 so it clears the hook of the radical drawn
            ' next.
            .DrawLine(Pens.Black, X8 + LINE2 + 10, Y5 + 35, X8 + LINE2 + LINE6, Y5 + 35)

            ' These three strokes form the radical sign: a short tick down to (X10+4, Y5+52), a
            ' rising stroke up to Y5+18, and an overbar reaching 4 units past LINE6 to cover the
            ' whole fraction.
            X10 = X8 + LINE2
            .DrawLine(Pens.Black, X10, Y5 + 48, X10 + 4, Y5 + 52)
            .DrawLine(Pens.Black, X10 + 4, Y5 + 52, X10 + 8, Y5 + 18)
            .DrawLine(Pens.Black, X10 + 8, Y5 + 18, X10 + LINE6 + 4, Y5 + 18)

            Y5 = Y5 + 72 - 20
            Dim a_str As String
            ' The widths are measured again with the real k1 and k2 text, so the bar and the
            ' radical stretch to fit the substituted numbers instead of the symbols.
            a_str = "   2( " & PR(70) & " ＋ " & PR(71) & " )"
            a_size = .MeasureString(a_str, FONTAP)
            LINE5 = a_size.Width

            a_str = "   9π2( " & PR(70) & " ＋ " & PR(71) & " )2 "
            a_size = e.Graphics.MeasureString(a_str, FONTAP)
            LINE6 = a_size.Width

            .DrawString("＝ ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 28)
            '   分子
            .DrawString(" 16 × " & PR(30), FONTAP, Brushes.Black, X8 + LINE2 + (LINE6 / 2), Y5 + 20, stringFormat01)
            '   分母
            .DrawString("   9π", FONTAP, Brushes.Black, X8 + LINE2, Y5 + 38)

            .DrawString("2", FONTMP, Brushes.Black, X8 + LINE2 + LINE4 - 4, Y5 + 36)
            .DrawString(" ( " & PR(70) & " ＋ " & PR(71) & " ) ", FONTAP, Brushes.Black, X8 + LINE2 + LINE4, Y5 + 38)
            ' This exponent is placed from the end of the measured denominator (LINE6 - 12) rather
            ' than from LINE5, so it follows the closing parenthesis however long the values are.
            .DrawString("2", FONTMP, Brushes.Black, X8 + LINE2 + LINE6 - 12, Y5 + 36)
            .DrawLine(Pens.Black, X8 + LINE2 + 10, Y5 + 35, X8 + LINE2 + LINE6, Y5 + 35)

            X10 = X8 + LINE2
            .DrawLine(Pens.Black, X10, Y5 + 48, X10 + 4, Y5 + 52)
            .DrawLine(Pens.Black, X10 + 4, Y5 + 52, X10 + 8, Y5 + 18)
            .DrawLine(Pens.Black, X10 + 8, Y5 + 18, X10 + LINE6 + 4, Y5 + 18)

            ' PR(68) is the value of n. It is the same value substituted in block ①, so the two
            ' must agree.
            .DrawString("＝ " & PR(68), FONTAP, Brushes.Black, X8 + LINE1, Y5 + 62)

            '-------------------------------------
            '       ③
            '-------------------------------------
            Y5 = Y5 + 94

            ' The trailing double space widens LINE7 for the symbolic k1 fraction; its bar is also
            ' extended by another 16 units.
            a_size = .MeasureString(" 1 － νc  ", FONTAP)
            LINE7 = a_size.Width

            .DrawString("ｋ1 ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 8, stringFormat02)
            .DrawString("＝ ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 8)
            '   上の横線の計算

            .DrawString(" 1 － νc ", FONTAP, Brushes.Black, X8 + LINE2 + (LINE7 / 2), Y5, stringFormat01)

            '--  乗数
            .DrawString("2", FONTMP, Brushes.Black, X8 + LINE2 + LINE7, Y5 - 2)

            '   下の横線の計算
            .DrawString(" π・Ｅc ", FONTAP, Brushes.Black, X8 + LINE2 + (LINE7 / 2), Y5 + 16, stringFormat01)
            .DrawLine(Pens.Black, X8 + LINE2, Y5 + 16, X8 + LINE2 + LINE7 + 16, Y5 + 16)

            '-------------------------------------
            '       ④
            '-------------------------------------
            Y5 = Y5 + 36

            '   上の横線の計算
            a_size = .MeasureString(" 1 － " & PR(28) & " ", FONTAP)
            ' The bar must cover both the numerator and the denominator, so LINE7 takes the wider
            ' of the two. For example, if " 1 － 0.2 " measures 70 and " π × 25000000 " measures
            ' 110, LINE7 is 110, and the numerator is centred on a 110-wide bar.
            If a_size.Width > .MeasureString(" π × " & PR(26) & " ", FONTAP).Width Then
                LINE7 = .MeasureString(" 1 － " & PR(28) & " ", FONTAP).Width
            Else
                LINE7 = .MeasureString(" π × " & PR(26) & " ", FONTAP).Width
            End If

            ' LINE11 is the numerator width without its trailing space. Centre plus half of LINE11
            ' is the right edge of the centred numerator text, which is where the squared exponent
            ' is drawn.
            LINE11 = .MeasureString(" 1 － " & PR(28), FONTAP).Width

            .DrawString("＝ ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 8)
            '   分子
            .DrawString(" 1 － " & PR(28) & " ", FONTAP, Brushes.Black, X8 + LINE2 + (LINE7 / 2), Y5, stringFormat01)
            '--  乗数
            .DrawString("2", FONTMP, Brushes.Black, X8 + LINE2 + (LINE7 / 2) + (LINE11 / 2), Y5 - 2)
            '   下の横線の計算
            .DrawString(" π × " & PR(26) & " ", FONTAP, Brushes.Black, X8 + LINE2 + (LINE7 / 2), Y5 + 16, stringFormat01)
            .DrawLine(Pens.Black, X8 + LINE2, Y5 + 16, X8 + LINE2 + LINE7, Y5 + 16)

            ' PR(70) is k1. It is the same value used inside the radical in block ②.
            .DrawString("＝ " & PR(70), FONTAP, Brushes.Black, X8 + LINE1, Y5 + 36)

            Y5 = Y5 + 68

            ' LINE7 is set again for k2; the layout is the same as the symbolic k1 fraction above.
            LINE7 = (.MeasureString(" 1 － νg  ", FONTAP)).Width
            .DrawString("ｋ2 ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 8, stringFormat02)
            .DrawString("＝ ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 8)


            .DrawString(" 1 － νg ", FONTAP, Brushes.Black, X8 + LINE2 + (LINE7 / 2), Y5, stringFormat01)
            '--  乗数
            .DrawString("2", FONTMP, Brushes.Black, X8 + LINE2 + LINE7, Y5 - 2)

            '   下の横線の計算
            .DrawString(" π・Ｅg ", FONTAP, Brushes.Black, X8 + LINE2 + (LINE7 / 2), Y5 + 16, stringFormat01)
            .DrawLine(Pens.Black, X8 + LINE2, Y5 + 16, X8 + LINE2 + LINE7 + 16, Y5 + 16)

            Y5 = Y5 + 36
            ' This is the same wider-of-two rule as for k1, now using νg (PR(29)) and Eg (PR(27)).
            If .MeasureString(" 1 － " & PR(29) & " ", FONTAP).Width > .MeasureString(" π × " & PR(27) & " ", FONTAP).Width Then
                a_size = .MeasureString(" 1 － " & PR(29) & " ", FONTAP)
                LINE7 = a_size.Width
            Else
                LINE7 = .MeasureString(" π × " & PR(27) & " ", FONTAP).Width
            End If
            LINE11 = .MeasureString(" 1 － " & PR(29), FONTAP).Width

            .DrawString("＝ ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 8)
            '   分子
            .DrawString(" 1 － " & PR(29) & " ", FONTAP, Brushes.Black, X8 + LINE2 + (LINE7 / 2), Y5, stringFormat01)
            '--  乗数
            .DrawString("2", FONTMP, Brushes.Black, X8 + LINE2 + (LINE7 / 2) + (LINE11 / 2), Y5 - 2)
            '   下の横線の計算
            .DrawString(" π × " & PR(27) & " ", FONTAP, Brushes.Black, X8 + LINE2 + (LINE7 / 2), Y5 + 16, stringFormat01)
            .DrawLine(Pens.Black, X8 + LINE2, Y5 + 16, X8 + LINE2 + LINE7, Y5 + 16)

            ' PR(71) is k2.
            .DrawString("＝ " & PR(71), FONTAP, Brushes.Black, X8 + LINE1, Y5 + 36)

            '-------------------------------------
            '       ⑤
            '-------------------------------------
            Y5 = Y5 + 68
            ' LINE8 is the width of the numerator "５Ｖ", so that centre plus LINE8/2 puts the
            ' squared exponent right after V. LINE9 is the width of the parenthesised denominator,
            ' which sets both the bar and the position of the closing parenthesis.
            LINE8 = .MeasureString(" ５Ｖ ", FONTAP).Width
            LINE9 = .MeasureString(" ( 4ｎ1・ｎ ) ", FONTAP).Width
            .DrawString("α ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 8, stringFormat02)
            .DrawString("＝ ( ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 8)
            .DrawString(")", FONTAP, Brushes.Black, X8 + LINE2 + LINE9, Y5 + 8)

            '   分子
            .DrawString(" ５Ｖ ", FONTAP, Brushes.Black, X8 + LINE2 + (LINE9 / 2), Y5, stringFormat01)
            '--  乗数
            .DrawString("2", FONTMP, Brushes.Black, X8 + LINE2 + (LINE9 / 2) + (LINE8 / 2), Y5 - 2)
            '   分母
            .DrawString("  4ｎ1・ｎ", FONTAP, Brushes.Black, X8 + LINE2 + (LINE9 / 2), Y5 + 16, stringFormat01)

            .DrawLine(Pens.Black, X8 + LINE2 + 12, Y5 + 16, X8 + LINE2 + LINE9 - 4, Y5 + 16)
            ' The 2/5 exponent goes just outside the closing parenthesis at LINE2 + LINE9.
            .DrawString("2/5", FONTMP, Brushes.Black, X8 + LINE2 + LINE9 + 8, Y5 + 6)

            Y5 = Y5 + 36
            LINE8 = .MeasureString(" 5 × " & PR(57) & " ", FONTAP).Width
            ' The numerator is measured with its trailing "2" included, so a squared velocity
            ' wider than the denominator widens the bar and moves the parenthesis out.
            Dim a_width As Single = .MeasureString("  5 × " & PR(57) & "2", FONTAP).Width
            If a_width > .MeasureString("  4 × " & PR(69) & " × " & PR(68) & "  ", FONTAP).Width Then
                a_size = .MeasureString("   5 × " & PR(57) & "2", FONTAP)
                LINE9 = a_size.Width
            Else
                LINE9 = .MeasureString("   4 × " & PR(69) & " × " & PR(68) & "  ", FONTAP).Width
            End If
            ' LINE11 is always the denominator width, and the 2/5 exponent below is positioned
            ' from LINE11, not from LINE9.
            LINE11 = .MeasureString("   4 × " & PR(69) & " × " & PR(68) & "  ", FONTAP).Width

            .DrawString("＝ ( ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 8)
            .DrawString(")", FONTAP, Brushes.Black, X8 + LINE2 + LINE9, Y5 + 8)
            '   分子
            .DrawString("  5 × " & PR(57) & " ", FONTAP, Brushes.Black, X8 + LINE2 + (LINE9 / 2), Y5, stringFormat01)
            '--  乗数
            .DrawString("2", FONTMP, Brushes.Black, X8 + LINE2 + (LINE9 / 2) + (LINE8 / 2), Y5 - 2)

            '   分母
            .DrawString("   4 × " & PR(69) & " × " & PR(68), FONTAP, Brushes.Black, X8 + LINE2 + (LINE9 / 2), Y5 + 16, stringFormat01)
            .DrawLine(Pens.Black, X8 + LINE2 + 8, Y5 + 16, X8 + LINE2 + LINE9 - 4, Y5 + 16)
            .DrawString("2/5", FONTMP, Brushes.Black, X8 + LINE2 + LINE11 + 8, Y5 + 6)

            ' PR(72) is α in metres. It is the same value substituted in block ①.
            .DrawString("＝ " & PR(72) & " ｍ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 36)
            '-------------------------------------
            '       ⑥
            '-------------------------------------
            Y5 = Y5 + 68
            .DrawString("ｎ1 ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 8, stringFormat02)
            .DrawString("＝ ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 8)
            ' LINE10 still holds the width of " ｍ2 " from the start of the page, so this symbolic
            ' 1/mg bar is sized for that text.
            .DrawString(" 1 ", FONTAP, Brushes.Black, X8 + LINE2 + (LINE10 / 2), Y5, stringFormat01)
            .DrawString(" ｍg ", FONTAP, Brushes.Black, X8 + LINE2 + (LINE10 / 2), Y5 + 16, stringFormat01)
            .DrawLine(Pens.Black, X8 + LINE2, Y5 + 16, X8 + LINE2 + LINE10, Y5 + 16)
            Y5 = Y5 + 36
            ' LINE10 is then replaced by the width of the mass value PR(31), so the substituted
            ' bar fits the number.
            LINE10 = .MeasureString(" " & PR(31) & " ", FONTAP).Width
            .DrawString("＝ ", FONTAP, Brushes.Black, X8 + LINE1, Y5 + 8)
            .DrawString(" 1 ", FONTAP, Brushes.Black, X8 + LINE2 + (LINE10 / 2), Y5, stringFormat01)
            .DrawString(" " & PR(31) & " ", FONTAP, Brushes.Black, X8 + LINE2 + (LINE10 / 2), Y5 + 16, stringFormat01)
            .DrawLine(Pens.Black, X8 + LINE2, Y5 + 16, X8 + LINE2 + LINE10, Y5 + 16)
            ' PR(69) is n1. It is the same value used in the α denominator.
            .DrawString("＝ " & PR(69), FONTAP, Brushes.Black, X8 + LINE1, Y5 + 36)

            '-------------------------------------
            '       ◇変数の説明
            '-------------------------------------
            Y5 = Y5 + 68
            ' Legend rows are 20 units apart. Each symbol is drawn at X9+55 with stringFormat02,
            ' and each description starts 3 units further right at X9+58.
            .DrawString("ここに、", FONTAP, Brushes.Black, X9 - 16, Y5)
            .DrawString("Ｐd", FONTAP, Brushes.Black, X9 + 55, Y5, stringFormat02)
            .DrawString("：土石流による礫の衝突力（" & BSE1 & ")", FONTAP, Brushes.Black, X9 + 58, Y5)
            .DrawString("Ｅc", FONTAP, Brushes.Black, X9 + 55, Y5 + 20, stringFormat02)
            .DrawString("：コンクリートの弾性係数（" & BSE2 & "  )", FONTAP, Brushes.Black, X9 + 58, Y5 + 20)
            ' LINE1 is reused here to measure up to the unit BSE2, so the squared exponent lands
            ' in the two spaces left before the closing bracket. No formula row is drawn after
            ' this point, so overwriting the equals-sign offset has no effect on them.
            LINE1 = .MeasureString("：コンクリートの弾性係数（" & BSE2, FONTAP).Width
            .DrawString("2", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 + 18)

            .DrawString("Ｅg", FONTAP, Brushes.Black, X9 + 55, Y5 + 40, stringFormat02)
            .DrawString("：衝突礫の弾性係数（" & BSE2 & "  )", FONTAP, Brushes.Black, X9 + 58, Y5 + 40)
            LINE1 = .MeasureString("：衝突礫の弾性係数（" & BSE2, FONTAP).Width
            .DrawString("2", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 + 38)

            .DrawString("νc", FONTAP, Brushes.Black, X9 + 55, Y5 + 60, stringFormat02)
            .DrawString("：コンクリートのポアソン比", FONTAP, Brushes.Black, X9 + 58, Y5 + 60)
            .DrawString("νg", FONTAP, Brushes.Black, X9 + 55, Y5 + 80, stringFormat02)
            .DrawString("：衝突礫のポアソン比", FONTAP, Brushes.Black, X9 + 58, Y5 + 80)
            .DrawString("Ｒ", FONTAP, Brushes.Black, X9 + 55, Y5 + 100, stringFormat02)
            .DrawString("：衝突礫の半径（ｍ）", FONTAP, Brushes.Black, X9 + 58, Y5 + 100)
            .DrawString("Ｖ", FONTAP, Brushes.Black, X9 + 55, Y5 + 120, stringFormat02)
            .DrawString("：衝突礫の速度（ｍ/sec）", FONTAP, Brushes.Black, X9 + 58, Y5 + 120)
            .DrawString("α", FONTAP, Brushes.Black, X9 + 55, Y5 + 140, stringFormat02)

            .DrawString("：凹み量（ｍ）", FONTAP, Brushes.Black, X9 + 58, Y5 + 140)
            .DrawString("ｋ1,ｋ2", FONTAP, Brushes.Black, X9 + 55, Y5 + 160, stringFormat02)
            .DrawString("：定数", FONTAP, Brushes.Black, X9 + 58, Y5 + 160)
            .DrawString("ｍg", FONTAP, Brushes.Black, X9 + 55, Y5 + 180, stringFormat02)
            .DrawString("：衝突礫の質量（" & BSE2 & "  )", FONTAP, Brushes.Black, X9 + 58, Y5 + 180)
            LINE1 = .MeasureString("：衝突礫の質量（" & BSE2, FONTAP).Width
            ' The mass unit gets a cubed exponent, placed by the same measure-to-unit method as
            ' the squared ones above.
            .DrawString("3", FONTMP, Brushes.Black, X9 + 55 + LINE1, Y5 + 178)
        End With


    End Sub


End Class
