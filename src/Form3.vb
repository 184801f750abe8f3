' Shows one saved record set for editing: on load it opens the random-access file named by
' savefile and reads records 3 to 35 and 53 into the shared array D, using each record number as
' the D index. The codes in D(5), D(19) and D(25) pick the list box entries, D(35) sets the check
' boxes, and the other values are written into text boxes. The two check box handlers form a
' one-of-two switch that writes D(35) and may replace D(53); nothing here writes back to the file.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox314 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox311 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox310 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox309 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox308 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox307 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox306 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox305 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox304 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox303 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox301 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox302 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox315 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents CheckedListBox2 As System.Windows.Forms.CheckedListBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents CheckedListBox3 As System.Windows.Forms.CheckedListBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        filenum = FreeFile()
        FileOpen(filenum, savefile, OpenMode.Random)
        ' The empty branch means that when FFORM3 is "OLD" the saved values are always loaded;
        ' otherwise, if FFORM2 is "OLD", the fields are only cleared and the file is closed before
        ' leaving.
        If FFORM3 = "OLD" Then
        Else
            If FFORM2 = "OLD" Then
                TextBoxCLS()
                FileClose(filenum)
                Exit Sub
            End If
        End If

        ' Clearing first leaves no text from earlier input in any box that is not refilled below.
        TextBoxCLS()
        LabelCLS()
        ' Only records 3 to 35 and 53 are read, so D(36) to D(52) keep whatever values they
        ' already had.
        For I = 3 To 35
            FileGet(filenum, D(I), I)
        Next
        FileGet(filenum, D(53), 53)
        FileClose(filenum)
        ' Stored codes count from 1 and list indexes count from 0, so D(5) = 1 selects the first
        ' entry, and D(5) = 0 gives -1, which selects nothing.
        I1 = D(5) - 1  '<= 地質
        I2 = D(19) - 1  '<= 土石流の流下屈曲度の照査
        I3 = D(25) - 1  '<= 土石流礫衝突
        CheckedListBox1.SelectedIndex = I1
        CheckedListBox2.SelectedIndex = I2
        CheckedListBox3.SelectedIndex = I3
        ' Unchecking never reaches the handler logic, because each handler exits at once when its
        ' own box ends up unchecked.
        If D(35) = 1 Then
            CheckBox1.Checked = False
        Else
            CheckBox2.Checked = False
        End If


        ' Shows three decimals with thousands separators, so 1234.5 appears as "1,234.500" and
        ' 12.3456 is rounded to "12.346".
        TextBox301.Text = Format(D(6), "###,##0.000")
        TextBox302.Text = Format(D(7), "###,##0.000")
        TextBox303.Text = Format(D(8), "###,##0.000")
        TextBox304.Text = Format(D(9), "###,##0.000")
        TextBox305.Text = Format(D(10), "###,##0.000")
        TextBox306.Text = Format(D(11), "###,##0.000")
        TextBox307.Text = Format(D(12), "###,##0.000")
        TextBox308.Text = Format(D(13), "###,##0.000")
        TextBox309.Text = Format(D(14), "###,##0.000")
        TextBox310.Text = Format(D(15), "###,##0.000")
        TextBox311.Text = Format(D(16), "###,##0.000")
        TextBox314.Text = Format(D(17), "###,##0.000")
        TextBox315.Text = Format(D(18), "###,##0.000")

        TextBox1.Text = Format(D(20), "###,##0.000")
        TextBox2.Text = Format(D(21), "###,##0.000")
        TextBox3.Text = Format(D(22), "###,##0.000")
        TextBox4.Text = Format(D(23), "###,##0.000")
        TextBox5.Text = Format(D(24), "###,##0.000")

        ' D(26) and D(27) are shown as whole numbers, so 1234567.8 appears as "1,234,568".
        TextBox6.Text = Format(D(26), "###,###,###,##0")
        TextBox7.Text = Format(D(27), "###,###,###,##0")
        TextBox8.Text = Format(D(28), "###,##0.000")
        TextBox9.Text = Format(D(29), "###,##0.000")
        TextBox10.Text = Format(D(30), "###,##0.000")
        TextBox11.Text = Format(D(31), "###,##0.000")
        TextBox12.Text = Format(D(32), "###,##0.000")
        TextBox13.Text = Format(D(33), "###,##0.000")
        TextBox14.Text = Format(D(34), "###,##0.000")

    End Sub

    '入力欄のクリア
    Private Sub TextBoxCLS(Optional ByVal parent As Control = Nothing)
        ' Any control that is not a TextBox is searched again, so text boxes inside group boxes or
        ' panels are cleared too.
        For Each c As Control In If(parent, Me).Controls
            If TypeOf c Is TextBox Then c.Text = "" Else TextBoxCLS(c)
        Next
    End Sub

    '表示欄（文字の無いラベル）のクリア
    Private Sub LabelCLS()
        For Each c As Label In New Label() {Label317, Label32, Label80, Label94, Label89, Label77, Label28, _
                                            Label26, Label37, Label46, Label50, Label52, Label56, Label62}
            c.Text = ""
        Next
    End Sub

    ' 渓床堆積土砂の容積土砂濃度 Cd: 外部入力 takes the entered value into D(53), 内部計算 leaves it
    ' to Form7. Each clears the other.
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' This early exit keeps the other handler's Checked = False from starting a second switch.
        If CheckBox1.Checked = False Then Exit Sub
        CheckBox2.Checked = False
        D(35) = 1
        ' The prompt starts with the current D(53), so 0.5 shows as "0.500". Val reads leading
        ' digits only, so "0.6x" stores 0.6.
        Dim Cd As String = InputBox("流動中の土石流濃度 Cd を入力してください", "Cd の外部入力", Format(D(53), "0.000"))
        ' Cancel returns an empty string, so D(53) keeps its old value.
        If Cd <> "" Then D(53) = Val(Cd)
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = False Then Exit Sub
        CheckBox1.Checked = False
        D(35) = 2
    End Sub

    Private Sub Button302_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button302.Click
        ' Only the form closes; the changes the check boxes made to D(35) and D(53) stay in D.
        Close()
    End Sub

End Class
