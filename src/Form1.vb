' Main window of a data-entry program: on load it checks a licence key and a trial period, then
' lets the user work on .BSR record files through child forms. Load decodes a start/end date pair
' and a user id from one binary registry value, a second pair from a text file in the system
' folder, and a third pair from two further registry values. It refuses to start unless the three
' pairs agree, today lies in the range, and the range spans at most 20 days; a matching licence
' key skips all date checks. The readers share error flags, which ErrorMsgBox reports and resets.
' A working file beside the program holds the data in fixed random-access records, and the menu
' commands create, open, save and save-as by copying between it and a file the user picks.
Option Strict Off
Option Explicit On 
Imports System
Imports Microsoft.VisualBasic
Imports System.IO
Imports Microsoft.Win32

Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナの生成したコード "

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

#End Region

    '****************************************************************************
    'Data Read Write
    '
    '印刷データ
    '
    Dim Prisetting As Printing.PageSettings = New Printing.PageSettings
    Dim Strings As String
    ''' <summary>
    ''' Font kept for printing; it is created once with the form and never changed here.
    ''' </summary>
    Dim PriFont As Font = New Font("MS UI Gothic", 11)
    ''' <summary>
    ''' Licence string decoded from the registry by PassWordCheckRegistry; Form1_Load compares it
    ''' with the ten entries of KEY_.
    ''' </summary>
    Dim KEY002 As String

    ''' <summary>
    ''' Z01/Z02 come from the registry value read by RegistryDateAlphaA, Z03/Z04 from the
    ''' system-folder file, Z05/Z06 from registry values Key01/Key02; Load requires all three pairs
    ''' to be equal.
    ''' </summary>
    Dim DateTimeStrZ01 As Date '開始
    Dim DateTimeStrZ02 As Date '終了

    Dim DateTimeStrZ03 As Date '開始 バックアップ
    Dim DateTimeStrZ04 As Date '終了 バックアップ

    Dim DateTimeStrZ05 As Date '開始 ローカル
    Dim DateTimeStrZ06 As Date '終了 ローカル

    ''' <summary>
    ''' Set by any of the three date readers on failure and never cleared in this class, so Load can
    ''' test it after ErrorMsgBox has reset the individual flags.
    ''' </summary>
    Dim LoadingError As Boolean
    ''' <summary>
    ''' Set in Form1_Load once today is past the end date; Timer1_Tick reads it to close the window.
    ''' </summary>
    Dim TimeOver As Boolean
    ''' <summary>
    ''' Each ErrorNo flag marks one failure point in a reader; ErrorMsgBox prints a line for every
    ''' flag that is set and then clears them all.
    ''' </summary>
    Dim ErrorNo00101 As Boolean
    Dim ErrorNo00102 As Boolean
    Dim ErrorNo00103 As Boolean
    Dim ErrorNo00104 As Boolean
    Dim ErrorNo00105 As Boolean
    Dim ErrorNo66601 As Boolean
    Dim ErrorNo66602 As Boolean
    Dim ErrorNo66605 As Boolean
    Dim ErrorNo66606 As Boolean

#Region "language-Japnese"
    ''' <summary>
    ''' Fills the ten accepted key strings. It must run before Form1_Load compares KEY002 against
    ''' KEY_, or the comparison sees empty entries.
    ''' </summary>
    Private Sub PassWordCheck()
        KEY_(0) = "BS-XXXXX-XXXX0"
        KEY_(1) = "BS-XXXXX-XXXX1"
        KEY_(2) = "BS-XXXXX-XXXX2"
        KEY_(3) = "BS-XXXXX-XXXX3"
        KEY_(4) = "BS-XXXXX-XXXX4"
        KEY_(5) = "BS-XXXXX-XXXX5"
        KEY_(6) = "BS-XXXXX-XXXX6"
        KEY_(7) = "BS-XXXXX-XXXX7"
        KEY_(8) = "BS-XXXXX-XXXX8"
        KEY_(9) = "BS-XXXXX-XXXX9"
    End Sub

    '　レジストリデータの解読（Key)
    Private Sub PassWordCheckRegistry()
        ' Reads the binary registry value "Key", turns each pair of bytes into one character
        ' through the table below, and keeps the middle field of a three-field, comma-separated
        ' result as the licence string.
        Dim key0(2000) As String
        Dim HEXstr(2000) As String
        Dim RegistryKey_HKCU As RegistryKey
        Dim i As Integer
        Dim strput As String

        '2バイト区切り
        Dim result1() As String
        Dim result2() As String

        Dim a1 As Integer
        Dim f As String
        Dim fa As String
        Dim LineCount As Integer
        Dim f9 As String

        'レジストリキーオープン
        RegistryKey_HKCU = Registry.CurrentUser.OpenSubKey( _
           "Software\ExampleSoft\BOSAI", False)
        ' A missing registry key leaves KEY002 unchanged, so the licence comparison in Load fails
        ' unless KEY002 already matched.
        If RegistryKey_HKCU Is Nothing Then
            Exit Sub
        End If

        strput = ""

        Dim data As Byte()
        data = DirectCast( _
           RegistryKey_HKCU.GetValue("Key"), Byte())
        ' A missing value gives Nothing and ends the method. A value that exists but is not binary
        ' makes DirectCast throw instead.
        If data Is Nothing Then
            Exit Sub
        End If

        ' The loop takes bytes two at a time. For an odd length the last byte is ignored, and for
        ' a length of 0 or 1 the loop does not run.
        LineCount = data.Length - 2

        For i = 0 To LineCount Step 2

            a1 = i + 1
            ' Hex does not pad, so bytes &H1 and &H2 give "12" rather than "0102"; such short
            ' pairs match no entry in the table.
            key0(i) = Hex(data.GetValue(i)) & Hex(data.GetValue(a1))
            f = key0(i)

            ' Each listed four-digit pair becomes a letter, a digit, a hyphen or a comma. With no
            ' Case Else, an unlisted pair stays in key0 as its hex text and is still added to the
            ' result.
            Select Case f
                Case "23F7"
                    key0(i) = "A"
                Case "A86F"
                    key0(i) = "B"
                Case "E75D"
                    key0(i) = "C"
                Case "4E65"
                    key0(i) = "D"
                Case "A6E0"
                    key0(i) = "E"
                Case "B2EA"
                    key0(i) = "F"
                Case "25C3"
                    key0(i) = "G"
                Case "32AE"
                    key0(i) = "H"
                Case "3514"
                    key0(i) = "I"
                Case "EF45"
                    key0(i) = "J"
                Case "D862"
                    key0(i) = "K"
                Case "6F56"
                    key0(i) = "L"
                Case "DADA"
                    key0(i) = "M"
                Case "8684"
                    key0(i) = "N"
                Case "3E83"
                    key0(i) = "O"
                Case "BBEB"
                    key0(i) = "P"
                Case "EA73"
                    key0(i) = "Q"
                Case "A0EB"
                    key0(i) = "R"
                Case "FA65"
                    key0(i) = "S"
                Case "32EA"
                    key0(i) = "T"
                Case "E654"
                    key0(i) = "U"
                Case "DFBD"
                    key0(i) = "V"
                Case "486F"
                    key0(i) = "W"
                Case "AE46"
                    key0(i) = "X"
                Case "4EA6"
                    key0(i) = "Y"
                Case "A646"
                    key0(i) = "Z"
                Case "1866"
                    key0(i) = "a"
                Case "A690"
                    key0(i) = "b"
                Case "E08F"
                    key0(i) = "c"
                Case "B650"
                    key0(i) = "d"
                Case "20E0"
                    key0(i) = "e"
                Case "F53A"
                    key0(i) = "f"
                Case "AB53"
                    key0(i) = "g"
                Case "A253"
                    key0(i) = "h"
                Case "4387"
                    key0(i) = "i"
                Case "EE98"
                    key0(i) = "j"
                Case "3AB0"
                    key0(i) = "k"
                Case "64B0"
                    key0(i) = "l"
                Case "6C70"
                    key0(i) = "m"
                Case "49AA"
                    key0(i) = "n"
                Case "4A30"
                    key0(i) = "o"
                Case "484C"
                    key0(i) = "p"
                Case "486C"
                    key0(i) = "q"
                Case "1874"
                    key0(i) = "r"
                Case "4794"
                    key0(i) = "s"
                Case "E328"
                    key0(i) = "t"
                Case "A084"
                    key0(i) = "u"
                Case "387A"
                    key0(i) = "v"
                Case "B763"
                    key0(i) = "w"
                Case "C387"
                    key0(i) = "x"
                Case "4870"
                    key0(i) = "y"
                Case "A387"
                    key0(i) = "z"
                Case "7689"
                    key0(i) = "0"
                Case "398B"
                    key0(i) = "1"
                Case "9B38"
                    key0(i) = "2"
                Case "D890"
                    key0(i) = "3"
                Case "94B4"
                    key0(i) = "4"
                Case "CFD4"
                    key0(i) = "5"
                Case "DF98"
                    key0(i) = "6"
                Case "36FC"
                    key0(i) = "7"
                Case "BF30"
                    key0(i) = "8"
                Case "CE78"
                    key0(i) = "9"
                Case "FFDD"
                    key0(i) = "-"
                Case "DDFF"
                    key0(i) = ","
            End Select

            ' Each character is prepended, so the text comes out in reverse byte order: pairs
            ' decoding to x, y, z in that order build "zyx".
            strput = key0(i) & strput

        Next i

        'キーを閉じる
        RegistryKey_HKCU.Close()

        ReDim result1(10)
        ReDim result2(10)

        ' UBound of 2 means exactly three fields, i.e. two commas. Any other count leaves KEY001
        ' and KEY002 untouched.
        Dim words2() As String = strput.Split(New Char() {","c})

        a1 = UBound(words2)

        If a1 = 2 Then
            KEY001 = words2(1)
            KEY002 = words2(1)
        End If
    End Sub

    ''' <summary>
    ''' Sets ErrorNo000 and shows the start-up error. The close is queued with BeginInvoke so it
    ''' runs after Load returns. Load can call this up to four times, and each call shows its own
    ''' box.
    ''' </summary>
    Private Sub Error_000()
        ErrorNo000 = True
        Dim MyStr(1) As String
        MyStr(1) = Format("起動設定 ファイル") & vbNewLine
        MyStr(1) = MyStr(1) & Format("読込エラー Error:000") & vbNewLine
        MsgBox(MyStr(1), MsgBoxStyle.Exclamation, "注意")
        Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
    End Sub

    '　レジストリデータの解読（アルファベット数列）
    Private Sub RegistryDateAlphaA()
        ' Decodes registry value "BOSAIKey" with the same character table, in forward order, then
        ' picks 24 characters at fixed positions: eight digits each for the start date, the end
        ' date and the user id suffix.
        Dim key0(8000) As String
        Dim HEXstr(8000) As String
        Dim RegistryKey_HKCU As RegistryKey
        Dim i As Integer

        '2バイト区切り
        Dim result1() As String
        Dim result2() As String
        Dim result3() As String

        Dim AlphaDateS As String
        Dim AlphaDateE As String

        Dim a1 As Integer
        Dim f As String
        Dim fa As String
        Dim LineCount As Integer
        Dim f9 As String

        Dim strput As String
        '
        Dim words() As String
        Dim CurrentCount As Integer
        Dim WordsCount As Integer
        Dim D1 As String

        Dim UserIDKEY As String
        '
        RegistryKey_HKCU = Registry.CurrentUser. _
           OpenSubKey("Software\ExampleSoft\BOSAI", False)
        ' A missing key or value sets 001.01 together with LoadingError, and leaves
        ' DateTimeStrZ01/Z02 at their default values.
        If RegistryKey_HKCU Is Nothing Then
            ErrorNo00101 = True
            LoadingError = True
            Exit Sub
        End If


        strput = ""

        Dim data As Byte()
        data = DirectCast( _
           RegistryKey_HKCU.GetValue("BOSAIKey"), Byte())
        If data Is Nothing Then
            ErrorNo00101 = True
            LoadingError = True
            Exit Sub
        End If

        ' Same pairing as in PassWordCheckRegistry: two bytes per character, with a trailing odd
        ' byte ignored.
        LineCount = data.Length - 2

        For i = 0 To LineCount Step 2

            a1 = i + 1
            key0(i) = Hex(data.GetValue(i)) & Hex(data.GetValue(a1))
            f = key0(i)
            ' Unlike the digit-only readers, unlisted pairs are kept as hex text here, so they
            ' still take up positions in strput.
            Select Case f
                Case "23F7"
                    key0(i) = "A"
                Case "A86F"
                    key0(i) = "B"
                Case "E75D"
                    key0(i) = "C"
                Case "4E65"
                    key0(i) = "D"
                Case "A6E0"
                    key0(i) = "E"
                Case "B2EA"
                    key0(i) = "F"
                Case "25C3"
                    key0(i) = "G"
                Case "32AE"
                    key0(i) = "H"
                Case "3514"
                    key0(i) = "I"
                Case "EF45"
                    key0(i) = "J"
                Case "D862"
                    key0(i) = "K"
                Case "6F56"
                    key0(i) = "L"
                Case "DADA"
                    key0(i) = "M"
                Case "8684"
                    key0(i) = "N"
                Case "3E83"
                    key0(i) = "O"
                Case "BBEB"
                    key0(i) = "P"
                Case "EA73"
                    key0(i) = "Q"
                Case "A0EB"
                    key0(i) = "R"
                Case "FA65"
                    key0(i) = "S"
                Case "32EA"
                    key0(i) = "T"
                Case "E654"
                    key0(i) = "U"
                Case "DFBD"
                    key0(i) = "V"
                Case "486F"
                    key0(i) = "W"
                Case "AE46"
                    key0(i) = "X"
                Case "4EA6"
                    key0(i) = "Y"
                Case "A646"
                    key0(i) = "Z"
                Case "1866"
                    key0(i) = "a"
                Case "A690"
                    key0(i) = "b"
                Case "E08F"
                    key0(i) = "c"
                Case "B650"
                    key0(i) = "d"
                Case "20E0"
                    key0(i) = "e"
                Case "F53A"
                    key0(i) = "f"
                Case "AB53"
                    key0(i) = "g"
                Case "A253"
                    key0(i) = "h"
                Case "4387"
                    key0(i) = "i"
                Case "EE98"
                    key0(i) = "j"
                Case "3AB0"
                    key0(i) = "k"
                Case "64B0"
                    key0(i) = "l"
                Case "6C70"
                    key0(i) = "m"
                Case "49AA"
                    key0(i) = "n"
                Case "4A30"
                    key0(i) = "o"
                Case "484C"
                    key0(i) = "p"
                Case "486C"
                    key0(i) = "q"
                Case "1874"
                    key0(i) = "r"
                Case "4794"
                    key0(i) = "s"
                Case "E328"
                    key0(i) = "t"
                Case "A084"
                    key0(i) = "u"
                Case "387A"
                    key0(i) = "v"
                Case "B763"
                    key0(i) = "w"
                Case "C387"
                    key0(i) = "x"
                Case "4870"
                    key0(i) = "y"
                Case "A387"
                    key0(i) = "z"
                Case "7689"
                    key0(i) = "0"
                Case "398B"
                    key0(i) = "1"
                Case "9B38"
                    key0(i) = "2"
                Case "D890"
                    key0(i) = "3"
                Case "94B4"
                    key0(i) = "4"
                Case "CFD4"
                    key0(i) = "5"
                Case "DF98"
                    key0(i) = "6"
                Case "36FC"
                    key0(i) = "7"
                Case "BF30"
                    key0(i) = "8"
                Case "CE78"
                    key0(i) = "9"
                Case "FFDD"
                    key0(i) = "-"
                Case "DDFF"
                    key0(i) = ","
            End Select

            ' Appended, so character n of strput comes from bytes 2n and 2n+1; the fixed positions
            ' below depend on this order.
            strput = strput & key0(i)

        Next i

        'キーを閉じる
        RegistryKey_HKCU.Close()

        ReDim HEXstr(8000)
        ReDim words(8000)
        ReDim result3(100)

        AlphaDateS = ""
        D1 = ""
        AlphaDateE = ""


        ' Splits strput into single characters. A string of 2468 characters or fewer leaves some
        ' picked slots as Nothing, and these then fail the digit test below with error 666.01.
        CurrentCount = strput.Length
        WordsCount = CurrentCount - 1
        For i = 0 To WordsCount

            words(i) = strput.Substring(i, 1)

        Next

        ' The 24 characters are read in triples. Slots 0,3,…,21 form the start date, slots
        ' 1,4,…,22 the end date, and slots 2,5,…,23 the user id.
        result3(0) = words(128)
        result3(1) = words(256)
        result3(2) = words(336)
        result3(3) = words(409)
        result3(4) = words(562)
        result3(5) = words(645)
        result3(6) = words(734)
        result3(7) = words(863)
        result3(8) = words(948)
        result3(9) = words(1096)
        result3(10) = words(1137)
        result3(11) = words(1289)
        result3(12) = words(1385)
        result3(13) = words(1423)
        result3(14) = words(1598)
        result3(15) = words(1678)
        result3(16) = words(1756)
        result3(17) = words(1823)
        result3(18) = words(1947)
        result3(19) = words(2089)
        result3(20) = words(2123)
        result3(21) = words(2278)
        result3(22) = words(2393)
        result3(23) = words(2468)


        ' Each pass consumes one triple and advances i by 3. After the eighth pass i is 24 and the
        ' loop ends, so each string gets eight characters.
        i = 0
        Do
            AlphaDateS = AlphaDateS & result3(i)

            f = result3(i)

            ' Cases "0" to "8" have empty bodies but still match, and control then runs past End
            ' Select to mmm1 just as the GoTo for "9" does. So any digit passes, and anything
            ' else, Nothing included, sets 666.01.
            Select Case f
                Case "0"
                Case "1"
                Case "2"
                Case "3"
                Case "4"
                Case "5"
                Case "6"
                Case "7"
                Case "8"
                Case "9"
                    GoTo mmm1
                Case Else
                    ErrorNo66601 = True
                    LoadingError = True
                    Exit Sub
            End Select
