Public Class CLS_Monitor
    Public Shared Sub MonitorAusschalten()
        Throw New NotImplementedException("CLS_Monitor")
    End Sub
End Class
