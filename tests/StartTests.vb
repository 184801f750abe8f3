''' <summary>The start: the licence check, the trial dialog and the version dialog.</summary>
Public Class StartTests

    <Fact>
    Public Sub StartWithoutKeyShowsError001AndCloses()
        OnUI(Sub()
                 Dim main As New Form1()
                 ' The three error lines, joined by vbNewLine, must appear in one message box when
                 ' Form1 is shown without licence data.
                 Answer(Says("Error 001.01 が発生しました。" & vbNewLine & "Error 001.02 が発生しました。" & vbNewLine & "Error 001.03 が発生しました。"))
                 main.Show()
                 ' Pending messages are processed so that a close requested during Load takes
                 ' effect. The form passes the check if it is either disposed or hidden.
                 Application.DoEvents()
                 Assert.True(main.IsDisposed OrElse Not main.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub TrialDialogShowsUserIdEndDateAndDaysLeft()
        OnUI(Sub()
                 ' These shared values are set before the dialog is made. The test expects them
                 ' among its labels, joined with "|".
                 UserID = "BS-12345678"
                 EndDate = #2026-12-31#
                 DAYSFor = "16"
                 Dim dlg As New Form16()
                 dlg.Show()
                 Dim shown = String.Join("|", dlg.Controls.OfType(Of Label)().Select(Function(l) l.Text))
                 Assert.Contains("BS-12345678", shown)
                 Assert.Contains("2026/12/31", shown)
                 ' The days value is shown with " 日" appended.
                 Assert.Contains("16 日", shown)
                 Assert.Contains("試用期間中です", shown)
             End Sub)
    End Sub

    <Fact>
    Public Sub VersionDialogShowsNameAndVersion()
        OnUI(Sub()
                 Dim dlg As New Form17()
                 dlg.Show()
                 Dim shown = String.Join("|", dlg.Controls.OfType(Of Label)().Select(Function(l) l.Text))
                 Assert.Contains("危険渓流の判定支援プログラム", shown)
                 ' The expected version is taken from Form1's assembly, so it follows whatever
                 ' version the build gives.
                 Assert.Contains(GetType(Form1).Assembly.GetName().Version.ToString(), shown)
             End Sub)
    End Sub

End Class
