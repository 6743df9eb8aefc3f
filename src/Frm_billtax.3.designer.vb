Partial Class Frm_billtax
    Inherits System.Windows.Forms.Form

End Class
