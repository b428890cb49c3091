''' <summary>
''' Wraps one shared WSMBT Modbus TCP client that reads and writes holding registers on devices
''' addressed by unit ID. MBUSInit must license the client before MBUSConnect opens the link, and
''' MBUSClose ends it. Reads go through MBUSRead, whose raw Short buffer the MBUS_Hole functions
''' decode into unsigned, signed or string values. Writes go through MBUSWriteUINT16, which the
''' battery-mode subs use. A failed read is flagged in band by 32767 in element 0, and
''' Global_MBUS_Errors carries the matching text.
''' </summary>
Module MDL_MBUSControl

    ''' <summary>
    ''' Holds the library's last error text after a failure, "connected" after a good connect, and
    ''' "" when an MBUS_Hole function takes its success branch; each of these calls overwrites it.
    ''' </summary>
    Public Global_MBUS_Errors As String = ""
    Public Global_MBUS_Firstaction As Boolean

    ''' <summary>
    ''' Every sub here uses this single client, so connecting, reading and writing all share one
    ''' connection state.
    ''' </summary>
    Public MBUSObjekt As New WSMBT.WSMBTControl

    Public Global_TempInputPower(3) As Double


    Public RealTime_PV_u(924) As Double
    Public RealTime_PV_i(924) As Double

    Public TempActivePower(3) As Double
    Public TempDailyEnergyYield(3) As Double
    Public TempAccumulatedEnergyYield(3) As Double
    Public Sub MBUSInit()
        MBUSObjekt.LicenseKey("YOUR-WSMBT-LICENSE-KEY")
    End Sub
    ''' <summary>
    ''' An empty IPAddr falls back to the configured address, so the reconnect in MBUSRead_old
    ''' always goes there.
    ''' </summary>
    Public Sub MBUSConnect(Optional IPAddr As String = "")

        If IPAddr = "" Then
            IPAddr = My.Settings.InverterIP1
        End If


        Global_MBUS_Errors = ""
        ' The mode and both timeouts are applied again on every connect, before Connect uses them.
        MBUSObjekt.Mode = WSMBT.Mode.TCP_IP
        MBUSObjekt.ResponseTimeout = 7000
        MBUSObjekt.ConnectTimeout = 3000
        Dim res As WSMBT.Result = MBUSObjekt.Connect(IPAddr, My.Settings.ModbusPort)
        ' A failure is reported three ways: the library text goes into Global_MBUS_Errors, and a
        ' message naming the address goes to WebserverMessage and ErrorLog.
        If res <> WSMBT.Result.SUCCESS Then
            Global_MBUS_Errors = MBUSObjekt.GetLastErrorString()
            WebserverMessage = "ModbusTCP no connection possible to " & IPAddr
            ErrorLog("ModbusTCP no connection possible to " & IPAddr)

        Else
            Global_MBUS_Errors = "connected"
            Threading.Thread.Sleep(2000)
        End If


    End Sub

    Public Sub MBUSClose()
        MBUSObjekt.Close()
    End Sub

    Public Function MBUSRead_old(CommID As Integer, RegisterNr As UShort, RegisterLaenge As Integer) As Short()

        ' An upper bound of RegisterLaenge gives one more element than the number of registers
        ' requested.
        Dim resultbuffer(RegisterLaenge) As Short
        Dim res As WSMBT.Result
        ' One counter serves every retry cause, so there are at most 6 attempts in total, whatever
        ' mix of errors occurs.
        Dim Retrys As Integer = 5

