' The form scans the local network and lists the devices it finds, with IP, hostname, MAC and
' payload per address. A click on the search button disables the controls and starts StarteIPSuche
' with the local web server address and the detailed-search checkbox. Fortschritt is then called
' from outside the form for each step. It counts filled entries in the shared IPDeviceList,
' rebuilds the list view when that count grows, and moves the progress bar by DeviceIPCounter.
' Once the counter reaches 253, it re-enables the controls and does a final rebuild that also
' shows "unknown" hosts.
Imports System.ComponentModel
Public Class FRM_DeviceExplorer

    '#################################################################################################################################################################
    '##
    '## Seite 'Geräte-Explorer'
    '##
    '## Zeigt alle im W-Lan vorhandenen IP-Adressen mit Hostnamen, Payload und MAC an. Dabei werden bis zu 255 Adressen gecheckt.
    '##
    '#################################################################################################################################################################

    Dim SuchLabelBezeichnung As String ' Zeile im Suchbutton an aktuelle Schriftsprache anpassen

#Region "Initialisieren"

    ''' <summary>
    ''' The same handler serves both the back picture and the title label, so clicking the title
    ''' also closes the form.
    ''' </summary>
    Private Sub PictureBox_Back_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox_Back.MouseDown, Label_Titel.MouseDown
        ' #### AUSSTIEG - Devices-Seite verlassen ####
        TouchBeep()
        Me.Close()

    End Sub

#End Region

#Region "Startpagina"

    ''' <summary>
    ''' Language texts are set first because SuchLabelBezeichnung is used later by the search button
    ''' and the progress label.
    ''' </summary>
    Private Sub FRM_DeviceExplorer_Load(sender As Object, e As EventArgs) Handles Me.Load

        SetSprache() ' Texte in die aktuell eingestellte Sprache übertragen

        ' Fensteposition an Hauptform anpassen
        Me.Left = Hauptform.Left
        Me.Top = Hauptform.Top

        Label_Count.Visible = False
        PanelProgressOuter.Visible = False

        'Buttons einrichten
        Hauptform.RoundButton(Button_StarteSuche, " ", " ")
        PanelProgressInner.Width = 0 ' Fortschrittsbalken

        ' An empty address setting leaves the screenshot menu item disabled, with a hint instead
        ' of a recipient.
        If My.Settings.ScreenShotEmail = "" Then
            SendScreenshotToXxxyourmailcomToolStripMenuItem.Enabled = False
            SendScreenshotToXxxyourmailcomToolStripMenuItem.Text = "Send Screenshot to (not defined in config_uno.txt)" 'Kontextmenustrip für Screenshot ist inaktiv
        Else
            SendScreenshotToXxxyourmailcomToolStripMenuItem.Text = "Send Screenshot to " & My.Settings.ScreenShotEmail
        End If

        With ListView_Devices

            .SuspendLayout()

            ' Clear removes columns as well as items, so the four columns are rebuilt on every
            ' load.
            .Clear()
            .Columns.Add("IP", 220, HorizontalAlignment.Left)
            .Columns.Add("Hostname / Device", 350, HorizontalAlignment.Left)
            .Columns.Add("MAC", 260, HorizontalAlignment.Left)
            .Columns.Add("Payload", 380, HorizontalAlignment.Left)

        End With

        ' Flag 0 shows whatever IPDeviceList holds now, but leaves out hosts named "unknown".
        DevicelistAktualisieren(0)

    End Sub

    ''' <summary>
    ''' Language 0 selects English and any other value German. SetSprache is called again when a
    ''' scan ends, to restore the button caption that the search click replaced.
    ''' </summary>
    Private Sub SetSprache()

        '####################################################################################################################################################
        '## alle Controls in der Sprache befüllen
        '####################################################################################################################################################

        If My.Settings.Language = 0 Then ' englisch
            Label_Titel.Text = "Device Explorer"
            CheckBox_deepSearch.Text = "more detailed search"
            Button_StarteSuche.Text = "Search all devices"
            SuchLabelBezeichnung = "searching"

        Else ' deutsch
            Label_Titel.Text = "Geräte Explorer"
            CheckBox_deepSearch.Text = "detaillierte Suche"
            Button_StarteSuche.Text = "Suche alle Geräte"
            SuchLabelBezeichnung = "suche"

        End If

    End Sub

