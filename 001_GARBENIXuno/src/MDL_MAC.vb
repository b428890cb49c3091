' Reads the Windows ARP cache through IP Helper and copies the hardware address of each dynamic or
' static entry into the IPDeviceList slot with the same IP text. GetARPTablr calls GetIpNetTable
' twice, first to size a buffer and then to fill it.
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Net
Imports System.Net.NetworkInformation

Module MDL_MAC


    Public Const ERROR_SUCCESS As Integer = 0
    Public Const ERROR_INSUFFICIENT_BUFFER As Integer = 122

    ''' <summary>
    ''' Only Dynamic and Static rows are copied below.
    ''' </summary>
    Public Enum DWTYPES As UInteger
        [Other] = 1
        Invalid = 2
        [Dynamic] = 3
        [Static] = 4
    End Enum

    ''' <summary>
    ''' Marshal.SizeOf of this layout sets the stride used to step through the native rows.
    ''' </summary>
    Public Structure MIB_IPNETROW

        <MarshalAs(UnmanagedType.U4)>
        Public dwIndex As UInteger
        <MarshalAs(UnmanagedType.U4)>
        Public dwPhysAddrLen As UInteger
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=6)>
        Public bPhysAddr() As Byte
        <MarshalAs(UnmanagedType.U4)>
        Public dwAddr As UInteger
        <MarshalAs(UnmanagedType.U4)>
        Public dwType As DWTYPES

    End Structure

    <DllImport("IpHlpApi.dll", CallingConvention:=CallingConvention.Winapi)>
    Private Function GetIpNetTable(pIpNetTable As IntPtr, <MarshalAs(UnmanagedType.U4)> ByRef pdwSize As Integer, bOrder As Boolean) As <MarshalAs(UnmanagedType.U4)> Integer

    End Function

    Public Sub GetARPTablr()

        Dim Added As Integer = 0

        ' With a null buffer the call must report ERROR_INSUFFICIENT_BUFFER and set Added to the
        ' bytes needed.
        Dim Ret As Integer = GetIpNetTable(IntPtr.Zero, Added, False)

        If Not (Ret = 122) Then
            Throw New Win32Exception(Ret)
        End If

        Dim tableptr As IntPtr = IntPtr.Zero

        Try
            ' Freed in Finally even when a later step throws.
            tableptr = Marshal.AllocCoTaskMem(Added)
            Ret = GetIpNetTable(tableptr, Added, False)

            If Not (Ret = 0) Then
                Throw New Win32Exception(Ret)
            End If

            Dim ItemsCount As Integer = Marshal.ReadInt32(tableptr)
            ' The buffer starts with a 32-bit row count, so row i sits at Firstitem + i *
            ' SizeOf(MIB_IPNETROW).
            Dim Firstitem As IntPtr = New IntPtr(tableptr.ToInt64() + Marshal.SizeOf(GetType(Integer)))

            Dim ARPTable(ItemsCount - 1) As MIB_IPNETROW

            For i As Integer = 0 To ItemsCount - 1
                ARPTable(i) = Marshal.PtrToStructure(New IntPtr((Firstitem.ToInt64() + i * Marshal.SizeOf(GetType(MIB_IPNETROW)))), GetType(MIB_IPNETROW))
            Next

            For i As Integer = 0 To ItemsCount - 1
                If Not (ARPTable(i).dwType = DWTYPES.Invalid) And Not (ARPTable(i).dwType = DWTYPES.Other) Then
                    Dim HostIP As New IPAddress(ARPTable(i).dwAddr)
                    Dim HostMac As New PhysicalAddress(ARPTable(i).bPhysAddr)
                    ' Scans slots 1 to 255 and stops at the first match, so an unmatched row is
                    ' dropped.
                    For k As Integer = 1 To 255
                        If IPDeviceList(k).IP = HostIP.ToString Then
                            IPDeviceList(k).MAC = MACtoString(HostMac)
                            Exit For
                        End If
                    Next
                End If
            Next

        Finally
            Marshal.FreeCoTaskMem(tableptr)
        End Try


    End Sub

    ''' <summary>
    ''' Bytes 0A 1B 2C 3D 4E 5F give "0A:1B:2C:3D:4E:5F", or lowercase when Capital is False.
    ''' </summary>
    Function MACtoString(ByVal mac As PhysicalAddress, Optional Capital As Boolean = True) As String
        If Capital = True Then
            Return String.Join(":", mac.GetAddressBytes().Select(Function(z) z.ToString("X2")).ToArray())
        Else
            Return String.Join(":", mac.GetAddressBytes().Select(Function(z) z.ToString("x2")).ToArray())
        End If

    End Function

End Module
