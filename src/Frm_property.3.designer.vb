Partial Class Frm_property
    Inherits System.Windows.Forms.Form

End Class
