''' <summary>
''' Main window of a CW keyer: it turns typed text, or the F1–F5 presets, into a dot-dash string and
''' keys it on a serial port's RTS or DTR line. Settings are loaded on Load and saved on closing,
''' and the speed control keeps the shared dot length IntDot in step. PlSendCw walks the code symbol
''' by symbol and times every line change against one stopwatch through PlWaitDots, with PlSetLine
''' choosing the line. The three text-size menu items act as one radio group through their Click and
''' CheckedChanged handlers.
''' </summary>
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
        ' sender is late-bound; setting Checked raises CheckedChanged, which does the rest, and
        ' clicking an item already checked changes nothing.
        sender.Checked = True
    End Sub

    ' The display size checked by a click or by PlLoadCoderOptions is left alone checked and sets the CW text size.
    Private Sub 文字ToolStripMenuItem_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles 文字大LToolStripMenuItem.CheckedChanged, 文字中MToolStripMenuItem.CheckedChanged, 文字小SToolStripMenuItem.CheckedChanged
        ' Unchecking the other items raises this handler again for each of them; this exit keeps
        ' those calls from going further.
        If sender.Checked = False Then Exit Sub
        For Each item In {文字大LToolStripMenuItem, 文字中MToolStripMenuItem, 文字小SToolStripMenuItem}
            If item IsNot sender Then item.Checked = False
        Next
        ' Large gives 16 pt, medium 12 pt and small 9 pt, keeping the current font family.
        TextBoxCw.Font = New System.Drawing.Font(TextBoxCw.Font.FontFamily, If(sender Is 文字大LToolStripMenuItem, 16.0!, If(sender Is 文字中MToolStripMenuItem, 12.0!, 9.0!)))
    End Sub

    Private Sub オプションOToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles オプションOToolStripMenuItem.Click
        DialogCoderOption.ShowDialog(Me)
    End Sub

    Private Sub ファンクションキーFToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ファンクションキーFToolStripMenuItem.Click
        DialogCoderFunction.ShowDialog(Me)
    End Sub

    Private Sub ButtonSend_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSend.Click
        PlSendCw(TextBoxCw.Text)
    End Sub

    Private Sub frmMain_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1 : PlSendCw(StrCoderPresetCwF1)
            Case Keys.F2 : PlSendCw(StrCoderPresetCwF2)
            Case Keys.F3 : PlSendCw(StrCoderPresetCwF3)
            Case Keys.F4 : PlSendCw(StrCoderPresetCwF4)
            Case Keys.F5 : PlSendCw(StrCoderPresetCwF5)
        End Select
    End Sub

    '   SEND CW: keys the code of strText on the A1A port's RTS or DTR line, with a dot of IntDot ms
    Public Sub PlSendCw(ByVal strText As String)
        ' In the code "." is a dot, "/" a dash, "+" the end of a letter and a space a word gap.
        Dim strCode As String = PlLetterToDotDash(strText, IntOptionSelectedCwLang = SETTING_SELECTED_JP)
        Dim blKeyDtr As Boolean = (StrCoderOptionA1aSignal = "DTR")
        Dim port As System.IO.Ports.SerialPort = Nothing
        Dim swSend As Stopwatch
        Dim intDots As Integer = 0                  ' dots from the start to the end of what is keyed
        Dim intOnDots As Integer

        If strCode = "" Then Exit Sub
        ' Cancelling the confirmation returns before the port is opened.
        If BlCoderOptionCheckBeforeTx AndAlso MessageBox.Show(Me, strText & vbCrLf & strCode, Me.Text, MessageBoxButtons.OKCancel) <> DialogResult.OK Then Exit Sub
        Try
            port = New System.IO.Ports.SerialPort(StrCoderOptionA1aPort)
            port.Open()
            DialogProgress.ProgressBarTaskWave.Maximum = Len(strCode)
            DialogProgress.ProgressBarTaskWave.Value = 0
            DialogProgress.Show(Me)
            ' With PTT, the port's other line is on for the whole transmission.
            If BlCoderOptionWithPtt Then PlSetLine(port, Not blKeyDtr, True)
            ' Each wait runs to a time counted in dots from here, so the drawing of the progress does not stretch the code.
            swSend = Stopwatch.StartNew()
            ' Every keyed element is followed by one silent dot, so "+" adds CW_SPACE - 1 to make
            ' the letter gap CW_SPACE dots, and a space after "+" brings the gap to 7. With IntDot
            ' 50 and CW_SPACE 3, ".+/" keys on at 0 ms and off at 50, then keys the dash from 200
            ' to 350 ms.
            For Each ch In strCode
                intOnDots = 0
                Select Case ch
                    Case "." : intOnDots = 1
                    Case "/" : intOnDots = CW_SPACE
                    Case "+" : intDots += CW_SPACE - 1
                    Case " " : intDots += 7 - CW_SPACE
                End Select
                If intOnDots > 0 Then
                    PlSetLine(port, blKeyDtr, True)
                    intDots += intOnDots
                    PlWaitDots(swSend, intDots)
                    PlSetLine(port, blKeyDtr, False)
                    intDots += 1
                End If
                ' The loop sleeps on the UI thread, so the bar is repainted by Refresh; it reaches
                ' its maximum on the last symbol, including symbols that key nothing.
                DialogProgress.ProgressBarTaskWave.Value += 1
                DialogProgress.Refresh()
                PlWaitDots(swSend, intDots)
            Next
        Catch ex As Exception
            ' Any failure after the confirmation lands here, with a separate message when no port
            ' name is set.
            MessageBox.Show(Me, If(StrCoderOptionA1aPort = "", "A1A のポートが選ばれていません。", "A1A のポート " & StrCoderOptionA1aPort & ": " & ex.Message), Me.Text)
        Finally
            ' Both lines are dropped before closing, so neither key nor PTT stays on after a
            ' failure in mid-send.
            If port IsNot Nothing AndAlso port.IsOpen Then
                port.RtsEnable = False
                port.DtrEnable = False
                port.Close()
            End If
            DialogProgress.Close()
        End Try
    End Sub

    Private Sub PlWaitDots(ByVal swSend As Stopwatch, ByVal intDots As Integer)
        ' CLng keeps the product from overflowing Integer. When drawing has run late, lngLeft is
        ' zero or negative and no sleep happens, so the lateness is not added to later elements.
        Dim lngLeft As Long = CLng(intDots) * IntDot - swSend.ElapsedMilliseconds
        If lngLeft > 0 Then System.Threading.Thread.Sleep(lngLeft)
    End Sub

    Private Sub PlSetLine(ByVal port As System.IO.Ports.SerialPort, ByVal blDtr As Boolean, ByVal blOn As Boolean)
        If blDtr Then port.DtrEnable = blOn Else port.RtsEnable = blOn
    End Sub

End Class
