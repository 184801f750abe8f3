''' <summary>
''' 土石流整備量(砂防ダム)データ: whether the sediment-control rate is judged (D(41), 1 する / 2 しない),
''' the number of dams (D(42)) and for each dam the row B(i, 0..7): number, m, m', n, b, h, De, B.
''' </summary>
Public Class Form6

    Private Sub Form6_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Records 41, 42 and 100 + 8i + c, as Form1 reads them.
        filenum = FreeFile()
        FileOpen(filenum, savefile, OpenMode.Random)
        FileGet(filenum, D(41), 41)
        FileGet(filenum, D(42), 42)
        For I = 0 To 39
            For I1 = 0 To 7
                FileGet(filenum, B(I, I1), 100 + 8 * I + I1)
            Next I1
        Next I
        FileClose(filenum)

        Radio601.Checked = (D(41) = 1)
        Radio602.Checked = (D(41) = 2)
        NumericUpDown601.Value = Math.Min(Math.Max(D(42), 0), 40)
        For I = 0 To DataGridView601.RowCount - 1
            For I1 = 1 To 7
                DataGridView601.Rows(I).Cells(I1).Value = B(I, I1)
            Next I1
        Next I
    End Sub

    ' The table has one row per dam.
    Private Sub NumericUpDown601_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown601.ValueChanged
        DataGridView601.RowCount = NumericUpDown601.Value
        For I = 0 To DataGridView601.RowCount - 1
            DataGridView601.Rows(I).Cells(0).Value = I + 1
        Next I
    End Sub

    Private Sub Button601_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button601.Click
        Dim Dam(39, 7) As Double
        If Radio601.Checked = False And Radio602.Checked = False Then
            Msg = MsgBox("土砂整備率・判定の選択が未入力です", , "データ入力ミス")
            Radio601.Focus() : Exit Sub
        End If
        If Radio601.Checked And NumericUpDown601.Value = 0 Then
            Msg = MsgBox("砂防ダムの基数が未入力です", , "データ入力ミス")
            NumericUpDown601.Focus() : Exit Sub
        End If
        ' Every value of every dam must be above 0; the first that is not gets the focus.
        For I = 0 To DataGridView601.RowCount - 1
            Dam(I, 0) = I + 1
            For I1 = 1 To 7
                Dam(I, I1) = Val(DataGridView601.Rows(I).Cells(I1).FormattedValue)
                If Dam(I, I1) <= 0 Then
                    Msg = MsgBox("砂防ダム" & (I + 1) & "の" & DataGridView601.Columns(I1).HeaderText & "が0以下は計算できません", , "データ入力ミス")
                    DataGridView601.Focus()
                    DataGridView601.CurrentCell = DataGridView601.Rows(I).Cells(I1)
                    Exit Sub
                End If
            Next I1
        Next I

        D(41) = If(Radio601.Checked, 1, 2)
        D(42) = DataGridView601.RowCount
        B = Dam
        filenum = FreeFile()
        FileOpen(filenum, savefile, OpenMode.Random)
        FilePut(filenum, D(41), 41)
        FilePut(filenum, D(42), 42)
        For I = 0 To 39
            For I1 = 0 To 7
                FilePut(filenum, B(I, I1), 100 + 8 * I + I1)
            Next I1
        Next I
        FileClose(filenum)
        FFORM6 = "OLD" : NEW6 = 9999 : Close()
    End Sub

    Private Sub Button602_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button602.Click
        Close()
    End Sub

End Class
