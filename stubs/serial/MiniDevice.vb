' Stands in for the GARBENIX.mini device at the end of its serial cable: opens a pseudo-terminal,
' links its port path (first argument) and appends each line it receives to a file (second argument).
Imports System.IO
Imports System.Runtime.InteropServices

Module MiniDevice
    Private Const O_RDWR_NOCTTY As Integer = &H102

    <DllImport("libc")> Private Function posix_openpt(flags As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function grantpt(fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function unlockpt(fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function ptsname(fd As Integer) As IntPtr
    End Function
    <DllImport("libc")> Private Function open(pfad As String, flags As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function symlink(ziel As String, pfad As String) As Integer
    End Function
    <DllImport("libc")> Private Function read(fd As Integer, puffer As Byte(), anzahl As IntPtr) As IntPtr
    End Function

    Sub Main(args As String())
        Dim link = If(args.Length > 0, args(0), "/tmp/garbenix-mini-tty")
        Dim datei = If(args.Length > 1, args(1), "/tmp/garbenix-mini-received.txt")
        Dim master = posix_openpt(O_RDWR_NOCTTY)
        grantpt(master)
        unlockpt(master)
        Dim port = Marshal.PtrToStringAnsi(ptsname(master))
        ' Holding the port open keeps the pty alive while the program opens and closes it.
        open(port, O_RDWR_NOCTTY)
        File.Delete(link)
        symlink(port, link)
        Console.WriteLine("GARBENIX.mini stand-in on " & link & " -> " & port & ", writing to " & datei)
        Dim zeile As New List(Of Byte), puffer(4095) As Byte, n As Integer
        Do
            n = CInt(read(master, puffer, New IntPtr(puffer.Length)))
            For i = 0 To n - 1
                If puffer(i) = 10 Then
                    File.AppendAllText(datei, Text.Encoding.Default.GetString(zeile.ToArray()).TrimEnd(ChrW(13)) & vbLf)
                    zeile.Clear()
                Else
                    zeile.Add(puffer(i))
                End If
            Next
        Loop While n > 0
    End Sub
End Module