#End Region

#Region "ContextmenuVerarbeitung"

    Private Sub ContextMenuStrip_Screenshots_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip_Screenshots.Opening

    End Sub

    Private Sub SendScreenshotToXxxyourmailcomToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendScreenshotToXxxyourmailcomToolStripMenuItem.Click

        ' Screenshot wird aktiv gemacht
        Screenshot(Me)

    End Sub

#End Region

#Region "Hauptverarbeitung"

    ''' <summary>
    ''' The button and checkbox stay disabled until Fortschritt sees DeviceIPCounter reach 253. The
    ''' notice box is shown before the scan starts.
    ''' </summary>
    Private Sub Button_StarteSuche_Click(sender As Object, e As EventArgs) Handles Button_StarteSuche.Click
        ' #### Suche aller Geräte / IP-Adressen ####

        ' Suchbutton inaktiv setzen
        Button_StarteSuche.Enabled = False
        CheckBox_deepSearch.Enabled = False
        Button_StarteSuche.Text = SuchLabelBezeichnung & " ..."

        ' Hinweis auf Suchdauer geben

        TouchBeep()
        If My.Settings.Language = 0 Then
            MsgboxOwn("Searching for all network devices may take up to 2 minutes.", "Device search", "OK", My.Resources.uhr, False) 'Hinweis 0-6
        Else
            MsgboxOwn("Die Suche nach allen Netzwerkgeräten kann bis zu 2 Minuten dauern.", "Gerätesuche", "OK", My.Resources.uhr, False) 'Hinweis 0-6
        End If

        ' globale Suche nach Geräten / Adressen im Netzwerk starten, zuerst aktuellen Stand für den Suchstart holen
        Globaltempcount = 0
        StarteIPSuche(LokaleWebServeradresse, CheckBox_deepSearch.Checked)

        'ab hier wird über eine Subrutine der Stand aktualisiert bzw. angezeigt

    End Sub

    ''' <summary>
    ''' Each call advances the animation, updates the list and progress bar, and detects the end of
    ''' the scan.
    ''' </summary>
    Public Sub Fortschritt()
        ' ##############################################################################################################
        ' ## Sub wird MDL_Hauptmodul.vb aus aufgerufen für Fortschrittsaktualisierung...
        ' ##############################################################################################################

        ' Label Animieren
        With Panel_point
            ' Panel_point moves 29 px per call and wraps to 701 once past 850, e.g. 822 -> 851 ->
            ' 701. Panel_punkt moves 17 px and wraps to 1088 once past 1130.
            .Left = .Left + 29
        End With
        If Panel_point.Left > 850 Then Panel_point.Left = 701
        With Panel_punkt
            .Left = .Left + 17
        End With
        If Panel_punkt.Left > 1130 Then Panel_punkt.Left = 1088

        ' Gefundene IP's ermitteln
        Dim count As Integer
        ' Only indices 1 to 255 are read, and index 0 is never used. "unknown" entries count here,
        ' although the list hides them until the final pass.
        For i = 1 To 256 - 1
            If IPDeviceList(i).HostName <> "" Then
                count += 1
            End If
        Next

        ' Devicelist aktualisieren
        If count > Globaltempcount Then
            DevicelistAktualisieren(0)
            Globaltempcount = count
        End If

        ' A counter of 100 gives "… 100/254" and a bar 400 px wide. DoEvents handles pending
        ' window messages so the form repaints during the scan.
        If DeviceIPCounter < 253 Then
            Label_Count.Text = SuchLabelBezeichnung & " " & DeviceIPCounter.ToString & "/254"
            PanelProgressInner.Width = DeviceIPCounter * 4
            Application.DoEvents() 'Bildaufbau erzwingen
        Else
            If My.Settings.Language = 0 Then
                Label_Count.Text = "finished 254/254"
            Else
                Label_Count.Text = "fertig 254/254"
            End If
            'Suchbutton aktiv setzen
            Button_StarteSuche.Enabled = True
            CheckBox_deepSearch.Enabled = True
            SetSprache()
            PanelProgressInner.Width = 0
            ' The final pass with flag 1 adds the "unknown" hosts in gray.
            DevicelistAktualisieren(1)
        End If
        Label_Count.Visible = True
        PanelProgressOuter.Visible = True

    End Sub

