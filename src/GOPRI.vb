' Holds the controls, print components and private layout fields of a Windows Forms window: a
' print preview area, page setup, print and font dialogs, twenty separate PrintDocument objects, a
' timer, and integer, font and string format fields. Construction runs the base Form constructor,
' the field initializers and then InitializeComponent, and Dispose releases the component
' container before the form itself.
Option Strict Off
Option Explicit On 

Partial Public Class GOPRI
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    ''' <summary>
    ''' In VB the fields declared As New (PPrintSetting and the three StringFormat objects) are
    ''' created after MyBase.New returns and before InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' A False disposing comes from finalization, when managed objects may already be gone, so
        ' the container is released only on an explicit Dispose.
        If disposing Then
            ' The container may be Nothing if no component needed it, so it is checked before use.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether or not disposing is True, so the form's own window resources
        ' are released in both cases.
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these objects; Friend makes them reachable from
    ''' other code in the same assembly.
    ''' </summary>
    Friend WithEvents PrintPreviewControl1 As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    ''' <summary>
    ''' Each of the twenty PrintDocument fields raises its own PrintPage event, so each can have its
    ''' own handler.
    ''' </summary>
    Friend WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox0001 As System.Windows.Forms.TextBox
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents PrintDocument3 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument4 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument5 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument6 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument7 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument8 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument9 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument10 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument11 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument12 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument13 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument14 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument15 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument16 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument17 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument18 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument19 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument20 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    ''' <summary>
    ''' The parameterless PageSettings constructor takes its defaults from the default printer.
    ''' </summary>
    Private PPrintSetting As New System.Drawing.Printing.PageSettings

    Private AXXX As Integer
    Private AYYY As Integer
    Private BXXX As Integer
    Private BYYY As Integer
    Private BPNOM As Integer
    Private BPNON As Integer
    Private CXXX As Integer
    Private CYYY As Integer

    Private XXTOP As Integer
    Private YYTOP As Integer
    Private XXWIDTH As Integer
    Private YYHEIGHT As Integer
    Private XXBOTTOM As Integer
    Private YYBOTTOM As Integer
    Private PAPERSIZEWIDTH As Integer
    Private PAPERSIZEHEIGHT As Integer

    ''' <summary>
    ''' Dim at class level makes these fields Private.
    ''' </summary>
    Dim stringFormat01 As New System.Drawing.StringFormat
    Dim stringFormat02 As New System.Drawing.StringFormat
    Dim stringFormat03 As New System.Drawing.StringFormat
    ''' <summary>
    ''' These Font fields stay Nothing until something assigns them.
    ''' </summary>
    Private FONTST As Font
    Private FONTAP As Font
    Private FONTMP As Font
    Private FONTSP As Font

    Private FONTA As Font
    Private FONTB As Font
    Private FONTC As Font


    ''' <summary>
    ''' Integer fields start at 0 until assigned.
    ''' </summary>
    Private NYYA As Integer
    Private NYYB As Integer
    Private NXXA As Integer
    Private NXXB As Integer


#End Region


End Class
