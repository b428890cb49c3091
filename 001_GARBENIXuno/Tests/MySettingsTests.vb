Public Class MySettingsTests

    <Fact>
    Public Sub SaveKeepsTheDefaultsOfUntouchedSettings()
        GARBENIX.uno.My.MySettings.Default.Save()
        GARBENIX.uno.My.MySettings.Default.Reload()
        Assert.Equal("Inverter 1", GARBENIX.uno.My.MySettings.Default.InverterName1)
    End Sub
End Class
