Partial Public Class GOPRI
    Inherits System.Windows.Forms.Form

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
    ''' when CheckBoxA is checked; placed like the page number of PageNomber.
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

End Class
