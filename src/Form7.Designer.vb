<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form7
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GroupBox701 As System.Windows.Forms.GroupBox
    Friend WithEvents Radio701 As System.Windows.Forms.RadioButton
    Friend WithEvents Radio702 As System.Windows.Forms.RadioButton
    Friend WithEvents Label701 As System.Windows.Forms.Label
    Friend WithEvents TextBox701 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox702 As System.Windows.Forms.TextBox
    Friend WithEvents Button701 As System.Windows.Forms.Button
    Friend WithEvents Button702 As System.Windows.Forms.Button

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox701 = New System.Windows.Forms.GroupBox
        Me.Radio701 = New System.Windows.Forms.RadioButton
        Me.Radio702 = New System.Windows.Forms.RadioButton
        Me.Label701 = New System.Windows.Forms.Label
        Me.TextBox701 = New System.Windows.Forms.TextBox
        Me.TextBox702 = New System.Windows.Forms.TextBox
        Me.Button701 = New System.Windows.Forms.Button
        Me.Button702 = New System.Windows.Forms.Button
        Me.GroupBox701.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox701
        '
        Me.GroupBox701.Controls.Add(Me.Radio701)
        Me.GroupBox701.Controls.Add(Me.Radio702)
        Me.GroupBox701.Location = New System.Drawing.Point(16, 8)
        Me.GroupBox701.Name = "GroupBox701"
        Me.GroupBox701.Size = New System.Drawing.Size(440, 80)
        Me.GroupBox701.TabIndex = 0
        Me.GroupBox701.TabStop = False
        Me.GroupBox701.Text = "総土石流の規模（流出土砂量）の算出"
        '
        'Radio701
        '
        Me.Radio701.Location = New System.Drawing.Point(16, 24)
        Me.Radio701.Name = "Radio701"
        Me.Radio701.Size = New System.Drawing.Size(400, 24)
        Me.Radio701.TabIndex = 0
        Me.Radio701.Text = "1.推定式・過去の実績による（流域面積・地質）"
        '
        'Radio702
        '
        Me.Radio702.Location = New System.Drawing.Point(16, 48)
        Me.Radio702.Name = "Radio702"
        Me.Radio702.Size = New System.Drawing.Size(400, 24)
        Me.Radio702.TabIndex = 1
        Me.Radio702.Text = "2.道路土工指針による"
        '
        'Label701
        '
        Me.Label701.Location = New System.Drawing.Point(16, 96)
        Me.Label701.Name = "Label701"
        Me.Label701.Size = New System.Drawing.Size(320, 23)
        Me.Label701.TabIndex = 1
        Me.Label701.Text = "流体力の形状係数 α（礫衝突力の照査時）"
        Me.Label701.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox701
        '
        Me.TextBox701.Location = New System.Drawing.Point(344, 96)
        Me.TextBox701.Name = "TextBox701"
        Me.TextBox701.Size = New System.Drawing.Size(112, 20)
        Me.TextBox701.TabIndex = 2
        '
        'TextBox702
        '
        Me.TextBox702.Location = New System.Drawing.Point(16, 128)
        Me.TextBox702.Multiline = True
        Me.TextBox702.Name = "TextBox702"
        Me.TextBox702.ReadOnly = True
        Me.TextBox702.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox702.Size = New System.Drawing.Size(440, 400)
        Me.TextBox702.TabIndex = 3
        '
        'Button701
        '
        Me.Button701.BackColor = System.Drawing.SystemColors.Control
        Me.Button701.Location = New System.Drawing.Point(472, 16)
        Me.Button701.Name = "Button701"
        Me.Button701.Size = New System.Drawing.Size(88, 23)
        Me.Button701.TabIndex = 4
        Me.Button701.Text = "計算"
        Me.Button701.UseVisualStyleBackColor = False
        '
        'Button702
        '
        Me.Button702.BackColor = System.Drawing.SystemColors.Control
        Me.Button702.Location = New System.Drawing.Point(472, 56)
        Me.Button702.Name = "Button702"
        Me.Button702.Size = New System.Drawing.Size(88, 23)
        Me.Button702.TabIndex = 5
        Me.Button702.Text = "閉じる"
        Me.Button702.UseVisualStyleBackColor = False
        '
        'Form7
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 13)
        Me.ClientSize = New System.Drawing.Size(576, 544)
        Me.Controls.Add(Me.Button702)
        Me.Controls.Add(Me.Button701)
        Me.Controls.Add(Me.TextBox702)
        Me.Controls.Add(Me.TextBox701)
        Me.Controls.Add(Me.Label701)
        Me.Controls.Add(Me.GroupBox701)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "Form7"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "土石流の発生・流動・停止"
        Me.GroupBox701.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
