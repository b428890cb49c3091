Partial Class Hauptform
    Inherits System.Windows.Forms.Form

    Public WithEvents Image1 As PictureBox
End Class
