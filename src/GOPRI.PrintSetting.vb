Partial Public Class GOPRI

    ''' <summary>
    ''' Draws the print area frame (the margin bounds widened by 20) when WAKUSEN is 1.
    ''' </summary>
    Private Sub PrintArea(ByVal PA As Graphics)          ' 印刷範囲枠
        If WAKUSEN = 1 Then
            PA.DrawRectangle(Pens.Black, XXTOP, YYTOP, XXWIDTH, YYHEIGHT)
        End If
    End Sub

    ''' <summary>
    ''' Draws the inner frame 4 units inside the print area frame when WAKUSEN is 1.
    ''' </summary>
    Private Sub GridLine(ByVal GL As Graphics)          ' 内枠
        If WAKUSEN = 1 Then
            GL.DrawRectangle(Pens.Black, XXTOP + 4, YYTOP + 4, XXWIDTH - 8, YYHEIGHT - 8)
        End If
    End Sub

    ''' <summary>
    ''' Draws the date of DateTimePickerA in the ComboBoxA1 format at the ComboBoxA2 corner, only
    ''' when CheckBoxA is checked; placed like the page number of PageNumber.
    ''' </summary>
    Private Sub DateTime(ByVal DT As Graphics)          ' 日付印刷
        If CheckBoxAS.Checked Then
            AXXX = NumericUpDownAX.Text
            AYYY = NumericUpDownAY.Text
        Else
            AXXX = 0
            AYYY = 0
        End If
        If Not CheckBoxA.Checked Then Exit Sub

        With DT
            Dim DTON As String = DateTimePickerA.Value.ToString(If(ComboBoxA1.Text = "", "yyyy年M月dd日", ComboBoxA1.Text))
            Dim DTW As Single = .MeasureString(DTON, FONTA).Width
            Dim DTH As Single = .MeasureString(DTON, FONTA).Height
            Dim XA, YA As Single
            ' An empty position choice falls back to the top-right layout.
            If ComboBoxA2.Text = "左上" Or ComboBoxA2.Text = "左下" Then
                XA = XXTOP + AXXX
            Else
                XA = (PAPERSIZEWIDTH - XXBOTTOM) + AXXX - DTW
            End If
            If ComboBoxA2.Text = "右下" Or ComboBoxA2.Text = "左下" Then
                YA = (YYTOP + YYHEIGHT) + DTH * 2 - 10 + AYYY
            Else
                YA = YYTOP - DTH * 2 + 10 + AYYY
            End If

            .DrawString(DTON, FONTA, Brushes.Black, XA, YA)
            If CheckBoxAU.Checked Then ' 下線
                .DrawLine(Pens.Black, XA, YA + DTH, XA + DTW, YA + DTH)
            End If
            If CheckBoxAB.Checked Then ' 枠印刷
                .DrawRectangle(Pens.Black, XA, YA, DTW, DTH)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets the string formats, fonts and print area fields that every page reads, from the page
    ''' being printed; each page handler calls it first, so any page can be printed first.
    ''' </summary>
    Private Sub PrintSetting(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Format 01 centres text on the x given, 02 right-aligns it to that x, and 03 left-aligns
        ' it.
        stringFormat01.Alignment = StringAlignment.Center
        stringFormat02.Alignment = StringAlignment.Far
        stringFormat03.Alignment = StringAlignment.Near
        '----------------------------------
        FONTST = FontDialog1.Font
        FONTA = FontDialogA.Font
        FONTB = FontDialogB.Font
        FONTC = FontDialogC.Font
        FONTAP = New Font("MS UI Gothic", 11, FontStyle.Regular)
        FONTSP = New Font("MS UI Gothic", 14, FontStyle.Regular)
        FONTMP = New Font("MS UI Gothic", 9, FontStyle.Regular)

        ' 印刷領域サイズの取得
        XXTOP = e.MarginBounds.Left - 20
        YYTOP = e.MarginBounds.Top - 20
        XXWIDTH = e.MarginBounds.Width + 40
        YYHEIGHT = e.MarginBounds.Height + 40

        PAPERSIZEWIDTH = e.PageSettings.PaperSize.Width
        PAPERSIZEHEIGHT = e.PageSettings.PaperSize.Height
        ' Paper width less left margin less margin width is the right margin. For example, 827 -
        ' 100 - 627 = 100. The bottom margin is found the same way.
        XXBOTTOM = (e.PageSettings.PaperSize.Width - e.MarginBounds.Left) - e.MarginBounds.Width
        YYBOTTOM = (e.PageSettings.PaperSize.Height - e.MarginBounds.Top) - e.MarginBounds.Height
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub

    '----- FONT設定ダイアログボックス -----
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            FontDialog1.ShowEffects = True
            FontDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Call PageSet()
    End Sub

    ' ページ設定: the chosen paper and margins apply to every page of the report.
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            PageSetupDialog1.PageSettings = PPrintSetting
            If PageSetupDialog1.ShowDialog() = DialogResult.OK Then
                For Each Doc In ReportPages()
                    Doc.DefaultPageSettings = PPrintSetting
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Call PageSet()
    End Sub

    ' The documents of the report's pages.
    Private Function ReportPages() As System.Drawing.Printing.PrintDocument()
        Return New System.Drawing.Printing.PrintDocument() {PrintDocument1, PrintDocument2, PrintDocument3, PrintDocument4, _
            PrintDocument5, PrintDocument6, PrintDocument7, PrintDocument8, PrintDocument9, PrintDocument10, PrintDocument11, _
            PrintDocument12, PrintDocument23, PrintDocument24, PrintDocument26, PrintDocument27}
    End Function

    ' Under Mono the preview leaves its own controller on each document it showed, so that a later
    ' Print would draw into the preview: printing puts the printer's controller back first.
    Private Sub ToPrinter()
        For Each Doc In ReportPages()
            Doc.PrintController = New System.Drawing.Printing.StandardPrintController
        Next
    End Sub

    ' 入力: the group's settings are read when the page is drawn again.
    Private Sub ButtonA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonA.Click, ButtonB.Click, ButtonC.Click, _
            MyBase.Click, PrintPreviewControl1.Click
        Call PageSet()
    End Sub

    ' 日付・ページ番号・フッター: the check opens the group's settings.
    Private Sub CheckBoxB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxB.CheckedChanged
        GroupBoxB.Enabled = CheckBoxB.Checked
        GroupBoxB2.Enabled = CheckBoxB.Checked
        Call PageSet()
    End Sub

    Private Sub CheckBoxC_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxC.CheckedChanged
        GroupBoxC.Enabled = CheckBoxC.Checked
        GroupBoxC2.Enabled = CheckBoxC.Checked
        Call PageSet()
    End Sub

    ' 配置変更(端から): the X/Y shift boxes take a value only while it is checked.
    Private Sub CheckBoxAS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxAS.CheckedChanged
        NumericUpDownAX.Enabled = CheckBoxAS.Checked
        NumericUpDownAY.Enabled = CheckBoxAS.Checked
    End Sub

    Private Sub CheckBoxBS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxBS.CheckedChanged
        NumericUpDownBX.Enabled = CheckBoxBS.Checked
        NumericUpDownBY.Enabled = CheckBoxBS.Checked
    End Sub

    Private Sub CheckBoxCS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxCS.CheckedChanged
        NumericUpDownCX.Enabled = CheckBoxCS.Checked
        NumericUpDownCY.Enabled = CheckBoxCS.Checked
    End Sub

    ' 倍率: 自動 fits the page to the preview, a percentage zooms it.
    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox6.Enter, ComboBox6.SelectedIndexChanged
        PrintPreviewControl1.AutoZoom = (ComboBox6.Text = "自動")
        If Not PrintPreviewControl1.AutoZoom Then
            PrintPreviewControl1.Zoom = Val(ComboBox6.Text) / 100
        End If
    End Sub

    ' Entering a choice of the date, page number or footer opens its list.
    Private Sub ComboBoxA1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxA1.Enter, ComboBoxA2.Enter, _
            ComboBoxB1.Enter, ComboBoxB2.Enter, ComboBoxC.Enter
        CType(sender, ComboBox).DroppedDown = True
    End Sub

End Class
