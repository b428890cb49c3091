<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FRM_Smarthome
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ButtonPreview As Button
    Friend WithEvents LabelForURLButtonsOnly As Label
    Friend WithEvents ContextMenuStrip_Screenshots As ContextMenuStrip
    Friend WithEvents SendScreenshotToXxxyourmailcomToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PictureBox_UnoLogo As PictureBox
    Friend WithEvents PictureBox_Webcam As PictureBox
    Friend WithEvents Timer_Video As Timer
    Friend WithEvents Button_ShellyTest As Button
    Friend WithEvents Panel_DaikinSim As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents PictureBoxBackDaikin As PictureBox
    Friend WithEvents Label1_TitelDaikin As Label
    Friend WithEvents Label_Mode As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Label_TempInside As Label
    Friend WithEvents Label_TempOutside As Label
    Friend WithEvents Label_GradeEingestellt As Label
    Friend WithEvents Label_DaikinDeviceIP As Label
    Friend WithEvents Button_SwingMode_Both As Button
    Friend WithEvents Button_SwingMode_Horizont As Button
    Friend WithEvents Button_SwingMode_Vert As Button
    Friend WithEvents Button_SwingMode_No As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Button_Fan_Silent As Button
    Friend WithEvents Button_Fan_Auto As Button
    Friend WithEvents Button_Fan_SpeedMinus As Button
    Friend WithEvents Button_Fan_SpeedPlus As Button
    Friend WithEvents Button_Temp_Minus As Button
    Friend WithEvents Button_Temp_Plus As Button
    Friend WithEvents Button_Mode_Auto As Button
    Friend WithEvents Button_Mode_Fan As Button
    Friend WithEvents Button_Mode_Hot As Button
    Friend WithEvents Button_Mode_Cold As Button
    Friend WithEvents Button_Mode_Dehumity As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label_IO As Label
    Friend WithEvents PictureBox_IO As PictureBox
    Friend WithEvents Panel_DaikinDisplay As Panel
    Friend WithEvents TextBox_Display As TextBox
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Panel_IO As Panel

    ''' <summary>
    ''' Current page of smart-home buttons, starting at 1 rather than 0.
    ''' </summary>
    Dim SmartHomeButtonsPage As Integer = 1
    ''' <summary>
    ''' Both flags are required: ReportProgress and CancelAsync throw InvalidOperationException when
    ''' their flag is False. WithEvents lets the DoWork, ProgressChanged and RunWorkerCompleted
    ''' handlers bind through Handles clauses. When the worker is started from the UI thread,
    ''' ProgressChanged and RunWorkerCompleted are raised back on the UI thread, so only those
    ''' handlers may touch controls.
    ''' </summary>
    Public WithEvents BGW_Smarthome As New System.ComponentModel.BackgroundWorker With {
       .WorkerReportsProgress = True,
       .WorkerSupportsCancellation = True
    }

    ''' <summary>
    ''' Field initializers, including the worker above and the page number, run before this body.
    ''' InitializeComponent must run before any control field is read, or those fields are still
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub ShowDaikinDisplay(Antwort As String)
        Throw New NotImplementedException("FRM_Smarthome")
    End Sub

    Public Sub Timer_Smarthome_Tick(sender As Object, e As EventArgs) Handles Timer_Smarthome.Tick
        Throw New NotImplementedException("FRM_Smarthome")
    End Sub

    Public Sub ZeigeSmartHomeButtonForEdit(Index As Integer)
        Throw New NotImplementedException("FRM_Smarthome")
    End Sub
End Class
