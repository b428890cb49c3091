Public Class CLS_Monitor
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    Private Const HWND_BROADCAST As Long = &HFFFF
    Private Const WM_SYSCOMMAND As Long = &H112
    Private Const SC_MONITORPOWER As Long = &HF170

    ''' <summary>
    ''' lParam 2 switches the monitor off; the next touch switches it on again.
    ''' </summary>
    Public Shared Sub MonitorAusschalten()
        SendMessage(HWND_BROADCAST, WM_SYSCOMMAND, SC_MONITORPOWER, 2)
    End Sub
End Class