mmm1:
            i = i + 1
            D1 = D1 & result3(i)

            fa = result3(i)

            ' The same digit test is applied to the end-date character.
            Select Case fa
                Case "0"
                Case "1"
                Case "2"
                Case "3"
                Case "4"
                Case "5"
                Case "6"
                Case "7"
                Case "8"
                Case "9"
                    GoTo nnn1
                Case Else
                    ErrorNo66601 = True
                    LoadingError = True
                    Exit Sub
            End Select
nnn1:
            i = i + 1
            ' The user-id character is not checked for being a digit.
            AlphaDateE = AlphaDateE & result3(i)

            i = i + 1
            If i > 23 Then
                Exit Do
            End If

        Loop

        ' Eight characters d1…d8 become "d1d2d3d4/d5d6/d7d8". With Option Strict Off the string
        ' converts implicitly to Date, and this throws if the text is not a valid date.
        DateTimeStrZ01 = AlphaDateS.Substring(0, 4) & "/" & AlphaDateS.Substring(4, 2) & "/" & AlphaDateS.Substring(6, 2)
        DateTimeStrZ02 = D1.Substring(0, 4) & "/" & D1.Substring(4, 2) & "/" & D1.Substring(6, 2)

        ' The eight third-of-triple characters follow the "BS-" prefix.
        UserID = "BS-" & AlphaDateE


    End Sub

    'ローカルファイル
    'ローカルファイル読込(Loading BOSAIdate.dll)
    Private Sub LoadingDateCheckALPHA()
        ' Reads the date file from the system folder as text lines of four-hex-digit groups.
        ' Even-numbered groups decode to start-date digits and odd-numbered groups to end-date
        ' digits, each with its own table, and the results fill DateTimeStrZ03/Z04.
        Dim i As Integer
        Dim a1 As Integer
        Dim a2 As Integer
        Dim a3 As Integer
        Dim a4 As Integer
        Dim LineCount As Integer
        Dim BazuFileDate As String

        Dim result0(2000) As String
        Dim wordAL(2000) As String
        Dim st As String
        Dim BDat As String

        '2バイト区切り
        Dim result1(2000) As String
        Dim result2(2000) As String
        Dim result3(2000) As String
        Dim st1 As String
        Dim st2 As String
        Dim BDatSt As String
        Dim BDatAl As String
        '
        ReDim wordAL(2000)
        BazuFileDate = Environment.GetFolderPath(Environment.SpecialFolder.System) & "\BOSAIdate.dll"
        ' Dir returns an empty string when the file does not exist, which leads to error 001.02.
        If Dir(BazuFileDate) <> "" Then
            ' Encoding.Default is the system's ANSI code page.
            Dim fln9 As New StreamReader(BazuFileDate, System.Text.Encoding.Default)

            st = ""
            LineCount = 0
            Do While fln9.Peek() <> -1
                result0(LineCount) = fln9.ReadLine()
                BDat = ""
                'wordは一字ずつを入れる箱 
                a2 = result0(LineCount).Length - 1
                For i = 0 To a2

                    a1 = 1

                    ' On a one-character string IndexOf(" ") returns 0 only when it is a space, so
                    ' every character except spaces is kept: "76 89" becomes "7689".
                    wordAL(i) = result0(LineCount).Substring(i, 1)
                    a1 = wordAL(i).IndexOf(" ")
                    If a1 <> 0 Then
                        BDat = BDat & wordAL(i)
                    End If

                Next i
                st1 = ""
                ' A line with its spaces removed is cut into four-character groups. For 8
                ' characters a4 is 1, which gives groups 0 and 1, and each group is followed by a
                ' comma.
                a4 = (BDat.Length / 4) - 1

                For i = 0 To a4
                    wordAL(i) = BDat.Substring(i * 4, 4) & ","
                    st1 = st1 & wordAL(i)
                Next i
                st = st & st1
                LineCount = LineCount + 1
            Loop

            ' The trailing comma yields an empty last element, so 2002 groups split into 2003
            ' parts and UBound is 2002.
            Dim words3() As String = st.Split(New Char() {","c})
            a3 = UBound(words3)
            BDatSt = ""
            BDatAl = ""
            ' The file must have exactly 251 lines and 2002 groups in total; otherwise control
            ' falls through to error 666.02.
            If LineCount = 251 And a3 = 2002 Then

                ' (2002−1)/2 is 1000.5, and converting it to the Integer loop bound rounds to
                ' even, giving 1000. So i runs from 0 to 1000 and reads group indices 0 to 2001.
                For i = 0 To (a3 - 1) / 2

                    a1 = i * 2
                    result1(i) = words3(a1)
                    a2 = i * 2 + 1
                    result2(i) = words3(a2)

                    ' Only listed groups yield a digit; every other group becomes "" and adds
                    ' nothing, so most of the 1001 pairs contribute nothing.
                    Select Case result1(i)
                        Case "7689"
                            result1(i) = "0"
                        Case "398B"
                            result1(i) = "1"
                        Case "9B08"
                            result1(i) = "2"
                        Case "0890"
                            result1(i) = "3"
                        Case "94B4"
                            result1(i) = "4"
                        Case "CFD4"
                            result1(i) = "5"
                        Case "DF98"
                            result1(i) = "6"
                        Case "36FC"
                            result1(i) = "7"
                        Case "BF30"
                            result1(i) = "8"
                        Case "CE78"
                            result1(i) = "9"
                        Case Else
                            result1(i) = ""
                    End Select

                    Select Case result2(i)
                        Case "D067"
                            result2(i) = "0"
                        Case "8694"
                            result2(i) = "1"
                        Case "A69D"
                            result2(i) = "2"
                        Case "7532"
                            result2(i) = "3"
                        Case "864E"
                            result2(i) = "4"
                        Case "486D"
                            result2(i) = "5"
                        Case "8434"
                            result2(i) = "6"
                        Case "E870"
                            result2(i) = "7"
                        Case "D8FE"
                            result2(i) = "8"
                        Case "753C"
                            result2(i) = "9"
                        Case Else
                            result2(i) = ""
                    End Select

                    ' Digits are prepended, so the last recognised group supplies the first digit
                    ' of each date.
                    BDatSt = result1(i) & BDatSt
                    BDatAl = result2(i) & BDatAl
                Next i

                Dim ww1() As String
                Dim ww2() As String
                Dim a11 As Integer
                Dim a12 As Integer


                ReDim ww1(10)
                ReDim ww2(10)

                ' Both decoded strings must be exactly eight digits long. They are then formatted
                ' 4/2/2 like the registry dates.
                a11 = BDatSt.Length - 1
                If a11 = 7 Then
                    For i = 0 To a11
                        ww1(i) = BDatSt.Substring(i, 1)
                    Next
                    a12 = BDatAl.Length - 1
                    If a12 = 7 Then
                        For i = 0 To a12
                            ww2(i) = BDatAl.Substring(i, 1)
                        Next
                        DateTimeStrZ03 = ww1(0) & ww1(1) & ww1(2) & ww1(3) & "/" & ww1(4) & ww1(5) & "/" & ww1(6) & ww1(7)
                        DateTimeStrZ04 = ww2(0) & ww2(1) & ww2(2) & ww2(3) & "/" & ww2(4) & ww2(5) & "/" & ww2(6) & ww2(7)

                        ' The reader is closed only on this successful path, before returning.
                        fln9.Close()

                        Exit Sub
                    End If
                End If
            End If
        Else
            ' Missing file: only 001.02 is set, and DateTimeStrZ03/Z04 keep their previous values.
            LoadingError = True
            ErrorNo00102 = True
            Exit Sub
        End If

        ' Reached when the line or group counts differ, or either digit string is not eight long.
        LoadingError = True
        ErrorNo66602 = True

    End Sub

    'ローカルファイル　End
    '　レジストリデータの解読（数列）
    Private Sub RegistryDateA()
        ' Decodes registry values Key01 (start) and Key02 (end), each a run of two-byte digit
        ' codes with its own table, into DateTimeStrZ05/Z06.
        Dim key01(2000) As String
        Dim key02(2000) As String
        Dim RegistryKey_HKCU As RegistryKey
        Dim i As Integer

        Dim data2 As Byte()

        '2バイト区切り
        Dim result1() As String
        Dim result2() As String

        Dim DateS As String
        Dim DateE As String

        Dim a1 As Integer
        Dim a2 As Integer
        Dim LineCount As Integer
        Dim LineCount2 As Integer
        Dim m As Integer

        RegistryKey_HKCU = Registry.CurrentUser. _
           OpenSubKey("Software\ExampleSoft\BOSAI", False)
        ' Each missing item sets its own flag: the key gives 001.03, Key01 gives 001.04, Key02
        ' gives 001.05.
        If RegistryKey_HKCU Is Nothing Then
            LoadingError = True
            ErrorNo00103 = True
            Exit Sub
        End If


        'key01
        DateS = ""
        DateE = ""

        Dim data As Byte()
        data = DirectCast( _
           RegistryKey_HKCU.GetValue("Key01"), Byte())
        If data Is Nothing Then
            LoadingError = True
            ErrorNo00104 = True
            Exit Sub
        End If

        LineCount = data.Length - 2

        For i = 0 To LineCount Step 2

            a1 = i + 1
            key01(i) = Hex(data.GetValue(i)) & Hex(data.GetValue(a1))
            ' Unlisted pairs become "" and are dropped, so only recognised codes count toward the
            ' eight digits.
            Select Case key01(i)
                Case "7689"
                    key01(i) = "0"
                Case "398B"
                    key01(i) = "1"
                Case "9B38"
                    key01(i) = "2"
                Case "D890"
                    key01(i) = "3"
                Case "94B4"
                    key01(i) = "4"
                Case "CFD4"
                    key01(i) = "5"
                Case "DF98"
                    key01(i) = "6"
                Case "36FC"
                    key01(i) = "7"
                Case "BF30"
                    key01(i) = "8"
                Case "CE78"
                    key01(i) = "9"
                Case Else
                    key01(i) = ""
            End Select

            ' Prepending reverses the order, so the last byte pair gives the first digit.
            DateS = key01(i) & DateS

        Next i

        'key02

        data2 = DirectCast( _
           RegistryKey_HKCU.GetValue("Key02"), Byte())
        If data2 Is Nothing Then
            LoadingError = True
            ErrorNo00105 = True
            Exit Sub
        End If

        LineCount2 = data2.Length - 2


        For i = 0 To LineCount2 Step 2

            a2 = i + 1
            key02(i) = Hex(data2.GetValue(i)) & Hex(data2.GetValue(a2))
            Select Case key02(i)
                Case "D067"
                    key02(i) = "0"
                Case "8694"
                    key02(i) = "1"
                Case "A69D"
                    key02(i) = "2"
                Case "7532"
                    key02(i) = "3"
                Case "864E"
                    key02(i) = "4"
                Case "486D"
                    key02(i) = "5"
                Case "8434"
                    key02(i) = "6"
                Case "E870"
                    key02(i) = "7"
                Case "D8FE"
                    key02(i) = "8"
                Case "753C"
                    key02(i) = "9"
                Case Else
                    key02(i) = ""
            End Select

            DateE = key02(i) & DateE

        Next i
        'キーを閉じる
        RegistryKey_HKCU.Close()

        'レジストリデータ読込
        ReDim result1(10)
        ReDim result2(10)

        ' The start string must be eight digits long, and the end string is tested only after
        ' that.
        m = DateS.Length - 1
        If m = 7 Then
            For i = 0 To m
                result1(i) = DateS.Substring(i, 1)
            Next
            a1 = DateE.Length - 1
            If a1 = 7 Then
                For i = 0 To a1
                    result2(i) = DateE.Substring(i, 1)
                Next
                ' The same "d1d2d3d4/d5d6/d7d8" formatting as above, converted implicitly to Date.
                DateTimeStrZ05 = result1(0) & result1(1) & result1(2) & result1(3) & "/" & result1(4) & result1(5) & "/" & result1(6) & result1(7)
                DateTimeStrZ06 = result2(0) & result2(1) & result2(2) & result2(3) & "/" & result2(4) & result2(5) & "/" & result2(6) & result2(7)
                Exit Sub
            End If
        Else
            ' Start string not eight long: 666.05.
            LoadingError = True
            ErrorNo66605 = True
            Exit Sub
        End If

        ' Start string fine but end string not eight long: 666.06.
        LoadingError = True
        ErrorNo66606 = True
        Exit Sub

    End Sub

    ''' <summary>
    ''' When LoadingError is set, it turns the window red and shows one box listing every raised
    ''' flag, so several failures appear together. The flags are cleared whether or not a box was
    ''' shown.
    ''' </summary>
    Private Sub ErrorMsgBox()
        Dim ff2 As String
        Dim FFnew() As String

        If LoadingError = True Then
            BackColor = Color.Red
            ReDim FFnew(1)
            FFnew(1) = Format("Error") & vbNewLine & vbNewLine

            If ErrorNo00101 = True Then
                FFnew(1) = FFnew(1) & Format("Error 001.01 が発生しました。") & vbNewLine
            End If

            If ErrorNo00102 = True Then
                FFnew(1) = FFnew(1) & Format("Error 001.02 が発生しました。") & vbNewLine
            End If

            If ErrorNo00103 = True Then
                FFnew(1) = FFnew(1) & Format("Error 001.03 が発生しました。") & vbNewLine
            End If

            If ErrorNo00104 = True Then
                FFnew(1) = FFnew(1) & Format("Error 001.04 が発生しました。") & vbNewLine
            End If

            If ErrorNo00105 = True Then
                FFnew(1) = FFnew(1) & Format("Error 001.05 が発生しました。") & vbNewLine
            End If


            If ErrorNo66601 = True Then
                FFnew(1) = FFnew(1) & Format("Error 666.01 が発生しました。") & vbNewLine
            End If

            If ErrorNo66602 = True Then
                FFnew(1) = FFnew(1) & Format("Error 666.02 が発生しました。") & vbNewLine
            End If

            If ErrorNo66605 = True Then
                FFnew(1) = FFnew(1) & Format("Error 666.05 が発生しました。") & vbNewLine
            End If

            If ErrorNo66606 = True Then
                FFnew(1) = FFnew(1) & Format("Error 666.06 が発生しました。") & vbNewLine
            End If

            MsgBox(FFnew(1), MsgBoxStyle.Exclamation, "注意")
        End If

        ' LoadingError is not among the cleared flags.
        Call ErrorMsgBoxClear()
    End Sub

    Private Sub ErrorMsgBoxClear()
        ErrorNo00101 = False
        ErrorNo00102 = False
        ErrorNo00103 = False
        ErrorNo00104 = False
        ErrorNo00105 = False
        ErrorNo66601 = False
        ErrorNo66602 = False
        ErrorNo66605 = False
        ErrorNo66606 = False
    End Sub

    ''' <summary>
    ''' Runs the key and date checks, shows Form16 when no key matched, then loads the working
    ''' file's records when FFORM1 is "OLD".
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SAVEINI = Application.StartupPath & "\Setting.ini"

        ' KEY_ has to be filled before the comparison below.
        Call PassWordCheck()

        '日付関連　処理
        '
        Call RegistryDateAlphaA()
        ' RegistryDateAlphaA runs first and may set LoadingError, but in the key-match branch
        ' LoadingError is not tested.
        Call PassWordCheckRegistry()
        ' Matching any one of the ten entries sets UserKeyOn and skips every date check.
        If KEY_(0) = KEY002 Or KEY_(1) = KEY002 Or KEY_(2) = KEY002 Or _
           KEY_(3) = KEY002 Or KEY_(4) = KEY002 Or KEY_(5) = KEY002 Or _
           KEY_(6) = KEY002 Or KEY_(7) = KEY002 Or KEY_(8) = KEY002 Or _
           KEY_(9) = KEY002 Then
            UserKeyOn = True
        Else

            Call LoadingDateCheckALPHA()
            Call RegistryDateA()

            'エラーメッセージボックス
            Call ErrorMsgBox()
            If LoadingError = True Then
                ' The close waits until Load has ended: under Mono a form with a menu cannot be
                ' closed inside its own Load.
                Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
                Exit Sub
            End If

            Dim nowdate As Date

            ' Today carries no time part, so the comparisons below work on whole days.
            nowdate = Today

            EndDate = DateTimeStrZ02

            ' Counts whole days from today to the end date. An end date five days ahead gives 5,
            ' and an end date in the past gives a negative number.
            DAYSFor = DateDiff("d", nowdate, DateTimeStrZ02)

            '終了日付の判定
            If nowdate >= DateTimeStrZ01 And nowdate <= DateTimeStrZ02 Then

                ' Inside the range TimeOver is False and after it True. Before the start neither
                ' branch runs and TimeOver keeps its earlier value, but that case is also caught
                ' by the test below.
                TimeOver = False
            ElseIf nowdate > DateTimeStrZ02 Then

                TimeOver = True
            End If

            '起動日付の判定

            If nowdate < DateTimeStrZ01 Or DAYSFor > 20 Or DateDiff("d", DateTimeStrZ01, DateTimeStrZ02) > 20 Then
                ' Fails when today is before the start, the end is more than 20 days away, or the
                ' start-to-end span exceeds 20 days. A span of 21 days is enough to trigger it.
                Call Error_000()
            End If

            ' The registry pair must equal the system-folder file pair; any difference is a
            ' start-up error.
            If DateTimeStrZ01 = DateTimeStrZ03 And DateTimeStrZ02 = DateTimeStrZ04 Then
            Else
                Call Error_000()
            End If

            ' The first registry pair must also equal the Key01/Key02 pair.
            If DateTimeStrZ01 = DateTimeStrZ05 And DateTimeStrZ02 = DateTimeStrZ06 Then
            Else
                Call Error_000()
            End If

            If DateTimeStrZ03 = DateTimeStrZ05 And DateTimeStrZ04 = DateTimeStrZ06 Then
            Else
                Call Error_000()
            End If
        End If


        ' Without a matching key both licence strings are blanked and Form16 is shown modally
        ' before the form continues.
        If UserKeyOn = False Then

            KEY001 = ""
            KEY002 = ""
            Dim dlg As Form16 = New Form16
            dlg.ShowDialog()
            ' Each dialog is disposed once closed: under Mono the finalizer of a form left
            ' undisposed fails.
            dlg.Dispose()
        End If

        ' ErrorNo000 is set by Error_000. Leaving here means the data file is not read, and the
        ' close queued earlier runs after Load returns.
        If ErrorNo000 = True Then
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If

        ' Defaults for D and R entries 3–32, used until a file is read.
        For I = 3 To 32
            D(I) = 1
            R(I) = D(I)
        Next I

        ' Indexing CurDir() with (0) takes the first character of the current directory, which is
        ' the drive letter on Windows.
        Drive = CurDir()(0)
        Folder = CurDir()

        APPATH = System.Windows.Forms.Application.StartupPath()
        ' The working file beside the program; every open or new file is copied into it, and
        ' saving copies it back out.
        savefile = System.IO.Path.Combine(APPATH, "BOSAIDAT.BSR")
        '
        If FFORM1 = "OLD" Then
        Else
            ' Any other FFORM1 value means no file yet. NEWF = 999 makes the data buttons and the
            ' print commands refuse.
            NEW1 = 999
            NEWF = 999

            GoTo ENT
        End If

        ' Record layout: 1 holds TITLE, 2 holds ComName, and 3–1000 hold R(I) at record I.
        filenum = FreeFile()
        FileOpen(filenum, savefile, OpenMode.Random)
        FileGet(filenum, TITLE, 1)
        FileGet(filenum, ComName, 2)

        For I = 3 To 1000
            FileGet(filenum, R(I), I)
        Next I

        ' D(I) reads records 3–80, the same records as R(3..80), so both arrays get the same
        ' stored values.
        For I = 3 To 80
            FileGet(filenum, D(I), I)
        Next I

        J = 100

        ' B(I,I1) is at record 100 + 8·I + I1, covering 100–419; for example B(2,5) is record 121.
        ' These records also lie inside R's range.
        For I = 0 To 39
            For I1 = 0 To 7
                FileGet(filenum, B(I, I1), J + I1)
            Next I1
            J = J + 8
        Next I
        '
        J = 600

        ' W(I,I1) is at record 600 + 8·I + I1, covering 600–919; W(39,7) is record 919.
        For I = 0 To 39
            For I1 = 0 To 7
                FileGet(filenum, W(I, I1), J + I1)
            Next I1
            J = J + 8
        Next I

        FileClose(filenum)
