''' <summary>
''' Progress dialog form that, on loading, centres itself over frmMain and takes focus.
''' </summary>
Public Class DialogProgress

    Private Sub DialogProgress_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        '--- statt: StartPosition = FormStartPosition.CenterParent
        Me.Left = frmMain.Left + (frmMain.Width - Me.Width) / 2
        Me.Top = frmMain.Top + (frmMain.Height - Me.Height) / 2

        Activate()
    End Sub

    Private Sub ProgressBarTaskWave_Click(sender As System.Object, e As System.EventArgs) Handles ProgressBarTaskWave.Click

    End Sub


End Class
