<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogCoderOption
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
        Me.GroupBoxA1a = New System.Windows.Forms.GroupBox()
        Me.ComboBoxA1aCom = New System.Windows.Forms.ComboBox()
        Me.RadioButtonA1aRts = New System.Windows.Forms.RadioButton()
        Me.RadioButtonA1aDtr = New System.Windows.Forms.RadioButton()
        Me.GroupBoxF2a = New System.Windows.Forms.GroupBox()
        Me.ComboBoxF2aCom = New System.Windows.Forms.ComboBox()
        Me.RadioButtonF2aRts = New System.Windows.Forms.RadioButton()
        Me.RadioButtonF2aDtr = New System.Windows.Forms.RadioButton()
        Me.CheckBoxSamePort = New System.Windows.Forms.CheckBox()
        Me.CheckBoxAddPtt = New System.Windows.Forms.CheckBox()
        Me.LabelTeiseiFugou = New System.Windows.Forms.Label()
        Me.TextBoxTeiseiFugou = New System.Windows.Forms.TextBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.GroupBoxA1a.SuspendLayout()
        Me.GroupBoxF2a.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxA1a
        '
        Me.GroupBoxA1a.Controls.Add(Me.RadioButtonA1aDtr)
        Me.GroupBoxA1a.Controls.Add(Me.RadioButtonA1aRts)
        Me.GroupBoxA1a.Controls.Add(Me.ComboBoxA1aCom)
        Me.GroupBoxA1a.Location = New System.Drawing.Point(12, 12)
        Me.GroupBoxA1a.Name = "GroupBoxA1a"
        Me.GroupBoxA1a.Size = New System.Drawing.Size(260, 50)
        Me.GroupBoxA1a.TabIndex = 0
        Me.GroupBoxA1a.TabStop = False
        Me.GroupBoxA1a.Text = "自動 A1A"
        '
        'ComboBoxA1aCom
        '
        Me.ComboBoxA1aCom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxA1aCom.Location = New System.Drawing.Point(6, 18)
        Me.ComboBoxA1aCom.Name = "ComboBoxA1aCom"
        Me.ComboBoxA1aCom.Size = New System.Drawing.Size(120, 20)
        Me.ComboBoxA1aCom.TabIndex = 0
        '
        'RadioButtonA1aRts
        '
        Me.RadioButtonA1aRts.AutoSize = True
        Me.RadioButtonA1aRts.Checked = True
        Me.RadioButtonA1aRts.Location = New System.Drawing.Point(140, 20)
        Me.RadioButtonA1aRts.Name = "RadioButtonA1aRts"
        Me.RadioButtonA1aRts.Size = New System.Drawing.Size(45, 16)
        Me.RadioButtonA1aRts.TabIndex = 1
        Me.RadioButtonA1aRts.TabStop = True
        Me.RadioButtonA1aRts.Text = "RTS"
        Me.RadioButtonA1aRts.UseVisualStyleBackColor = True
        '
        'RadioButtonA1aDtr
        '
        Me.RadioButtonA1aDtr.AutoSize = True
        Me.RadioButtonA1aDtr.Location = New System.Drawing.Point(195, 20)
        Me.RadioButtonA1aDtr.Name = "RadioButtonA1aDtr"
        Me.RadioButtonA1aDtr.Size = New System.Drawing.Size(45, 16)
        Me.RadioButtonA1aDtr.TabIndex = 2
        Me.RadioButtonA1aDtr.Text = "DTR"
        Me.RadioButtonA1aDtr.UseVisualStyleBackColor = True
        '
        'GroupBoxF2a
        '
        Me.GroupBoxF2a.Controls.Add(Me.RadioButtonF2aDtr)
        Me.GroupBoxF2a.Controls.Add(Me.RadioButtonF2aRts)
        Me.GroupBoxF2a.Controls.Add(Me.ComboBoxF2aCom)
        Me.GroupBoxF2a.Location = New System.Drawing.Point(12, 68)
        Me.GroupBoxF2a.Name = "GroupBoxF2a"
        Me.GroupBoxF2a.Size = New System.Drawing.Size(260, 50)
        Me.GroupBoxF2a.TabIndex = 1
        Me.GroupBoxF2a.TabStop = False
        Me.GroupBoxF2a.Text = "F2A"
        '
        'ComboBoxF2aCom
        '
        Me.ComboBoxF2aCom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxF2aCom.Location = New System.Drawing.Point(6, 18)
        Me.ComboBoxF2aCom.Name = "ComboBoxF2aCom"
        Me.ComboBoxF2aCom.Size = New System.Drawing.Size(120, 20)
        Me.ComboBoxF2aCom.TabIndex = 0
        '
        'RadioButtonF2aRts
        '
        Me.RadioButtonF2aRts.AutoSize = True
        Me.RadioButtonF2aRts.Checked = True
        Me.RadioButtonF2aRts.Location = New System.Drawing.Point(140, 20)
        Me.RadioButtonF2aRts.Name = "RadioButtonF2aRts"
        Me.RadioButtonF2aRts.Size = New System.Drawing.Size(45, 16)
        Me.RadioButtonF2aRts.TabIndex = 1
        Me.RadioButtonF2aRts.TabStop = True
        Me.RadioButtonF2aRts.Text = "RTS"
        Me.RadioButtonF2aRts.UseVisualStyleBackColor = True
        '
        'RadioButtonF2aDtr
        '
        Me.RadioButtonF2aDtr.AutoSize = True
        Me.RadioButtonF2aDtr.Location = New System.Drawing.Point(195, 20)
        Me.RadioButtonF2aDtr.Name = "RadioButtonF2aDtr"
        Me.RadioButtonF2aDtr.Size = New System.Drawing.Size(45, 16)
        Me.RadioButtonF2aDtr.TabIndex = 2
        Me.RadioButtonF2aDtr.Text = "DTR"
        Me.RadioButtonF2aDtr.UseVisualStyleBackColor = True
        '
        'CheckBoxSamePort
        '
        Me.CheckBoxSamePort.AutoSize = True
        Me.CheckBoxSamePort.Location = New System.Drawing.Point(14, 128)
        Me.CheckBoxSamePort.Name = "CheckBoxSamePort"
        Me.CheckBoxSamePort.Size = New System.Drawing.Size(112, 16)
        Me.CheckBoxSamePort.TabIndex = 2
        Me.CheckBoxSamePort.Text = "同じポートを使う"
        Me.CheckBoxSamePort.UseVisualStyleBackColor = True
        '
        'CheckBoxAddPtt
        '
        Me.CheckBoxAddPtt.AutoSize = True
        Me.CheckBoxAddPtt.Location = New System.Drawing.Point(14, 150)
        Me.CheckBoxAddPtt.Name = "CheckBoxAddPtt"
        Me.CheckBoxAddPtt.Size = New System.Drawing.Size(112, 16)
        Me.CheckBoxAddPtt.TabIndex = 3
        Me.CheckBoxAddPtt.Text = "PTT を付ける"
        Me.CheckBoxAddPtt.UseVisualStyleBackColor = True
        '
        'LabelTeiseiFugou
        '
        Me.LabelTeiseiFugou.AutoSize = True
        Me.LabelTeiseiFugou.Location = New System.Drawing.Point(12, 178)
        Me.LabelTeiseiFugou.Name = "LabelTeiseiFugou"
        Me.LabelTeiseiFugou.Size = New System.Drawing.Size(53, 12)
        Me.LabelTeiseiFugou.TabIndex = 4
        Me.LabelTeiseiFugou.Text = "訂正符号"
        '
        'TextBoxTeiseiFugou
        '
        Me.TextBoxTeiseiFugou.Location = New System.Drawing.Point(83, 175)
        Me.TextBoxTeiseiFugou.Name = "TextBoxTeiseiFugou"
        Me.TextBoxTeiseiFugou.Size = New System.Drawing.Size(100, 19)
        Me.TextBoxTeiseiFugou.TabIndex = 5
        Me.TextBoxTeiseiFugou.Text = "[HH]"
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(116, 205)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.TabIndex = 6
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(197, 205)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 7
        Me.Cancel_Button.Text = "キャンセル"
        '
        'DialogCoderOption
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(284, 240)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.TextBoxTeiseiFugou)
        Me.Controls.Add(Me.LabelTeiseiFugou)
        Me.Controls.Add(Me.CheckBoxAddPtt)
        Me.Controls.Add(Me.CheckBoxSamePort)
        Me.Controls.Add(Me.GroupBoxF2a)
        Me.Controls.Add(Me.GroupBoxA1a)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogCoderOption"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "オプション"
        Me.GroupBoxA1a.ResumeLayout(False)
        Me.GroupBoxA1a.PerformLayout()
        Me.GroupBoxF2a.ResumeLayout(False)
        Me.GroupBoxF2a.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBoxA1a As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxA1aCom As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButtonA1aRts As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonA1aDtr As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxF2a As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxF2aCom As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButtonF2aRts As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonF2aDtr As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBoxSamePort As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAddPtt As System.Windows.Forms.CheckBox
    Friend WithEvents LabelTeiseiFugou As System.Windows.Forms.Label
    Friend WithEvents TextBoxTeiseiFugou As System.Windows.Forms.TextBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
