Partial Class Dialogpesman
    Inherits System.Windows.Forms.Form

End Class
