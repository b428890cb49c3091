' Fetches hourly electricity market prices as JSON, either for a window around the current time or
' for the whole current year, and stores them in the shared EPEX array, indexed by hour of the
' year. HoleEPEXPReisJSON builds the request from the settings and reuses the saved raw response
' for up to two hours. VerarbeiteEPEXPreise splits the response into records and fills the hour
' slots, then ranks each day and writes the array to a per-year file. LadeEPEX reads that file
' back and, when it is missing, first runs a full-year fetch to create it.
Imports System.IO
Imports System.Net.Mail
Imports System.Security.AccessControl
Imports System.Web.Script.Serialization
Imports GARBENIX.uno.MDL_Hauptmodul
Module MDL_EPEX
    ''' <summary>
    ''' Covers one hour back to fifty hours ahead; an empty result from a failed download is logged
    ''' instead of processed.
    ''' </summary>
    Sub Get_EPex_now()
        Dim strJSON As String

        strJSON = HoleEPEXPReisJSON(Now.AddHours(-1), Now.AddHours(50))

        If strJSON <> "" Then
            VerarbeiteEPEXPreise(strJSON)
        Else
            ErrorLog("ERROR getting EPEX Prices")
        End If

    End Sub
    Sub Get_EPEX_Year()
        Dim pfad As String = "c:\BOPVuno\EPEX.json"
        ' Deleting the saved raw response forces HoleEPEXPReisJSON to download the whole year
        ' instead of reusing a shorter window saved in the last two hours.
        If File.Exists(pfad) Then File.Delete(pfad)

        Dim strJSON As String
        ' The date strings put the day first, so parsing depends on a day-month culture such as
        ' German.
        Dim StartDatum As DateTime = DateTime.Parse("01.01." & Now.ToString("yyyy") & " 00:00:00.001")
        Dim EndDatum As DateTime = DateTime.Parse("31.12." & Now.ToString("yyyy") & " 23:59:59.999")
        strJSON = HoleEPEXPReisJSON(StartDatum, EndDatum)
        If strJSON <> "" Then
            VerarbeiteEPEXPreise(strJSON)
        Else
            ErrorLog("Fehler beim Abrufen der EPEX Preise (empty)")
        End If
    End Sub

    Public Function HoleEPEXPReisJSON(ByVal VonDatum As DateTime, BisDatum As DateTime) As String

        Dim Land As String
        ' Settings values 0 and 3 select the "at" host and any other value selects "de"; value 3
        ' also changes the price formula in VerarbeiteEPEXPreise.
        If My.Settings.EPEXLand = 0 Or My.Settings.EPEXLand = 3 Then
            Land = "at" 'Österreich laut EPEX
        Else
            Land = "de" 'Deutschland - AWATTAR AT bezieht sich aus DE/LU
        End If
        'Kein API Key mehr notwendig

        Dim URL As String = "https://api.awattar.#COUNTRY#/V1/marketdata?start=#START#&end=#END#"
        URL = URL.Replace("#COUNTRY#", Land)
        ' Formatting with milliseconds and parsing back keeps the full precision; this parse also
        ' expects the day-first culture.
        Dim _startDate As DateTime = DateTime.Parse(VonDatum.ToString("dd.MM.yyyy HH:mm:ss.fff"))
        Dim _endDate As DateTime = DateTime.Parse(BisDatum.ToString("dd.MM.yyyy HH:mm:ss.fff"))

        ' Milliseconds since 1.1.1970, so one second past that moment gives 1000.
        Dim startTime As Long = CLng((_startDate.Subtract(CDate("1.1.1970 00:00:00"))).TotalMilliseconds)
        Dim endTime As Long = CLng((_endDate.Subtract(CDate("1.1.1970 00:00:00"))).TotalMilliseconds)

        URL = URL.Replace("#START#", startTime.ToString)
        URL = URL.Replace("#END#", endTime.ToString)
        Dim strBerichtPreise As String

        Dim EPEXPath As String = "c:\BOPVuno\EPEX.json"
        ' Any file written in the last two hours is returned as is, whatever range was asked for,
        ' which is why Get_EPEX_Year deletes it first.
        If File.Exists(EPEXPath) Then
            If My.Computer.FileSystem.GetFileInfo(EPEXPath).LastWriteTime < Now.AddHours(-2) Then
                File.Delete(EPEXPath)
            End If
        End If

        If File.Exists(EPEXPath) Then
            strBerichtPreise = My.Computer.FileSystem.ReadAllText(EPEXPath)
        Else
            Try
                strBerichtPreise = NWC.DownloadString(URL)
                My.Computer.FileSystem.WriteAllText(EPEXPath, strBerichtPreise, False)
            Catch ex As Exception
                ErrorLog("EPEX SPOT: " & ex.Message)
                strBerichtPreise = ""
            End Try
        End If

        ' Stripping all spaces and line breaks lets VerarbeiteEPEXPreise split on bracket and
        ' brace characters with no whitespace around them.
        Return strBerichtPreise.Replace(" ", "").Replace(vbCrLf, "").Replace(vbCr, "").Replace(vbLf, "")
    End Function
    Public Sub VerarbeiteEPEXPreise(JSONString As String)


        ' Keeps the text between the first [ and the next ], that is the array of hourly records;
        ' records must not contain brackets themselves.
        Dim strSplit() As String = JSONString.Split("["c)
        JSONString = strSplit(1)
        strSplit = JSONString.Split("]"c)
        JSONString = strSplit(0)

        ' Each piece lacks its closing brace and, after the first, starts with a comma; the piece
        ' after the last } is empty, which is why the loop stops at Count - 2.
        Dim values() As String = JSONString.Split("}"c)

        Dim dict As Dictionary(Of Object, Object)
        Dim js = New JavaScriptSerializer()

        Dim startDate As DateTime
        Dim EndDate As DateTime
        Dim Stunde As Integer

        For i = 0 To values.Count - 2
            values(i) = values(i) & "}"

            If values(i).StartsWith(",") Then
                values(i) = Right(values(i), values(i).Length - 1)
            End If


            dict = js.Deserialize(Of Dictionary(Of Object, Object))(values(i))
            ' Timestamps are milliseconds from 1970; the result is the clock time of that
            ' reference, and 1 + SommerZeitPlus hours are added to it below.
            startDate = New DateTime(1970, 1, 1).AddMilliseconds(CLng(dict("start_timestamp")))
            EndDate = New DateTime(1970, 1, 1).AddMilliseconds(CLng(dict("end_timestamp")))
            ' Only this year's hours in local time, UTC + 1 + SommerZeitPlus, fill this year's slots.
            If startDate.AddHours(1 + SommerZeitPlus).Year <> Year(Now) Then Continue For

            ' Day of year times 24 plus hour plus offset: day 2 at hour 10 with SommerZeitPlus 0
            ' gives 2*24+10+1 = 59. Day 1 therefore starts at slot 24, matching
            ' BerechneEPEXRanking.
            Stunde = startDate.DayOfYear * 24 + Hour(startDate) + 1 + SommerZeitPlus

            EPEX(Stunde).start_timestamp = startDate
            EPEX(Stunde).end_timestamp = EndDate
            ' A price of 85.3 becomes 8.53; with EPEXLand 3 the next step turns it into (8.53 +
            ' 1.2) * 1.2 = 11.676.
            EPEX(Stunde).marketprice = CDbl(dict("marketprice")) / 10

            If My.Settings.EPEXLand = 3 Then
                EPEX(Stunde).marketprice = (EPEX(Stunde).marketprice + 1.2) * 1.2
            End If

            EPEX(Stunde).unit = dict("unit").ToString

        Next

        ' Ranking runs only after all slots are filled, because each day's average needs all 24 of
        ' its slots; saving comes last so the file holds the rankings.
        BerechneEPEXRanking()

        SpeichereEPEX()

    End Sub

    Public Sub SpeichereEPEX()

        ' Path.Combine gets a single argument here, so the name is just the concatenated string
        ' with the current year number appended.
        Dim _filename As String = Path.Combine("c:\BOPVuno\EPEX" & Year(Now).ToString & ".json")

        Dim EPEXStream As FileStream = New FileStream(_filename, FileMode.Create, FileAccess.Write)
        Serialize(EPEXStream, EPEX)
        EPEXStream.Dispose()

    End Sub

    Public Sub LadeEPEX()

        Dim _filename As String = Path.Combine("c:\BOPVuno\EPEX" & Year(Now).ToString & ".json")


        ' Allocates indices 0 to 9000, enough for slot 24 plus 366 days of 24 hours; this empty
        ' array stays in use if the file still cannot be created.
        ReDim EPEX(9000)


        If File.Exists(_filename) = False Then
            ' Get_EPEX_Year ends in SpeichereEPEX, which writes the very file checked next, unless
            ' the download returned nothing.
            Get_EPEX_Year()
        End If

        If File.Exists(_filename) = True Then

            Dim EPEXStream As FileStream = New FileStream(_filename, FileMode.Open, FileAccess.Read)
            ' The loaded array replaces the one allocated above, including its length.
            EPEX = Deserialize(Of EPEXStruct())(EPEXStream)
            EPEXStream.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Grades each hour of the year against the average price of its own day, so that lower numbers
    ''' mark cheaper hours; HilfsWert records which side of the average an hour fell on and decides
    ''' which of the two grading loops applies.
    ''' </summary>
    Public Sub BerechneEPEXRanking()

        Dim pointer As Integer = 24
        Dim AverageSum As Double
        Dim average As Double
        Dim Stunde As Integer

        ' 366 blocks of 24 from index 24, day 1, cover slots 24 to 8807. Hours above the day's
        ' average start at 100, the rest at 7; a negative price gives 1.
        For tag = 1 To 366

            AverageSum = 0
            For Stunde = pointer To pointer + 23
                AverageSum = AverageSum + EPEX(Stunde).marketprice
            Next
            For Stunde = pointer To pointer + 23
                EPEX(Stunde).average_marketprice = (AverageSum / 24)
            Next

            For Stunde = pointer To pointer + 23
                If EPEX(Stunde).marketprice > EPEX(Stunde).average_marketprice Then
                    EPEX(Stunde).ranking = 100.0
                    EPEX(Stunde).HilfsWert = -1
                Else
                    EPEX(Stunde).ranking = 7.0
                    EPEX(Stunde).HilfsWert = 0
                End If
                If EPEX(Stunde).marketprice < 0 Then
                    EPEX(Stunde).ranking = 1
                End If
            Next

            For Stunde = pointer To pointer + 23
                If EPEX(Stunde).HilfsWert = 0 Then
                    ' Price as a percentage of the day's average; the checks run in ascending
                    ' order, so the highest threshold passed wins. Average 10 and price 6 give 60,
                    ' which is above 55 but not 65, so rank 3. A price of exactly zero stays at 7.
                    average = (100 / EPEX(Stunde).average_marketprice) * EPEX(Stunde).marketprice
                    If average > 0 Then EPEX(Stunde).ranking = 1
                    If average > 45 Then EPEX(Stunde).ranking = 2
                    If average > 55 Then EPEX(Stunde).ranking = 3
                    If average > 65 Then EPEX(Stunde).ranking = 4
                    If average > 75 Then EPEX(Stunde).ranking = 5
                    If average > 85 Then EPEX(Stunde).ranking = 6
                    If average > 95 Then EPEX(Stunde).ranking = 7
                End If
            Next

            For Stunde = pointer To pointer + 23
                If EPEX(Stunde).HilfsWert = -1 Then
                    ' Above-average hours keep 100 up to 120 percent of the average; a price of 13
                    ' on an average of 10 gives 130 and rank 8, and anything above 150 gives 9.
                    average = (100 / EPEX(Stunde).average_marketprice) * EPEX(Stunde).marketprice
                    If average > 120 Then EPEX(Stunde).ranking = 8
                    If average > 150 Then EPEX(Stunde).ranking = 9
                End If
            Next

            pointer = pointer + 24

        Next

    End Sub

End Module
