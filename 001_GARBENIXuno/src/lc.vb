' Declares functions exported by the native library "lc", two structures they fill, and the status
' codes they return. LC_open hands back a handle through its ByRef parameter, and the other calls
' take that handle. Each returns an Integer that is compared with the LC_ constants.
Imports System.Runtime.InteropServices
Module lc
    Public Declare Function LC_open Lib "lc" Alias "LC_open" (ByVal vendor As Integer, ByVal index As Integer, ByRef handle As Integer) As Integer
    Public Declare Function LC_close Lib "lc" Alias "LC_close" (ByVal handle As Integer) As Integer
    ''' <summary>
    ''' A Declare without Ansi or Unicode marshals String arguments as ANSI.
    ''' </summary>
    Public Declare Function LC_passwd Lib "lc" Alias "LC_passwd" (ByVal handle As Integer, ByVal flag As Integer, ByVal passwd As String) As Integer
    ''' <summary>
    ''' ByRef Byte passes a pointer to one byte; callers pass the first element of a byte array so
    ''' the native side works on the whole buffer.
    ''' </summary>
    Public Declare Function LC_read Lib "lc" Alias "LC_read" (ByVal handle As Integer, ByVal block As Integer, ByRef buffer As Byte) As Integer
    Public Declare Function LC_write Lib "lc" Alias "LC_write" (ByVal handle As Integer, ByVal block As Integer, ByRef buffer As Byte) As Integer
    Public Declare Function LC_encrypt Lib "lc" Alias "LC_encrypt" (ByVal handle As Integer, ByRef plaintext As Byte, ByRef ciphertext As Byte) As Integer
    Public Declare Function LC_decrypt Lib "lc" Alias "LC_decrypt" (ByVal handle As Integer, ByRef ciphertext As Byte, ByRef plaintext As Byte) As Integer

    Public Declare Function LC_set_passwd Lib "lc" Alias "LC_set_passwd" (ByVal handle As Integer, ByVal flag As Integer, ByVal newpasswd As String, ByVal reties As Integer) As Integer
    Public Declare Function LC_change_passwd Lib "lc" Alias "LC_change_passwd" (ByVal handle As Integer, ByVal flag As Integer, ByVal oldpasswd As String, ByVal newpasswd As String) As Integer

    Public Declare Function LC_get_hardware_info Lib "lc" Alias "LC_get_hardware_info" (ByVal handle As Integer, ByRef info As LC_hardware_info) As Integer
    Public Declare Function LC_get_software_info Lib "lc" Alias "LC_get_software_info" (ByRef info As LC_software_info) As Integer

    ''' <summary>
    ''' The layout must match the native structure: serialNumber is marshaled inline as exactly 8
    ''' bytes between Integer fields.
    ''' </summary>
    Public Structure LC_hardware_info
        Public developerNumber As Integer
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=8)> Public serialNumber As Byte()
        Public setDate As Integer
        Public reservation As Integer
    End Structure

    Public Structure LC_software_info
        Public version As Integer
        Public reservation As Integer
    End Structure

    ''' <summary>
    ''' The codes are Short while the functions return Integer; comparison widens them, so a return
    ''' of 0 equals LC_SUCCESS.
    ''' </summary>
    Public Const LC_SUCCESS As Short = 0
    Public Const LC_OPEN_DEVICE_FAILED As Short = 1
    Public Const LC_FIND_DEVICE_FAILED As Short = 2
    Public Const LC_INVALID_PARAMETER As Short = 3
    Public Const LC_INVALID_BLOCK_NUMBER As Short = 4
    Public Const LC_HARDWARE_COMMUNICATE_ERROR As Short = 5
    Public Const LC_INVALID_PASSWORD As Short = 6
    Public Const LC_ACCESS_DENIED As Short = 7
    Public Const LC_ALREADY_OPENED As Short = 8
    Public Const LC_ALLOCATE_MEMORY_FAILED As Short = 9
    Public Const LC_INVALID_UPDATE_PACKAGE As Short = 10
    Public Const LC_SYN_ERROR As Short = 11
    Public Const LC_OTHER_ERROR As Short = 12

End Module
