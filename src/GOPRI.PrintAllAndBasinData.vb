' Partial form code that prints a multi-page report and draws its first page, the basin data page.
' The click handler first prints one document as a printer check, then prints a series of
' documents whose set and order depend on PageCount(4). Before each Print it sets BPNON, which
' page handlers read while drawing; the handler here stamps it near the bottom of the page.
' GraphicsCALC derives a single integer drawing scale from plan size and extents, and VIEW1 draws
' a bitmap loaded from GRAPPATH at X1, Y1.
Partial Public Class GOPRI

    '---------------------------------------------------------
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' ToPrinter runs once before any printing, so whatever it prepares applies to every
        ' document printed below.
        Call ToPrinter()
        ' Only this first Print is inside the Try. Any exception here shows a message about the
        ' printer's power or connection and stops before anything else prints. Failures in the
        ' later prints are not caught here.
        Try
            ' BPNON is set before every Print call. Print raises the document's PrintPage handler
            ' before it returns, so the handler sees this value; PrintDocument1's handler draws it
            ' near the bottom left of the page.
            BPNON = 0
            PrintDocument26.Print()
        Catch

            MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
        '----
        BPNON = 1
        PrintDocument1.Print()

        ' PrintDocument1 and PrintDocument23 are printed for every value of PageCount(4); the set
        ' that follows depends on that value.
        BPNON = 2
        PrintDocument23.Print()
        '-------------流域・地質条件----------------
        Select Case PageCount(4)
            Case 1
                BPNON = 3
                PrintDocument3.Print()
                BPNON = 4
                PrintDocument4.Print()
                BPNON = 5
                PrintDocument5.Print()
                BPNON = 6
                PrintDocument6.Print()
                BPNON = 7
                PrintDocument27.Print()
                BPNON = 8
                PrintDocument11.Print()
                BPNON = 9
                PrintDocument7.Print()
            Case 2
                BPNON = 3
                PrintDocument2.Print()
                BPNON = 4
                PrintDocument3.Print()
                BPNON = 5
                PrintDocument4.Print()
                BPNON = 6
                PrintDocument5.Print()
                BPNON = 7
                PrintDocument6.Print()
                BPNON = 8
                PrintDocument27.Print()
                BPNON = 9
                PrintDocument11.Print()
                BPNON = 10
                PrintDocument24.Print()
                BPNON = 11
                PrintDocument7.Print()
                BPNON = 12
                PrintDocument8.Print()
                BPNON = 13
                PrintDocument12.Print()
            Case 3
                BPNON = 3
                PrintDocument2.Print()
                BPNON = 4
                PrintDocument3.Print()
                BPNON = 5
                PrintDocument4.Print()
                BPNON = 6
                PrintDocument5.Print()
                BPNON = 7
                PrintDocument6.Print()
                BPNON = 8
                PrintDocument27.Print()
                BPNON = 9
                PrintDocument11.Print()
                BPNON = 10
                PrintDocument24.Print()
                BPNON = 11
                PrintDocument7.Print()
            Case 4
                BPNON = 3
                PrintDocument2.Print()
                BPNON = 4
                PrintDocument3.Print()
                BPNON = 5
                PrintDocument4.Print()
                BPNON = 6
                PrintDocument5.Print()
                BPNON = 7
                PrintDocument6.Print()
                BPNON = 8
                PrintDocument27.Print()
                BPNON = 9
                PrintDocument11.Print()
                BPNON = 10
                PrintDocument7.Print()
                BPNON = 11
                PrintDocument8.Print()
                BPNON = 12
                PrintDocument12.Print()
            Case 5
                BPNON = 3
                PrintDocument3.Print()
                BPNON = 4
                PrintDocument4.Print()
                BPNON = 5
                PrintDocument5.Print()
                BPNON = 6
                PrintDocument6.Print()
                BPNON = 7
                PrintDocument27.Print()
                BPNON = 8
                PrintDocument11.Print()
                BPNON = 9
                PrintDocument7.Print()
                BPNON = 10
                PrintDocument9.Print()
                BPNON = 11
                PrintDocument10.Print()
            Case 6
                BPNON = 3
                PrintDocument2.Print()
                BPNON = 4
                PrintDocument3.Print()
                BPNON = 5
                PrintDocument4.Print()
                BPNON = 6
                PrintDocument5.Print()
                BPNON = 7
                PrintDocument6.Print()
                BPNON = 8
                PrintDocument27.Print()
                BPNON = 9
                PrintDocument11.Print()
                BPNON = 10
                PrintDocument24.Print()
                BPNON = 11
                PrintDocument7.Print()
                BPNON = 12
                PrintDocument8.Print()
                BPNON = 13
                PrintDocument12.Print()
                BPNON = 14
                PrintDocument9.Print()
                BPNON = 15
                PrintDocument10.Print()
            Case 7
                BPNON = 3
                PrintDocument2.Print()
                BPNON = 4
                PrintDocument3.Print()
                BPNON = 5
                PrintDocument4.Print()
                BPNON = 6
                PrintDocument5.Print()
                BPNON = 7
                PrintDocument6.Print()
                BPNON = 8
                PrintDocument27.Print()
                BPNON = 9
                PrintDocument11.Print()
                BPNON = 10
                PrintDocument24.Print()
                BPNON = 11
                PrintDocument7.Print()
                BPNON = 12
                PrintDocument9.Print()
                BPNON = 13
                PrintDocument10.Print()
            Case 8
                BPNON = 3
                PrintDocument2.Print()
                BPNON = 4
                PrintDocument3.Print()
                BPNON = 5
                PrintDocument4.Print()
                BPNON = 6
                PrintDocument5.Print()
                BPNON = 7
                PrintDocument6.Print()
                BPNON = 8
                PrintDocument27.Print()
                BPNON = 9
                PrintDocument11.Print()
                BPNON = 10
                PrintDocument7.Print()
                BPNON = 11
                PrintDocument8.Print()
                BPNON = 12
                PrintDocument12.Print()
                BPNON = 13
                PrintDocument9.Print()
                BPNON = 14
                PrintDocument10.Print()
        End Select

    End Sub
    ''' <summary>
    ''' Fits the drawing to the plan area with one integer scale for both axes. Each axis ratio is
    ''' floored by Int, and a result of 0 becomes 1. The smaller ratio is then used, which keeps the
    ''' aspect. For example, PLANSIZEX=600 and XMAX=250 give 2, while PLANSIZEY=400 and YMAX=500
    ''' give 0, which becomes 1, so SSCALE is 1.
    ''' </summary>
    Private Sub GraphicsCALC()

        ' This starting value is always overwritten by the comparison below.
        SSCALE = 1
        XSCALE = Int(PLANSIZEX / XMAX)
        YSCALE = Int(PLANSIZEY / YMAX)
        If XSCALE = 0.0# Then
            XSCALE = 1.0#
        End If
        If YSCALE = 0.0# Then
            YSCALE = 1.0#
        End If
        If XSCALE > YSCALE Then
            SSCALE = YSCALE
        Else
            SSCALE = XSCALE
        End If
    End Sub
    ''' <summary>
    ''' Draws the image at GRAPPATH at its own size, with the top left corner at X1, Y1. The bitmap
    ''' is loaded on every call and disposed straight after drawing, so the file is not held open
    ''' between pages. Load errors are not caught here.
    ''' </summary>
    Private Sub VIEW1(ByVal VI1 As System.Drawing.Graphics)          ' 背景
        Dim fuji As Bitmap
        With VI1
            fuji = New Bitmap(GRAPPATH)
            .DrawImage(fuji, X1, Y1)
            fuji.Dispose()
        End With
    End Sub


    '-------------Print-----------------------------------------------------------------------------
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' PNO is set to 1 before the shared helpers run.
        PNO = 1

        ' PrintSetting runs first, before any helper draws with e.Graphics.
        Call PrintSetting(e)
        Dim GP As Graphics = e.Graphics
        '-------------------------------------------------
        Call PrintArea(e.Graphics)
        Call GridLine(e.Graphics)
        Call DateTime(e.Graphics)
        Call PageNumber(e.Graphics)
        Call PageFooter(e.Graphics)
        ' Stamps the current BPNON, which Button1_Click sets just before this document's Print
        ' call.
        GP.DrawString(Str(BPNON), FONTAP, Brushes.Black, 20, 1100)
        '----------------------------------------------------------------
        X5 = 116 : Y5 = 172 : X6 = 132
        GP.DrawString("***　危険渓流の判定　***", FONTSP, Brushes.Black, 100, 100)
        GP.DrawString(" **　渓流名：" & TITLE & " **", FONTAP, Brushes.Black, 100, 140)
        GP.DrawString("§1.　流域データ", FONTAP, Brushes.Black, X5, Y5)
        GP.DrawString("1.　流域の代表的地質", FONTAP, Brushes.Black, X6, Y5 + 32)
        ' D(5) values 1 to 5 each select a geology label. Any other value leaves that line blank.
        Select Case D(5)
            Case 1
                GP.DrawString("　  地質分類：花崗岩地帯", FONTAP, Brushes.Black, X6, Y5 + 32 * 2)
            Case 2
                GP.DrawString("　  地質分類：火山噴出物地帯", FONTAP, Brushes.Black, X6, Y5 + 32 * 2)
            Case 3
                GP.DrawString("　  地質分類：第三紀層地帯", FONTAP, Brushes.Black, X6, Y5 + 32 * 2)
            Case 4
                GP.DrawString(" 　 地質分類：破砕帯地帯", FONTAP, Brushes.Black, X6, Y5 + 32 * 2)
            Case 5
                GP.DrawString("　  地質分類：花崗岩・火山噴出物・第三紀層・破砕帯以外の地帯", FONTAP, Brushes.Black, X6, Y5 + 32 * 2)
        End Select
        GP.DrawString("2.　発生が予測される土石流のタイプ", FONTAP, Brushes.Black, X6, Y5 + 32 * 3)
        ' Only D(4)=1 gives the first debris-flow type. Every other value, including 0, prints the
        ' second type.
        If D(4) = 1 Then
            GP.DrawString("　　土石流のタイプ： 砂れき型土石流", FONTAP, Brushes.Black, X6, Y5 + 32 * 4)
        Else
            GP.DrawString("　　土石流のタイプ： 泥流型土石流", FONTAP, Brushes.Black, X6, Y5 + 32 * 4)
        End If
        Y5 = Y5 + 160
        GP.DrawString("3.　流域面積・降雨量データ", FONTAP, Brushes.Black, X6, Y5)
        ' The table has six horizontal rules, 32 apart, at J through J+160. That makes a header
        ' row and four data rows. With Y5=332 here, J=364 and J1=524.
        J = Y5 + 32 : J1 = J + 32 * 5
        VIEWX(1) = 132 : VIEWX(2) = 196 : VIEWX(3) = 480 : VIEWX(4) = 528 : VIEWX(5) = 592 : VIEWX(6) = 700
        For I = J To J1 Step 32
            GP.DrawLine(Pens.Black, VIEWX(1), I, VIEWX(6), I)
        Next
        ' Vertical rules are drawn at VIEWX(1) and VIEWX(3) to VIEWX(6), giving four columns:
        ' item, symbol, unit and value.
        GP.DrawLine(Pens.Black, VIEWX(1), J, VIEWX(1), J1)
        For I = 3 To 6
            GP.DrawLine(Pens.Black, VIEWX(I), J, VIEWX(I), J1)
        Next
        Y5 = J + 8 : Y2 = 32
        GP.DrawString("項　　　　　　　　 目", FONTAP, Brushes.Black, (VIEWX(1) + VIEWX(3)) / 2, Y5, stringFormat01) '中央寄せ
        GP.DrawString("記号", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5, stringFormat01) '中央寄せ
        GP.DrawString("単位", FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, Y5, stringFormat01) '中央寄せ
        GP.DrawString("数　 　 値", FONTAP, Brushes.Black, (VIEWX(5) + VIEWX(6)) / 2, Y5, stringFormat01) '中央寄せ
        ' Y5 is moved back by ten rows so that row indices 11 to 14 land in table rows 2 to 5.
        ' With J=364, Y5 becomes 52, and row 11 is drawn at 52+352=404, which is J+40.
        Y5 = J + 8 - Y2 * 10
        GP.DrawString("照査地点より上流の流域面積", FONTAP, Brushes.Black, VIEWX(1) + 8, Y5 + Y2 * 11)
        GP.DrawString("Ａ", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5 + Y2 * 11, stringFormat01) '中央寄せ
        GP.DrawString("km", FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, Y5 + Y2 * 11, stringFormat01) '中央寄せ
        ' The width of "km" is measured so the small "2" can be drawn at its right edge, 4 units
        ' higher, as a squared-unit superscript.
        LINE1 = GP.MeasureString("km", FONTAP).Width
        GP.DrawString("2", FONTMP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2 + LINE1 / 2 - 4, Y5 + Y2 * 11 - 4)
        ' Values are right-aligned 8 units inside the last column by stringFormat02. Labels are
        ' centred on column midpoints by stringFormat01.
        GP.DrawString(PR(6), FONTAP, Brushes.Black, VIEWX(6) - 8, Y5 + Y2 * 11, stringFormat02) '右寄せ
        GP.DrawString("照査地点より上流の渓床勾配10°以上の流域面積", FONTAP, Brushes.Black, VIEWX(1) + 8, Y5 + Y2 * 12)
        GP.DrawString("Ａ1", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5 + Y2 * 12, stringFormat01) '中央寄せ
        GP.DrawString("km", FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, Y5 + Y2 * 12, stringFormat01) '中央寄せ
        LINE1 = GP.MeasureString("km", FONTAP).Width
        GP.DrawString("2", FONTMP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2 + LINE1 / 2 - 4, Y5 + Y2 * 12 - 4)
        GP.DrawString(PR(7), FONTAP, Brushes.Black, VIEWX(6) - 8, Y5 + Y2 * 12, stringFormat02) '右寄せ
        GP.DrawString("洪水到達時間内平均降雨強度", FONTAP, Brushes.Black, VIEWX(1) + 8, Y5 + Y2 * 13)
        GP.DrawString("ｒe", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5 + Y2 * 13, stringFormat01) '中央寄せ
        GP.DrawString("mm/hr", FONTAP, Brushes.Black, (VIEWX(4) + VIEWX(5)) / 2, Y5 + Y2 * 13, stringFormat01) '中央寄せ
        GP.DrawString(PR(8), FONTAP, Brushes.Black, VIEWX(6) - 8, Y5 + Y2 * 13, stringFormat02) '右寄せ
        GP.DrawString("流出係数", FONTAP, Brushes.Black, VIEWX(1) + 8, Y5 + Y2 * 14)
        GP.DrawString("ｆ", FONTAP, Brushes.Black, (VIEWX(3) + VIEWX(4)) / 2, Y5 + Y2 * 14, stringFormat01) '中央寄せ
        GP.DrawString(PR(33), FONTAP, Brushes.Black, VIEWX(6) - 8, Y5 + Y2 * 14, stringFormat02) '右寄せ
        ' The notes begin 16 below the last table row. With Y5=52 this is 52+480+16=548, and each
        ' note block below then takes 52.
        Y5 = Y5 + Y2 * 15 + 16
        ' Only the text up to "km" is measured. That places the superscript in the blank gap
        ' before the closing bracket in the full string drawn next.
        LINE1 = GP.MeasureString("照査地点より上流の流域面積:Ａ（km", FONTAP).Width
        GP.DrawString("照査地点より上流の流域面積:Ａ（km  ）", FONTAP, Brushes.Black, X6, Y5)
        GP.DrawString("2", FONTMP, Brushes.Black, X6 + LINE1 - 4, Y5 - 4)
        GP.DrawString("　照査地点より上流の流域面積は原則として1/5,000～1/1,000の図面から求める。", FONTAP, Brushes.Black, X6, Y5 + 20)
        Y5 = Y5 + 52
        LINE1 = GP.MeasureString("照査地点より上流の渓床勾配10°以上の流域面積:Ａ1（km", FONTAP).Width
        GP.DrawString("照査地点より上流の渓床勾配10°以上の流域面積:Ａ1（km  ）", FONTAP, Brushes.Black, X6, Y5)
        GP.DrawString("2", FONTMP, Brushes.Black, X6 + LINE1 - 4, Y5 - 4)
        GP.DrawString("　渓床勾配10°以上（1/3.7）の流域面積（土石流の全量を算出する場合の参考とする）", FONTAP, Brushes.Black, X6, Y5 + 20)
        Y5 = Y5 + 52
        GP.DrawString("流出係数：ｆ", FONTAP, Brushes.Black, X6, Y5)
        GP.DrawString("　流出係数は先行降雨の影響を考慮して決定する", FONTAP, Brushes.Black, X6, Y5 + 20)

        ' This clears only the local variable. The Graphics object comes from the print event and
        ' is not disposed here. HasMorePages is never set in this handler, so this document prints
        ' as a single page.
        GP = Nothing

    End Sub
End Class
