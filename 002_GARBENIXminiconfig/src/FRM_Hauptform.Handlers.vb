' Handles the form's events: buttons that query network devices over HTTP and show their replies,
' a temperature test that fills five status labels, and control events that keep unit labels and a
' computed charging power up to date. Device URLs are built from IP text boxes, and each combo
' box's selected text picks the endpoint by looking for a digit followed by a space. Replies come
' back as strings from RendaLia.BODownloadGETJSON, and JavaScriptSerializer parses them wherever a
' power value is needed. MyStrom_status maps a numeric switch type to an endpoint for several
' buttons, and BerechneChargingMode is the recalculation shared by the charger controls.
Imports System.Web.Script.Serialization

Partial Public Class FRM_Hauptform
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Dispose still runs if disposing the component
        ' container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.

#Region "Aktion Buttons"
    ''' <summary>
    ''' Reads the current power of one or two switches and shows both values with the raw replies.
    ''' Any connection error ends the handler before the summary is shown, so a failure on switch 2
    ''' also hides the result of switch 1.
    ''' </summary>
    Private Sub Button_TestBalcony_Click(sender As Object, e As EventArgs) Handles Button_TestBalcony.Click

        Dim Antwort_Schalter As String
        Dim Antwort_Schalter2 As String = ""
        Dim EnergieFluss As Double
        Dim EnergieFluss2 As Double

        ' Contains("0 ") selects the /rpc endpoint, which reports "apower". Every other selection
        ' uses /meter/0, which reports "power". Only the rpc branch also rejects a reply that is
        ' exactly "500".
        If ComboBox_BalkonyType.Text.Contains("0 ") Then

            Antwort_Schalter = RendaLia.BODownloadGETJSON("http://" & TextBox_IP_Balkon.Text & "/rpc/Switch.GetStatus?id=0")
            If Antwort_Schalter.Contains("(404)") Or Antwort_Schalter.Contains("ERROR") Or Antwort_Schalter = "500" Then
                MessageBox.Show("Connection Error Switch 1" & vbNewLine & vbNewLine & Antwort_Schalter, "Connection Error Switch 1", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            Dim javaScriptSerializer As JavaScriptSerializer = New JavaScriptSerializer()
            ' The reply is parsed into a dictionary of its top-level JSON fields. A missing
            ' "apower" or "power" key makes the Dictionary lookup throw KeyNotFoundException.
            Dim dictObject = javaScriptSerializer.Deserialize(Of Dictionary(Of Object, Object))(Antwort_Schalter)
            ' The sign is inverted here but not in the meter branch. For example, apower 350 gives
            ' EnergieFluss -350, shown as "-350,00 W" or "-350.00 W" depending on culture.
            EnergieFluss = CDbl(dictObject("apower")) * -1

        Else
            Antwort_Schalter = RendaLia.BODownloadGETJSON("http://" & TextBox_IP_Balkon.Text & "/meter/0")
            If Antwort_Schalter.Contains("(404)") Or Antwort_Schalter.Contains("ERROR") Then
                MessageBox.Show("Connection Error Switch 1" & vbNewLine & vbNewLine & Antwort_Schalter, "Connection Error Switch 1", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            Dim javaScriptSerializer As JavaScriptSerializer = New JavaScriptSerializer()
            Dim dictObject = javaScriptSerializer.Deserialize(Of Dictionary(Of Object, Object))(Antwort_Schalter)
            EnergieFluss = dictObject("power")
        End If

        ' The second switch is queried only when its IP box is not empty. Otherwise EnergieFluss2
        ' stays 0 and Antwort_Schalter2 stays "", and the summary shows them that way.
        If TextBox_IP_Balkon2.Text <> "" Then
            If ComboBox_BalkonyType2.Text.Contains("0 ") Then
                Antwort_Schalter2 = RendaLia.BODownloadGETJSON("http://" & TextBox_IP_Balkon2.Text & "/rpc/Switch.GetStatus?id=0")
                If Antwort_Schalter2.Contains("(404)") Or Antwort_Schalter2.Contains("ERROR") Or Antwort_Schalter2 = "500" Then
                    MessageBox.Show("Connection Error Switch 2" & vbNewLine & vbNewLine & Antwort_Schalter2, "Connection Error Switch 2", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                Dim javaScriptSerializer As JavaScriptSerializer = New JavaScriptSerializer()
                Dim dictObject = javaScriptSerializer.Deserialize(Of Dictionary(Of Object, Object))(Antwort_Schalter2)
                EnergieFluss2 = CDbl(dictObject("apower")) * -1
            Else
                Antwort_Schalter2 = RendaLia.BODownloadGETJSON("http://" & TextBox_IP_Balkon2.Text & "/meter/0")
                If Antwort_Schalter2.Contains("(404)") Or Antwort_Schalter2.Contains("ERROR") Then
                    MessageBox.Show("Connection Error Switch 2" & vbNewLine & vbNewLine & Antwort_Schalter2, "Connection Error Switch 2", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                Dim javaScriptSerializer As JavaScriptSerializer = New JavaScriptSerializer()
                Dim dictObject = javaScriptSerializer.Deserialize(Of Dictionary(Of Object, Object))(Antwort_Schalter2)
                EnergieFluss2 = dictObject("power")
            End If
        End If

        MessageBox.Show("The connection to the Shelly Switch was successfully established." & vbNewLine & vbNewLine & "Determined energy flow Switch 1: " & FormatNumber(EnergieFluss, 2) & " W" & vbNewLine & "Determined energy flow Switch 2: " & FormatNumber(EnergieFluss2, 2) & " W" & vbNewLine & vbNewLine & Antwort_Schalter & vbNewLine & vbNewLine & Antwort_Schalter2, "Connection Status", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' The checks are separate Ifs that use Contains rather than a prefix test, so a text that
    ''' holds more than one pattern would run more than one query. Selection "2 " maps to switch
    ''' type 3, and "3 " maps to type 2.
    ''' </summary>
    Private Sub Button_TestClient_Click(sender As Object, e As EventArgs) Handles Button_TestClient.Click

        Dim Antwort_Server As String

        'ESP32 Variante...
        If ComboBox_ServerType.Text.Contains("0 ") Then
            Antwort_Server = mdl_hauptmodul.HoleDatenVomGARBENIXMini(TextBox_ServerIP.Text)
            MessageBox.Show(Antwort_Server, "Results from the GARBENIX.mini Server", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        'Shelly Plug  oder PRO 1PM
        If ComboBox_ServerType.Text.Contains("1 ") Then
            Antwort_Server = MyStrom_status(1, TextBox_ServerIP.Text)
            MessageBox.Show(Antwort_Server, "Results from the Shelly Plug", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        'Shelly PRO 4 MP  oder PLUS Plug S
        If ComboBox_ServerType.Text.Contains("2 ") Then
            Antwort_Server = MyStrom_status(3, TextBox_ServerIP.Text)
            MessageBox.Show(Antwort_Server, "Results from the Shelly PRO 4 MP or Shelly PLUS Plug S", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        'MyStrom
        If ComboBox_ServerType.Text.Contains("3 ") Then
            Antwort_Server = MyStrom_status(2, TextBox_ServerIP.Text)
            MessageBox.Show(Antwort_Server, "Results from the myStrom Switch", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Returns the raw reply string, or a hint text for any type other than 1, 2 or 3. Type 1 reads
    ''' /meter/0, type 2 reads /report and type 3 reads the rpc switch status.
    ''' </summary>
    Public Function MyStrom_status(ArtDesSwitches As Integer, IP As String) As String
        If ArtDesSwitches = 2 Then
            Return RendaLia.BODownloadGETJSON("http://" & IP & "/report")
        ElseIf ArtDesSwitches = 1 Then
            Return RendaLia.BODownloadGETJSON("http://" & IP & "/meter/0")
        ElseIf ArtDesSwitches = 3 Then
            Return RendaLia.BODownloadGETJSON("http://" & IP & "/rpc/Switch.GetStatus?id=0")
        Else
            Return "please select server type"
        End If
    End Function
#End Region

#Region "Sureplus Funktionen"

    ''' <summary>
    ''' Shows the raw reply from the device chosen in ComboBox_SureplusType. Nothing is parsed here.
    ''' </summary>
    Private Sub Button_SP_Test_Click(sender As Object, e As EventArgs) Handles Button_SP_Test.Click

        Dim Antwort_Server As String

        'Shelly Plug  oder PRO 1PM
        If ComboBox_SureplusType.Text.Contains("0 ") Then
            Antwort_Server = MyStrom_status(1, TextBox_SureplusIP.Text)
            MessageBox.Show(Antwort_Server, "Results from the Shelly Plug", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        'MyStrom
        If ComboBox_SureplusType.Text.Contains("1 ") Then
            Antwort_Server = MyStrom_status(2, TextBox_SureplusIP.Text)
            MessageBox.Show(Antwort_Server, "Results from the myStrom Switch", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        'go-eCharger
        If ComboBox_SureplusType.Text.Contains("2 ") Then
            ' The filter parameter limits the status reply to the listed fields.
            Antwort_Server = RendaLia.BODownloadGETJSON("http://" & TextBox_SureplusIP.Text & "/api/status?filter=amp,psm,frc,fna,modelStatus,car,err")
            MessageBox.Show(Antwort_Server, "Results from the GARBENIX.mini Server", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

#End Region

#Region "Temperatur Funktionen"

    ''' <summary>
    ''' Runs the sensor check after LadeDatenVonForm and shows a wait cursor while it runs. A
    ''' reading of exactly 99 is treated as a failed sensor.
    ''' </summary>
    Private Sub Button_TestTemperatur_Click(sender As Object, e As EventArgs) Handles Button_TestTemperatur.Click

        Me.Cursor = Cursors.WaitCursor
        LadeDatenVonForm()

        ' All five labels are reset first, so a label that the later code does not set would still
        ' show "..." rather than an old value.
        Label_Status1.Text = "..."
        Label_Status2.Text = "..."
        Label_Status3.Text = "..."
        Label_Status4.Text = "..."
        Label_Status5.Text = "..."

        CheckTemperatureSensors()

        If SensorTemperature(1) = 99 Then
            Label_Status1.Text = "Error"
        Else
            Label_Status1.Text = FormatNumber(SensorTemperature(1), 2) & " " & ChrW(176) & "C"
        End If

        If SensorTemperature(2) = 99 Then
            Label_Status2.Text = "Error"
        Else
            Label_Status2.Text = FormatNumber(SensorTemperature(2), 2) & " " & ChrW(176) & "C"
        End If

        If SensorTemperature(3) = 99 Then
            Label_Status3.Text = "Error"
        Else
            Label_Status3.Text = FormatNumber(SensorTemperature(3), 2) & " " & ChrW(176) & "C"
        End If

        If SensorTemperature(4) = 99 Then
            Label_Status4.Text = "Error"
        Else
            Label_Status4.Text = FormatNumber(SensorTemperature(4), 2) & " " & ChrW(176) & "C"
        End If

        If SensorTemperature(5) = 99 Then
            Label_Status5.Text = "Error"
        Else
            Label_Status5.Text = FormatNumber(SensorTemperature(5), 2) & " " & ChrW(176) & "C"
        End If

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub RichTextBox1_TextChanged(sender As Object, e As EventArgs) Handles RichTextBox1.TextChanged

    End Sub

    ''' <summary>
    ''' Hides the preview text box together with the button that closes it.
    ''' </summary>
    Private Sub Button_ClosePreview_Click(sender As Object, e As EventArgs) Handles Button_ClosePreview.Click
        RichTextBox1.Visible = False
        Button_ClosePreview.Visible = False
    End Sub


#End Region

#Region "Button, Checkboxen usw."

    ''' <summary>
    ''' The first block is always overwritten by the second one, so the working-mode text alone
    ''' decides the final unit labels. Choosing type "2 " sets that text to "1 Battery SOC (%)", so
    ''' the labels end up as "%".
    ''' </summary>
    Private Sub ComboBox_SureplusType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_SureplusType.SelectedIndexChanged
        'Wenn der go-eCharger ausgewaehlt wird...
        If ComboBox_SureplusType.Text.Contains("2 ") Then
            ComboBox_SurePlusWorkingMode.Text = "1 Battery SOC (%)"

            labelProz1.Text = "%"
            LabelProz2.Text = "%"
        Else
            labelProz1.Text = "kw"
            LabelProz2.Text = "kw"
        End If
        'Wenn die Ladung mit SOC statt Energiefluss passiert, muessen Prozentzeichen angezeigt werden.
        If ComboBox_SurePlusWorkingMode.Text.Contains("1 Batt") Then
            labelProz1.Text = "%"
            LabelProz2.Text = "%"
        Else
            labelProz1.Text = "kw"
            LabelProz2.Text = "kw"
        End If
        ' Refreshes the charging-power label after the selection changes.
        BerechneChargingMode()
    End Sub

    Private Sub ComboBox_SurePlusWorkingMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_SurePlusWorkingMode.SelectedIndexChanged
        'Wenn die Ladung mit SOC statt Energiefluss passiert, muessen Prozentzeichen angezeigt werden.
        If ComboBox_SurePlusWorkingMode.Text.Contains("1 Batt") Then
            labelProz1.Text = "%"
            LabelProz2.Text = "%"
        Else
            labelProz1.Text = "kw"
            LabelProz2.Text = "kw"
        End If
    End Sub

#End Region

#Region "go-e Charger"
    Private Sub NumericUpDown_goeampere_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_goeampere.ValueChanged
        BerechneChargingMode()
    End Sub

    Private Sub RadioButton_goe1ph_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_goe1ph.CheckedChanged
        BerechneChargingMode()
    End Sub

    Private Sub RadioButton_goe3ph_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_goe3ph.CheckedChanged
        BerechneChargingMode()
    End Sub

    Private Sub CheckBox_goefrc_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_goefrc.CheckedChanged
        BerechneChargingMode()
    End Sub

    ''' <summary>
    ''' Power is 230 W per ampere on one phase, or 690 W (three times 230) per ampere on three
    ''' phases. For example, 16 A on three phases gives 11040 W, shown as "= 11.040 kW" with three
    ''' decimals. If neither radio button is checked, the result is 0. The frc checkbox calls this
    ''' method but does not enter the calculation.
    ''' </summary>
    Public Sub BerechneChargingMode()
        Dim ChargingPower As Double = 0

        If RadioButton_goe1ph.Checked = True Then
            ChargingPower = 230 * NumericUpDown_goeampere.Value
        End If

        If RadioButton_goe3ph.Checked = True Then
            ChargingPower = 690 * NumericUpDown_goeampere.Value
        End If

        Label_LadeLeistung.Text = "= " & FormatNumber((ChargingPower / 1000), 3) & " kW"


    End Sub

#End Region

    'Parameter uebertragen
    Private Sub Button_Transfer_Click(sender As Object, e As EventArgs) Handles Button_Transfer.Click
        ' ShowDialog blocks this form until FRM_Comport is closed.
        FRM_Comport.ShowDialog()
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub

    ''' <summary>
    ''' Only a right-click asks for the code. A cancelled InputBox returns an empty string, which
    ''' never matches.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim AdminCode = InputBox("Admincode:", "Admincode")

            ' An exact match opens FRM_Fronius without blocking this form.
            If AdminCode = "213819737111" Then
                FRM_Fronius.Show()
            End If

        End If
    End Sub

End Class
