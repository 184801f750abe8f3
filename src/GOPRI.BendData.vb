' Draws one printed page of check data for a form. The handler first runs the shared page setup
' and frame routines and prints BPNON, then uses the flags D(19) and D(25) to decide whether to
' print a table of flow-bend check values and a table of debris-flow boulder impact values. The
' same flags also set the second table's section number and how far down the page it starts.
' Values come from PR, and positions live in shared fields such as X5, Y5, J, J1 and VIEWX, which
' each table overwrites before use.
Option Strict Off
Option Explicit On

Partial Public Class GOPRI
	
	Private Sub PrintDocument2_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
		Call PrintSetting(e)
		
		' PNO is incremented before PageNumber runs, so the number printed counts this page.
		PNO = PNO + 1
		Call PrintArea(e.Graphics)
		Call GridLine(e.Graphics)
		Call DateTime(e.Graphics)
		Call PageNumber(e.Graphics)
		Call PageFooter(e.Graphics)
		
		With e.Graphics
			' BPNON is printed near the bottom-left corner; Str puts a leading space before a
			' non-negative number.
			.DrawString(Str(BPNON), FONTAP, Brushes.Black, 20, 1100)
			
			X5 = 116
			Y5 = 100
			X6 = 132
			' When D(19) is 2 the bend table is skipped, and Y5 stays 100 and X6 stays 132, so the
			' next heading goes at the top of the page.
			If D(19) = 2 Then GoTo S1400
			.DrawString("6.　流下屈曲度の照査データ", FONTAP, Brushes.Black, X6, Y5) 
			J = 132
			' J1 = 132 + 192 = 324. With the 32-unit step below, this gives lines at 132, 164, …,
			' 324: seven lines around a header row and five data rows.
			J1 = J + 24 * 8
            VIEWX(1) = 132
            VIEWX(2) = 196
            VIEWX(3) = 460
            VIEWX(4) = 508
            VIEWX(5) = 572
            VIEWX(6) = 700
			For I = J To J1 Step 32
                .DrawLine(Pens.Black, VIEWX(1), I, VIEWX(6), I)
			Next I
            .DrawLine(Pens.Black, VIEWX(1), J, VIEWX(1), J1)
			' VIEWX(2) gets no line, so the item text spans from VIEWX(1) to VIEWX(3).
			For I = 3 To 6
                .DrawLine(Pens.Black, VIEWX(I), J, VIEWX(I), J1)
			Next I
			
			Y5 = J + 8
			Y2 = 32
			.DrawString("項　　　　　　　　 目", FONTAP, Brushes.Black, (VIEWX(1) + VIEWX(3)) / 2, Y5, stringFormat01)
            .DrawString("記号", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5, stringFormat01) 
			.DrawString("単位", FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, Y5, stringFormat01)
            .DrawString("数　 　 値", FONTAP, Brushes.Black, (VIEWX(5) + VIEWX(6)) / 2, Y5, stringFormat01)
			
			' Y5 is moved back ten rows so that data row k sits at Y5 + Y2 * (10 + k); for k = 1
			' that is J + 8 + 32 = 172, just below the header.
			Y5 = J + 8 - Y2 * 10
            .DrawString("屈曲部の流下幅", FONTAP, Brushes.Black, VIEWX(1) + 8, Y5 + Y2 * 11)
            .DrawString("Ｂ", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5 + Y2 * 11, stringFormat01) '記号
            .DrawString("ｍ", FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, Y5 + Y2 * 11, stringFormat01) '単位
            ' Values are anchored 8 units inside the right border with stringFormat02, while the
            ' symbol and unit use column midpoints with stringFormat01.
            .DrawString(PR(20), FONTAP, Brushes.Black, VIEWX(6) - 8, Y5 + Y2 * 11, stringFormat02) '数値

            .DrawString("屈曲部の曲率半径", FONTAP, Brushes.Black, VIEWX(1) + 8, Y5 + Y2 * 12)
            .DrawString("Ｒ", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5 + Y2 * 12, stringFormat01)
            .DrawString("ｍ", FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, Y5 + Y2 * 12, stringFormat01)
            .DrawString(PR(21), FONTAP, Brushes.Black, VIEWX(6) - 8, Y5 + Y2 * 12, stringFormat02)

            .DrawString("屈曲部の中心角", FONTAP, Brushes.Black, VIEWX(1) + 8, Y5 + Y2 * 13)
            .DrawString("θd", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5 + Y2 * 13, stringFormat01)
            .DrawString("度", FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, Y5 + Y2 * 13, stringFormat01)
            .DrawString(PR(22), FONTAP, Brushes.Black, VIEWX(6) - 8, Y5 + Y2 * 13, stringFormat02)

            .DrawString("渓流流路の係数", FONTAP, Brushes.Black, VIEWX(1) + 8, Y5 + Y2 * 14)
            .DrawString("α", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5 + Y2 * 14, stringFormat01)
            ' The coefficient row has no unit, so its unit cell stays blank.
            .DrawString(PR(23), FONTAP, Brushes.Black, VIEWX(6) - 8, Y5 + Y2 * 14, stringFormat02)

            .DrawString("屈曲部護岸の高さ", FONTAP, Brushes.Black, VIEWX(1) + 8, Y5 + Y2 * 15)
            .DrawString("Ｈ", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5 + Y2 * 15, stringFormat01)
            .DrawString("ｍ", FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, Y5 + Y2 * 15, stringFormat01)
            .DrawString(PR(24), FONTAP, Brushes.Black, VIEWX(6) - 8, Y5 + Y2 * 15, stringFormat02)

            X5 = 116
            ' Y5 becomes J + 8 - 320 + 544 = 364, two rows below the bottom border at 324, where
            ' the second heading goes.
            Y5 = Y5 + Y2 * 17
            X6 = 132
