' Serves a small HTTP interface on port 80 showing the plant's current values. StarteWebServer
' records the local IPv4 address and runs ProcessRequests on the calling thread, which blocks in
' GetContext for each request. It answers /all and /settings with JSON from
' ErstelleJSONFuerWebserver, /cmd with a dash, and every other path with an HTML template filled
' from the shared measurements. Status and errors are reported through WebserverMessage.
Option Explicit On
Option Strict On

Imports System.Net
Imports System.Text
Imports System.Net.Sockets
Module MDL_Webserver

    Public LokaleWebServeradresse As String
    ''' <summary>
    ''' Takes the first IPv4 entry of the host's DNS addresses; FirstOrDefault yields Nothing when
    ''' there is none.
    ''' </summary>
    Public Function GetCurrentIpV4Address() As IPAddress
        Return Dns.GetHostEntry(Dns.GetHostName()).AddressList.
                    FirstOrDefault(Function(ip) ip.AddressFamily = Sockets.AddressFamily.InterNetwork)
    End Function

    Public Function GetCurrentIpV4AddressString() As String
        Dim Adr As IPAddress
        Adr = GetCurrentIpV4Address()
        Return Adr.ToString
    End Function
    Public Sub StarteWebServer()
        LokaleWebServeradresse = GetCurrentIpV4AddressString()
        ' The bare "/" prefix already matches every path; the handler branches on RawUrl, not on
        ' the matched prefix. Binding "*" on port 80 usually needs elevated rights or a URL
        ' reservation on Windows, or Start throws the HttpListenerException caught below.
        Dim prefixes() As String = {"http://*:80/all/", "http://*:80/settings/", "http://*:80/"}           'Lauscht auf eine beliebige IP Adresse
        Call ProcessRequests(prefixes)

    End Sub

    Private Sub ProcessRequests(prefixes() As String)
        If Not HttpListener.IsSupported Then
            WebserverMessage = "missing server components"
            Exit Sub
        End If

        If prefixes Is Nothing OrElse prefixes.Length = 0 Then
            WebserverMessage = "missing prefixes"
            Exit Sub
        End If
        Dim fieldListener As New HttpListener

        For Each prefix As String In prefixes
            fieldListener.Prefixes.Add(prefix)
        Next

        Try
            fieldListener.Start()

            WebserverMessage = "Web server listens to " + LokaleWebServeradresse
            ' The loop runs 256 times (0 to &HFF), one request each, so after 256 requests the
            ' listener closes and the sub returns.
            Dim limit = &HFF
            Dim encoder = Encoding.Default

            For i = 0 To limit
                Dim response As HttpListenerResponse = Nothing

                Try
#Disable Warning BC42104 ' Die Variable "context" wird verwendet, bevor ihr ein Wert zugewiesen wird. Es kann z. B. zu einer NullReferenceException zur Laufzeit kommen.
                    Dim context As HttpListenerContext = fieldListener.GetContext
