Public Class Angulo_da_evolvente
    Inherits System.Windows.Forms.Form
End Class
