Imports System.IO

''' <summary>
''' Gives each test a fresh working folder (tempconfig.dat and tempsim.dat land in the current
''' folder) and clears the values the program keeps in memory.
''' </summary>
Public Module MiniOrdner
    Public Function Neu() As String
        Dim ordner = Path.Combine(Path.GetTempPath(), "garbenix-mini-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(ordner)
        Environment.CurrentDirectory = ordner
        ConfigDaten = New Config_struct(1) {}
        SimDaten = New SIM_struct(3) {}
        Return ordner
    End Function
End Module
