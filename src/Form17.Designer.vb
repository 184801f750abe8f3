<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form17
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1701 As System.Windows.Forms.Label
    Friend WithEvents Label1702 As System.Windows.Forms.Label
    Friend WithEvents Button1701 As System.Windows.Forms.Button

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1701 = New System.Windows.Forms.Label
        Me.Label1702 = New System.Windows.Forms.Label
        Me.Button1701 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1701
        '
        Me.Label1701.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1701.Location = New System.Drawing.Point(16, 16)
        Me.Label1701.Name = "Label1701"
        Me.Label1701.Size = New System.Drawing.Size(400, 32)
        Me.Label1701.TabIndex = 0
        Me.Label1701.Text = "危険渓流の判定支援プログラム"
        Me.Label1701.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1702
        '
        Me.Label1702.Location = New System.Drawing.Point(16, 56)
        Me.Label1702.Name = "Label1702"
        Me.Label1702.Size = New System.Drawing.Size(400, 23)
        Me.Label1702.TabIndex = 1
        Me.Label1702.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1701
        '
        Me.Button1701.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button1701.Location = New System.Drawing.Point(172, 96)
        Me.Button1701.Name = "Button1701"
        Me.Button1701.Size = New System.Drawing.Size(88, 23)
        Me.Button1701.TabIndex = 2
        Me.Button1701.Text = "OK"
        '
        'Form17
        '
        Me.AcceptButton = Me.Button1701
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 13)
        Me.ClientSize = New System.Drawing.Size(432, 136)
        Me.Controls.Add(Me.Button1701)
        Me.Controls.Add(Me.Label1702)
        Me.Controls.Add(Me.Label1701)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form17"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "バージョン情報"
        Me.ResumeLayout(False)

    End Sub

End Class
