''' <summary>Form1's File menu and the refusal of the data buttons before a file is chosen.</summary>
Public Class FileMenuTests

    <Fact>
    Public Sub NewSaveAsAndOpenGiveBackTheSameData()
        OnUI(Sub()
                 Dim main As Form1 = Nothing
                 Dim dir = MainWindow(main)
                 NewFileWithBasicData(main, dir, "保存テスト")
                 ' The values are changed in memory only. Save As through MenuItem7 must then
                 ' write them to the other file.
                 D(6) = 1.25 : D(41) = 1 : B(1, 3) = 7.5 : W(2, 4) = 321.5
                 Dim other = Path.Combine(dir, "other.BSR")
                 Answer(Picks(other))
                 main.MenuItem7.PerformClick()

                 ' Clearing the values and running MenuItem5 before opening proves that the
                 ' asserted values come back from the file.
                 TITLE = "" : D(6) = 0 : D(41) = 0 : B(1, 3) = 0 : W(2, 4) = 0
                 main.MenuItem5.PerformClick()
                 Answer(Picks(other))
                 main.MenuItem4.PerformClick()

                 Assert.Equal("保存テスト", TITLE)
                 Assert.Equal({1.25, 1.0, 7.5, 321.5}, {D(6), D(41), B(1, 3), W(2, 4)})
                 ' W(2, 4) is expected in record 600 + 8 × 2 + 4 = 620.
                 Assert.Equal(321.5, Record(savefile, 600 + 8 * 2 + 4))
                 ' After opening, filename names the file that was opened.
                 Assert.Equal(other, filename)
             End Sub)
    End Sub

    <Fact>
    Public Sub OverwriteSaveCopiesTheWorkingFile()
        OnUI(Sub()
                 Dim main As Form1 = Nothing
                 Dim dir = MainWindow(main)
                 NewFileWithBasicData(main, dir, "上書きテスト")
                 Dim user = Path.Combine(dir, "user.BSR")
                 ' Before overwriting, the user file lacks the new title. After OK it must be a
                 ' byte-for-byte copy of the working file.
                 Assert.NotEqual("上書きテスト", Record(user, 1, True))
                 Answer(Says("上書き保存しますか", DialogResult.OK))
                 main.MenuItem6.PerformClick()
                 Assert.Equal(IO.File.ReadAllBytes(savefile), IO.File.ReadAllBytes(user))
                 Assert.Equal("上書きテスト", Record(user, 1, True))
             End Sub)
    End Sub

    <Fact>
    Public Sub HelpOpensTheHelpFileInTheViewer()
        OnUI(Sub()
                 Dim main As Form1 = Nothing
                 MainWindow(main)
                 main.MenuItem16.PerformClick()
                 Dim viewer As Process() = {}
                 ' Polls the viewer up to 100 times at 100 ms, about ten seconds in all.
                 For k = 1 To 100
                     viewer = Process.GetProcessesByName("xchm")
                     If viewer.Length > 0 Then Exit For
                     Threading.Thread.Sleep(100)
                 Next
                 Assert.NotEmpty(viewer)
                 ' The command line is read from /proc before any process is killed. Every match
                 ' is killed before the final assertion, so a failure leaves none running.
                 Dim commandLine = IO.File.ReadAllText("/proc/" & viewer(0).Id & "/cmdline")
                 For Each running As Process In viewer
                     running.Kill()
                 Next
                 Assert.Contains(Path.Combine(Application.StartupPath, "BOSAI3.CHM"), commandLine)
             End Sub)
    End Sub

    ''' <summary>Also once 新規作成, 開く or 名前を付けて保存 is cancelled, once a file that is no save
    ''' file fails to open, and for 上書き保存.</summary>
    <Fact>
    Public Sub DataButtonsRefuseBeforeAFileIsMadeOrOpened()
        OnUI(Sub()
                 Dim main As Form1 = Nothing
                 Dim dir = MainWindow(main)
                 ' Finds the Cancel button anywhere in the dialog's nested controls, not only its
                 ' direct children.
                 Dim cancels As Action(Of Form) = Sub(f) AllControls(f).OfType(Of Button)().First(Function(b) b.Text = "Cancel").PerformClick()
                 Dim bad = Path.Combine(dir, "bad.BSR")
                 ' A four-byte file that opening must reject.
                 IO.File.WriteAllBytes(bad, {&HFF, &HFF, 0, 0})
                 Answer(cancels)
                 main.MenuItem2.PerformClick()
                 Answer(cancels)
                 main.MenuItem4.PerformClick()
                 ' Three answers in order: the file dialog, then two error messages.
                 Answer(Picks(bad), Says("エラー関数"), Says("ファイルのオープンに失敗しました"))
                 main.MenuItem4.PerformClick()
                 Answer(cancels)
                 main.MenuItem7.PerformClick()
                 Answer(Says("保存ファイルの作成・指定が未入力です"))
                 main.MenuItem6.PerformClick()
                 ' Each of the five data buttons shows the same refusal until a file is chosen;
                 ' Button108 has its own message.
                 For Each btn As Button In {main.Button101, main.Button102, main.Button103, main.Button104, main.Button107}
                     Answer(Says("保存ファイルの作成・指定が未入力です"))
                     Press(btn)
                 Next
                 Answer(Says("印刷データがありません"))
                 Press(main.Button108)
             End Sub)
    End Sub

End Class
