Partial Class tpv_mesas_2
    Inherits System.Windows.Forms.Form

End Class
