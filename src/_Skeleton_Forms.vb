' TEMPORARY skeleton: replaced by the real forms (issue 8).
Public Class Frm_HS_G_Tree
    Inherits System.Windows.Forms.Form
End Class
