''' <summary>
''' Dialog closed by its single OK button, which Hauptform.RoundButton shapes on load and
''' Hauptform.FarbVerlauf paints; TouchBeep is called before closing, and the button shows
''' DarkSlateGray while held.
''' </summary>
Public Class FRM_Message
    Private Sub ButtonOK_Click(sender As Object, e As EventArgs) Handles ButtonOK.Click
        TouchBeep()
        Me.Close()
    End Sub


    Private Sub FRM_Message_Load(sender As Object, e As EventArgs) Handles Me.Load
        Hauptform.RoundButton(ButtonOK, "", "")
    End Sub

    Private Sub ButtonOK_Paint(sender As Object, e As PaintEventArgs) Handles ButtonOK.Paint
        Dim me1 As Button = CType(sender, Button)
        Hauptform.FarbVerlauf(me1, e)
    End Sub

    Private Sub ButtonDruecken(sender As Object, e As MouseEventArgs) Handles ButtonOK.MouseDown
        Dim me1 As Button = CType(sender, Button)
        ' The colour is stored in the shared BackupColor so that MouseUp can put it back.
        BackupColor = me1.BackColor
        me1.BackColor = Color.DarkSlateGray
    End Sub
    Private Sub ButtonLoslassen(sender As Object, e As MouseEventArgs) Handles ButtonOK.MouseUp
        Dim me1 As Button = CType(sender, Button)
        ' This relies on MouseDown having stored BackupColor first.
        me1.BackColor = BackupColor
    End Sub

End Class
