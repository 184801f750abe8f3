<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form6
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GroupBox601 As System.Windows.Forms.GroupBox
    Friend WithEvents Radio601 As System.Windows.Forms.RadioButton
    Friend WithEvents Radio602 As System.Windows.Forms.RadioButton
    Friend WithEvents Label601 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown601 As System.Windows.Forms.NumericUpDown
    Friend WithEvents DataGridView601 As System.Windows.Forms.DataGridView
    Friend WithEvents Button601 As System.Windows.Forms.Button
    Friend WithEvents Button602 As System.Windows.Forms.Button

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox601 = New System.Windows.Forms.GroupBox
        Me.Radio601 = New System.Windows.Forms.RadioButton
        Me.Radio602 = New System.Windows.Forms.RadioButton
        Me.Label601 = New System.Windows.Forms.Label
        Me.NumericUpDown601 = New System.Windows.Forms.NumericUpDown
        Me.DataGridView601 = New System.Windows.Forms.DataGridView
        Me.Button601 = New System.Windows.Forms.Button
        Me.Button602 = New System.Windows.Forms.Button
        Me.GroupBox601.SuspendLayout()
        CType(Me.NumericUpDown601, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView601, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox601
        '
        Me.GroupBox601.Controls.Add(Me.Radio601)
        Me.GroupBox601.Controls.Add(Me.Radio602)
        Me.GroupBox601.Location = New System.Drawing.Point(16, 8)
        Me.GroupBox601.Name = "GroupBox601"
        Me.GroupBox601.Size = New System.Drawing.Size(248, 56)
        Me.GroupBox601.TabIndex = 0
        Me.GroupBox601.TabStop = False
        Me.GroupBox601.Text = "土砂整備率・判定"
        '
        'Radio601
        '
        Me.Radio601.Location = New System.Drawing.Point(16, 24)
        Me.Radio601.Name = "Radio601"
        Me.Radio601.Size = New System.Drawing.Size(96, 24)
        Me.Radio601.TabIndex = 0
        Me.Radio601.Text = "1.する"
        '
        'Radio602
        '
        Me.Radio602.Location = New System.Drawing.Point(128, 24)
        Me.Radio602.Name = "Radio602"
        Me.Radio602.Size = New System.Drawing.Size(96, 24)
        Me.Radio602.TabIndex = 1
        Me.Radio602.Text = "2.しない"
        '
        'Label601
        '
        Me.Label601.Location = New System.Drawing.Point(288, 32)
        Me.Label601.Name = "Label601"
        Me.Label601.Size = New System.Drawing.Size(160, 23)
        Me.Label601.TabIndex = 1
        Me.Label601.Text = "砂防ダムの基数(40まで)"
        Me.Label601.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NumericUpDown601
        '
        Me.NumericUpDown601.Location = New System.Drawing.Point(456, 32)
        Me.NumericUpDown601.Maximum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.NumericUpDown601.Name = "NumericUpDown601"
        Me.NumericUpDown601.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDown601.TabIndex = 2
        '
        'DataGridView601
        '
        Me.DataGridView601.AllowUserToAddRows = False
        Me.DataGridView601.AllowUserToDeleteRows = False
        Me.DataGridView601.ColumnCount = 8
        Me.DataGridView601.Columns(0).HeaderText = "番号"
        Me.DataGridView601.Columns(0).ReadOnly = True
        Me.DataGridView601.Columns(1).HeaderText = "計画堆砂勾配 1/mの分母"
        Me.DataGridView601.Columns(2).HeaderText = "計画調節勾配 1/m'の分母"
        Me.DataGridView601.Columns(3).HeaderText = "現河床勾配 1/nの分母"
        Me.DataGridView601.Columns(4).HeaderText = "平均堆砂幅 ｂ(ｍ)"
        Me.DataGridView601.Columns(5).HeaderText = "ダム有効高 ｈ(ｍ)"
        Me.DataGridView601.Columns(6).HeaderText = "河床平均堆積厚 Ｄe(ｍ)"
        Me.DataGridView601.Columns(7).HeaderText = "平均洗掘幅 Ｂ(ｍ)"
        Me.DataGridView601.ColumnHeadersHeight = 48
        Me.DataGridView601.Location = New System.Drawing.Point(16, 72)
        Me.DataGridView601.Name = "DataGridView601"
        Me.DataGridView601.RowHeadersVisible = False
        Me.DataGridView601.Size = New System.Drawing.Size(760, 344)
        Me.DataGridView601.TabIndex = 3
        '
        'Button601
        '
        Me.Button601.BackColor = System.Drawing.SystemColors.Control
        Me.Button601.Location = New System.Drawing.Point(792, 24)
        Me.Button601.Name = "Button601"
        Me.Button601.Size = New System.Drawing.Size(88, 23)
        Me.Button601.TabIndex = 4
        Me.Button601.Text = "OK"
        Me.Button601.UseVisualStyleBackColor = False
        '
        'Button602
        '
        Me.Button602.BackColor = System.Drawing.SystemColors.Control
        Me.Button602.Location = New System.Drawing.Point(792, 64)
        Me.Button602.Name = "Button602"
        Me.Button602.Size = New System.Drawing.Size(88, 23)
        Me.Button602.TabIndex = 5
        Me.Button602.Text = "キャンセル"
        Me.Button602.UseVisualStyleBackColor = False
        '
        'Form6
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 13)
        Me.ClientSize = New System.Drawing.Size(896, 432)
        Me.Controls.Add(Me.Button602)
        Me.Controls.Add(Me.Button601)
        Me.Controls.Add(Me.DataGridView601)
        Me.Controls.Add(Me.NumericUpDown601)
        Me.Controls.Add(Me.Label601)
        Me.Controls.Add(Me.GroupBox601)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "Form6"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "土石流整備量(砂防ダム)データ"
        Me.GroupBox601.ResumeLayout(False)
        CType(Me.NumericUpDown601, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView601, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
