''' <summary>
''' The main window in demo mode: each job through its controls and timers.
''' </summary>
Public Class HauptformTests
    Implements IDisposable

    ''' <summary>
    ''' The shared settings object. CDrive.Neu resets it for each test, and the constructor sets
    ''' what the main window reads when it opens.
    ''' </summary>
    Private ReadOnly S As uno.My.MySettings = uno.My.Settings
    Private F As Hauptform

    Public Sub New()
        CDrive.Neu()
        ' A fresh, empty price cache: the timer's price query reads it instead of the internet.
        IO.File.WriteAllText("c:\BOPVuno\EPEX.json", "")
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        ' The window reads these when Zeige opens it, so tests change settings before calling
        ' Zeige.
        S.Datenquelle = 0 : S.Language = 0 : S.FensterModus = False : S.GOE_DATASOURCE = 0 : S.InfosMitteRechts = 2 : S.NOBEEP = True
        S.BatteryAvailable = True : S.SmartmeterAvailable = True : S.ShowRealHouseLoad = False : S.ScreenShotEmail = ""
        S.ButtonVerhalten_DCPower = 1 : S.ButtonVerhalten_BATT = 1 : S.ButtonVerhalten_YIELDS = 0
        AppUploadtimer = -1000 : UseKiosk = 1
    End Sub

    Private Sub Zeige()
        ' This is the project's default Hauptform instance, the same object My.Forms returns
        ' elsewhere; DoEvents then lets pending show and paint messages run.
        F = uno.My.MyProject.Forms.Hauptform
        F.Show()
        ' Ticks come only from the tests, so none starts a worker on its own.
        F.Timer_Werte.Enabled = False
        Application.DoEvents()
    End Sub

    Private Shared Function Maus(x As Integer, y As Integer) As MouseEventArgs
        ' A single left click at (x, y) with no wheel movement, for the mouse handlers raised
        ' through Ausloesen.
        Return New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
    End Function

    <Fact>
    Public Sub Knoepfe_oeffnen_die_Seiten()
        Zeige()
        F.ButtonStatus.PerformClick()
        F.ButtonREPORTS.PerformClick()
        F.ButtonSMARTHOME.PerformClick()
        Application.DoEvents()
        With uno.My.MyProject.Forms
            Assert.True(.FRM_Status.Visible And .FRM_Reports.Visible And .FRM_Smarthome.Visible)
        End With
    End Sub

    <Fact>
    Public Sub Kacheln_folgen_dem_Takt_und_wechseln_die_Ansicht()
        Zeige()
        ' One tick of Timer_Werte fills the tiles; in de-DE the DC tile then reads "1,223".
        Ausloesen(F.Timer_Werte, "OnTick")
        Assert.Equal(FormatNumber(1.223, 3), F.ButtonDC.Text)
        ' Each click moves its tile to the next view and saves the choice. DC goes from 1 to 2,
        ' battery wraps from 1 to 0 and yields goes from 0 to 1. Reload reads these back from the
        ' saved settings, not from memory.
        F.ButtonDC.PerformClick()
        F.ButtonBatt.PerformClick()
        F.ButtonToday.PerformClick()
        Assert.Equal({"To Battery", FormatNumber(3.968, 3), "Total yield", FormatNumber(46.0, 2)}, {F.ButtonBatt.Tag, F.ButtonBatt.Text, F.ButtonToday.Tag, F.ButtonToday.Text})
        S.Reload()
        Assert.Equal({2, 0, 1}, {S.ButtonVerhalten_DCPower, S.ButtonVerhalten_BATT, S.ButtonVerhalten_YIELDS})
    End Sub

    <Fact>
    Public Sub Druck_dunkelt_und_gibt_die_Laufzeitfarbe_zurueck()
        S.GOE_MANUAL_SWITCH_OVERRIDE = 2
        Zeige()
        F.ShowButton_GOE()
        Ausloesen(F.ButtonGOE, "OnMouseDown", Maus(5, 5))
        Assert.Equal(Color.DarkSlateGray, F.ButtonGOE.BackColor)
        Ausloesen(F.ButtonGOE, "OnMouseUp", Maus(5, 5))
        Assert.Equal(Color.MediumSeaGreen, F.ButtonGOE.BackColor)
        Dim Bild As New Bitmap(F.ButtonStatus.Width, F.ButtonStatus.Height)
        F.ButtonStatus.DrawToBitmap(Bild, New Rectangle(Point.Empty, Bild.Size))
        ' The button's upper and lower rows must differ, so it is not drawn in a single flat
        ' colour.
        Assert.NotEqual(Bild.GetPixel(30, 15), Bild.GetPixel(30, Bild.Height - 15))
    End Sub

    <Fact>
    Public Sub Mitte_rechts_wechselt_die_Ansicht_und_die_Pfeile_laufen()
        Zeige()
        ' With InfosMitteRechts 2 the window opens on the surplus panel.
        Assert.True(F.Panel_Sureplus.Visible)
        Ausloesen(F.Label_SP, "OnClick")
        Assert.True(F.Panel_Grafik.Visible And Not F.Panel_Sureplus.Visible)
        Dim Start As Integer = F.Pfeil_DC_HOUSE.Left
        Ausloesen(F.Timer_Aktualisierung, "OnTick")
        ' One tick of Timer_Aktualisierung moves the arrow 10 pixels to the right.
        Assert.Equal(Start + 10, F.Pfeil_DC_HOUSE.Left)
        Ausloesen(F.Pfeil_DC_HOUSE, "OnClick")
        Assert.True(F.Panel_Leistungsbalken.Visible And Not F.Panel_Grafik.Visible)
    End Sub

    <Fact>
    Public Sub Wallboxfeld_schaltet_wie_die_App()
        Using Box As New Geraet("get /api/set {}")
            S.GOE_DATASOURCE = 1 : S.GOE_IP = Box.Adresse : S.GOE_MAXAMPERE = 16 : S.GOE_LIMITTO1Phase = False : S.GOE_FRC = False : S.GOE_MANUAL_SWITCH_OVERRIDE = 0
            Zeige()
            ' The expected requests, in order: off sends frc=1, and on sends 16 A with psm 2. Up
            ' at the 16 A maximum sends 16 again, down sends 15, and one phase less sends psm 1.
            F.ButtonGOE.PerformClick()
            Assert.True(F.Panel_Goe.Visible)
            F.Button_Goe_off.PerformClick()
            Assert.Equal(Color.Gray, F.ButtonGOE.BackColor)
            F.Button_Goe_on.PerformClick()
            For Each Pfeil In {F.PfeilGOEAmpUp, F.PfeilGOEAmpDown, F.PfeilGOEPhasesDown}
                Ausloesen(Pfeil, "OnClick")
            Next
            Assert.Equal({"15 Ampere", "1 Phase"}, {F.Label_Goe_Amps.Text, F.Label_Goe_Phases.Text})
            Assert.Equal({"/api/set?frc=1", "/api/set?psm=2&amp=16&frc=0", "/api/set?psm=2&amp=16&frc=0", "/api/set?psm=2&amp=15&frc=0", "/api/set?psm=1&amp=15&frc=0"}, Box.Anfragen)
            BOPVAPPDATA = "GOEAUTO"
            ' The app message GOEAUTO, passed to the completion handler, returns the override to 0
            ' and colours the button DodgerBlue.
            BGW_BOPVAPP_RunWorkerCompleted(Nothing, Nothing)
            Assert.Equal({0, Color.DodgerBlue.ToArgb}, {S.GOE_MANUAL_SWITCH_OVERRIDE, F.ButtonGOE.BackColor.ToArgb})
            Ausloesen(F.PictureBox_Back, "OnClick")
            Assert.False(F.Panel_Goe.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Fenster_wandert_mit_dem_Titel_und_merkt_sich_den_Platz()
        S.FensterModus = True : S.FensterLeft = 20 : S.FensterTop = 30
        Zeige()
        ' Dragging the title from (10, 10) to (15, 12) moves the window by 5 and 2 pixels, from
        ' 20, 30 to 25, 32. Closing saves that position to the settings.
        Ausloesen(F.Label_Titel, "OnMouseDown", Maus(10, 10))
        Ausloesen(F.Label_Titel, "OnMouseMove", Maus(15, 12))
        F.Close()
        S.Reload()
        Assert.Equal({25, 32}, {S.FensterLeft, S.FensterTop})
    End Sub

    <Fact>
    Public Sub Sprache_aus_den_Einstellungen_und_Stundenpreise()
        Zeige()
        S.Language = 1
        F.Timer_SpracheNachSettings.Enabled = True
        ' After this single tick the timer has switched itself off, as asserted below.
        Ausloesen(F.Timer_SpracheNachSettings, "OnTick")
        Ausloesen(F.Timer_Werte, "OnTick")
        Assert.Equal({"Einstellungen", "DC Leistung"}, {F.ButtonSettings.Text, F.ButtonDC.Tag})
        Assert.False(F.Timer_SpracheNachSettings.Enabled)
        Assert.Same(F.ContextMenuStrip_EPEX, F.ButtonGrid.ContextMenuStrip)
        Using d As New DialogCatcher
            F.ToolStripMenuItem_Hourly.PerformClick()
            Assert.Contains("EPEX", d.AllText)
        End Using
    End Sub

    <Fact>
    Public Sub Kiosk_nur_mit_zweitem_Bildschirm_und_mit_dem_Takt()
        S.BalconyName1 = ""
        Zeige()
        Dim Kiosk = uno.My.MyProject.Forms.FRM_Kiosk
        ' The kiosk window opens by itself only when more than one screen is present.
        Assert.Equal(Screen.AllScreens.Length > 1, Kiosk.Visible)
        UseKiosk = 0
        Kiosk.Show()
        Application.DoEvents()
        ' The kiosk refreshes at slot 1 of Zehnertimer, before the tick moves the demo values on.
        Ausloesen(F.Timer_Werte, "OnTick")
        ' Resetting Zehnertimer before the second tick lets that tick reach the kiosk refresh, so
        ' the label shows the first tick's "1,223 kW".
        Zehnertimer = 0
        Ausloesen(F.Timer_Werte, "OnTick")
        Assert.Equal(FormatNumber(1.223, 3) & " kW", Kiosk.Label_ErtragMonatWert.Text)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList copies the open forms first, because closing a form removes it from
        ' Application.OpenForms during the loop.
        For Each Fenster As Form In Application.OpenForms.Cast(Of Form).ToList()
            Fenster.Close()
        Next
    End Sub
End Class
