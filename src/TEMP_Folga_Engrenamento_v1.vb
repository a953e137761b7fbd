Public Class Folga_Engrenamento_v1
    Inherits System.Windows.Forms.Form
End Class
