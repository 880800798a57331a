' TEMPORARY skeleton: replaced by the real classes (issue 7): each class moves to its own file.
Public Class Z_SH
    Inherits System.Windows.Forms.UserControl
    Public Event Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    Public Event Z_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    Public Event Z_Change(ByVal sender As Object)
    Public Enum Ze_Noe_Main
            zn_A_F_F_Barghasht
            zn_A_F_Forosh
            zn_A_F_K_Barghasht
            zn_A_F_Kharid
            zn_A_F_Pish
            zn_A_F_Tabdil
            zn_A_F_Tolid
            zn_A_F_Tolid_Formula
            zn_A_F_Tolid_Riz
            zn_A_H_Forosh
            zn_A_H_Kharid
            zn_A_Person
            zn_A_Price
            zn_A_Rialy
            zn_A_T_Anbar
            zn_A_T_Hazine
            zn_A_T_Hesab
            zn_A_T_Kala
            zn_A_T_Vahed
            zn_A_T_Vizitor
            zn_HS_Tankhah
            zn_H_Groh
            zn_H_Hesab
            zn_H_Sotoh
            zn_KH_Khadamat
            zn_KH_T_DTL
            zn_K_Check_S
            zn_K_D_Naghd
            zn_K_Daste
            zn_K_HBank
            zn_K_Internet
            zn_K_P_Naghd
            zn_K_Posht
            zn_K_Sandogh
            zn_K_V_Check
            zn_K_Variz
            zn_SMS_Panel
            zn_ST_Company
            zn_ST_Dore
            zn_ST_Monasebat
            zn_ST_User
            zn_S_Asnad
            zn_S_F_Asnad
            zn_S_Shobe
    End Enum
End Class
Public Class Z_Select
    Inherits System.Windows.Forms.UserControl
    Public Event Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    Public Event Z_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    Public Event Z_Change(ByVal sender As Object, ByVal e As System.EventArgs)
End Class
Public Class Z_Hesab
    Inherits System.Windows.Forms.UserControl
    Public Event Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    Public Event Z_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    Public Event Z_Change(ByVal sender As Object, ByVal e As System.EventArgs)
End Class
Public Class Z_Sarfasl
    Inherits System.Windows.Forms.UserControl
    Public Event Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    Public Event Z_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    Public Event Z_Change(ByVal sender As Object, ByVal e As System.EventArgs)
End Class
Public Class Z_Date
    Inherits System.Windows.Forms.UserControl
    Public Event Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    Public Event Z_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    Public Event Z_Change(ByVal sender As Object, ByVal e As System.EventArgs)
End Class
Public Class User_Info
    Inherits System.Windows.Forms.UserControl
End Class
Public Class Zmind
    Inherits System.Windows.Forms.UserControl
    Public Enum Key
        None
    End Enum
End Class
Module MdlsXML
End Module
Module MouseKeybord
End Module
Module Mdls_Taraz
End Module
Module Mdls_Report
End Module
Module MdlsUserid
End Module
