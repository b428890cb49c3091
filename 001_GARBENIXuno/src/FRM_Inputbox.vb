''' <summary>
''' Dialog form whose buttons both sound TouchBeep and close it, while Load and a shared Paint
''' handler pass its controls to Hauptform routines.
''' </summary>
Public Class FRM_Inputbox
    Private Sub ButtonContinue_Click(sender As Object, e As EventArgs) Handles ButtonContinue.Click
        Call TouchBeep()
        Me.Close()
    End Sub

    Private Sub ButtonOK_Click(sender As Object, e As EventArgs) Handles ButtonOK.Click
        Call TouchBeep()
        Me.Close()
    End Sub

    Private Sub FRM_Inputbox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Hauptform.RoundButton(ButtonOK, "", "")
        Call Hauptform.RoundButton(ButtonContinue, "", "")
        Call Hauptform.RoundTextBoxen(TextBoxInput)
    End Sub

    ''' <summary>
    ''' One handler serves both buttons' Paint events; sender identifies which button is being
    ''' drawn, so the CType cast only succeeds for Button sources.
    ''' </summary>
    Private Sub ButtonContinue_Paint(sender As Object, e As PaintEventArgs) Handles ButtonOK.Paint, ButtonContinue.Paint
        Dim Button As Button = CType(sender, Button)
        Call Hauptform.FarbVerlauf(Button, e)
    End Sub
End Class
