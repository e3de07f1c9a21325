Public Class DialogCoderOption

    Public Sub New()
        InitializeComponent()
        ' The port names are listed before PlLoadCoderOptions selects the saved port.
        Dim strPorts As String() = System.IO.Ports.SerialPort.GetPortNames()
        ComboBoxA1aCom.Items.AddRange(strPorts)
        ComboBoxF2aCom.Items.AddRange(strPorts)
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        PlSaveCoderOptions()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
