Imports System.IO

Public Class MainFormTests

    <Fact>
    Public Sub StartShowsSavedValuesWithHuaweiSelected()
        Dim vorher As New FRM_Hauptform
        vorher.Show()
        vorher.TextBox_SSID.Text = "HomeNet"
        vorher.Close()
        Dim form As New FRM_Hauptform
        form.Show()
        Assert.Equal("HomeNet", form.TextBox_SSID.Text)
        Assert.Equal(Color.LightSkyBlue, form.Button_MenueHuawei.BackColor)
        form.Close()
    End Sub
End Class
