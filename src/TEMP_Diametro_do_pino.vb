Public Class Diametro_do_pino
    Inherits System.Windows.Forms.Form
End Class
