''' <summary>
''' Help > バージョン情報: the program's name and its version.
''' </summary>
Public Class Form17

    Private Sub Form17_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1702.Text = "Version " & GetType(Form17).Assembly.GetName().Version.ToString()
    End Sub

End Class
