Partial Class Sem_fim_e_Coroa
    Inherits System.Windows.Forms.Form

End Class
