Imports System.IO
Imports System.Reflection

''' <summary>
''' Gives each test a fresh working folder (tempconfig.dat and tempsim.dat land in the current
''' folder) and clears the values the program keeps in memory; raises protected control events.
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

    Public Sub Ausloesen(steuerelement As Control, methode As String, e As EventArgs)
        steuerelement.GetType().GetMethod(methode, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(steuerelement, {e})
    End Sub
End Module
