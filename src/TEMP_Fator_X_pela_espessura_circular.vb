Public Class Fator_X_pela_espessura_circular
    Inherits System.Windows.Forms.Form
End Class
