Imports System.IO

Public Class MainFormTests

    Public Sub New()
        MiniOrdner.Neu()
    End Sub

    ''' <summary>
    ''' CR characters are removed, trailing LFs trimmed and the text split on LF, so "a\r\nb\r\n"
    ''' gives {"a","b"}, and the RichTextBox text and the file compare line by line whatever the
    ''' line endings.
    ''' </summary>
    Private Function Zeilen(text As String) As String()
        Return text.Replace(vbCr, "").TrimEnd(ChrW(10)).Split(ChrW(10))
    End Function

    <Fact>
    Public Sub StartShowsLastSessionValuesWithHuaweiSelected()
        ConfigDaten(1).wifi_ssid = "HomeNet"
        ConfigDaten(1).Fronius_IP = "127.0.0.1"
        SchreibeTempConfig()
        ' With memory cleared, the form can show these values only from the tempconfig file
        ' written just before.
        ConfigDaten = New Config_struct(1) {}
        Dim form As New FRM_Hauptform
        form.Show()
        Assert.Equal("HomeNet", form.TextBox_SSID.Text)
        Assert.Equal("127.0.0.1", form.TextBox_FroniusIP.Text)
        ' Huawei is the selection on start, which shows as a LightSkyBlue menu button and a
        ' visible Huawei panel.
        Assert.Equal(Color.LightSkyBlue, form.Button_MenueHuawei.BackColor)
        Assert.True(form.Panel_Huawei.Visible)
        form.Close()
    End Sub

    <Fact>
    Public Sub PreviewBuildsHuaweiFroniusAndClientConfigFromTheFields()
        Dim form As New FRM_Hauptform
        form.Show()
        form.TextBox_SSID.Text = "HomeNet"
        form.TextBox_IPPart1.Text = "127" : form.TextBox_IPPart2.Text = "0" : form.TextBox_IPPart3.Text = "0" : form.TextBox_IPPart4.Text = "1"
        form.CheckBox_Luna.Checked = True
        form.Button_Preview.PerformClick()
        Assert.True(form.RichTextBox1.Visible)
        Assert.Contains("Huawei SUN2000", form.RichTextBox1.Text)
        Assert.Contains("IPPart4=1", form.RichTextBox1.Text)
        Assert.Contains("ssid=HomeNet", form.RichTextBox1.Text)
        Assert.Contains("LUNA2000=1", form.RichTextBox1.Text)
        form.Button_MenueFronius.PerformClick()
        form.TextBox_FroniusIP.Text = "127.0.0.1"
        form.Button_Preview.PerformClick()
        Assert.Contains("Fronius GEN24", form.RichTextBox1.Text)
        Assert.Contains("FRONIUS_API_IP=127.0.0.1", form.RichTextBox1.Text)
        Assert.Contains("FRONIUS_BATTERY_AVAILABLE=1", form.RichTextBox1.Text)
        ' Once a server address is set, the preview turns into a client config that carries
        ' FromServer.
        form.TextBox_ServerIP.Text = "127.0.0.2"
        form.Button_Preview.PerformClick()
        Assert.Contains("client mode", form.RichTextBox1.Text)
        Assert.Contains("FromServer=127.0.0.2", form.RichTextBox1.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub PreviewWarnsOfMissingInverterAddress()
        Dim form As New FRM_Hauptform
        form.Show()
        Using d As New DialogCatcher
            form.Button_Preview.PerformClick()
            ' AllText joins every captured dialog, so the check does not depend on how many
            ' dialogs opened or in what order.
            Assert.Contains("Huawei Dongle IP-address missing!", d.AllText)
            ' The preview is still built after the warning.
            Assert.Contains("Huawei SUN2000", form.RichTextBox1.Text)
            form.Button_MenueFronius.PerformClick()
            form.Button_Preview.PerformClick()
            Assert.Contains("Fronius API IP-address missing!", d.AllText)
        End Using
        form.Close()
    End Sub

    <Fact>
    Public Sub SaveWritesThePreviewedConfigToTheChosenFile()
        Dim form As New FRM_Hauptform
        form.Show()
        form.Button_MenueFronius.PerformClick()
        form.TextBox_FroniusIP.Text = "127.0.0.1"
        ' A full path inside the test folder makes the dialog's file and the relative checks below
        ' refer to the same file.
        form.SaveFileDialog1.FileName = Path.GetFullPath("sd-card.txt")
        ' Cancel answers the save dialog, so no file may appear; the OK answer below presses the
        ' dialog's own accept button.
        Using New DialogCatcher(DialogResult.Cancel)
            form.Button_Save.PerformClick()
        End Using
        Assert.False(File.Exists("sd-card.txt"))
        Using New DialogCatcher
            form.Button_Save.PerformClick()
        End Using
        Assert.Equal(Zeilen(form.RichTextBox1.Text), Zeilen(File.ReadAllText("sd-card.txt")))
        Assert.Contains("FRONIUS_API_IP=127.0.0.1", File.ReadAllText("sd-card.txt"))
        form.Close()
    End Sub

    <Fact>
    Public Sub ClosingKeepsTheValuesForTheNextStart()
        Dim vorher As New FRM_Hauptform
        vorher.Show()
        vorher.TextBox_SSID.Text = "HomeNet"
        vorher.TextBox_IP_Balkon.Text = "127.0.0.1"
        vorher.TrackBar_Brightness.Value = 120
        ' Closing writes tempconfig.dat, and the next form, with memory cleared, must restore the
        ' text fields and the brightness from it.
        vorher.Close()
        Assert.True(File.Exists("tempconfig.dat"))
        ConfigDaten = New Config_struct(1) {}
        Dim form As New FRM_Hauptform
        form.Show()
        Assert.Equal("HomeNet", form.TextBox_SSID.Text)
        Assert.Equal("127.0.0.1", form.TextBox_IP_Balkon.Text)
        Assert.Equal(120, form.TrackBar_Brightness.Value)
        form.Close()
    End Sub
End Class
