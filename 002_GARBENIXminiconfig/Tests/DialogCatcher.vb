Imports System.Reflection

''' <summary>
''' Answers the modal dialogs that a test's click opens and keeps their texts, so that a test can
''' read what a message box said.
''' </summary>
Public Class DialogCatcher
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Private ReadOnly Antwort As DialogResult
    Private ReadOnly Gesehen As New HashSet(Of Form)
    Private WithEvents Uhr As New Timer With {.Interval = 50}

    Public Sub New(Optional answer As DialogResult = DialogResult.OK)
        Antwort = answer
        Uhr.Start()
    End Sub

    Public ReadOnly Property AllText As String
        Get
            Return String.Join(vbLf, Texts)
        End Get
    End Property

    Private Sub Uhr_Tick(sender As Object, e As EventArgs) Handles Uhr.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' A dialog is answered one tick after it was first seen, when its Load has run.
            If Not f.Modal OrElse Gesehen.Add(f) Then Continue For
            Dim feld = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If feld IsNot Nothing Then
                Texts.Add(CStr(feld.GetValue(f)))
            Else
                Texts.Add(f.Text & vbLf & String.Join(vbLf, f.Controls.OfType(Of Label).Select(Function(l) l.Text)))
            End If
            ' A file dialog takes OK only from its own button, as a user gives it.
            If Antwort = DialogResult.OK AndAlso f.GetType().DeclaringType Is GetType(CommonDialog) Then
                f.AcceptButton.PerformClick()
            Else
                f.DialogResult = Antwort
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Uhr.Stop()
        Uhr.Dispose()
    End Sub
End Class
