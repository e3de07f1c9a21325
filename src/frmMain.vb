Public Class frmMain

    Private Sub frmMain_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' On a first start the ini is empty and the loader never reaches the speed.
        IntDot = ConvCwSpeedToDotLength(NumericUpDownSpeed.Value)
        PlLoadCoderOptions(True, SETTING_ALL)
    End Sub

    Private Sub frmMain_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        PlSaveCoderOptions()
    End Sub

    Private Sub NumericUpDownSpeed_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDownSpeed.ValueChanged
        IntDot = ConvCwSpeedToDotLength(NumericUpDownSpeed.Value)
    End Sub

    Private Sub 文字ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 文字大LToolStripMenuItem.Click, 文字中MToolStripMenuItem.Click, 文字小SToolStripMenuItem.Click
        sender.Checked = True
    End Sub

    ' The display size checked by a click or by PlLoadCoderOptions is left alone checked and sets the CW text size.
    Private Sub 文字ToolStripMenuItem_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles 文字大LToolStripMenuItem.CheckedChanged, 文字中MToolStripMenuItem.CheckedChanged, 文字小SToolStripMenuItem.CheckedChanged
        If sender.Checked = False Then Exit Sub
        For Each item In {文字大LToolStripMenuItem, 文字中MToolStripMenuItem, 文字小SToolStripMenuItem}
            If item IsNot sender Then item.Checked = False
        Next
        If sender Is 文字大LToolStripMenuItem Then
            TextBoxCw.Font = New System.Drawing.Font(TextBoxCw.Font.FontFamily, 16.0!)
        ElseIf sender Is 文字中MToolStripMenuItem Then
            TextBoxCw.Font = New System.Drawing.Font(TextBoxCw.Font.FontFamily, 12.0!)
        Else
            TextBoxCw.Font = New System.Drawing.Font(TextBoxCw.Font.FontFamily, 9.0!)
        End If
    End Sub

    Private Sub オプションOToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles オプションOToolStripMenuItem.Click
        DialogCoderOption.ShowDialog(Me)
    End Sub

    Private Sub ファンクションキーFToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ファンクションキーFToolStripMenuItem.Click
        DialogCoderFunction.ShowDialog(Me)
    End Sub

End Class
