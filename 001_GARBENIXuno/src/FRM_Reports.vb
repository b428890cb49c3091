' Declares a Windows form's controls and fields, plus a user32 SendMessage import for sending a
' combo box message.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FRM_Reports
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label_Bezugspreis As Label
    Friend WithEvents Label_Einspeisepreis As Label

    Private EPEXTag As Date
    'für grafische auswertung
    Public ZeichenFlaeche As Bitmap
    ''' <summary>
    ''' Win32 message that shows a combo's dropdown when wParam is nonzero and hides it when zero.
    ''' </summary>
    Const CB_SHOWDROPDOWN As Integer = &H14F 'für aufklappen von combo

    ''' <summary>
    ''' For CB_SHOWDROPDOWN, lParam is unused.
    ''' </summary>
    Private Declare Ansi Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
End Class
