''' <summary>
''' Lets the user set simulated readings for three inverter entries (SOC, grid, load and PV power,
''' total and daily energy) with track bars, and sends one entry at a time to a simulator web
''' service. On load, stored values in SimDaten are read via LadeTempSIM, adjusted, and copied into
''' the track bars, whose labels are then filled. Each save button passes its entry number to
''' SendeSim. SendeSim writes all three track bar rows back into SimDaten, persists them with
''' SchreibeTempSIM, and only then builds and sends the GET request for the chosen entry. The scroll
''' handlers keep the value labels in step with the bars.
''' </summary>
Public Class FRM_Fronius
    Private Sub FRM_Fronius_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '' SIMULATOR LESEN
        LadeTempSIM()

        ' Names are set on every load, whatever LadeTempSIM read, and become the InverterType sent
        ' for each entry.
        SimDaten(1).Name = "GEN24"
        SimDaten(2).Name = "SYMIO7"
        SimDaten(3).Name = "SYMIO8"
        ' SOC and grid power of entries 2 and 3 are forced to 0, so their bars always open at zero
        ' even if other values were stored.
        SimDaten(2).SOC = 0
        SimDaten(3).SOC = 0
        SimDaten(2).P_Grid = 0
        SimDaten(3).P_Grid = 0

        '' SIMULATOR LADEN
        TrackBar_SOC1.Value = SimDaten(1).SOC
        TrackBar_SOC2.Value = SimDaten(2).SOC
        TrackBar_SOC3.Value = SimDaten(3).SOC

        TrackBar_PGRID1.Value = SimDaten(1).P_Grid
        TrackBar_PGRID2.Value = SimDaten(2).P_Grid
        TrackBar_PGRID3.Value = SimDaten(3).P_Grid

        TrackBar_PLOAD1.Value = SimDaten(1).P_Load
        TrackBar_PLOAD2.Value = SimDaten(2).P_Load
        TrackBar_PLOAD3.Value = SimDaten(3).P_Load

        TrackBar_PPV1.Value = SimDaten(1).P_PV
        TrackBar_PPV2.Value = SimDaten(2).P_PV
        TrackBar_PPV3.Value = SimDaten(3).P_PV

        TrackBar_ETOTAL1.Value = SimDaten(1).E_Total
        TrackBar_ETOTAL2.Value = SimDaten(2).E_Total
        TrackBar_ETOTAL3.Value = SimDaten(3).E_Total

        TrackBar_EDAY1.Value = SimDaten(1).E_Day
        TrackBar_EDAY2.Value = SimDaten(2).E_Day
        TrackBar_EDAY3.Value = SimDaten(3).E_Day


        ' Labels read back from the bars rather than from SimDaten, so they show exactly what the
        ' bars hold.
        Label_SocWert1.Text = TrackBar_SOC1.Value.ToString & " %"
        Label_SocWert2.Text = TrackBar_SOC2.Value.ToString & " %"
        Label_SocWert3.Text = TrackBar_SOC3.Value.ToString & " %"

        Label_Grid1.Text = TrackBar_PGRID1.Value.ToString & " W"
        Label_Grid2.Text = TrackBar_PGRID2.Value.ToString & " W"
        Label_Grid3.Text = TrackBar_PGRID3.Value.ToString & " W"


        Label_Load1.Text = TrackBar_PLOAD1.Value.ToString & " W"
        Label_Load2.Text = TrackBar_PLOAD2.Value.ToString & " W"
        Label_Load3.Text = TrackBar_PLOAD3.Value.ToString & " W"

        Label_PV1.Text = TrackBar_PPV1.Value.ToString & " W"
        Label_PV2.Text = TrackBar_PPV2.Value.ToString & " W"
        Label_PV3.Text = TrackBar_PPV3.Value.ToString & " W"

        Label_Total1.Text = TrackBar_ETOTAL1.Value.ToString & " Wh"
        Label_Total2.Text = TrackBar_ETOTAL2.Value.ToString & " Wh"
        Label_Total3.Text = TrackBar_ETOTAL3.Value.ToString & " Wh"

        Label_Day1.Text = TrackBar_EDAY1.Value.ToString & " Wh"
        Label_Day2.Text = TrackBar_EDAY2.Value.ToString & " Wh"
        Label_Day3.Text = TrackBar_EDAY3.Value.ToString & " Wh"

    End Sub

    Private Sub Button_Save1_Click(sender As Object, e As EventArgs) Handles Button_Save1.Click
        SendeSim(1)
    End Sub

    Private Sub Button_Save2_Click(sender As Object, e As EventArgs) Handles Button_Save2.Click
        SendeSim(2)
    End Sub

    Private Sub Button_Save3_Click(sender As Object, e As EventArgs) Handles Button_Save3.Click
        SendeSim(3)
    End Sub

    ''' <summary>
    ''' Eintrag selects which SimDaten entry (1 to 3) goes into the URL, but every entry is
    ''' refreshed from its bars and stored first.
    ''' </summary>
    Public Sub SendeSim(Eintrag As Integer)

        Me.Cursor = Cursors.WaitCursor

        ' SimDaten(1) = Wechselrichter GEN24
        SimDaten(1).SOC = TrackBar_SOC1.Value
        SimDaten(2).SOC = TrackBar_SOC2.Value
        SimDaten(3).SOC = TrackBar_SOC3.Value

        SimDaten(1).P_Grid = TrackBar_PGRID1.Value
        SimDaten(2).P_Grid = TrackBar_PGRID2.Value
        SimDaten(3).P_Grid = TrackBar_PGRID3.Value

        SimDaten(1).P_Load = TrackBar_PLOAD1.Value
        SimDaten(2).P_Load = TrackBar_PLOAD2.Value
        SimDaten(3).P_Load = TrackBar_PLOAD3.Value

        SimDaten(1).P_PV = TrackBar_PPV1.Value
        SimDaten(2).P_PV = TrackBar_PPV2.Value
        SimDaten(3).P_PV = TrackBar_PPV3.Value

        SimDaten(1).E_Total = TrackBar_ETOTAL1.Value
        SimDaten(2).E_Total = TrackBar_ETOTAL2.Value
        SimDaten(3).E_Total = TrackBar_ETOTAL3.Value

        SimDaten(1).E_Day = TrackBar_EDAY1.Value
        SimDaten(2).E_Day = TrackBar_EDAY2.Value
        SimDaten(3).E_Day = TrackBar_EDAY3.Value

        ' Persisting here means all three rows are stored, not only the one being sent.
        SchreibeTempSIM()

        ' Each #nnn# token is a placeholder that one of the Replace calls below overwrites with a
        ' value from the selected entry.
        Dim URL As String = "https://sim-server.example/froniussim/index.asp?action=save&InverterType=#111#&SOC=#222#&P_Grid=#333#&P_Load=#444#&P_PV=#555#&E_Total=#666#&E_Day=#777#"
        URL = URL.Replace("#111#", SimDaten(Eintrag).Name)
        ' ToString follows the current culture, so a comma decimal separator is swapped for a dot;
        ' for example "12,5" becomes "12.5".
        URL = URL.Replace("#222#", Replace(SimDaten(Eintrag).SOC.ToString, ",", "."))
        URL = URL.Replace("#333#", Replace(SimDaten(Eintrag).P_Grid.ToString, ",", "."))
        URL = URL.Replace("#444#", Replace(SimDaten(Eintrag).P_Load.ToString, ",", "."))
        URL = URL.Replace("#555#", Replace(SimDaten(Eintrag).P_PV.ToString, ",", "."))
        URL = URL.Replace("#666#", Replace(SimDaten(Eintrag).E_Total.ToString, ",", "."))
        URL = URL.Replace("#777#", Replace(SimDaten(Eintrag).E_Day.ToString, ",", "."))

        '' SIMULATOR SENDEN
        Dim Antwort As String = RendaLia.BODownloadGETJSON(URL)
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' One handler serves all three SOC bars and ignores sender, rewriting every label in the row
    ''' whichever bar moved; the handlers below follow the same pattern.
    ''' </summary>
    Private Sub TrackBar_SOC1_Scroll(sender As Object, e As EventArgs) Handles TrackBar_SOC1.Scroll, TrackBar_SOC2.Scroll, TrackBar_SOC3.Scroll
        Label_SocWert1.Text = TrackBar_SOC1.Value.ToString & " %"
        Label_SocWert2.Text = TrackBar_SOC2.Value.ToString & " %"
        Label_SocWert3.Text = TrackBar_SOC3.Value.ToString & " %"
    End Sub

    Private Sub TrackBar_PGRID1_Scroll(sender As Object, e As EventArgs) Handles TrackBar_PGRID1.Scroll, TrackBar_PGRID2.Scroll, TrackBar_PGRID3.Scroll
        Label_Grid1.Text = TrackBar_PGRID1.Value.ToString & " W"
        Label_Grid2.Text = TrackBar_PGRID2.Value.ToString & " W"
        Label_Grid3.Text = TrackBar_PGRID3.Value.ToString & " W"
    End Sub

    Private Sub TrackBar_PLOAD1_Scroll(sender As Object, e As EventArgs) Handles TrackBar_PLOAD1.Scroll, TrackBar_PLOAD2.Scroll, TrackBar_PLOAD3.Scroll
        Label_Load1.Text = TrackBar_PLOAD1.Value.ToString & " W"
        Label_Load2.Text = TrackBar_PLOAD2.Value.ToString & " W"
        Label_Load3.Text = TrackBar_PLOAD3.Value.ToString & " W"
    End Sub

    Private Sub TrackBar_PPV1_Scroll(sender As Object, e As EventArgs) Handles TrackBar_PPV1.Scroll, TrackBar_PPV2.Scroll, TrackBar_PPV3.Scroll
        Label_PV1.Text = TrackBar_PPV1.Value.ToString & " W"
        Label_PV2.Text = TrackBar_PPV2.Value.ToString & " W"
        Label_PV3.Text = TrackBar_PPV3.Value.ToString & " W"
    End Sub

    ''' <summary>
    ''' Energy bars are labelled in Wh, while the power bars above use W.
    ''' </summary>
    Private Sub TrackBar_ETOTAL1_Scroll(sender As Object, e As EventArgs) Handles TrackBar_ETOTAL1.Scroll, TrackBar_ETOTAL2.Scroll, TrackBar_ETOTAL3.Scroll
        Label_Total1.Text = TrackBar_ETOTAL1.Value.ToString & " Wh"
        Label_Total2.Text = TrackBar_ETOTAL2.Value.ToString & " Wh"
        Label_Total3.Text = TrackBar_ETOTAL3.Value.ToString & " Wh"
    End Sub

    ''' <summary>
    ''' These labels are also filled on load, so both places must change together if the format
    ''' changes.
    ''' </summary>
    Private Sub TrackBar_EDAY1_Scroll(sender As Object, e As EventArgs) Handles TrackBar_EDAY1.Scroll, TrackBar_EDAY2.Scroll, TrackBar_EDAY3.Scroll
        Label_Day1.Text = TrackBar_EDAY1.Value.ToString & " Wh"
        Label_Day2.Text = TrackBar_EDAY2.Value.ToString & " Wh"
        Label_Day3.Text = TrackBar_EDAY3.Value.ToString & " Wh"
    End Sub
End Class
