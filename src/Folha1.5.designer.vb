Partial Class Folha1
    Inherits System.Windows.Forms.Form

End Class
