Partial Class prueba_tpv
    Inherits System.Windows.Forms.Form

End Class