ENT:
    End Sub


    Private Sub GroupBox101_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub GroupBox102_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox102.Enter

    End Sub

    ''' <summary>
    ''' Opens Form2 modally, but only once a file exists (NEWF not 999).
    ''' </summary>
    Private Sub Button101_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button101.Click
        If NEWF = 999 Then
            Msg = MsgBox("保存ファイルの作成・指定が未入力です", MsgBoxStyle.Exclamation, "保存ファイル作成・指定")
            ' A box with only the exclamation style shows just OK, so the handler always stops here.
            If Msg = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If

        ' FFORM1 = "OLD" makes the next Form1_Load read the working file.
        FFORM1 = "OLD"
        Me.DialogResult = DialogResult.OK

        Dim form2 As Form2 = New Form2()
        form2.ShowDialog()
        form2.Dispose()

    End Sub

    ''' <summary>
    ''' Also requires basic data: NEW2 = 999 is refused. A new file sets NEW2 to 999, while opening
    ''' or save-as sets it to 9999.
    ''' </summary>
    Private Sub Button102_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button102.Click
        If NEWF = 999 Then
            Msg = MsgBox("保存ファイルの作成・指定が未入力です", MsgBoxStyle.Exclamation, "保存ファイル作成・指定")
            If Msg = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If
        If NEW2 = 999 Then
            Msg = MsgBox("基本データが未入力です", MsgBoxStyle.Exclamation, "データ入力不足")
            If Msg = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If

        FFORM1 = "OLD"
        Me.DialogResult = DialogResult.OK

        Dim form3 As Form3 = New Form3()
        form3.ShowDialog()
        form3.Dispose()

    End Sub

    ''' <summary>
    ''' Adds a third guard: D(41) = 2 is refused with a message asking for a selection.
    ''' </summary>
    Private Sub Button103_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button103.Click
        If NEWF = 999 Then
            Msg = MsgBox("保存ファイルの作成・指定が未入力です", MsgBoxStyle.Exclamation, "保存ファイル作成・指定")
            If Msg = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If
        If NEW2 = 999 Then
            Msg = MsgBox("基本データが未入力です", MsgBoxStyle.Exclamation, "データ入力不足")
            If Msg = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If
        If D(41) = 2 Then
            Msg = MsgBox("土砂整備率・判定の選択がされていません", MsgBoxStyle.Exclamation, "土砂整備率・判定の選択")
            If Msg = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If

        FFORM1 = "OLD"
        Me.DialogResult = DialogResult.OK

        Dim form13 As Form13 = New Form13()
        form13.ShowDialog()
        form13.Dispose()

    End Sub

    ''' <summary>
    ''' Same two guards as Button102, then Form6.
    ''' </summary>
    Private Sub Button104_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button104.Click
        If NEWF = 999 Then
            Msg = MsgBox("保存ファイルの作成・指定が未入力です", MsgBoxStyle.Exclamation, "保存ファイル作成・指定")
            If Msg = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If
        If NEW2 = 999 Then
            Msg = MsgBox("基本データが未入力です", MsgBoxStyle.Exclamation, "データ入力不足")
            If Msg = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If

        FFORM1 = "OLD"
        Me.DialogResult = DialogResult.OK

        Dim form6 As Form6 = New Form6()
        form6.ShowDialog()
        form6.Dispose()

    End Sub

    ''' <summary>
    ''' Same two guards, then Form7.
    ''' </summary>
    Private Sub Button107_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button107.Click
        If NEWF = 999 Then
            Msg = MsgBox("保存ファイルの作成・指定が未入力です", MsgBoxStyle.Exclamation, "保存ファイル作成・指定")
            If Msg = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If
        If NEW2 = 999 Then
            Msg = MsgBox("基本データが未入力です", MsgBoxStyle.Exclamation, "データ入力不足")
            If Msg = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If

        FFORM1 = "OLD"
        Me.DialogResult = DialogResult.OK

        Dim form7 As Form7 = New Form7()
        form7.ShowDialog()
        form7.Dispose()

    End Sub


    ''' <summary>
    ''' The print dialog needs only a file, and unlike the menu print command it leaves FFORM1
    ''' unchanged.
    ''' </summary>
    Private Sub Button108_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button108.Click
        If NEWF = 999 Then
            Msg = MsgBox("印刷データがありません", MsgBoxStyle.Exclamation, "印刷データのファイルを指定")
            If Msg = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If

        Me.DialogResult = DialogResult.OK

        Dim gopriDialog As GOPRI = New GOPRI()

        gopriDialog.ShowDialog()
        gopriDialog.Dispose()

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

    End Sub

    ''' <summary>
    ''' New file: resets the data in memory, writes title, ComName and R to the chosen file and to
    ''' the working file, and sets the flags for a new product.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        TITLE = "BOSAI"

        Dim dt As Date = Now
        ' Long date string in the current culture's format.
        PONP = dt.ToLongDateString()

        ComName = ""

        R(0) = 1
        R(1) = 1
        R(2) = 1

        ' Only R is reset and written. D, B and W are not written, so their records in both files
        ' hold R's zeros.
        For I = 3 To 1000
            R(I) = 0
        Next I


        Dim mySaveFileDialog As System.Windows.Forms.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        mySaveFileDialog.Filter = "data files (*.BSR)|*.BSR"
        mySaveFileDialog.RestoreDirectory = True
        ' Cancel writes no file and leaves the flags as they were.
        If mySaveFileDialog.ShowDialog() <> DialogResult.OK Then Exit Sub

        ' FileName is checked again after OK; an empty name skips the write to the chosen file but
        ' not the write to the working file.
        If mySaveFileDialog.FileName <> "" Then

            filenum = FreeFile()
            filename = mySaveFileDialog.FileName

            FileOpen(filenum, filename, OpenMode.Random)
            FilePut(filenum, TITLE, 1)
            FilePut(filenum, ComName, 2)

            For I = 3 To 1000
                FilePut(filenum, R(I), I)
            Next I

        End If

        FileClose(filenum)

        ' The working file receives the same records, so later saves copy from it.
        filenum = FreeFile()
        FileOpen(filenum, savefile, OpenMode.Random)
        FilePut(filenum, TITLE, 1)
        FilePut(filenum, ComName, 2)

        For I = 3 To 1000
            FilePut(filenum, R(I), I)
        Next I

        FileClose(filenum)

        ' All FFORM2–10 flags become "NEW", and FFORM1 becomes "OLD" so that Load reads the
        ' working file next time.
        FILE = "NEWPRODUCT"
        FFORM1 = "OLD"
        FFORM2 = "NEW"
        FFORM3 = "NEW"
        FFORM4 = "NEW"
        FFORM5 = "NEW"
        FFORM6 = "NEW"
        FFORM7 = "NEW"
        FFORM8 = "NEW"
        FFORM9 = "NEW"
        FFORM10 = "NEW"

        ' NEWF no longer equals 999, so the file guards pass; NEW1–NEW7 = 999 keep the basic-data
        ' guards refusing.
        NEWF = 999999

        NEW1 = 999
        NEW2 = 999
        NEW3 = 999
        NEW4 = 999
        NEW5 = 999
        NEW6 = 999
        NEW7 = 999

    End Sub

    ''' <summary>
    ''' Open: reads the chosen file with the full record layout, copies title, ComName and R into
    ''' the working file, and marks everything as "OLD".
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click

        OpenFileDialog1.Filter = "ファイル (*.BSR)|*.BSR"
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

        If OpenFileDialog1.FileName <> "" Then
            Try
                filenum = FreeFile()
                FileOpen(filenum, OpenFileDialog1.FileName, OpenMode.Random)
                FileGet(filenum, TITLE, 1)
                FileGet(filenum, ComName, 2)

                For I = 3 To 1000
                    FileGet(filenum, R(I), I)
                Next I

                For I = 3 To 80
                    FileGet(filenum, D(I), I)
                Next I

                J = 100

                For I = 0 To 39
                    For I1 = 0 To 7
                        FileGet(filenum, B(I, I1), J + I1)
                    Next I1
                    J = J + 8
                Next I
                '
                J = 600

                For I = 0 To 39
                    For I1 = 0 To 7
                        FileGet(filenum, W(I, I1), J + I1)
                    Next I1
                    J = J + 8
                Next I

                ' The chosen file is closed here, before filenum is reused for the working file.
                FileClose(filenum)

                ' Only title, ComName and R go to the working file, but D, B and W share record
                ' numbers with R, so their values are copied along.
                filenum = FreeFile()
                FileOpen(filenum, savefile, OpenMode.Random)
                FilePut(filenum, TITLE, 1)
                FilePut(filenum, ComName, 2)

                For I = 3 To 1000
                    FilePut(filenum, R(I), I)
                Next I

            Catch Exc As Exception
                ' ErrorToString() returns the message of the last run-time error; it is added to
                ' DAT1 with the CHP label before display.
                DAT1 = DAT1 & CHP & " = " & ErrorToString() & vbCrLf
                MsgBox(DAT1, , "エラー関数")
                MsgBox("ファイルのオープンに失敗しました。" + vbCrLf + _
                   "データの種類違いかデータ数の不足です。", MsgBoxStyle.Exclamation, Nothing)
                ' A file that failed to read is not marked as open; Finally still closes it.
                Exit Sub
            Finally
                ' On success filenum is the working file's number at this point, so this close
                ' completes the copy.
                FileClose(filenum)
            End Try

        End If

        ' Reached only once the file was read, so NEWF no longer equals 999 afterwards.
        filename = OpenFileDialog1.FileName
        ' Every FFORM flag, including FFORM13, becomes "OLD" for a loaded file.
        FILE = "OPENPRODUCT"
        FFORM1 = "OLD"
        FFORM2 = "OLD"
        FFORM3 = "OLD"
        FFORM4 = "OLD"
        FFORM5 = "OLD"
        FFORM6 = "OLD"
        FFORM7 = "OLD"
        FFORM8 = "OLD"
        FFORM9 = "OLD"
        FFORM10 = "OLD"
        FFORM13 = "OLD"

        ' NEWF = 99999 and NEW1–NEW7 = 9999 lift both the file guard and the basic-data guard.
        NEWF = 99999

        NEW1 = 9999
        NEW2 = 9999
        NEW3 = 9999
        NEW4 = 9999
        NEW5 = 9999
        NEW6 = 9999
        NEW7 = 9999

    End Sub

    ''' <summary>
    ''' FileClose with no arguments closes every file opened with FileOpen.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click

        'ファイルのクローズ
        FileClose()

    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        ' Before a file is made or opened there is none to overwrite, as the data buttons say.
        If NEWF = 999 Then MsgBox("保存ファイルの作成・指定が未入力です", MsgBoxStyle.Exclamation, "保存ファイル作成・指定") : Exit Sub
        Call FileS()
        ' NEWF is set even when the confirmation in FileS was cancelled.
        NEWF = 9999
    End Sub

    ''' <summary>
    ''' Save-as: FileA writes the full layout to a new file. The flags below then unlock every data
    ''' button.
    ''' </summary>
    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        Call FileA()
        ' Cancelled before any file was made or opened: the data buttons stay refused.
        If filename = "" Then Exit Sub

        FFORM1 = "OLD"
        NEWF = 9999999

        NEW1 = 9999
        NEW2 = 9999
        NEW3 = 9999
        NEW4 = 9999
        NEW5 = 9999
        NEW6 = 9999
        NEW7 = 9999

    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            PageSetupDialog1.PageSettings = Prisetting
            PageSetupDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        FFORM1 = "OLD"
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    '印刷ボタン
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        If NEWF = 999 Then
            Msg = MsgBox("印刷データがありません", MsgBoxStyle.Exclamation, "印刷データのファイルを指定")
            If Msg = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If

        FFORM1 = "OLD"
        Me.DialogResult = DialogResult.OK

        Dim gopriDialog As GOPRI = New GOPRI()

        gopriDialog.ShowDialog()
        gopriDialog.Dispose()
    End Sub

    '終了
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click

        ' With no file there is nothing to save, so End stops the process without asking.
        If NEWF = 999 Then
            End
        End If

        Msg = MsgBox("終了時上書き保存しますか" & vbNewLine & filename, MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "終了時ファイル保存の確認")

        ' Yes saves and then ends, and Cancel stays. No ends without saving. End stops the
        ' process at once without running FormClosing handlers.
        If Msg = MsgBoxResult.Yes Then
            ' FileS asks again with OK/Cancel. Cancelling there skips the copy, but End below
            ' still runs, so the program exits unsaved.
            Call FileS()
        ElseIf Msg = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        End

    End Sub

    Private Sub SaveFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk

    End Sub

    ''' <summary>
    ''' Records the current drive letter and folder, the same way Form1_Load does.
    ''' </summary>
    Private Sub CurDrv()
        Drive = CurDir()(0)
        Folder = CurDir()
    End Sub

    ''' <summary>
    ''' Overwrite-save: after confirmation, copies the working file byte for byte over filename,
    ''' replacing its contents.
    ''' </summary>
    Private Sub FileS()
        '上書き保存
        Msg = MsgBox("上書き保存しますか" & vbNewLine & filename, MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "上書き保存の確認")
        If Msg = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        ' FileCopy overwrites an existing destination. The target is filename as last set by new,
        ' open or save-as.
        FileCopy(savefile, filename)
        FFORM1 = "OLD"
    End Sub

    ''' <summary>
    ''' Save-as: refreshes TITLE and ComName from the working file, then writes the in-memory R, D,
    ''' B and W to the chosen file using the same record numbers as the readers.
    ''' </summary>
    Private Sub FileA()
        '名前を付けて保存
        filenum = FreeFile()
        FileOpen(filenum, savefile, OpenMode.Random)
        FileGet(filenum, TITLE, 1)
        FileGet(filenum, ComName, 2)
        I = 0
        J = 3
        '　ファイルクロース
        FileClose(filenum)

        ' The current drive and folder are stored in CurDrive and CurFolder, separately from Drive
        ' and Folder.
        CurDrive = CurDir()(0)
        CurFolder = CurDir()

        Dim mySaveFileDialog As System.Windows.Forms.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        mySaveFileDialog.Filter = "data files (*.BSR)|*.BSR"
        mySaveFileDialog.RestoreDirectory = True
        ' The dialog result is not checked; on Cancel FileName stays "", so nothing is written and
        ' filename keeps its old value.
        mySaveFileDialog.ShowDialog()

        If mySaveFileDialog.FileName <> "" Then

            filenum = FreeFile()
            filename = mySaveFileDialog.FileName

            FileOpen(filenum, filename, OpenMode.Random)
            FilePut(filenum, TITLE, 1)
            FilePut(filenum, ComName, 2)

            ' R is written first over records 3–1000. The D, B and W writes that follow replace
            ' records 3–80, 100–419 and 600–919, so in those ranges the later arrays are what the
            ' file holds.
            For I = 3 To 1000
                FilePut(filenum, R(I), I)
            Next I

            For I = 3 To 80
                FilePut(filenum, D(I), I)
            Next I

            J = 100

            For I = 0 To 39
                For I1 = 0 To 7
                    FilePut(filenum, B(I, I1), J + I1)
                Next I1
                J = J + 8
            Next I
            '
            J = 600

            For I = 0 To 39
                For I1 = 0 To 7
                    FilePut(filenum, W(I, I1), J + I1)
                Next I1
                J = J + 8
            Next I

            FileClose(filenum)

        End If
        FFORM1 = "OLD"
    End Sub

    ''' <summary>
    ''' Asks for a name; an empty answer only warns and still leaves filename empty. Otherwise
    ''' DirName is the name with ".BSR" appended.
    ''' </summary>
    Private Sub Filen()
        '　ファイル名入力
        filename = InputBox("ファイル名を入力してください", , )

        If filename = "" Then
            MsgBox("ファイル名が入力されていません", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        DirName = filename & ".BSR"
        Msg = MsgBox("ファイル名は" & DirName & "です", MsgBoxStyle.OkOnly, "ファイル名の確認")

    End Sub

    ''' <summary>
    ''' Asks for a folder name into Folder, warning when it is empty.
    ''' </summary>
    Private Sub Fold()
        '　フォルダの設定
        Folder = InputBox("フォルダ名を入力してください", , )

        If Folder = "" Then
            MsgBox("フォルダ名が入力されていません", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Msg = MsgBox("フォルダ名は" & Folder & "です", MsgBoxStyle.OkCancel, "フォルダ名の確認")

    End Sub

    'ファイル保存
    Private Sub Save()
        Dim mySaveFileDialog As System.Windows.Forms.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        mySaveFileDialog.Filter = "data files (*.BSR)|*.BSR"
        mySaveFileDialog.RestoreDirectory = True
        mySaveFileDialog.ShowDialog()

        FFORM1 = "OLD"

    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    'BOSAIの詳細
    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click

        ' Shows Form17 modally and sets MFO8 only after it has been closed.
        Dim form17 As Form17 = New Form17()
        form17.ShowDialog()
        form17.Dispose()

        MFO8 = True

    End Sub

    'BOSAIのヘルプ
    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click

        ' The help file is expected in the program's startup folder.
        HELPPATH = System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath(), "BOSAI3.CHM")

        Dim Info As ProcessStartInfo
        Info = New ProcessStartInfo()
        ' The desktop's opener (xdg-open) opens the .CHM with its associated viewer: Mono cannot
        ' shell-execute a document itself.
        Info.FileName = "xdg-open"
        ' The path is wrapped in quotes so that a folder containing spaces reaches the opener as a
        ' single argument.
        Info.Arguments = """" & HELPPATH & """"
        ' Shell execution is off, so FileName is started directly as a program, with the path as
        ' its argument.
        Info.UseShellExecute = False
        Process.Start(Info)

    End Sub

    Private Sub Process1_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles Process1.Exited

    End Sub

    ''' <summary>
    ''' Closes the window on a tick only when the trial has ended (TimeOver), no licence key
    ''' matched, and MFO9 is True; otherwise the tick does nothing.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If TimeOver = True Then
            If UserKeyOn = True Then
            Else
                If MFO9 = True Then
                    Me.Close()
                End If
            End If
        End If

    End Sub
#End Region

End Class
