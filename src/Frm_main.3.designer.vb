Partial Class Frm_main
    Inherits System.Windows.Forms.Form


    Public WithEvents WebBrowser As System.Windows.Forms.WebBrowser

End Class
