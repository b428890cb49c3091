Imports System.ComponentModel
Imports System.IO
Imports System.Net
Public Class FRM_Update
    Public Event DownloadProgressChanged As DownloadProgressChangedEventHandler

    ''' <summary>
    ''' Guards the Shown handler so the download starts only once per form instance. Load sets it
    ''' back to False.
    ''' </summary>
    Dim SchonDagewesen As Boolean = False
    ''' <summary>
    ''' Re-entrancy flag for the progress handler. Application.DoEvents inside that handler can
    ''' dispatch another progress event before the first one finishes.
    ''' </summary>
    Dim IsInProgress As Boolean


    Private Sub SetSprache()
        ' Language 0 selects English texts. Any other value selects German.
        If My.Settings.Language = 0 Then
            Label_Titel.Text = "Downloading GARBENIX.uno Application Update"
            Label_Text.Text = "Please wait until the Update Data has been downloaded." & vbNewLine &
                                                        "The Installation then starts automatically." & vbNewLine &
                                                        "If Windows Security Messages appear, please confirm them positively."
        Else
            Label_Titel.Text = "Herunterladen des GARBENIX.uno Updates"
            Label_Text.Text = "Bitte warten Sie, bis die Update-Daten heruntergeladen wurden." & vbNewLine &
                                                        "Die Installation startet dann automatisch." & vbNewLine &
                                                        "Sollten Windows-Sicherheitsmeldungen erscheinen, bestätigen Sie diese bitte positiv."
        End If

    End Sub

    Private Sub Frm_update_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If SchonDagewesen = True Then Exit Sub
        SchonDagewesen = True

        Warte(0.2)
        Dim SourceDateiname As String = Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "_GARBENIX.uno_Setup.exe")
        ' A leftover installer from an earlier run is deleted first. Lock and permission errors
        ' are swallowed here, so the existence check below decides whether to continue.
        If File.Exists(SourceDateiname) Then
            Try
                File.Delete(SourceDateiname)
            Catch ex As IOException
            Catch ex As UnauthorizedAccessException
            End Try
        End If

        BODrawProgress(Panel_Progressbar, 1, Color.DeepSkyBlue, Color.DodgerBlue, 20, 1, "download", "")
        Warte(0.2)

        ' If the file still exists, the delete failed. The app then shows an error and terminates
        ' with End.
        If File.Exists(SourceDateiname) = True Then
            MessageBox.Show("The previous download file is blocked by another process. Restart your computer and then restart the update.", "File blocked", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If

        Dim Client As New WebClient

        AddHandler Client.DownloadProgressChanged, AddressOf Client_ProgressChanged
        AddHandler Client.DownloadFileCompleted, AddressOf Client_DownloadCompleted

        Try
            ' DownloadFileAsync returns immediately. Progress and completion arrive through the
            ' two handlers attached above.
            Client.DownloadFileAsync(New Uri("https://www.updates.example/download/GARBENIX.uno_Setup.exe"), SourceDateiname)
        Catch ex As Exception
            MsgBox("Download Error for 'https://www.updates.example/download/GARBENIX.uno_Setup.exe'." & vbNewLine & vbNewLine &
                   ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Load runs before Shown. The English defaults set here are then replaced by SetSprache
    ''' according to the language setting.
    ''' </summary>
    Private Sub Frm_update_Load(sender As Object, e As EventArgs) Handles Me.Load
        Label_Titel.Text = "Downloading update of GARBENIX.uno."
        Label_Text.Text = "Please wait until the Update Files has been downloaded." & vbNewLine &
                          "The Installation starts automatically." & vbNewLine &
                          "If Windows security messages appear - please confirm them positively."
        Call SetSprache()
        BODrawProgress(Panel_Progressbar, 0, Color.DeepSkyBlue, Color.DodgerBlue, 20, 1, "prepare", "")

        SchonDagewesen = False
    End Sub

    Private Sub Client_ProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs)

        If IsInProgress = True Then Exit Sub
        IsInProgress = True

        ' The byte counts are converted to Double so the division is floating point. For example,
        ' 1,536,000 of 3,072,000 bytes gives 50, and the labels show 3,000kb total and 1,500kb
        ' received.
        Dim bytesIn2 As Double = Double.Parse(e.BytesReceived.ToString())
        Dim totalBytes As Double = Double.Parse(e.TotalBytesToReceive.ToString())
        Dim percentage As Double = bytesIn2 / totalBytes * 100
        Label_Dateigroesse.Text = FormatNumber((totalBytes / 1024), 0) & "kb"
        Application.DoEvents()

        ' The bar is redrawn with the received size only once more than 3 percent has arrived.
        If percentage > 3 Then BODrawProgress(Panel_Progressbar, CInt(percentage), Color.DeepSkyBlue, Color.DodgerBlue, 20, 1, FormatNumber((bytesIn2 / 1024), 0) & "kb", "")

        IsInProgress = False

    End Sub

    Private Sub Client_DownloadCompleted(sender As Object, e As AsyncCompletedEventArgs)
        ' On cancellation or error the user is warned and the form stays open. Nothing is
        ' installed.
        If e.Cancelled OrElse e.Error IsNot Nothing Then
            MessageBox.Show("Download Error." & vbNewLine & If(e.Error IsNot Nothing, e.Error.Message, ""), "Update error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Call BODrawProgress(Panel_Progressbar, 100, Color.DeepSkyBlue, Color.DodgerBlue, 20, 1, "complete", "")
        Call Warte(0.2)
        ' This is the same temp path the download was written to in the Shown handler.
        Dim Destination As String = Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "_GARBENIX.uno_Setup.exe")

        Dim proc1 As New Process
        With proc1.StartInfo
            .FileName = Destination
            .CreateNoWindow = False
            .RedirectStandardInput = False
            .RedirectStandardOutput = False
            .RedirectStandardError = False
            ' With shell execution, the runas verb requests elevation, so Windows may show a
            ' consent prompt. If starting fails, the exception is caught below.
            .UseShellExecute = True
            .Verb = "runas"
        End With

        Try
            proc1.Start()
        Catch ex As Exception
            MessageBox.Show("An error has occurred." & vbNewLine & ex.Message, "Update error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        ' Settings are saved explicitly because End stops the process without the normal shutdown,
        ' whether or not the installer started.
        My.Settings.Save()

        End
    End Sub

End Class