Read1:

        res = MBUSObjekt.ReadHoldingRegisters(Convert.ToByte(CommID), RegisterNr, Convert.ToUInt16(RegisterLaenge), resultbuffer)

        If res = WSMBT.Result.SUCCESS Then

        Else
            ' A closed link is reopened before the retry. Timeouts, a busy device, an illegal
            ' address and a transaction-ID mismatch are retried without reconnecting.
            If res = WSMBT.Result.ISCLOSED And Retrys > 0 Then
                Retrys -= 1
                MBUSConnect()
                GoTo Read1
            ElseIf (res = WSMBT.Result.RESPONSE_TIMEOUT Or res = WSMBT.Result.SLAVE_DEVICE_BUSY Or res = WSMBT.Result.ILLEGAL_DATA_ADDRESS Or res = WSMBT.Result.TRANSACTIONID) And Retrys > 0 Then

                Retrys -= 1
                GoTo Read1
            End If

            ' Once retries run out, or for any other error, the read is marked failed with 32767
            ' in element 0 and the library's error text is kept.
            If res = WSMBT.Result.ILLEGAL_DATA_ADDRESS Then
                resultbuffer(0) = 32767
                Global_MBUS_Errors = MBUSObjekt.GetLastErrorString()

            Else
                resultbuffer(0) = 32767
                Global_MBUS_Errors = MBUSObjekt.GetLastErrorString()
            End If


        End If



        Return resultbuffer
    End Function

    ''' <summary>
    ''' Makes a single attempt with no retry or reconnect, and callers detect failure only by
    ''' testing element 0.
    ''' </summary>
    Public Function MBUSRead(CommID As Integer, RegisterNr As UShort, RegisterLaenge As Integer) As Short()

        Dim resultbuffer(RegisterLaenge) As Short
        Dim res As WSMBT.Result


        res = MBUSObjekt.ReadHoldingRegisters(Convert.ToByte(CommID), RegisterNr, Convert.ToUInt16(RegisterLaenge), resultbuffer)

        If res = WSMBT.Result.SUCCESS Then
            'alles in Ordnung
        Else
            resultbuffer(0) = 32767
            Global_MBUS_Errors = MBUSObjekt.GetLastErrorString()
        End If

        Return resultbuffer
    End Function

    ''' <summary>
    ''' Reads two registers and joins them with the library's UInt32 conversion. With IgnoriereBit0
    ''' True the 32767 test is skipped, so even a failed read is converted, from element 0 = 32767
    ''' and element 1. Global_MBUS_Errors is then cleared, which hides the error MBUSRead stored.
    ''' </summary>
    Public Function MBUS_HoleUI32(CommID As Integer, RegisterNr As UShort, Optional IgnoriereBit0 As Boolean = False) As Double
        Dim resultbuffer() As Short

        resultbuffer = MBUSRead(CommID, RegisterNr, 2)

        If resultbuffer(0) = 32767 And Not IgnoriereBit0 Then
            Global_MBUS_Errors = MBUSObjekt.GetLastErrorString()
            Return 32767
        Else
            Global_MBUS_Errors = ""
            Return MBUSObjekt.RegistersToUInt32(resultbuffer(0), resultbuffer(1))
        End If
    End Function
    Public Function MBUS_HoleUI16(CommID As Integer, RegisterNr As UShort) As Double
        Dim resultbuffer() As Short


        resultbuffer = MBUSRead(CommID, RegisterNr, 1)

        If resultbuffer(0) = 32767 Then
            Global_MBUS_Errors = MBUSObjekt.GetLastErrorString()
            Return 32767
        Else
            Global_MBUS_Errors = ""
            ' And &HFFFF widens the signed Short to Integer and keeps its low 16 bits, so a raw -1
            ' (register 0xFFFF) becomes 65535.
            Return CUInt(resultbuffer(0) And &HFFFF)
        End If
    End Function

    Public Function MBUS_HoleI16(CommID As Integer, RegisterNr As UShort) As Double
        Dim resultbuffer() As Short


        resultbuffer = MBUSRead(CommID, RegisterNr, 1)

        If resultbuffer(0) = 32767 Then
            Global_MBUS_Errors = MBUSObjekt.GetLastErrorString()
            Return 32767
        Else
            Global_MBUS_Errors = ""
            ' The value is returned signed, so a register of 0xFFFF gives -1, unlike
            ' MBUS_HoleUI16.
            Return resultbuffer(0)
        End If
    End Function
    ''' <summary>
    ''' Follows the same flow as MBUS_HoleUI32, including the IgnoriereBit0 bypass, but joins the
    ''' two registers as a signed Int32.
    ''' </summary>
    Public Function MBUS_HoleI32(CommID As Integer, RegisterNr As UShort, Optional IgnoriereBit0 As Boolean = False) As Double
        Dim resultbuffer() As Short

        resultbuffer = MBUSRead(CommID, RegisterNr, 2)

        If resultbuffer(0) = 32767 And Not IgnoriereBit0 Then
            Global_MBUS_Errors = MBUSObjekt.GetLastErrorString()
            Return 32767
        Else
            Global_MBUS_Errors = ""
            Return MBUSObjekt.RegistersToInt32(resultbuffer(0), resultbuffer(1))
        End If
    End Function

    ''' <summary>
    ''' Laenge is a register count, and each register supplies two bytes of text. A failed read
    ''' returns the text "ERROR".
    ''' </summary>
    Public Function MBUS_HoleString(CommID As Integer, RegisterNr As UShort, Laenge As UShort) As String
        'https://stackoverflow.com/questions/49878735/char-cast-failing-in-explorer-logging/49879544#49879544
        Dim resultbuffer() As Short
        Dim i As Integer

        resultbuffer = MBUSRead(CommID, RegisterNr, Laenge)

        If resultbuffer(0) = 32767 Then
            Global_MBUS_Errors = MBUSObjekt.GetLastErrorString()
            Return "ERROR"
        Else
            Dim bytes As New List(Of Byte)
            For i = 0 To resultbuffer.Length - 1
                ' BitConverter gives the low byte first on little-endian machines, so adding index
                ' 1 before index 0 restores the register's high-byte-first order. For example,
                ' register 0x4142 adds 0x41, then 0x42.
                Dim bytebuffer() As Byte = BitConverter.GetBytes(resultbuffer(i))

                ' The system organizes bytes in a constant endian order
                bytes.Add(bytebuffer(1))
                bytes.Add(bytebuffer(0))


            Next
            Global_MBUS_Errors = ""
            Dim ts As String = System.Text.Encoding.UTF8.GetString(bytes.ToArray)
            Dim s As String = ""
            ' Mid is 1-based. Copying stops at the first NUL, which ends text shorter than the
            ' register block.
            For i = 1 To ts.Length - 1
                If Asc(Mid(ts, i, 1)) = 0 Or Asc(Mid(ts, i, 1)) = 0 Then
                    Exit For
                End If
                s &= Mid(ts, i, 1)
            Next

            Return s
        End If
    End Function
    ''' <summary>
    ''' Encodes the text with sourceEncoding, converts the bytes to targetEncoding and decodes them
    ''' again. Characters the target can't represent follow that encoding's fallback.
    ''' </summary>
    Public Function ChangeEncoding(input As String, sourceEncoding As System.Text.Encoding, targetEncoding As System.Text.Encoding) As String
        Dim temp As Byte() = sourceEncoding.GetBytes(input)
        Dim result As Byte() = System.Text.Encoding.Convert(sourceEncoding, targetEncoding, temp)
        Return targetEncoding.GetString(result)
    End Function


    ''' <summary>
    ''' Writes one register and reports only whether the library returned SUCCESS. It neither
    ''' retries nor stores error text.
    ''' </summary>
    Public Function MBUSWriteUINT16(CommID As Integer, RegisterNr As UShort, NeuerWert As UShort) As Boolean
        Dim res As WSMBT.Result
        Dim ok As Boolean


        res = MBUSObjekt.WriteSingleRegister(Convert.ToByte(CommID), RegisterNr, MBUSObjekt.UInt16ToRegister(NeuerWert))
        If res = WSMBT.Result.SUCCESS Then
            ok = True
        Else
            ok = False
        End If

        Return ok
    End Function

    ''' <summary>
    ''' Writes 2 to register 47086 on the battery unit, while BatterieModusAufTOUStellen writes 5 to
    ''' the same register. The one-time flag is cleared only when the write succeeds.
    ''' </summary>
    Public Sub BatterieModusAufMaximalenEigenverbrauchStellen()
        Dim ok As Boolean
        ok = MBUSWriteUINT16(My.Settings.ModbusIDBattSM, 47086, 2)
        ' This flag is cleared only when the write succeeded.
        If ok Then
            BatterieModusEinmaligAusschalten = False
        End If
    End Sub
    ''' <summary>
    ''' The outcome of the write changes no state here, so BatterieModusEinmaligAusschalten keeps
    ''' its value.
    ''' </summary>
    Public Sub BatterieModusAufTOUStellen()
        Dim ok As Boolean
        ok = MBUSWriteUINT16(My.Settings.ModbusIDBattSM, 47086, 5)

    End Sub
End Module
