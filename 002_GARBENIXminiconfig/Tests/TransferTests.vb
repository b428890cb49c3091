Imports System.IO

''' <summary>
''' Both forms are reached through My.Forms default instances, so the form returned by Comport,
''' Haupt or Formen is the same object until it is closed.
''' </summary>
Public Class TransferTests

    ''' <summary>
    ''' xUnit builds a new class instance for each test, so each test calls MiniOrdner.Neu afresh
    ''' for its port and received-file paths.
    ''' </summary>
    Private ReadOnly Ordner As String = MiniOrdner.Neu()
    Private ReadOnly Formen As Global.GARBENIX.mini.config.My.MyProject.MyForms = Global.GARBENIX.mini.config.My.MyProject.Forms

    Private Function Comport(port As String) As FRM_Comport
        Dim c = Formen.FRM_Comport
        c.Show()
        c.ListBox_Comports.Text = port
        Return c
    End Function

    Private Function Haupt() As FRM_Hauptform
        Dim f = Formen.FRM_Hauptform
        f.Show()
        f.TextBox_IPPart1.Text = "127" : f.TextBox_IPPart2.Text = "0" : f.TextBox_IPPart3.Text = "0" : f.TextBox_IPPart4.Text = "1"
        f.TextBox_FroniusIP.Text = "127.0.0.1"
        Return f
    End Function

    <Fact>
    Public Sub PortListShowsMachinePortsAndKeepsTheTypedPort()
        Using New DialogCatcher(DialogResult.Cancel)
            Haupt().Button_Transfer.PerformClick()
        End Using
        ' The list must hold exactly the machine's serial port names in their order, so the typed
        ' path used below is not one of them.
        Assert.Equal(IO.Ports.SerialPort.GetPortNames(), Formen.FRM_Comport.ListBox_Comports.Items.Cast(Of String)())
        Dim port = Path.Combine(Ordner, "tty-mini")
        Using New DialogCatcher(DialogResult.No)
            Comport(port).Button_Transfer.PerformClick()
        End Using
        Assert.Equal(port, Global.GARBENIX.mini.config.My.MySettings.Default.Comport)
        Formen.FRM_Comport.Show()
        Assert.Equal(port, Formen.FRM_Comport.ListBox_Comports.Text)
        Formen.FRM_Comport.Close()
        Formen.FRM_Hauptform.Close()
    End Sub

    <Fact>
    Public Sub TransferSendsHuaweiAndFroniusConfigLineByLineToTheDevice()
        Dim port = Path.Combine(Ordner, "tty-mini"), empfangen = Path.Combine(Ordner, "empfangen.txt")
        Dim geraet = Process.Start("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MiniDevice.exe") & """ """ & port & """ """ & empfangen & """")
        Try
            Dim bis = Now.AddSeconds(10)
            ' Waits up to 10 s for the started MiniDevice to create the port path before any
            ' transfer is tried.
            Do Until File.Exists(port) Or Now > bis
                Threading.Thread.Sleep(50)
            Loop
            Dim f = Haupt()
            For Each menue In {f.Button_MenueHuawei, f.Button_MenueFronius}
                menue.PerformClick()
                ' Deleting the received file before each menu's transfer makes the comparison see
                ' only that transfer's lines.
                File.Delete(empfangen)
                Using New DialogCatcher(DialogResult.Yes)
                    Comport(port).Button_Transfer.PerformClick()
                End Using
                ' Example: editor text "A" CR LF "B" gives //#BEGIN#, A, B, //#END#; CR is removed
                ' before splitting on LF, so both line-end styles give the same list.
                Dim erwartet = {"//#BEGIN#"}.Concat(f.RichTextBox1.Text.Replace(vbCr, "").Split(ChrW(10))).Concat({"//#END#"})
                Assert.Equal(erwartet, File.ReadAllLines(empfangen))
            Next
            Assert.Contains("FRONIUS_API_IP=127.0.0.1", File.ReadAllText(empfangen))
            f.Close()
        Finally
            ' Runs even when an assertion fails, so the device process does not outlive the test.
            geraet.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub NoPortOrUnopenablePortIsRefusedAndTheProgramStaysUsable()
        Dim f = Haupt()
        Using d As New DialogCatcher(DialogResult.Yes)
            Comport("").Button_Transfer.PerformClick()
            Assert.Equal("Please select COM port first.", d.Texts.Single())
            Dim port = Path.Combine(Ordner, "kein-port")
            Comport(port).Button_Transfer.PerformClick()
            Assert.Contains("Serialport " & port & " not available or blocked by an other application.", d.AllText)
        End Using
        ' A refused port must leave the serial port closed and the main form still able to show
        ' its preview.
        Assert.False(Formen.FRM_Comport.SerialPort1.IsOpen)
        f.Button_Preview.PerformClick()
        Assert.True(f.RichTextBox1.Visible)
        Formen.FRM_Comport.Close()
        f.Close()
    End Sub
End Class
