''' <summary>
''' Lets the user pick a serial port and saves it in the application settings. It then calls
''' Transfer, shows the steps to finish on the device and closes. Loading fills the list from the
''' ports the system reports and preselects the saved one. The handler waits for Transfer to return
''' before restoring the button.
''' </summary>
Public Class FRM_Comport
    Private Sub Button_Transfer_Click(sender As Object, e As EventArgs) Handles Button_Transfer.Click
        ' An empty Text means no port is chosen, so the saved port is only overwritten after a
        ' real selection.
        If ListBox_Comports.Text = "" Then
            MessageBox.Show("Please select COM port first.", "COM port missing", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            My.Settings.Comport = ListBox_Comports.Text
        End If

        Button_Transfer.Text = " please wait until the transfer is completed"
        Button_Transfer.Enabled = False
        Transfer()
        Button_Transfer.Text = " transfer config file to GARBENIX.mini"
        Button_Transfer.Enabled = True

        MessageBox.Show("As soon as 'NO CARD' and 'INSERT SD' appear on the GARBENIX.mini display, insert the SD card. " & vbCrLf & vbCrLf & "Your GARBENIX.mini will automatically restart with the new settings.", "complete the transfer to your GARBENIX.mini", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Close()
    End Sub

    Private Sub FRM_Comport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LeseCom()
    End Sub

    Sub LeseCom()
        ListBox_Comports.Items.Clear()
        ListBox_Comports.Items.AddRange(IO.Ports.SerialPort.GetPortNames())
        ' Assigning Text selects the listed item that matches the saved port, if one is listed.
        ListBox_Comports.Text = My.Settings.Comport
    End Sub
End Class
