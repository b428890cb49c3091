' Keeps the report form's shared state: calculation and yearly-evaluation flags, the selected
' inverter and string, the report type, and the pens and fonts it draws with. The constructor
' builds the designer controls, and Dispose releases the designer component container before base
' disposal.
Partial Public Class FRM_Reports
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.

    Public JahresAuswertung As Boolean = False
    Public Bereitsberechnet As Boolean = False
    Public Selected_Inverter As Integer = 1
    Public Selected_String As Integer = 1
    Public Reportart As Integer = 0
    ''' <summary>
    ''' Dashed pens and fonts are created once per form instance, so drawing code reuses them.
    ''' </summary>
    Public PenDarkGray As Pen = New Pen(Color.FromArgb(86, 86, 86)) With {.DashStyle = Drawing2D.DashStyle.Dash}
    Public PenYellow As Pen = New Pen(Color.Yellow) With {.DashStyle = Drawing2D.DashStyle.Dash}
    Public Schriftart16 As Font = New Font("Microsoft YaHei UI", 16)
    Public Schriftart12 As Font = New Font("Microsoft YaHei UI", 12)
    Public StringsWurdenBereitsAngezeigt As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
