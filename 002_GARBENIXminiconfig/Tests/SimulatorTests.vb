Imports System.IO
Imports System.Net

Public Class SimulatorTests

    Public Sub New()
        MiniOrdner.Neu()
    End Sub

    ''' <summary>
    ''' While running, the timer puts the code string into the first text box of every open modal
    ''' form and confirms it with OK.
    ''' </summary>
    Private WithEvents Eingabe As New Timer With {.Interval = 50}

    Private Sub Eingabe_Tick(sender As Object, e As EventArgs) Handles Eingabe.Tick
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
            f.Controls.OfType(Of TextBox).First().Text = "213819737111"
            f.DialogResult = DialogResult.OK
        Next
    End Sub

    <Fact>
    Public Sub AdminCodeOpensSimulatorWhoseSlidersShowAndSaveTheirValues()
        Dim haupt As New FRM_Hauptform
        haupt.Show()
        Eingabe.Start()
        ' The right mouse-down opens the code prompt, which the timer answers; the timer is
        ' stopped right after so that it answers no later dialog.
        Ausloesen(haupt.PictureBox1, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        Eingabe.Stop()
        Dim sim = Global.GARBENIX.mini.config.My.MyProject.Forms.FRM_Fronius
        Assert.True(sim.Visible)
        sim.TrackBar_SOC1.Value = 55
        ' Setting Value does not raise Scroll, so OnScroll is raised by hand to update the labels.
        Ausloesen(sim.TrackBar_SOC1, "OnScroll")
        sim.TrackBar_PGRID3.Value = -300
        Ausloesen(sim.TrackBar_PGRID3, "OnScroll")
        Assert.Equal("55 %", sim.Label_SocWert1.Text)
        Assert.Equal("-300 W", sim.Label_Grid3.Text)

        ' Port 0 lets the system pick a free port; the listener reads only the first request line.
        Dim proxy As New Sockets.TcpListener(IPAddress.Loopback, 0)
        proxy.Start()
        Dim anfrage = Task.Run(Function()
                                   Using k = proxy.AcceptTcpClient(), r As New StreamReader(k.GetStream())
                                       Return r.ReadLine()
                                   End Using
                               End Function)
        Dim bisher = WebRequest.DefaultWebProxy
        ' The save's HTTPS request goes through this proxy, so its CONNECT line reaches the
        ' listener; the old proxy is restored in Finally even when the save fails.
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", CType(proxy.LocalEndpoint, IPEndPoint).Port)
        Try
            Using d As New DialogCatcher
                sim.Button_Save1.PerformClick()
                Assert.Empty(d.Texts)
            End Using
        Finally
            WebRequest.DefaultWebProxy = bisher
            proxy.Stop()
        End Try
        Assert.Equal("CONNECT sim-server.example:443 HTTP/1.1", anfrage.Result)
        ' With SimDaten cleared, the SOC of 55 can come only from the file that the save wrote.
        SimDaten = Nothing
        LadeTempSIM()
        Assert.Equal(55, SimDaten(1).SOC)
        sim.Close()
        haupt.Close()
    End Sub
End Class
