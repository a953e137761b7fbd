Public Class Dentes_pela_relacao_1
    Inherits System.Windows.Forms.Form
End Class
