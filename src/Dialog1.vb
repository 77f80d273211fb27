''' <summary>
''' Lets the user pick one of the serial ports present and, on OK, stores it in the Port setting and
''' in ControlTable.PortName; Cancel changes nothing.
''' </summary>
Public Class Dialog1

    Private Sub Dialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PortBox.Items.AddRange(System.IO.Ports.SerialPort.GetPortNames())
        PortBox.Text = Form1.ControlTable.PortName
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        My.Settings.Port = PortBox.Text
        Form1.ControlTable.PortName = PortBox.Text
        ' ShowDialog returns this OK to the menu handler, which then runs checkConnect with the
        ' new port.
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub
End Class
