Public Class Relacao_trans_1
    Inherits System.Windows.Forms.Form
End Class
