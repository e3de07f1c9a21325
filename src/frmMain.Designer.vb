<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.表示VToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.文字大LToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.文字中MToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.文字小SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.設定OToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.オプションOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ファンクションキーFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextBoxCw = New System.Windows.Forms.TextBox()
        Me.LabelSpeed = New System.Windows.Forms.Label()
        Me.NumericUpDownSpeed = New System.Windows.Forms.NumericUpDown()
        Me.TextBoxSpeed01 = New System.Windows.Forms.TextBox()
        Me.TextBoxSpeed02 = New System.Windows.Forms.TextBox()
        Me.TextBoxSpeed03 = New System.Windows.Forms.TextBox()
        Me.TextBoxSpeed04 = New System.Windows.Forms.TextBox()
        Me.RadioButtonAutoA1A = New System.Windows.Forms.RadioButton()
        Me.ButtonSend = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.NumericUpDownSpeed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.表示VToolStripMenuItem, Me.設定OToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(384, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        '表示VToolStripMenuItem
        '
        Me.表示VToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.文字大LToolStripMenuItem, Me.文字中MToolStripMenuItem, Me.文字小SToolStripMenuItem})
        Me.表示VToolStripMenuItem.Name = "表示VToolStripMenuItem"
        Me.表示VToolStripMenuItem.Size = New System.Drawing.Size(58, 20)
        Me.表示VToolStripMenuItem.Text = "表示(&V)"
        '
        '文字大LToolStripMenuItem
        '
        Me.文字大LToolStripMenuItem.Name = "文字大LToolStripMenuItem"
        Me.文字大LToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.文字大LToolStripMenuItem.Text = "文字大(&L)"
        '
        '文字中MToolStripMenuItem
        '
        Me.文字中MToolStripMenuItem.Checked = True
        Me.文字中MToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.文字中MToolStripMenuItem.Name = "文字中MToolStripMenuItem"
        Me.文字中MToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.文字中MToolStripMenuItem.Text = "文字中(&M)"
        '
        '文字小SToolStripMenuItem
        '
        Me.文字小SToolStripMenuItem.Name = "文字小SToolStripMenuItem"
        Me.文字小SToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.文字小SToolStripMenuItem.Text = "文字小(&S)"
        '
        '設定OToolStripMenuItem
        '
        Me.設定OToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.オプションOToolStripMenuItem, Me.ファンクションキーFToolStripMenuItem})
        Me.設定OToolStripMenuItem.Name = "設定OToolStripMenuItem"
        Me.設定OToolStripMenuItem.Size = New System.Drawing.Size(58, 20)
        Me.設定OToolStripMenuItem.Text = "設定(&O)"
        '
        'オプションOToolStripMenuItem
        '
        Me.オプションOToolStripMenuItem.Name = "オプションOToolStripMenuItem"
        Me.オプションOToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.オプションOToolStripMenuItem.Text = "オプション(&O)..."
        '
        'ファンクションキーFToolStripMenuItem
        '
        Me.ファンクションキーFToolStripMenuItem.Name = "ファンクションキーFToolStripMenuItem"
        Me.ファンクションキーFToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.ファンクションキーFToolStripMenuItem.Text = "ファンクションキー(&F)..."
        '
        'TextBoxCw
        '
        Me.TextBoxCw.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.TextBoxCw.Location = New System.Drawing.Point(12, 27)
        Me.TextBoxCw.Multiline = True
        Me.TextBoxCw.Name = "TextBoxCw"
        Me.TextBoxCw.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxCw.Size = New System.Drawing.Size(360, 120)
        Me.TextBoxCw.TabIndex = 1
        '
        'LabelSpeed
        '
        Me.LabelSpeed.AutoSize = True
        Me.LabelSpeed.Location = New System.Drawing.Point(12, 159)
        Me.LabelSpeed.Name = "LabelSpeed"
        Me.LabelSpeed.Size = New System.Drawing.Size(65, 12)
        Me.LabelSpeed.TabIndex = 2
        Me.LabelSpeed.Text = "速度(字/分)"
        '
        'NumericUpDownSpeed
        '
        Me.NumericUpDownSpeed.Location = New System.Drawing.Point(83, 155)
        Me.NumericUpDownSpeed.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumericUpDownSpeed.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownSpeed.Name = "NumericUpDownSpeed"
        Me.NumericUpDownSpeed.Size = New System.Drawing.Size(60, 19)
        Me.NumericUpDownSpeed.TabIndex = 3
        Me.NumericUpDownSpeed.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'TextBoxSpeed01
        '
        Me.TextBoxSpeed01.Location = New System.Drawing.Point(157, 155)
        Me.TextBoxSpeed01.Name = "TextBoxSpeed01"
        Me.TextBoxSpeed01.Size = New System.Drawing.Size(45, 19)
        Me.TextBoxSpeed01.TabIndex = 4
        Me.TextBoxSpeed01.Text = "60"
        '
        'TextBoxSpeed02
        '
        Me.TextBoxSpeed02.Location = New System.Drawing.Point(211, 155)
        Me.TextBoxSpeed02.Name = "TextBoxSpeed02"
        Me.TextBoxSpeed02.Size = New System.Drawing.Size(45, 19)
        Me.TextBoxSpeed02.TabIndex = 5
        Me.TextBoxSpeed02.Text = "80"
        '
        'TextBoxSpeed03
        '
        Me.TextBoxSpeed03.Location = New System.Drawing.Point(265, 155)
        Me.TextBoxSpeed03.Name = "TextBoxSpeed03"
        Me.TextBoxSpeed03.Size = New System.Drawing.Size(45, 19)
        Me.TextBoxSpeed03.TabIndex = 6
        Me.TextBoxSpeed03.Text = "100"
        '
        'TextBoxSpeed04
        '
        Me.TextBoxSpeed04.Location = New System.Drawing.Point(319, 155)
        Me.TextBoxSpeed04.Name = "TextBoxSpeed04"
        Me.TextBoxSpeed04.Size = New System.Drawing.Size(45, 19)
        Me.TextBoxSpeed04.TabIndex = 7
        Me.TextBoxSpeed04.Text = "120"
        '
        'RadioButtonAutoA1A
        '
        Me.RadioButtonAutoA1A.AutoSize = True
        Me.RadioButtonAutoA1A.Checked = True
        Me.RadioButtonAutoA1A.Location = New System.Drawing.Point(14, 186)
        Me.RadioButtonAutoA1A.Name = "RadioButtonAutoA1A"
        Me.RadioButtonAutoA1A.Size = New System.Drawing.Size(71, 16)
        Me.RadioButtonAutoA1A.TabIndex = 8
        Me.RadioButtonAutoA1A.TabStop = True
        Me.RadioButtonAutoA1A.Text = "自動 A1A"
        Me.RadioButtonAutoA1A.UseVisualStyleBackColor = True
        '
        'ButtonSend
        '
        Me.ButtonSend.Location = New System.Drawing.Point(297, 182)
        Me.ButtonSend.Name = "ButtonSend"
        Me.ButtonSend.Size = New System.Drawing.Size(75, 23)
        Me.ButtonSend.TabIndex = 9
        Me.ButtonSend.Text = "送信"
        Me.ButtonSend.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 217)
        Me.Controls.Add(Me.ButtonSend)
        Me.Controls.Add(Me.RadioButtonAutoA1A)
        Me.Controls.Add(Me.TextBoxSpeed04)
        Me.Controls.Add(Me.TextBoxSpeed03)
        Me.Controls.Add(Me.TextBoxSpeed02)
        Me.Controls.Add(Me.TextBoxSpeed01)
        Me.Controls.Add(Me.NumericUpDownSpeed)
        Me.Controls.Add(Me.LabelSpeed)
        Me.Controls.Add(Me.TextBoxCw)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.Text = "ton2coder10000"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.NumericUpDownSpeed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents 表示VToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 文字大LToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 文字中MToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 文字小SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 設定OToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents オプションOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ファンクションキーFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBoxCw As System.Windows.Forms.TextBox
    Friend WithEvents LabelSpeed As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownSpeed As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBoxSpeed01 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSpeed02 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSpeed03 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSpeed04 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButtonAutoA1A As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonSend As System.Windows.Forms.Button
End Class
