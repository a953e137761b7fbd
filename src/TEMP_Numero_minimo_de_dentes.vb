Public Class Numero_minimo_de_dentes
    Inherits System.Windows.Forms.Form
End Class
