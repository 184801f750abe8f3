' Holds the program's shared state as public module fields that any form or routine can read and
' write directly: numeric arrays and scalars, screen and print coordinates, path and text strings,
' and boolean flags chosen per calculation model. None of the fields has an initializer, so each
' starts at its type's default and must be assigned before its value means anything. The one
' routine, getServicePack, asks the Windows kernel32 API for version data and returns its
' service-pack text.
Imports System.Runtime.InteropServices

Module Module1
    ''' <summary>
    ''' Each array is declared by its upper bound with a zero lower bound, so it holds one more
    ''' element than the number shown: a bound of 99 gives 100 slots, and a two-dimensional bound of
    ''' 39 by 7 gives 40 times 8, or 320, cells.
    ''' </summary>
    Public D(99) As Double
    Public B(39, 7) As Double
    Public W(39, 7) As Double
    Public R(1000) As Double
    Public T(60) As Double
    Public X(100) As Double
    Public Y(100) As Double
    Public C(300) As Double
    Public LINEX(100) As Integer
    Public LINEY(100) As Integer
    Public VIEWX(40) As Integer
    Public VIEWY(40) As Integer
    ''' <summary>
    ''' The trailing As clause applies to every name in the comma list, so all of these are Double;
    ''' the same holds for each multi-name line below.
    ''' </summary>
    Public H1, H2, H3, A, A1, A2, A3, A4, L1, L2, L3, L4, K1, K2, K3, K4, K5, K6, K7, ZX, ZX1, ZY, ZY1, D1, D2, D3, D4, D5, D6, U1, U2, U3, C1, QP, QSP, Q33, QT1, QT2, ST1, ST2, FF, SI As Double
    Public P, S, R33, L11, LMAX, L22, Q11, ER, FAI, BETA, DELTA, COS1, COS2, COS3, SIN1, SIN2, SIN3, MT, MT1, MT2, MT3, Q As Double
    Public PLANXMIN, PLANYMIN, DWPXMIN, DWPYMIN, XMAX, YMAX, XMAX2, YMAX2, SSCALE, XSCALE, YSCALE, XSSCALE, YSSCALE As Double
    Public WELLR, X1, X2, Y1, Y2, X3, Y3, X4, Y4, X5, Y5, X6, Y6, X7, X8, X9, X10, PLANX, PLANY, PLANX1, PLANY1, NEWF, NEW1, NEW2, NEW3, NEW4, NEW5, NEW6, NEW7, OLD As Integer
    Public PAGENO, LINE1, LINE2, LINE3, LINE4, LINE5, LINE6, LINE7, LINE8, LINE9, LINE10, LINE11, PNO, CHP, PLANSIZEX, PLANSIZEY, WOODNO As Integer
    Public I, I1, I2, I3, I4, I5, I6, I7, I8, I9, I999, J, J1, J2, J3, J4, J5, J6, J7, J8, J9, JR, JRP As Integer
    Public filenum, Msg, chars, lines, WAKUSEN As Integer
    Public TITLE, PONP, DAT1, DAT2, DAT3, DAT4, DAT5, DAT6, DAT7, DAT8, DAT9, DAT10, DAT11, DAT12, DAT13, DAT14, DAT15, DAT16, DAT17, DAT18, DAT19 As String
    ''' <summary>
    ''' PR(1000) is an array of 1001 strings, while every other name on this line is a single
    ''' String.
    ''' </summary>
    Public PR(1000), HDAT1, HDAT2, ANS1, ANS2, ANS3, ANS4, ANS5, ANS6, ANS7, ANS8, ANS9, ANS10, ANS11, ANS12 As String
    Public BSE1, BSE2, BSE3, BSE4, BSE5, BSE6, BSE7, BSE8, BSE9, BSE10, BSE11, BSE12, BSE13, SENT(2), WOODNAME, TBNO, TBNOX, TBNOY, filename, DirName, NEWorOLD, ComName, TBNMX, TBNMY, TBX, TBY, TBX1, TBY1, Tx As String
    Public PTEXT(100), T0, T1, T2, T3, T4, T5, T6, T7, Ty, PNAME As String
    Public TAB(80) As String
    Public PageCount(20) As Integer
    Public drawflag, frm10 As Boolean
    Public Drive, CurDrive As Char
    Public Folder, CurFolder, APPATH, GRAPPATH, GRAPPATH1, GRAPPATH2, GRAPPATH3, GRAPPATH4, HELPPATH, FILE, FFORM1, FFORM2, FFORM3, FFORM4, FFORM5, FFORM6, FFORM7, FFORM8, FFORM9, FFORM10, FFORM13, savefile, prifile, printers, pStrings, xprfile, xprprifile As String
    Public DAYSFor, UserID, KEY001 As String
    Public KEY_(10) As String
    Public UserKeyOn As Boolean
    Public ErrorNo000 As Boolean
    Public EndDate As Date

    Public A000, A001, A002, A003, A004, A005, A006, A007, A008, A009, A010, A011, A012, A013, A014, A015, A016, A017, A018, A019, A020, A021 As String
    Public DIR00001 As String

    Public LR, YR As Double
    Public DefaultSettingX As Integer
    Public DefaultSettingY As Integer

    Public SavefileName001 As String
    Public SAVEINI As String
    Public CreateAndLastWritetime As Boolean

    ''' <summary>
    ''' Field order and sizes must match the native structure the API fills, because the call writes
    ''' into this memory layout directly.
    ''' </summary>
    Private Structure OSVERSIONINFO
        Public dwOSVersionInfoSize As Integer
        Public dwMajorVersion As Integer
        Public dwMinorVersion As Integer
        Public dwBuildNumber As Integer
        Public dwPlatformId As Integer
        ''' <summary>
        ''' The string is marshalled as an inline fixed buffer of 128 characters, not a pointer, so
        ''' it counts toward the structure size sent to the API.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=128)> _
        <VBFixedString(128)> _
        Public szCSDVersion As String
    End Structure

    ''' <summary>
    ''' A Declare with no character-set keyword marshals strings as ANSI, which matches the A entry
    ''' point; ByRef passes the structure's address so the API can fill its fields.
    ''' </summary>
    Private Declare Function GetVersionExA Lib "kernel32" (ByRef lpVersionInformation As OSVERSIONINFO) As Short

    Public Function getServicePack() As String
        Dim osinfo As OSVERSIONINFO
        Dim retvalue As Short
        ' The API reads this size before it writes anything; 148 is five 4-byte integers (20
        ' bytes) plus the 128-byte ANSI string buffer.
        osinfo.dwOSVersionInfoSize = 148
        retvalue = GetVersionExA(osinfo)
        ' The marshalled string ends at the first null character, so an empty service-pack field
        ' gives length zero and the fixed message is returned in its place.
        If Len(osinfo.szCSDVersion) = 0 Then
            getServicePack = "No Service Pack Installed"
        Else
            getServicePack = osinfo.szCSDVersion
        End If
    End Function

    Public XXX, YYY, SCAL, XSCAL, YSCAL, XYPLUS, SCALPLUS, YAM, PLUSZERO As Integer
    Public Dec As Integer
    Public RowNo As Integer
    Public VXAX, VXAY As Double
    '-------------------------
    Public PictureSizeX As Integer
    Public PictureSizeY As Integer
    Public PrintX As Integer
    Public PrintY As Integer
    Public GraphicOn As Boolean
    Public NextPage As Boolean
    Public GraphicDefault As Boolean
    Public ExcelDefault As Boolean
    '-------------------------
    '２次元(四角形)
    Public MFO2 As Boolean
    '２次元（円形）
    Public MFO3 As Boolean
    '２次元（四角形）２層
    Public MFO3A As Boolean
    '２次元（点データ）任意位置
    Public MFO4 As Boolean
    '２次元（任意座標系）任意位置
    Public MFO41 As Boolean
    'ポンプ揚水による多孔質地盤
    Public PMFO4 As Boolean
    'クイック法
    Public MKFO4 As Boolean
    '３次元(四角形)Ｘ方向
    '３次元(四角形)Ｙ方向
    Public MFO5 As Boolean
    '３次元(円形)
    Public MFO6 As Boolean
    '３次元(円形)観測井
    Public MFO6A As Boolean
    '３次元(楕円形)
    Public MFO7 As Boolean
    '３次元(楕円形)観測井
    '３次元(円形)時間逓減
    Public MFO7A As Boolean
    Public MFO7B As Boolean
    '3次元(楕円形2)
    Public MFO8 As Boolean
    '3次元(楕円形2)観測井
    Public MFO8A As Boolean
    '３次元（任意座標系）２井戸
    Public MFO9 As Boolean
    '３次元（任意座標系）２井戸斜
    Public MFO9D As Boolean
    '３次元（任意座標系）３井戸
    Public MFO9A As Boolean
    '３次元（任意座標系）４井戸
    Public MFO9B As Boolean
    '３次元（任意座標系）５井戸
    Public MFO9C As Boolean
    Public D_T, A_T, U_T, C_T, Q_T, T_T, K_T, Q11_T, L11_T, L22_T, R33_T As Boolean

    Public TextNo_001 As Double

    Public vxslo_(220) As Double
    Public T_(50) As Double
    Public E_(50) As Double
    Public Y_(50) As Double
    Public G_(50) As Double
End Module
