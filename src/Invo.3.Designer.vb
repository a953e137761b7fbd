Partial Class Invo
    Inherits System.Windows.Forms.Form


End Class
