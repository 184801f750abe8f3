<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form13
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents DataGridView1301 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1301 As System.Windows.Forms.Label
    Friend WithEvents Button1301 As System.Windows.Forms.Button
    Friend WithEvents Button1302 As System.Windows.Forms.Button

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DataGridView1301 = New System.Windows.Forms.DataGridView
        Me.Label1301 = New System.Windows.Forms.Label
        Me.Button1301 = New System.Windows.Forms.Button
        Me.Button1302 = New System.Windows.Forms.Button
        CType(Me.DataGridView1301, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1301
        '
        Me.DataGridView1301.AllowUserToAddRows = False
        Me.DataGridView1301.AllowUserToDeleteRows = False
        Me.DataGridView1301.ColumnCount = 8
        Me.DataGridView1301.Columns(0).HeaderText = "番号"
        Me.DataGridView1301.Columns(1).HeaderText = "貯砂量 V1(m3)"
        Me.DataGridView1301.Columns(2).HeaderText = "調節量 V2(m3)"
        Me.DataGridView1301.Columns(3).HeaderText = "扞止量 V3(m3)"
        Me.DataGridView1301.Columns(4).HeaderText = "整備量 V(m3)"
        Me.DataGridView1301.Columns(5).HeaderText = "計画堆砂長 Ｌ(ｍ)"
        Me.DataGridView1301.Columns(6).HeaderText = "土砂整備率(％)"
        Me.DataGridView1301.Columns(7).HeaderText = "判定"
        Me.DataGridView1301.ColumnHeadersHeight = 48
        Me.DataGridView1301.Location = New System.Drawing.Point(16, 16)
        Me.DataGridView1301.Name = "DataGridView1301"
        Me.DataGridView1301.ReadOnly = True
        Me.DataGridView1301.RowHeadersVisible = False
        Me.DataGridView1301.Size = New System.Drawing.Size(760, 344)
        Me.DataGridView1301.TabIndex = 0
        '
        'Label1301
        '
        Me.Label1301.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1301.Location = New System.Drawing.Point(16, 376)
        Me.Label1301.Name = "Label1301"
        Me.Label1301.Size = New System.Drawing.Size(760, 24)
        Me.Label1301.TabIndex = 1
        Me.Label1301.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button1301
        '
        Me.Button1301.BackColor = System.Drawing.SystemColors.Control
        Me.Button1301.Location = New System.Drawing.Point(792, 16)
        Me.Button1301.Name = "Button1301"
        Me.Button1301.Size = New System.Drawing.Size(88, 23)
        Me.Button1301.TabIndex = 2
        Me.Button1301.Text = "計算"
        Me.Button1301.UseVisualStyleBackColor = False
        '
        'Button1302
        '
        Me.Button1302.BackColor = System.Drawing.SystemColors.Control
        Me.Button1302.Location = New System.Drawing.Point(792, 56)
        Me.Button1302.Name = "Button1302"
        Me.Button1302.Size = New System.Drawing.Size(88, 23)
        Me.Button1302.TabIndex = 3
        Me.Button1302.Text = "閉じる"
        Me.Button1302.UseVisualStyleBackColor = False
        '
        'Form13
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 13)
        Me.ClientSize = New System.Drawing.Size(896, 416)
        Me.Controls.Add(Me.Button1302)
        Me.Controls.Add(Me.Button1301)
        Me.Controls.Add(Me.Label1301)
        Me.Controls.Add(Me.DataGridView1301)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "Form13"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "土砂整備率・判定"
        CType(Me.DataGridView1301, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
