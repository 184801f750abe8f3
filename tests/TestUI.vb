Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test on one thread that owns every form, and answers the modal dialogs (MsgBox,
''' InputBox, the program's own forms) that the code under test opens, in the order given, as a
''' person would. A dialog with no answer left is closed and fails the test.
''' </summary>
Public Module TestUI
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly Answers As New Queue(Of Action(Of Form))
    Private ReadOnly Failures As New List(Of String)
    Private LastHandled As Form
    ' Every form a test made or answered: disposed on this thread after the test, since under Mono
    ' the finalizer of an undisposed form fails.
    Private ReadOnly Seen As New List(Of Form)
    Private Ticker As System.Windows.Forms.Timer

    Sub New()
        Dim t As New Thread(Sub()
                                For Each job As Action In Work.GetConsumingEnumerable()
                                    job()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
    End Sub

    ''' <summary>Runs the test body on the forms' thread; every queued answer must be used.</summary>
    Public Sub OnUI(body As Action)
        Dim failure As ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim()
            Work.Add(Sub()
                         Answers.Clear() : Failures.Clear() : LastHandled = Nothing
                         Try
                             body()
                             If Answers.Count > 0 Then Failures.Add(Answers.Count & " expected dialog(s) never opened")
                             If Failures.Count > 0 Then Throw New Xunit.Sdk.XunitException(String.Join(vbLf, Failures))
                         Catch ex As Exception
                             failure = ExceptionDispatchInfo.Capture(ex)
                         Finally
                             For Each f As Form In Application.OpenForms.Cast(Of Form).Concat(Seen).ToList()
                                 f.Dispose()
                             Next
                             Seen.Clear()
                             done.Set()
                         End Try
                     End Sub)
            If Not done.Wait(TimeSpan.FromSeconds(120)) Then Throw New TimeoutException("test body did not finish")
        End Using
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>Queues the answers to the next dialogs, one each, in the order they open.</summary>
    Public Sub Answer(ParamArray steps() As Action(Of Form))
        For Each stp As Action(Of Form) In steps
            Answers.Enqueue(stp)
        Next
        If Ticker Is Nothing Then
            Ticker = New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler Ticker.Tick, AddressOf Tick
            Ticker.Start()
        End If
    End Sub

    Private Sub Tick(sender As Object, e As EventArgs)
        Dim top As Form = Nothing
        For Each f As Form In Application.OpenForms
            If f.Visible AndAlso f.Modal Then top = f
        Next
        If top Is Nothing OrElse top Is LastHandled Then Return
        LastHandled = top
        ' A dialog kept for reuse (a form's own file dialog) is a new dialog when shown again.
        AddHandler top.VisibleChanged, Sub() If LastHandled Is top AndAlso Not top.Visible Then LastHandled = Nothing
        Seen.Add(top)
        Dim act As Action(Of Form)
        If Answers.Count > 0 Then
            act = Answers.Dequeue()
        Else
            act = Sub(f)
                      Failures.Add("unexpected dialog: " & DialogText(f))
                      f.Close()
                  End Sub
        End If
        top.BeginInvoke(New Action(Sub()
                                       Try
                                           act(top)
                                       Catch ex As Exception
                                           Failures.Add(ex.Message)
                                           top.Close()
                                       End Try
                                   End Sub))
    End Sub

    ''' <summary>The caption and message of a dialog: its title, its labels, and the text fields of
    ''' a message box.</summary>
    Public Function DialogText(f As Form) As String
        Dim said As String = f.Text
        For Each c As Control In f.Controls
            If TypeOf c Is Label Then said &= vbLf & c.Text
        Next
        For Each fi In f.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
            If fi.FieldType Is GetType(String) Then said &= vbLf & CStr(fi.GetValue(f))
        Next
        Return said
    End Function

    ''' <summary>An answer: checks that the dialog says the text, then closes it with the result.</summary>
    Public Function Says(text As String, Optional result As DialogResult = DialogResult.OK) As Action(Of Form)
        Return Sub(f)
                   Dim said = DialogText(f)
                   If Not said.Contains(text) Then Failures.Add("expected """ & text & """ but the dialog said: " & said)
                   f.DialogResult = result
               End Sub
    End Function

    ''' <summary>An answer to an InputBox: types the text and presses OK.</summary>
    Public Function Types(text As String) As Action(Of Form)
        Return Sub(f)
                   f.Controls.OfType(Of TextBox)().First().Text = text
                   f.DialogResult = DialogResult.OK
               End Sub
    End Function

    ''' <summary>An answer to a file dialog: types the path as the file name and presses its
    ''' Open or Save button.</summary>
    Public Function Picks(path As String) As Action(Of Form)
        Return Sub(f)
                   Dim all = AllControls(f)
                   all.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   all.OfType(Of Button)().First(Function(b) b.Text.Contains("Save") OrElse b.Text.Contains("Open")).PerformClick()
               End Sub
    End Function

    Public Function AllControls(parent As Control) As List(Of Control)
        Dim found As New List(Of Control)
        For Each c As Control In parent.Controls
            found.Add(c)
            found.AddRange(AllControls(c))
        Next
        Return found
    End Function

    ''' <summary>Clicks a button as a person does, also on a form that is not shown (Form1, whose
    ''' Load is the licence check).</summary>
    Public Sub Press(b As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(b, {EventArgs.Empty})
    End Sub

    ''' <summary>Record n of a save file as a Double, or as a String with asText.</summary>
    Public Function Record(file As String, n As Integer, Optional asText As Boolean = False) As Object
        Dim num = FreeFile()
        FileOpen(num, file, OpenMode.Random)
        Try
            If asText Then
                Dim t As String = ""
                FileGet(num, t, n)
                Return t
            End If
            Dim v As Double
            FileGet(num, v, n)
            Return v
        Finally
            FileClose(num)
        End Try
    End Function

    ''' <summary>Writes records into the working save file and D, as the data forms save them.</summary>
    Public Sub Store(records As Dictionary(Of Integer, Double))
        Dim num = FreeFile()
        FileOpen(num, savefile, OpenMode.Random)
        For Each kv In records
            FilePut(num, kv.Value, kv.Key)
            If kv.Key <= 80 Then D(kv.Key) = kv.Value
        Next
        FileClose(num)
    End Sub

    ''' <summary>The main window as Form1_Load leaves it once the licence check has passed: a
    ''' working save file in a folder of its own and no save file chosen yet. Returns the folder.</summary>
    Public Function MainWindow(ByRef main As Form1) As String
        Dim dir = Path.Combine(Path.GetTempPath(), "bosai3-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        savefile = Path.Combine(dir, "BOSAIDAT.BSR")
        FFORM1 = "" : NEW1 = 999 : NEWF = 999 : filename = ""
        main = New Form1()
        Seen.Add(main)
        Return dir
    End Function

    ''' <summary>File > 新規作成 with the user's file in the folder, then Form2 OK with the title and
    ''' the conventional units and gravel type.</summary>
    Public Sub NewFileWithBasicData(main As Form1, dir As String, title As String)
        Answer(Picks(Path.Combine(dir, "user.BSR")))
        main.MenuItem2.PerformClick()
        Answer(Sub(f)
                   Dim f2 = CType(f, Form2)
                   f2.TextBox201.Text = title
                   f2.Radio204.Checked = True
                   f2.Radio206.Checked = True
                   f2.Button201.PerformClick()
               End Sub)
        Press(main.Button101)
    End Sub
End Module
