Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono writes a setting that still holds its default as an empty value, so the default is lost at the
        ''' next start. Setting every value to itself first makes Save write the defaults.
        ''' </summary>
        Public Overrides Sub Save()
            For Each Eigenschaft As Global.System.Configuration.SettingsProperty In Properties
                Me(Eigenschaft.Name) = Me(Eigenschaft.Name)
            Next
            MyBase.Save()
        End Sub
    End Class
End Namespace
