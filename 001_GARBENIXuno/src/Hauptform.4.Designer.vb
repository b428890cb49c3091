Partial Class Hauptform
    Inherits System.Windows.Forms.Form


End Class
