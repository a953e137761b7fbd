Public Class Passo_da_helice
    Inherits System.Windows.Forms.Form
End Class
