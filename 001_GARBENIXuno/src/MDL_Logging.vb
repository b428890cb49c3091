Module MDL_Logging

    Public Sub LadeLogging()
        Throw New NotImplementedException("MDL_Logging")
    End Sub

    Public Sub Loggedaten()
        Throw New NotImplementedException("MDL_Logging")
    End Sub

    Public Sub LoggeSPdaten()
        Throw New NotImplementedException("MDL_Logging")
    End Sub

    Public Sub LadeLoggingAnsicht(Tag As Date)
        Throw New NotImplementedException("MDL_Logging")
    End Sub

    Public Sub LadeSPLoggingAnsicht(Tag As Date)
        Throw New NotImplementedException("MDL_Logging")
    End Sub
End Module
