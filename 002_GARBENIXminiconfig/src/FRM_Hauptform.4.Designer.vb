Partial Class FRM_Hauptform
    Inherits System.Windows.Forms.Form

End Class
