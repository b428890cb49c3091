' Stands in for the WSMBT Modbus TCP client library: the members 001 calls, spoken over a plain TCP socket.
Imports System.Net.Sockets

Public Enum Mode
    TCP_IP
End Enum

' A device's Modbus exception code is returned as its value.
Public Enum Result
    SUCCESS = 0
    ILLEGAL_DATA_ADDRESS = 2
    SLAVE_DEVICE_BUSY = 6
    ISCLOSED = 100
    CONNECT_ERROR
    RESPONSE_TIMEOUT
    TRANSACTIONID
    ILLEGAL_RESPONSE
End Enum

Public Class WSMBTControl
    Public Property Mode As Mode = Mode.TCP_IP
    Public Property ResponseTimeout As Integer = 1000
    Public Property ConnectTimeout As Integer = 1000
    Private sock As Socket, tid As UShort, lastError As String = "", key As String
    Private ReadOnly gate As New Object

    Public Sub LicenseKey(value As String)
        key = value
    End Sub

    Public Function GetLastErrorString() As String
        Return lastError
    End Function

    Public Function Connect(ip As String, port As Integer) As Result
        SyncLock gate
            Close()
            Dim s As New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp) With {.NoDelay = True}
            Try
                Dim ar = s.BeginConnect(ip, port, Nothing, Nothing)
                If Not ar.AsyncWaitHandle.WaitOne(ConnectTimeout) Then Throw New TimeoutException("connect timeout")
                s.EndConnect(ar)
            Catch ex As Exception
                s.Close()
                Return Fail(Result.CONNECT_ERROR, ip & ":" & port & ": " & ex.Message)
            End Try
            sock = s
            Return Fail(Result.SUCCESS, "")
        End SyncLock
    End Function

    Public Sub Close()
        If sock IsNot Nothing Then sock.Close()
        sock = Nothing
    End Sub

    Public Function ReadHoldingRegisters(id As Byte, reg As UShort, count As UShort, buf As Short()) As Result
        If count < 1 OrElse count > 125 OrElse buf.Length < count Then Throw New ArgumentOutOfRangeException(NameOf(count))
        Dim pdu As Byte() = Nothing
        Dim r = Transact(id, {3, Hi(reg), Lo(reg), Hi(count), Lo(count)}, pdu)
        If r <> Result.SUCCESS Then Return r
        If pdu.Length <> 2 + 2 * count OrElse pdu(1) <> 2 * count Then Return Fail(Result.ILLEGAL_RESPONSE, "wrong byte count")
        For i = 0 To count - 1
            buf(i) = UInt16ToRegister(CUShort(pdu(2 + 2 * i)) << 8 Or pdu(3 + 2 * i))
        Next
        Return r
    End Function

    Public Function WriteSingleRegister(id As Byte, reg As UShort, value As Short) As Result
        Dim req As Byte() = {6, Hi(reg), Lo(reg), CByte(value >> 8 And &HFF), CByte(value And &HFF)}
        Dim pdu As Byte() = Nothing
        Dim r = Transact(id, req, pdu)
        If r = Result.SUCCESS AndAlso Not pdu.SequenceEqual(req) Then Return Fail(Result.ILLEGAL_RESPONSE, "echo mismatch")
        Return r
    End Function

    Public Function UInt16ToRegister(value As UShort) As Short
        Return CShort(If(value > 32767, CInt(value) - 65536, CInt(value)))
    End Function

    Public Function RegistersToUInt32(hi As Short, lo As Short) As UInteger
        Return CUInt(hi And &HFFFF) << 16 Or CUInt(lo And &HFFFF)
    End Function

    Public Function RegistersToInt32(hi As Short, lo As Short) As Integer
        Return CInt(hi) << 16 Or (lo And &HFFFF)
    End Function

    Private Shared Function Hi(v As UShort) As Byte
        Return CByte(v >> 8)
    End Function

    Private Shared Function Lo(v As UShort) As Byte
        Return CByte(v And &HFF)
    End Function

    Private Function Fail(r As Result, text As String) As Result
        lastError = If(r = Result.SUCCESS, "", r.ToString() & ": " & text)
        Return r
    End Function

    ' Sends one request with a new transaction id and waits for its answer. Answers carrying
    ' another transaction id (late replies to timed-out requests) are skipped.
    Private Function Transact(id As Byte, req As Byte(), ByRef pdu As Byte()) As Result
        SyncLock gate
            If sock Is Nothing Then Return Fail(Result.ISCLOSED, "Connection is closed")
            tid = CUShort((tid + 1) And &HFFFF)
            Dim frame As New List(Of Byte) From {Hi(tid), Lo(tid), 0, 0, 0, CByte(req.Length + 1), id}
            frame.AddRange(req)
            Dim deadline = DateTime.UtcNow.AddMilliseconds(ResponseTimeout), otherTid = False
            Try
                sock.Send(frame.ToArray())
                Do
                    Dim head = Receive(7, deadline)
                    If head Is Nothing Then Return Fail(If(otherTid, Result.TRANSACTIONID, Result.RESPONSE_TIMEOUT), "no answer")
                    Dim len = CInt(head(4)) << 8 Or head(5)
                    If len < 3 OrElse len > 254 Then Close() : Return Fail(Result.ILLEGAL_RESPONSE, "bad length")
                    pdu = Receive(len - 1, deadline)
                    If pdu Is Nothing Then Close() : Return Fail(Result.RESPONSE_TIMEOUT, "partial answer")
                    If (CInt(head(0)) << 8 Or head(1)) <> tid Then otherTid = True : Continue Do
                    If pdu(0) = (req(0) Or &H80) Then Return Fail(CType(pdu(1), Result), "exception code " & pdu(1))
                    If pdu(0) <> req(0) Then Return Fail(Result.ILLEGAL_RESPONSE, "function code " & pdu(0))
                    Return Fail(Result.SUCCESS, "")
                Loop
            Catch ex As SocketException
                Close()
                Return Fail(Result.ISCLOSED, "Connection is closed (" & ex.Message & ")")
            End Try
        End SyncLock
    End Function

    ' Returns Nothing when the deadline passes first; a peer that hangs up raises SocketException.
    Private Function Receive(n As Integer, deadline As DateTime) As Byte()
        Dim b(n - 1) As Byte, got = 0
        While got < n
            Dim left = CInt((deadline - DateTime.UtcNow).TotalMilliseconds)
            If left <= 0 OrElse Not sock.Poll(left * 1000, SelectMode.SelectRead) Then Return Nothing
            Dim k = sock.Receive(b, got, n - got, SocketFlags.None)
            If k = 0 Then Throw New SocketException(10054)
            got += k
        End While
        Return b
    End Function
End Class