#End Region

#Region "Buttonverarbeitung"

    Private Sub StandardButtons_Paint(sender As Object, e As PaintEventArgs) Handles Button_StarteSuche.Paint
        Dim btn As Button = CType(sender, Button)
        Hauptform.FarbVerlauf(btn, e)
    End Sub

    ''' <summary>
    ''' The dark color set on mouse down is not reset, because the MouseUp handler is empty.
    ''' </summary>
    Private Sub ButtonDruecken(sender As Object, e As MouseEventArgs) Handles Button_StarteSuche.MouseDown
        Dim btn As Button = CType(sender, Button)
        btn.BackColor = Color.DarkSlateGray
    End Sub

    Private Sub ButtonLoslassen(sender As Object, e As MouseEventArgs) Handles Button_StarteSuche.MouseUp
    End Sub

    Private Sub PanelProgressInner_Paint(sender As Object, e As PaintEventArgs) Handles PanelProgressInner.Paint
        Hauptform.FarbVerlaufPanel(PanelProgressInner, e)
    End Sub

#End Region

#Region "ListVieweinträge"

    ''' <summary>
    ''' Empty hostnames are always skipped. With A_Flag 0 "unknown" hosts are hidden, and with 1
    ''' they are shown in gray.
    ''' </summary>
    Public Sub DevicelistAktualisieren(A_Flag As Integer)

        With ListView_Devices
            .SuspendLayout()
            .Items.Clear()
        End With


        For DevCounter = 1 To 256 - 1

            If IPDeviceList(DevCounter).HostName <> "" Then ' nur Einträge mit Hostnamen ausgeben

                ' The condition amounts to: the hostname is not "unknown", or A_Flag is 1.
                If (IPDeviceList(DevCounter).HostName <> "unknown") Or
                   (IPDeviceList(DevCounter).HostName = "unknown" And A_Flag = 1) Then 'Die Unbekannten erst bei Durchgabe 1

                    'ListViewItems hinzufügen
                    Dim Item As ListViewItem = ListView_Devices.Items.Add(IPDeviceList(DevCounter).IP)
                    ' Without this, per-sub-item ForeColor would be ignored and the item style
                    ' used for all columns.
                    Item.UseItemStyleForSubItems = False
                    Item.SubItems.Add(IPDeviceList(DevCounter).HostName)
                    Item.SubItems.Add(IPDeviceList(DevCounter).MAC)
                    Item.SubItems.Add(IPDeviceList(DevCounter).Response)

                    ' MAC und Response in grau darstellen
                    Item.SubItems(2).ForeColor = Color.DarkSlateGray
                    Item.SubItems(3).ForeColor = Color.DarkSlateGray

                    If IPDeviceList(DevCounter).HostName = "unknown" Then
                        ' IP, Hostname und MAC in grau darstellen
                        For z = 0 To 3 - 1
                            Item.SubItems(z).ForeColor = Color.DarkSlateGray
                        Next
                    End If

                End If

            End If

        Next

        ListView_Devices.ResumeLayout()

    End Sub

    Private Sub ListView_Devices_DoubleClick(sender As Object, e As EventArgs) Handles ListView_Devices.DoubleClick
        ' #### MAC des Eintrags anzeigen ###
        If ListView_Devices.SelectedItems.Count = 0 Then Exit Sub
        ' Sub-item 2 of the first selected row is the MAC. The check above returns early when a
        ' double-click leaves nothing selected.
        MsgBox(Me.ListView_Devices.SelectedItems(0).SubItems(2).Text)
    End Sub

#End Region

End Class
