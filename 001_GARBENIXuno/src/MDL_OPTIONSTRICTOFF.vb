''' <summary>
''' Builds the InstallierterProzessor text from three parts: the first processor name WMI reports,
''' the logical processor count and the primary screen size.
''' </summary>
Module MDL_OPTIONSTRICTOFF

    Sub ErmittleProzessorTyp()
        Dim anzahlProzessoren As Integer = 0


        anzahlProzessoren = Environment.ProcessorCount

        ' These variables are untyped and late-bound, so prozessor.Name compiles only with Option
        ' Strict Off.
        Dim instanz
        Dim prozessor
        Dim strProzessor As String = ""

        ' Wenn das Prozessor Objekt existiert, den ersten Prozessornamen lesen.
        Try

            instanz = GetObject("winmgmts:").InstancesOf("Win32_Processor")
            If Err.Number = 0 Then
                For Each prozessor In instanz

                    strProzessor = prozessor.Name
                    Exit For
                Next prozessor
                instanz = Nothing
            End If

        Catch
        End Try

        InstallierterProzessor = strProzessor & " (" & anzahlProzessoren.ToString & " Kerne)"

        'ueberterdische Begriffe entfernen
        strProzessor = strProzessor.Replace("Intel(R)", "")
        strProzessor = strProzessor.Replace("Core(TM)", "")
        ' With 4 processors and a 1920 by 1080 screen, the text ends in " 4 Cores | 1920*1080". If
        ' WMI threw, the name part is empty.
        InstallierterProzessor = strProzessor & " " & anzahlProzessoren.ToString & " Cores | " & My.Computer.Screen.Bounds.Width.ToString & "*" & My.Computer.Screen.Bounds.Height.ToString


    End Sub

End Module
