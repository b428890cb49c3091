''' <summary>
''' Fetches electricity price data from the Tibber GraphQL API. HoleTibberJSON puts the caller's
''' scope into the query template and POSTs it as JSON with an authorization header. It returns the
''' response text unparsed, or "" on any failure.
''' </summary>
Module MDL_Tibber

    Public Tibber_Backup_Authorization_Bearer_Token As String = "YOUR_TIBBER_API_TOKEN"
    Public Tibber_URL As String = "https://api.tibber.com/v1-beta/gql"
    ''' <summary>
    ''' #SCOPE# must become a priceInfo field name. Each price entry asks for total, energy, tax and
    ''' startsAt.
    ''' </summary>
    Public Tibber_Body As String = "{ ""query"": ""{viewer {homes {currentSubscription {priceInfo {#SCOPE# {total energy tax startsAt }}}}}}"" }"

    Public Function HoleTibberJSON(Scope As String) As String
        ' This sets the protocol for the whole process, not just for this request.
        System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12


        Dim JsonResult As String = ""
        Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(Tibber_URL)

        Dim TempTibberBody As String = Tibber_Body.Replace("#SCOPE#", Scope)
        Dim data As Byte() = System.Text.Encoding.UTF8.GetBytes(TempTibberBody)

        ' The length is the UTF-8 byte count, which can exceed the character count.
        request.ContentLength = data.Length
        request.ContentType = "application/json"
        request.Method = "POST"
        If My.Settings.TibberToken <> "" Then
            ' The setting is sent unchanged as the whole header value, so it must hold the
            ' complete authorization value.
            request.Headers("Authorization") = My.Settings.TibberToken
        Else
            request.Headers("Authorization") = Tibber_Backup_Authorization_Bearer_Token
        End If

        Try
            Using requestStream As IO.Stream = request.GetRequestStream()
                ' Request-Daten in den Request-Stream schreiben 
                requestStream.Write(data, 0, data.Length)
                requestStream.Close()
                Using responseStream As IO.Stream = request.GetResponse().GetResponseStream()
                    Using responseReader As New IO.StreamReader(responseStream)
                        JsonResult = responseReader.ReadToEnd()
                    End Using ' responseReader 
                End Using ' responseStream 
            End Using ' requestStream 

        Catch exhttp As Exception
            ' Only a message containing "(400)" is logged, as a token problem. Every other failure
            ' returns "" without a log entry.
            If exhttp.Message.Contains("(400)") Then
                ErrorLog("TIBBER: wrong Token: " & exhttp.Message)
            End If

            JsonResult = ""

        End Try

        Return JsonResult
    End Function


End Module
