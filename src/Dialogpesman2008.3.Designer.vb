Partial Class Dialogpesman2008
    Inherits System.Windows.Forms.Form

End Class
