Partial Class frmFuncion_Funciones_7
    Inherits System.Windows.Forms.Form

End Class
