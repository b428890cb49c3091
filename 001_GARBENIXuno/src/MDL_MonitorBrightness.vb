''' <summary>
''' Sets display brightness through kernel32: it opens the LCD device and sends the set-brightness
''' control code with one level for both power sources. The call is skipped when the level equals
''' the last one set.
''' </summary>
Module MDL_MonitorBrightness

    Private Declare Auto Function CreateFile Lib "kernel32" (ByVal lpFileName As String, ByVal dwDesiredAccess As Integer, ByVal dwShareMode As Integer, ByVal lpSecurityAttributes As IntPtr, ByVal dwCreationDisposition As Integer, ByVal dwFlagsAndAttributes As Integer, ByVal hTemplateFile As IntPtr) As IntPtr
    Private Declare Auto Function DeviceIoControl Lib "kernel32" (ByVal hDevice As IntPtr, ByVal dwIoControlCode As Integer, ByRef lpInBuffer As BRIGHTNESS, ByVal nInBufferSize As Integer, ByVal lpOutBuffer As IntPtr, ByVal nOutBufferSize As Integer, ByRef lpBytesReturned As Integer, ByVal lpOverlapped As IntPtr) As Boolean
    Private Declare Auto Function CloseHandle Lib "kernel32" (ByVal hObject As IntPtr) As Boolean

    Const GENERIC_READ As Integer = &H80000000
    Const SHARE_ALL As Integer = &H7
    Const OPEN_EXISTING As Integer = 3
    Const IOCTL_VIDEO_SET_DISPLAY_BRIGHTNESS As Integer = &H23049C

    Public Structure BRIGHTNESS
        Dim ucDisplayPolicy As Byte
        Dim ucACBrightness As Byte
        Dim ucDCBrightness As Byte
    End Structure

    ''' <summary>
    ''' Starts at 80, so a first request for 80 returns without touching the device.
    ''' </summary>
    Public LastLCDBrightness As Integer = 80
    Sub SetLCDBrightness(ByRef Helligkeit As Integer)

        If LastLCDBrightness = Helligkeit Then Exit Sub

        LastLCDBrightness = Helligkeit

        Dim brite As BRIGHTNESS
        ' The level must lie in 0 to 255, or CByte throws. ucDisplayPolicy stays 0.
        brite.ucDCBrightness = CByte(Helligkeit)
        brite.ucACBrightness = CByte(Helligkeit)

        Dim hMonitor As IntPtr = CreateFile("\\.\LCD", GENERIC_READ, SHARE_ALL, IntPtr.Zero, OPEN_EXISTING, 0, IntPtr.Zero)
        Dim Bytes As Integer

        ' The input size is Marshal.SizeOf of the three-Byte structure, which is 3 bytes. No
        ' output buffer is used.
        DeviceIoControl(hMonitor, IOCTL_VIDEO_SET_DISPLAY_BRIGHTNESS, brite, System.Runtime.InteropServices.Marshal.SizeOf(brite), IntPtr.Zero, 0, Bytes, IntPtr.Zero)

        CloseHandle(hMonitor)
    End Sub
End Module
