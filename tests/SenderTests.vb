' Runs with the stand-in stubs/libmodemlines.so preloaded, which logs each change of the port's lines.
Public Class SenderTests

    Private ReadOnly StrLogPath As String = Application.StartupPath & "/modemlines.log"

    ' Types strText in the main window and presses send; gives the logged "ms RTS=r DTR=d" lines as {ms, r, d}.
    Private Function PlSendAndReadLines(ByVal strText As String) As List(Of Long())
        Dim forms = Global.ton2coder10000.My.MyProject.Forms
        ' The preloaded library writes its log to the path in MODEMLINES_LOG; deleting the old log
        ' leaves only this send to be read.
        Environment.SetEnvironmentVariable("MODEMLINES_LOG", StrLogPath)
        System.IO.File.Delete(StrLogPath)
        ' A first start, so that no saved setting takes the place of the test's own.
        System.IO.File.Delete(Application.StartupPath & StrSaveCoderMainOptionsPath)
        forms.frmMain.Show()
        ' Set after Show, because Load sets IntDot from the speed control and loads the options.
        BlCoderOptionCheckBeforeTx = False
        IntDot = 50
        forms.frmMain.TextBoxCw.Text = strText
        forms.frmMain.ButtonSend.PerformClick()
        ' Dropping the default instance disposes the window, so the next call builds a new one and
        ' runs Load again.
        forms.frmMain = Nothing
        If Not System.IO.File.Exists(StrLogPath) Then Return New List(Of Long())
        Return System.IO.File.ReadAllLines(StrLogPath).Select(
            Function(line) line.Replace("RTS=", "").Replace("DTR=", "").Split(" "c).Select(Function(x) CLng(x)).ToArray()).ToList()
    End Function

    <Fact>
    Public Sub TextIsKeyedOnTheChosenLine()
        StrCoderOptionA1aPort = "/dev/ptmx"
        StrCoderOptionA1aSignal = "DTR"
        BlCoderOptionWithPtt = False
        Dim lines = PlSendAndReadLines("ET")
        ' DTR goes on and off for E, then for T, and RTS stays off with PTT off; the sender's
        ' final reset adds no entry, as only changes are logged.
        Assert.Equal({1L, 0L, 1L, 0L}, lines.Select(Function(l) l(2)))
        Assert.All(lines, Sub(l) Assert.Equal(0L, l(1)))
        Dim dblDot As Double = lines(1)(0) - lines(0)(0)
        ' E's on time is one dot; the gap after it and T's dash should each be about three.
        Assert.InRange((lines(2)(0) - lines(1)(0)) / dblDot, 2.5, 3.5)
        Assert.InRange((lines(3)(0) - lines(2)(0)) / dblDot, 2.5, 3.5)
    End Sub

    <Fact>
    Public Sub PttIsOnForTheWholeTransmission()
        StrCoderOptionA1aPort = "/dev/ptmx"
        StrCoderOptionA1aSignal = "RTS"
        BlCoderOptionWithPtt = True
        Dim lines = PlSendAndReadLines("E")
        ' Pairs are RTS then DTR: DTR rises first as PTT, RTS keys the dot, and DTR falls only in
        ' the sender's cleanup.
        Assert.Equal({"0 1", "1 1", "0 1", "0 0"}, lines.Select(Function(l) l(1) & " " & l(2)))
    End Sub

    <Fact>
    Public Sub PortThatCannotBeOpenedGivesAMessageAndNoKeying()
        Dim intBoxesClosed As Integer = 0
        StrCoderOptionA1aPort = "/dev/ton2coder-none"
        Using timerCloser As New Timer With {.Interval = 200}
            ' The error box blocks the send inside its own message loop, where this timer still
            ' ticks.
            AddHandler timerCloser.Tick, Sub()
                                             For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                                 f.Close()
                                                 intBoxesClosed += 1
                                             Next
                                         End Sub
            timerCloser.Start()
            Assert.Empty(PlSendAndReadLines("E"))
        End Using
        ' Exactly one modal window is expected, and afterwards no window may stay open.
        Assert.Equal(1, intBoxesClosed)
        Assert.Empty(Application.OpenForms)
    End Sub

End Class
