''' <summary>
''' Edits a title and two either/or choices kept in a random-access save file. On load it reads
''' record 1 into TITLE, record 2 into ComName and records 3–4 into D(3)–D(4). It shows these values
''' only when FFORM2 is "OLD"; otherwise it blanks the form. Button201 writes the values back and
''' marks the state as old. Button202 either closes the form or clears the entries.
''' </summary>
Public Class Form2

    Private Sub Form2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A value of 999, set by Button202, skips reading the file and leaves the controls as they
        ' are.
        If NEW2 = 999 Then Exit Sub

        filenum = FreeFile()

        FileOpen(filenum, savefile, OpenMode.Random)
        FileGet(filenum, TITLE, 1)
        FileGet(filenum, ComName, 2)
        For I = 3 To 4
            FileGet(filenum, D(I), I)
        Next
        FileClose(filenum)

        If FFORM2 = "OLD" Then
            GoTo JUMPSET12
        Else
            GoTo JUMPSET9
        End If

JUMPSET9:

        TextBox201.Text = ""
        Radio204.Checked = False
        Radio205.Checked = False
        Radio206.Checked = False
        Radio207.Checked = False

        Exit Sub

JUMPSET12:
        TextBox201.Text = TITLE
        ' Any stored value other than 1, such as 2 or 0, selects the second option.
        If D(3) = 1 Then
            Radio204.Checked = True
        Else
            Radio205.Checked = True
        End If

        If D(4) = 1 Then
            Radio206.Checked = True
        Else
            Radio207.Checked = True
        End If

    End Sub

    Private Sub Button201_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button201.Click

        For I = 0 To 2
            D(I) = 1
        Next

        TITLE = TextBox201.Text
        ComName = "USER"
        D(0) = 1

        ' If neither option is checked, D(3) keeps its earlier value, and that value is saved.
        If Radio204.Checked = True Then
            D(3) = 1
        ElseIf Radio205.Checked = True Then
            D(3) = 2
        End If

        If Radio206.Checked = True Then
            D(4) = 1
        ElseIf Radio207.Checked = True Then
            D(4) = 2
        End If

        filenum = FreeFile()
        FileOpen(filenum, savefile, OpenMode.Random)
        FilePut(filenum, TITLE, 1)
        FilePut(filenum, ComName, 2)

        ' Records 3 to 5 take D(3) to D(5). D(5) is not set here, so whatever it already held is
        ' written.
        For I = 3 To 5
            FilePut(filenum, D(I), I)
        Next

        FileClose(filenum)
        FILE = "OLD"

        NEW2 = 9999

        FFORM2 = "OLD"

        Close()

    End Sub

    Private Sub Button202_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button202.Click

        Msg = MsgBox("データ再入力", MsgBoxStyle.YesNo, "データ入力")
        ' No closes the dialog without clearing the entries.
        If Msg = MsgBoxResult.No Then
            Close()
            Exit Sub
        End If

        ' Undo reverts only the last edit to the text, which may not be the loaded title.
        If TextBox201.CanUndo = True Then
            TextBox201.Undo()
        End If

        Radio204.Checked = False
        Radio205.Checked = False
        Radio206.Checked = False
        Radio207.Checked = False
        NEW2 = 999
        FFORM2 = ""

    End Sub

End Class
