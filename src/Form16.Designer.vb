<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form16
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1601 As System.Windows.Forms.Label
    Friend WithEvents Label1602 As System.Windows.Forms.Label
    Friend WithEvents Label1603 As System.Windows.Forms.Label
    Friend WithEvents Label1604 As System.Windows.Forms.Label
    Friend WithEvents Button1601 As System.Windows.Forms.Button

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1601 = New System.Windows.Forms.Label
        Me.Label1602 = New System.Windows.Forms.Label
        Me.Label1603 = New System.Windows.Forms.Label
        Me.Label1604 = New System.Windows.Forms.Label
        Me.Button1601 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1601
        '
        Me.Label1601.Location = New System.Drawing.Point(16, 16)
        Me.Label1601.Name = "Label1601"
        Me.Label1601.Size = New System.Drawing.Size(320, 23)
        Me.Label1601.TabIndex = 0
        '
        'Label1602
        '
        Me.Label1602.Location = New System.Drawing.Point(16, 48)
        Me.Label1602.Name = "Label1602"
        Me.Label1602.Size = New System.Drawing.Size(320, 23)
        Me.Label1602.TabIndex = 1
        '
        'Label1603
        '
        Me.Label1603.Location = New System.Drawing.Point(16, 80)
        Me.Label1603.Name = "Label1603"
        Me.Label1603.Size = New System.Drawing.Size(320, 23)
        Me.Label1603.TabIndex = 2
        '
        'Label1604
        '
        Me.Label1604.Location = New System.Drawing.Point(16, 112)
        Me.Label1604.Name = "Label1604"
        Me.Label1604.Size = New System.Drawing.Size(320, 23)
        Me.Label1604.TabIndex = 3
        '
        'Button1601
        '
        Me.Button1601.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button1601.Location = New System.Drawing.Point(248, 152)
        Me.Button1601.Name = "Button1601"
        Me.Button1601.Size = New System.Drawing.Size(88, 23)
        Me.Button1601.TabIndex = 4
        Me.Button1601.Text = "OK"
        '
        'Form16
        '
        Me.AcceptButton = Me.Button1601
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 13)
        Me.ClientSize = New System.Drawing.Size(352, 192)
        Me.Controls.Add(Me.Button1601)
        Me.Controls.Add(Me.Label1604)
        Me.Controls.Add(Me.Label1603)
        Me.Controls.Add(Me.Label1602)
        Me.Controls.Add(Me.Label1601)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form16"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "試用期間"
        Me.ResumeLayout(False)

    End Sub

End Class
