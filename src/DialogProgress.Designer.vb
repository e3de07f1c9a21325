<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogProgress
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
        Me.ProgressBarTaskWave = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'ProgressBarTaskWave
        '
        Me.ProgressBarTaskWave.Location = New System.Drawing.Point(3, 3)
        Me.ProgressBarTaskWave.Maximum = 10
        Me.ProgressBarTaskWave.Name = "ProgressBarTaskWave"
        Me.ProgressBarTaskWave.Size = New System.Drawing.Size(169, 42)
        Me.ProgressBarTaskWave.TabIndex = 0
        '
        'DialogProgress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(176, 49)
        Me.Controls.Add(Me.ProgressBarTaskWave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogProgress"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ProgressBarTaskWave As System.Windows.Forms.ProgressBar
End Class
