Partial Class Frm_A_G_Report
    Inherits ESH.Tools.Form

End Class
