Public Class Epicicloidal
    Inherits System.Windows.Forms.Form
End Class
