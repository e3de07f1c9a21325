''' <summary>
''' Checks that coder settings come back after a restart through the ini file at
''' StrSaveCoderMainOptionsPath under the startup folder. The first test fills controls on the main
''' window and both option dialogs, saves, then throws the forms away and changes globals before
''' showing a new main window, whose Load must restore every value. The second deletes the ini and
''' checks that a first start writes an empty one and takes the dot length from the window's speed.
''' Each test deletes the ini, the first at its end and the second at its start.
''' </summary>
Public Class SettingsTests

    Private ReadOnly StrIniPath As String = Application.StartupPath & StrSaveCoderMainOptionsPath

    <Fact>
    Public Sub SettingsComeBackAtTheNextStart()
        Dim forms = Global.ton2coder10000.My.MyProject.Forms
        ' The last port the system lists, or Nothing when there is none; the later check compares
        ' whichever it is.
        Dim strPort As String = System.IO.Ports.SerialPort.GetPortNames().LastOrDefault()
        forms.frmMain.NumericUpDownSpeed.Value = 150
        forms.frmMain.TextBoxSpeed01.Text = "31"
        forms.frmMain.TextBoxSpeed04.Text = "34"
        ' PerformClick goes through the Click handler, which checks the item and sets the 16 pt
        ' font.
        forms.frmMain.文字大LToolStripMenuItem.PerformClick()
        forms.DialogCoderOption.ComboBoxA1aCom.SelectedItem = strPort
        forms.DialogCoderOption.RadioButtonA1aDtr.Checked = True
        forms.DialogCoderOption.CheckBoxSamePort.Checked = True
        forms.DialogCoderOption.CheckBoxAddPtt.Checked = True
        forms.DialogCoderOption.TextBoxTeiseiFugou.Text = "[SOS]"
        forms.DialogCoderFunction.TextBoxF1.Text = "CQ DE JA1 = K"
        forms.DialogCoderFunction.TextBoxF5.Text = "TU"
        forms.DialogCoderFunction.CheckBoxPrevCheck.Checked = True
        PlSaveCoderOptions()
        ' One line is written per option.
        Assert.Equal(OPTIONS_CODER_MAX, System.IO.File.ReadAllLines(StrIniPath).Length)

        ' The next start: new windows, and the globals changed, so that only the ini can bring the values back.
        forms.frmMain = Nothing
        forms.DialogCoderOption = Nothing
        forms.DialogCoderFunction = Nothing
        StrCoderOptionA1aSignal = "RTS"
        StrCoderPresetCwF1 = ""
        IntDot = 0
        forms.frmMain.Show()
        Try
            Assert.Equal(150D, forms.frmMain.NumericUpDownSpeed.Value)
            ' 40 ms is the dot for a speed of 150, so IntDot was recomputed from the restored
            ' speed after being set to 0.
            Assert.Equal(40, IntDot)
            Assert.Equal("31", forms.frmMain.TextBoxSpeed01.Text)
            Assert.Equal("34", forms.frmMain.TextBoxSpeed04.Text)
            Assert.True(forms.frmMain.RadioButtonAutoA1A.Checked)
            Assert.True(forms.frmMain.文字大LToolStripMenuItem.Checked)
            Assert.False(forms.frmMain.文字中MToolStripMenuItem.Checked)
            Assert.Equal(16.0!, forms.frmMain.TextBoxCw.Font.Size)
            Assert.Equal(strPort, forms.DialogCoderOption.ComboBoxA1aCom.SelectedItem)
            Assert.Equal("DTR", StrCoderOptionA1aSignal)
            Assert.True(forms.DialogCoderOption.RadioButtonA1aDtr.Checked)
            Assert.True(forms.DialogCoderOption.CheckBoxSamePort.Checked)
            Assert.True(forms.DialogCoderOption.CheckBoxAddPtt.Checked)
            Assert.Equal("[SOS]", forms.DialogCoderOption.TextBoxTeiseiFugou.Text)
            Assert.Equal("CQ DE JA1 = K", StrCoderPresetCwF1)
            Assert.Equal("CQ DE JA1 = K", forms.DialogCoderFunction.TextBoxF1.Text)
            Assert.Equal("TU", forms.DialogCoderFunction.TextBoxF5.Text)
            Assert.True(forms.DialogCoderFunction.CheckBoxPrevCheck.Checked)
        Finally
            forms.frmMain = Nothing
            System.IO.File.Delete(StrIniPath)
        End Try
    End Sub

    <Fact>
    Public Sub FirstStartCreatesAnEmptyIniAndTakesTheSpeedFromTheWindow()
        Dim forms = Global.ton2coder10000.My.MyProject.Forms
        System.IO.File.Delete(StrIniPath)
        IntDot = 0
        forms.frmMain.Show()
        Try
            ' A first start leaves an ini that exists but has no lines.
            Assert.Empty(System.IO.File.ReadAllLines(StrIniPath))
            ' 60 ms is the dot for the window's own speed, set before the empty ini is read.
            Assert.Equal(60, IntDot)
        Finally
            forms.frmMain = Nothing
        End Try
    End Sub

End Class
