' Sets the caption of every text-bearing control on this smart home button editor to English when
' My.Settings.Language is 0 and to German otherwise. The setting is read once per call, so the
' texts change only when this method runs again. Each assignment dereferences a form control, so
' the controls must already exist when it is called.
Partial Class FRM_Smarthome
    Inherits System.Windows.Forms.Form

    Private Sub SetSprache()
        ' Only exactly 0 selects English; any other stored value, such as 1 or 2, falls through to
        ' German.
        If My.Settings.Language = 0 Then ' English Sprache
            Label_EditTitle.Text = "Edit Smart Home Button No. 1"
            LabelPreview.Text = "Button Preview"
            LabelDevType.Text = "Device Type:"
            ' vbCrLf breaks the caption so "Shelly-" and "Channel:" sit on two lines.
            LabelShellyChannel.Text = "Shelly-" & vbCrLf & "Channel:"
            Label_IP.Text = "IP-Address / URL:"
            LabelLargeText.Text = "Button large Text:"
            LabelSmallText.Text = "Button small Text:"
            LabelForURLButtonsOnly.Text = "(For URL Buttons only)"
            CheckBox_ShowTemp.Text = "Show Temperature"
            CheckBox_ShowSM.Text = "Show Smartmeter"
            ' Both large-label checkboxes get the same caption, so their captions alone do not
            ' tell them apart.
            CheckBox_ShowTempBig.Text = "LARGE Label"
            CheckBox_ShowSMBig.Text = "LARGE Label"
            CheckBox_activate.Text = "Activate Button"
            CheckBox_Switchingvorbidden.Text = "Switching disabled"
            LabelButtonIcon.Text = "Button Icon:"
            LabelButtonColor.Text = "Button Color:"
            ' The GARBENIX.app labels read identically in both branches.
            LabelWebserverName.Text = "GARBENIX.app Name:"
            LabelWebserverTemp.Text = "GARBENIX.app Temp.:"
            ButtonTestAndSave.Text = "Test & Save"
            ButtonSave.Text = "Close Editor"
            EditButtonToolStripMenuItem.Text = "Edit Smart Home Button"
        Else ' Deutsche Sprache
            Label_EditTitle.Text = "Bearbeite Smart Home Button Nr. 1"
            LabelPreview.Text = "Button Vorschau"
            LabelDevType.Text = "Gerätetype:"
            LabelShellyChannel.Text = "Shelly-" & vbCrLf & "Kanal:"
            Label_IP.Text = "IP-Adresse / URL:"
            LabelLargeText.Text = "Button großer Text:"
            LabelSmallText.Text = "Button kleiner Text:"
            LabelForURLButtonsOnly.Text = "(nur für URL Buttons)"
            CheckBox_ShowTemp.Text = "Zeige Temperatur"
            CheckBox_ShowSM.Text = "Zeige Smartmeter"
            CheckBox_ShowTempBig.Text = "GROSSE Beschriftung"
            CheckBox_ShowSMBig.Text = "GROSSE Beschriftung"
            CheckBox_activate.Text = "Aktiviere Button"
            CheckBox_Switchingvorbidden.Text = "Kein Schalten"
            LabelButtonIcon.Text = "Button Icon:"
            LabelButtonColor.Text = "Button Farbe:"
            LabelWebserverName.Text = "GARBENIX.app Name:"
            LabelWebserverTemp.Text = "GARBENIX.app Temp.:"
            ButtonTestAndSave.Text = "Test & Speichern"
            ButtonSave.Text = "Schließe Editor"
            EditButtonToolStripMenuItem.Text = "Bearbeite Smart Home Button"
        End If
    End Sub

End Class
