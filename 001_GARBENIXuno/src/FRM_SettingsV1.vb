' Settings-form handlers that write P1's active flag and IP address into My.Settings, cap
' NumericUpDownString1 at 4 for one data source, and enable the three string up-downs only while
' string recording is checked.
Option Strict Off
Imports System.Net.Sockets
Imports Microsoft.VisualBasic.FileIO
Imports System.Management
Partial Public Class FRM_Settings
    Inherits System.Windows.Forms.Form

    Private Sub Button_P1Disable_Click(sender As Object, e As EventArgs) Handles Button_P1Disable.Click
        My.Settings.P1Active = False
        ' Both P1 buttons hide PanelP1; they differ only in the saved flag.
        PanelP1.Visible = False
    End Sub

    Private Sub Button_P1Enable_Click(sender As Object, e As EventArgs) Handles Button_P1Enable.Click
        My.Settings.P1Active = True
        PanelP1.Visible = False
    End Sub

    '!!!!!!!!!!!!!!!!!!!!!!!IP ADDRESSES!!!!!!!!!!!!!!!!!!!!!!!!

    Private Sub TextBox_P1IP_TextChanged(sender As Object, e As EventArgs) Handles TextBox_P1IP.TextChanged

    End Sub

    Private Sub TextBox_P1IP_LostFocus(sender As Object, e As EventArgs) Handles TextBox_P1IP.LostFocus
        ' The IP is stored when the box loses focus, not on each keystroke.
        My.Settings.P1IP = TextBox_P1IP.Text
    End Sub


    Private Sub NumericUpDownString1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownString1.ValueChanged
        ' Applies only when Datenquelle is 5: entering 6 resets to 4, which re-raises ValueChanged
        ' and then passes because 4 is not above 4.
        If My.Settings.Datenquelle = 5 Then
            If NumericUpDownString1.Value > 4 Then
                NumericUpDownString1.Value = 4
            End If
        End If

    End Sub

    Private Sub CheckBoxRECORDSTRINGDATA_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxRECORDSTRINGDATA.CheckedChanged
        ' Checkbox state drives all three up-downs together.
        If CheckBoxRECORDSTRINGDATA.Checked = True Then
            NumericUpDownString1.Enabled = True
            NumericUpDownString2.Enabled = True
            NumericUpDownString3.Enabled = True
        Else
            NumericUpDownString1.Enabled = False
            NumericUpDownString2.Enabled = False
            NumericUpDownString3.Enabled = False
        End If
    End Sub


End Class
