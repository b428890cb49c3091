''' <summary>
''' Lists uno_config.txt and the log files in c:/BOPVuno, shows the chosen one as plain text, and
''' lets the user edit and save only the config file. Loading positions the form over Hauptform,
''' fills the list and opens its last entry. Selecting an entry reloads the text box and shows the
''' save button only for config names. Clicking the title, back panel or back image closes the form.
''' </summary>
Public Class FRM_Logfile
    Private Sub Label_Titel_Click(sender As Object, e As EventArgs) Handles Label_Titel.Click, Panel_Back.Click, PictureBox_Back.Click
        Me.Close()
    End Sub

    Private Sub RichTextBox1_TextChanged(sender As Object, e As EventArgs) Handles RichTextBox1.TextChanged
    End Sub

    Private Sub FRM_Logfile_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Left = Hauptform.Left
        Me.Top = Hauptform.Top
        Call LogDateienListen()
        If ListBox1.Items.Count > 0 Then
            ' The last entry is the last log file found, or uno_config.txt when no log file
            ' matches.
            RichTextBox1.LoadFile("c:/BOPVuno/" + ListBox1.Items.Item(ListBox1.Items.Count - 1).ToString, RichTextBoxStreamType.PlainText)
            If ListBox1.Items.Item(ListBox1.Items.Count - 1).ToString.Contains("uno_config.txt") Then
                ButtonSaveLog.Visible = True
            Else
                ButtonSaveLog.Visible = False
            End If
        End If
        ' With no screenshot address set, the menu entry stays disabled and its text points to the
        ' config file instead.
        If My.Settings.ScreenShotEmail = "" Then
            SendScreenshotToXxxyourmailcomToolStripMenuItem.Enabled = False
            SendScreenshotToXxxyourmailcomToolStripMenuItem.Text = "Send Screenshot to (not defined in config_uno.txt)"
        Else
            SendScreenshotToXxxyourmailcomToolStripMenuItem.Text = "Send Screenshot to " + My.Settings.ScreenShotEmail
        End If
    End Sub

    Public Sub LogDateienListen()
        ListBox1.Items.Clear()
        ' The config file is always listed first, before any log file, even if it does not exist
        ' on disk.
        ListBox1.Items.Add("uno_config.txt")
        For Each foundFile As String In My.Computer.FileSystem.GetFiles("c:/BOPVuno", FileIO.SearchOption.SearchTopLevelOnly, "*log.txt", "*Log.txt")
            ' The list holds bare file names that later get "c:/BOPVuno/" prepended again.
            Me.ListBox1.Items.Add(System.IO.Path.GetFileName(foundFile))
        Next
    End Sub



    Private Sub Button_Refresh_Click(sender As Object, e As EventArgs)
        Call LogDateienListen()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.SelectedIndex < 0 Then
            Exit Sub
        End If
        Dim fileinfo As System.IO.FileInfo
        fileinfo = My.Computer.FileSystem.GetFileInfo("c:/BOPVuno/" + ListBox1.Items.Item(ListBox1.SelectedIndex).ToString)
        ' The size in megabytes is rounded by CInt, so a 5.4 MB file rounds to 5 and loads, while
        ' a 5.6 MB file rounds to 6 and is refused.
        If CInt(fileinfo.Length / 1024 / 1024) > 5 Then
            RichTextBox1.Text = "File 'c:/BOPVuno/" + ListBox1.Items.Item(ListBox1.SelectedIndex).ToString + "' is to big to view in this function"
        Else
            ' If loading fails, the error is shown in place of the text and the save button is hidden.
            Try


                RichTextBox1.LoadFile("c:/BOPVuno/" + ListBox1.Items.Item(ListBox1.SelectedIndex).ToString, RichTextBoxStreamType.PlainText)

                ' Any file name containing "uno_config" counts as the config file here.
                If ListBox1.Items.Item(ListBox1.SelectedIndex).ToString.Contains("uno_config") Then
                    ButtonSaveLog.Visible = True
                Else
                    ButtonSaveLog.Visible = False
                End If
                RichTextBox1.Focus()
                ' Moving the caret to the end scrolls the newest log lines into view.
                RichTextBox1.Select(RichTextBox1.Text.Length, 0)

            Catch ex As Exception
                RichTextBox1.Text = "File 'c:/BOPVuno/" + ListBox1.Items.Item(ListBox1.SelectedIndex).ToString + "' could not be loaded: " + ex.Message
                ButtonSaveLog.Visible = False
            End Try
        End If



    End Sub

    Private Sub SendScreenshotToXxxyourmailcomToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendScreenshotToXxxyourmailcomToolStripMenuItem.Click
        Call Screenshot(Me)
    End Sub

    Private Sub ButtonSaveLog_Click(sender As Object, e As EventArgs) Handles ButtonSaveLog.Click
        ' Whatever the text box holds is written to uno_config.txt, so this relies on the button
        ' being visible only while the config file is shown.
        RichTextBox1.SaveFile("c:/BOPVuno/uno_config.txt", RichTextBoxStreamType.PlainText)
        ' Language 0 gives the English message; any other value gives the German one.
        If My.Settings.Language = 0 Then
            Call MsgboxOwn("The uno_config.txt has been saved. To apply the settings, please restart the GARBENIX.uno application.", "uno_config.txt has been saved", "OK", My.Resources.socialmedia, True)
        Else
            Call MsgboxOwn("Die uno_config.txt wurde gespeichert. Zum Übernehmen der Einstellungen GARBENIX.uno Anwendung bitte neu starten.", "uno_config.txt gespeichert", "OK", My.Resources.socialmedia, True)
        End If
    End Sub


End Class