S1400:
			' If D(25) is 2 this table is skipped as well; with D(19) also 2, only the frame and
			' BPNON appear on the page.
			If D(25) = 2 Then GoTo S1600
			
			' The number is 7 only when D(19) is 1 and 6 otherwise; when D(19) is 2 this table
			' takes the bend table's place at the top.
			If D(19) = 1 Then
				.DrawString("7.　土石流礫衝突データ", FONTAP, Brushes.Black, X6, Y5)
			Else
				.DrawString("6.　土石流礫衝突データ", FONTAP, Brushes.Black, X6, Y5)
				
				' These resets come after the heading has been drawn, so they only move the table
				' below it.
				X5 = 116
				Y5 = 100
				X6 = 148
			End If
			
			' The table starts one row under its heading, and J + 224 gives eight lines for a
			' header and six data rows. After the bend table J is 396 and J1 is 620; without it, J
			' is 132 and J1 is 356.
			J = Y5 + 32
			J1 = J + 224
            VIEWX(1) = 132
            VIEWX(2) = 196
            VIEWX(3) = 460
            VIEWX(4) = 508
            VIEWX(5) = 572
            VIEWX(6) = 700
			For I = J To J1 Step 32
                .DrawLine(Pens.Black, VIEWX(1), I, VIEWX(6), I)
			Next I
            .DrawLine(Pens.Black, VIEWX(1), J, VIEWX(1), J1)
			For I = 3 To 6
                .DrawLine(Pens.Black, VIEWX(I), J, VIEWX(I), J1)
			Next I
			Y5 = J + 8
			Y2 = 32
			.DrawString("項　　　　　　　　 目", FONTAP, Brushes.Black, (VIEWX(1) + VIEWX(3)) / 2, Y5, stringFormat01) '項目
            .DrawString("記号", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5, stringFormat01) '記号
            .DrawString("単位", FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, Y5, stringFormat01) '単位
            .DrawString("数　 　 値", FONTAP, Brushes.Black, (VIEWX(5) + VIEWX(6)) / 2, Y5, stringFormat01) '数値
			
			Y5 = J + 8 - Y2 * 10
            .DrawString("コンクリートの終局強度割線弾性係数", FONTAP, Brushes.Black, VIEWX(1) + 8, Y5 + Y2 * 11) '項目
            .DrawString("Ｅc", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5 + Y2 * 11, stringFormat01) '記号
			' LINE1 is half the unit string's width minus 4. With the unit centred on the column
			' midpoint, this places the smaller digit just past its right edge, and the value is
			' reused on each later BSE2 row.
			LINE1 = .MeasureString(BSE2, FONTAP).Width / 2 - 4
            .DrawString(BSE2, FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, Y5 + Y2 * 11, stringFormat01) '単位
            ' Raising the digit by 4 makes it read as an exponent of the unit.
            .DrawString("2", FONTMP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2 + LINE1, Y5 + Y2 * 11 - 4)
            .DrawString(PR(26), FONTAP, Brushes.Black, VIEWX(6) - 8, Y5 + Y2 * 11, stringFormat02) '数値

            .DrawString("礫の弾性係数", FONTAP, Brushes.Black, VIEWX(1) + 8, Y5 + Y2 * 12) '項目
            .DrawString("Ｅg", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5 + Y2 * 12, stringFormat01) '記号
            .DrawString(BSE2, FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, Y5 + Y2 * 12, stringFormat01) '単位
            .DrawString("2", FONTMP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2 + LINE1, Y5 + Y2 * 12 - 4)
            .DrawString(PR(27), FONTAP, Brushes.Black, VIEWX(6) - 8, Y5 + Y2 * 12, stringFormat02) '数値

            .DrawString("コンクリートのポアソン比", FONTAP, Brushes.Black, VIEWX(1) + 8, Y5 + Y2 * 13) '項目
            .DrawString("νc", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5 + Y2 * 13, stringFormat01) '記号
            ' Poisson's ratios have no unit, so these rows leave the unit cell empty.
            .DrawString(PR(28), FONTAP, Brushes.Black, VIEWX(6) - 8, Y5 + Y2 * 13, stringFormat02) '数値

            .DrawString("礫のポアソン比", FONTAP, Brushes.Black, VIEWX(1) + 8, Y5 + Y2 * 14) '項目
            .DrawString("νg", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5 + Y2 * 14, stringFormat01) '記号
            .DrawString(PR(29), FONTAP, Brushes.Black, VIEWX(6) - 8, Y5 + Y2 * 14, stringFormat02) '数値

            .DrawString("衝突礫の半径", FONTAP, Brushes.Black, VIEWX(1) + 8, Y5 + Y2 * 15) '項目
            .DrawString("ｒ", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5 + Y2 * 15, stringFormat01) '記号
            .DrawString("ｍ", FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, Y5 + Y2 * 15, stringFormat01) '単位
            .DrawString(PR(30), FONTAP, Brushes.Black, VIEWX(6) - 8, Y5 + Y2 * 15, stringFormat02) '数値

            .DrawString("衝突礫の質量", FONTAP, Brushes.Black, VIEWX(1) + 8, Y5 + Y2 * 16) '項目
            .DrawString("ｍg", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5 + Y2 * 16, stringFormat01) '記号
            .DrawString(BSE2, FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, Y5 + Y2 * 16, stringFormat01) '単位
            ' The mass row reuses the same unit text but puts exponent 3 on it.
            .DrawString("3", FONTMP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2 + LINE1, Y5 + Y2 * 16 - 4)
            .DrawString(PR(31), FONTAP, Brushes.Black, VIEWX(6) - 8, Y5 + Y2 * 16, stringFormat02) '数値
		End With
' Both skip jumps land here, past End With, so nothing more is drawn on the page.
S1600: 
		
	End Sub
End Class
