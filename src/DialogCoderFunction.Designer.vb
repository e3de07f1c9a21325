<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogCoderFunction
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
        Me.LabelF1 = New System.Windows.Forms.Label()
        Me.TextBoxF1 = New System.Windows.Forms.TextBox()
        Me.LabelF2 = New System.Windows.Forms.Label()
        Me.TextBoxF2 = New System.Windows.Forms.TextBox()
        Me.LabelF3 = New System.Windows.Forms.Label()
        Me.TextBoxF3 = New System.Windows.Forms.TextBox()
        Me.LabelF4 = New System.Windows.Forms.Label()
        Me.TextBoxF4 = New System.Windows.Forms.TextBox()
        Me.LabelF5 = New System.Windows.Forms.Label()
        Me.TextBoxF5 = New System.Windows.Forms.TextBox()
        Me.CheckBoxPrevCheck = New System.Windows.Forms.CheckBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelF1
        '
        Me.LabelF1.AutoSize = True
        Me.LabelF1.Location = New System.Drawing.Point(12, 15)
        Me.LabelF1.Name = "LabelF1"
        Me.LabelF1.Size = New System.Drawing.Size(17, 12)
        Me.LabelF1.TabIndex = 0
        Me.LabelF1.Text = "F1"
        '
        'TextBoxF1
        '
        Me.TextBoxF1.Location = New System.Drawing.Point(40, 12)
        Me.TextBoxF1.Name = "TextBoxF1"
        Me.TextBoxF1.Size = New System.Drawing.Size(332, 19)
        Me.TextBoxF1.TabIndex = 1
        '
        'LabelF2
        '
        Me.LabelF2.AutoSize = True
        Me.LabelF2.Location = New System.Drawing.Point(12, 40)
        Me.LabelF2.Name = "LabelF2"
        Me.LabelF2.Size = New System.Drawing.Size(17, 12)
        Me.LabelF2.TabIndex = 2
        Me.LabelF2.Text = "F2"
        '
        'TextBoxF2
        '
        Me.TextBoxF2.Location = New System.Drawing.Point(40, 37)
        Me.TextBoxF2.Name = "TextBoxF2"
        Me.TextBoxF2.Size = New System.Drawing.Size(332, 19)
        Me.TextBoxF2.TabIndex = 3
        '
        'LabelF3
        '
        Me.LabelF3.AutoSize = True
        Me.LabelF3.Location = New System.Drawing.Point(12, 65)
        Me.LabelF3.Name = "LabelF3"
        Me.LabelF3.Size = New System.Drawing.Size(17, 12)
        Me.LabelF3.TabIndex = 4
        Me.LabelF3.Text = "F3"
        '
        'TextBoxF3
        '
        Me.TextBoxF3.Location = New System.Drawing.Point(40, 62)
        Me.TextBoxF3.Name = "TextBoxF3"
        Me.TextBoxF3.Size = New System.Drawing.Size(332, 19)
        Me.TextBoxF3.TabIndex = 5
        '
        'LabelF4
        '
        Me.LabelF4.AutoSize = True
        Me.LabelF4.Location = New System.Drawing.Point(12, 90)
        Me.LabelF4.Name = "LabelF4"
        Me.LabelF4.Size = New System.Drawing.Size(17, 12)
        Me.LabelF4.TabIndex = 6
        Me.LabelF4.Text = "F4"
        '
        'TextBoxF4
        '
        Me.TextBoxF4.Location = New System.Drawing.Point(40, 87)
        Me.TextBoxF4.Name = "TextBoxF4"
        Me.TextBoxF4.Size = New System.Drawing.Size(332, 19)
        Me.TextBoxF4.TabIndex = 7
        '
        'LabelF5
        '
        Me.LabelF5.AutoSize = True
        Me.LabelF5.Location = New System.Drawing.Point(12, 115)
        Me.LabelF5.Name = "LabelF5"
        Me.LabelF5.Size = New System.Drawing.Size(17, 12)
        Me.LabelF5.TabIndex = 8
        Me.LabelF5.Text = "F5"
        '
        'TextBoxF5
        '
        Me.TextBoxF5.Location = New System.Drawing.Point(40, 112)
        Me.TextBoxF5.Name = "TextBoxF5"
        Me.TextBoxF5.Size = New System.Drawing.Size(332, 19)
        Me.TextBoxF5.TabIndex = 9
        '
        'CheckBoxPrevCheck
        '
        Me.CheckBoxPrevCheck.AutoSize = True
        Me.CheckBoxPrevCheck.Location = New System.Drawing.Point(14, 140)
        Me.CheckBoxPrevCheck.Name = "CheckBoxPrevCheck"
        Me.CheckBoxPrevCheck.Size = New System.Drawing.Size(124, 16)
        Me.CheckBoxPrevCheck.TabIndex = 10
        Me.CheckBoxPrevCheck.Text = "送信前に確認する"
        Me.CheckBoxPrevCheck.UseVisualStyleBackColor = True
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(216, 164)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.TabIndex = 11
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(297, 164)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 12
        Me.Cancel_Button.Text = "キャンセル"
        '
        'DialogCoderFunction
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(384, 199)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.CheckBoxPrevCheck)
        Me.Controls.Add(Me.TextBoxF5)
        Me.Controls.Add(Me.LabelF5)
        Me.Controls.Add(Me.TextBoxF4)
        Me.Controls.Add(Me.LabelF4)
        Me.Controls.Add(Me.TextBoxF3)
        Me.Controls.Add(Me.LabelF3)
        Me.Controls.Add(Me.TextBoxF2)
        Me.Controls.Add(Me.LabelF2)
        Me.Controls.Add(Me.TextBoxF1)
        Me.Controls.Add(Me.LabelF1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogCoderFunction"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ファンクションキー"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelF1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxF1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelF2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxF2 As System.Windows.Forms.TextBox
    Friend WithEvents LabelF3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxF3 As System.Windows.Forms.TextBox
    Friend WithEvents LabelF4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxF4 As System.Windows.Forms.TextBox
    Friend WithEvents LabelF5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxF5 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxPrevCheck As System.Windows.Forms.CheckBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