#Enable Warning BC42104 ' Die Variable "context" wird verwendet, bevor ihr ein Wert zugewiesen wird. Es kann z. B. zu einer NullReferenceException zur Laufzeit kommen.
                    response = context.Response
                    Dim OutputText As String = ""


                    ' RawUrl must equal the path exactly, ignoring case, so "/all/" or "/all?x"
                    ' falls through to the HTML page. Pullcounter counts JSON pulls and wraps to 1
                    ' after 32000.
                    If context.Request.RawUrl.ToUpper = "/ALL" Or context.Request.RawUrl.ToUpper = "/SETTINGS" Then
                        Pullcounter += 1
                        If Pullcounter > 32000 Then
                            Pullcounter = 1
                        End If
                        response.ContentEncoding = encoder
                        response.ContentType = "application/json"
                        OutputText = ErstelleJSONFuerWebserver()
                    Else
                        If context.Request.RawUrl.ToUpper = "/CMD" Then
                            OutputText = "-"
                        Else
                            Dim LokaleHtmlAdresse As String = "http://" + context.Request.LocalEndPoint.ToString

                            OutputText = My.Resources.garbenix

                            OutputText = OutputText.Replace("#URL#", LokaleHtmlAdresse)
                            OutputText = OutputText.Replace("#YEAR#", Year(Now).ToString)
                            OutputText = OutputText.Replace("#VERSION#", Versionsnummer)
                            OutputText = OutputText.Replace("#DCPOWER#", FormatNumber(Inverter_DCPower, 3))
                            OutputText = OutputText.Replace("#BATTERY#", FormatNumber(Battery_SOC, 0))
                            OutputText = OutputText.Replace("#HOUSELOAD#", FormatNumber(Inverter_Hauslast, 3))
                            OutputText = OutputText.Replace("#TOTALYIELD#", FormatNumber(Yield_Total, 0))
                            OutputText = OutputText.Replace("#YIELDTODAY#", FormatNumber(Yield_Today, 2))
                            If My.Settings.BalconyName1 <> "" Then
                                OutputText = OutputText.Replace("#BALCONYLABEL#", My.Settings.BalconyName1)
                                OutputText = OutputText.Replace("#BALCONY#", FormatNumber(Balcony_DCPower, 3))
                            Else
                                OutputText = OutputText.Replace("#BALCONYLABEL#", "DC Yield Today")
                                OutputText = OutputText.Replace("#BALCONY#", FormatNumber(YieldALL_Today, 2))

                            End If
                            ' A negative grid value means power drawn from the grid and is shown
                            ' as a positive number under "From Grid", so -1.2 displays as 1.200.
                            If Inverter_Grid < 0 Then
                                OutputText = OutputText.Replace("#GRIDLABEL#", "From Grid")
                                OutputText = OutputText.Replace("#GRID#", FormatNumber(Inverter_Grid * (-1), 3))
                            Else
                                OutputText = OutputText.Replace("#GRIDLABEL#", "To Grid")
                                OutputText = OutputText.Replace("#GRID#", FormatNumber(Inverter_Grid, 3))
                            End If

                        End If
                    End If


                    ' data to client in binary
                    Dim writer As Byte() = Encoding.UTF8.GetBytes(OutputText)

                    ' The length is the UTF-8 byte count, not the character count, and is set
                    ' before the body is written.
                    response.ContentLength64 = writer.Length
                    Dim stream As System.IO.Stream = response.OutputStream
                    stream.Write(writer, 0, writer.Length)
                Catch ex As HttpListenerException
                Finally
                    ' Only HttpListenerException is swallowed per request, so the loop goes on.
                    ' Any other exception leaves both loops, closes the listener in the outer
                    ' Finally and reaches the caller.
                    If response IsNot Nothing Then response.Close()
                End Try
            Next
        Catch ex As HttpListenerException
            WebserverMessage = "Web server error: " + ex.Message
        Finally
            fieldListener.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Builds JSON by concatenation with single quotes, turned into double quotes at the end. That
    ''' is why the label, balcony name and title have both quote characters stripped, since either
    ''' would end the string early.
    ''' </summary>
    Public Function ErstelleJSONFuerWebserver() As String
        Dim GOE_MANUAL_SWITCH_OVERRIDE As Integer = 0

        Dim GH_Werte(6) As Double

        Dim OutputText As String = ""

        OutputText = OutputText + "'Pullcounter':" + Pullcounter.ToString + ","

        ' Indices 1 to 34 are emitted only where a label is set, so each TemperatureLabelN has a
        ' matching Temperature_N further down.
        For i = 1 To 34
            If Webserver_Templabels(i) <> "" Then
                OutputText = OutputText + "'TemperatureLabel" + i.ToString + "':'" + Webserver_Templabels(i).Replace("""", "").Replace("'", "") + "',"
            End If
        Next

        OutputText = OutputText + "'BalconyLabel':'" + My.Settings.BalconyName1.Replace("""", "").Replace("'", "") + "',"
        OutputText = OutputText + "'Language':0,"
        ' The title is cut to its first 15 characters.
        OutputText = OutputText + "'Title':'" + Left(My.Settings.GARBENIXTitle, 15).Replace("""", "").Replace("'", "") + "',"
        If My.Settings.BatteryAvailable = True Then
            OutputText = OutputText + "'DTSU666_Present':1,"
        Else
            OutputText = OutputText + "'DTSU666_Present':0,"
        End If

        If My.Settings.SmartmeterAvailable = True Then
            OutputText = OutputText + "'LUNA2000_Present':1,"
        Else
            OutputText = OutputText + "'LUNA2000_Present':0,"
        End If


        ' Numbers use the current culture's ToString; turning a comma into a dot keeps them valid
        ' JSON on cultures with a decimal comma.
        OutputText = OutputText + "'Inverter_InputPower':" + Inverter_DCPower.ToString.Replace(",", ".") + ","
        OutputText = OutputText + "'Inverter1_InputPower':" + Inverter1_DCPower.ToString.Replace(",", ".") + ","
        OutputText = OutputText + "'Inverter2_InputPower':" + Inverter2_DCPower.ToString.Replace(",", ".") + ","
        OutputText = OutputText + "'Inverter3_InputPower':" + Inverter3_DCPower.ToString.Replace(",", ".") + ","
        OutputText = OutputText + "'Inverter_ActivePower':" + Inverter_ActivePower.ToString.Replace(",", ".") + ","
        OutputText = OutputText + "'Inverter_YieldToday':" + Yield_Today.ToString.Replace(",", ".") + ","
        OutputText = OutputText + "'Inverter_TotalYield':" + Yield_Total.ToString.Replace(",", ".") + ","
        OutputText = OutputText + "'DC_YieldToday':" + YieldALL_Today.ToString.Replace(",", ".") + ","


        OutputText = OutputText + "'PowerMeter_ActivePower':" + Inverter_Grid.ToString.Replace(",", ".") + ","


        OutputText = OutputText + "'Houseload':" + Inverter_Hauslast.ToString.Replace(",", ".") + ","
        OutputText = OutputText + "'BatterySOC':" + Battery_SOC.ToString.Replace(",", ".") + ","
        ' Only the balcony power is multiplied by 1000 before sending.
        OutputText = OutputText + "'Balcony_InputPower':" + (Balcony_DCPower * 1000).ToString.Replace(",", ".") + ","


        For i = 1 To 34
            If Webserver_Templabels(i) <> "" Then
                OutputText = OutputText + "'Temperature_" + i.ToString + "':" + Webserver_Temperatures(i).ToString.Replace(",", ".") + ","
            End If
        Next

        OutputText = OutputText + "'GOE_MANUAL_SWITCH_OVERRIDE':" + GOE_MANUAL_SWITCH_OVERRIDE.ToString.Replace(",", ".") + ","                'Sifefür GOE

        OutputText = OutputText + "'GOE_CHARGINGPOWER':" + GOE_DATAFROMGOE_CHARGINGPOWER.ToString.Replace(",", ".") + ","               'Zum Anzeigen
        OutputText = OutputText + "'GOE_SWITCHSTATUS':" + GOE_SWITCHSTATUS.ToString.Replace(",", ".") + ","                               'Zum Anzeigen
        ' The last member has no trailing comma, so wrapping in braces gives a well-formed object.
        OutputText = OutputText + "'GOE_CAR':" + GOE_DATAFROMGOE_CAR.ToString.Replace(",", ".")              '"Debug"

        OutputText = OutputText.Replace("'", Chr(34))

        Return "{" + OutputText + "}"


    End Function

End Module
