''' <summary>
''' The voucher that Mdl_Edit_Sanad opens when HS_Setting.IS_Sanad_List is 0 and that the "new
''' voucher" shortcut names: the program's voucher editor (Frm_HS_Sanad_L), under this form's own
''' name, which its permission and shortcut entries use.
''' </summary>
Public Class Frm_HS_Sanad
    Inherits Frm_HS_Sanad_L

    Public Sub New(ByVal Code_Sanad As Long, ByVal Code_Sabt As Long)
        MyBase.New(Code_Sanad, Code_Sabt)
        Me.Name = "Frm_HS_Sanad"
    End Sub
End Class
