Public Class X_pela_EC
    Inherits System.Windows.Forms.Form
End Class
