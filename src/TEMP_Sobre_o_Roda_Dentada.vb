Public Class Sobre_o_Roda_Dentada
    Inherits System.Windows.Forms.Form
End Class
