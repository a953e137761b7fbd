Public Class Contrato_de_uso
    Inherits System.Windows.Forms.Form
End Class
