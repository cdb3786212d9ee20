Partial Class Frm_THD
    Inherits System.Windows.Forms.Form

End Class
