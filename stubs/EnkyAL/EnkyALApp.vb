' Stands in for the EnkyAL dongle wrapper. No dongle is attached, so the search finds none.
Namespace EnkyALVBDotNet
    Public Class EnkyALApp
        ' Returns 0 when a dongle for appName is found, 1 when none is; no dongle means keys and values stay 0.
        Public Function EnkyALFind(appName As String, keys As Integer(), values As Integer()) As Integer
            Array.Clear(keys, 0, keys.Length)
            Array.Clear(values, 0, values.Length)
            Return 1
        End Function
    End Class
End Namespace
