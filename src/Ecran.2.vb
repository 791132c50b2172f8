Partial Class Ecran
    Inherits System.Windows.Forms.Form

End Class
