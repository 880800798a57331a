' Stand-in for RALVELIN.Tools.
Namespace RALVELIN.Tools
    Public Class Form
        Inherits ESH.Tools.Form
    End Class
    Public Class Textbox
        Inherits ESH.Tools.Textbox
    End Class
    Public Class ComboBox
        Inherits ESH.Tools.ComboBox
    End Class
    Public Class Checkbox
        Inherits ESH.Tools.Checkbox
    End Class
    Public Class Z_Price
        Inherits ESH.Tools.Z_Price
    End Class
    Public Class Z_Groh
        Inherits System.Windows.Forms.UserControl
        Public Event Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Public Event Z_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Public Event Z_Change(ByVal sender As Object, ByVal e As System.EventArgs)
    End Class
    Public Class RALVELINDataGridView
        Inherits ESH.Tools.ESHDataGridView
    End Class
    Public Class Find_Object
        Public Enum Noe_Object
            Noe_Code_OSt
        End Enum
    End Class
End Namespace
