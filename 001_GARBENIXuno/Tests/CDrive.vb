''' <summary>
''' Gives each test a fresh start: the settings at their defaults and a fresh working folder laid
''' as the program's C: drive by stubs/cdrive.sh, made the current folder.
''' </summary>
Public Module CDrive
    Public Function Neu() As String
        GARBENIX.uno.My.MySettings.Default.Reset()
        Dim d = IO.Path.Combine(IO.Path.GetTempPath(), "garbenix-test-" & Guid.NewGuid().ToString("N"))
        Dim p = Process.Start(New ProcessStartInfo("bash", """" & IO.Path.Combine(RepoRoot, "stubs", "cdrive.sh") & """ """ & d & """") With {.UseShellExecute = False})
        p.WaitForExit()
        Environment.CurrentDirectory = d
        Return d
    End Function

    ''' <summary>The path of a file in c:/BOPVuno of the current working folder.</summary>
    Public Function Datei(name As String) As String
        Return IO.Path.Combine(Environment.CurrentDirectory, "c:", "BOPVuno", name)
    End Function
End Module
