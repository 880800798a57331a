''' <summary>
''' Picks one record of the kind z_Noe names (table z_Filde_Name, code column z_ID_Name, name
''' column z_Name_Name), by its code or through the kind's list (MDL_Form_SMA; items with the
''' store and invoice of Z_SQL_Anbar through MDL_A_Kala_Select), and shows its name.
''' </summary>
Public Class Z_SH
    Inherits Z_Base
#Region "Dim"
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
        ' The cash kinds are stored as their K_Noe codes (Code_K_Noe of K_Naghd and K_Sanad).
        zn_K_D_Naghd = 31
        zn_K_Daste
        zn_K_HBank
        zn_K_Internet
        zn_K_P_Naghd = 30
        zn_K_Posht = 45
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
    Public Event Z_Change(ByVal sender As Object)
    Private x_Noe As Ze_Noe_Main
    Private x_SQL As String
    Private x_SQL_Anbar As String
    Private x_NoeCode As Long
    Public Property z_Noe() As Ze_Noe_Main
        Get
            Return x_Noe
        End Get
        Set(ByVal value As Ze_Noe_Main)
            x_Noe = value
        End Set
    End Property
    ''' <summary>A condition added to the kind's records, beginning with AND.</summary>
    Public Property Z_SQL() As String
        Get
            Return x_SQL
        End Get
        Set(ByVal value As String)
            x_SQL = value
        End Set
    End Property
    ''' <summary>Store, invoice date, invoice code and returned invoice code, one a line, for the item list.</summary>
    Public Property Z_SQL_Anbar() As String
        Get
            Return x_SQL_Anbar
        End Get
        Set(ByVal value As String)
            x_SQL_Anbar = value
        End Set
    End Property
    ''' <summary>The invoice kind (Zen_Noe_Faktor) the item list is opened for.</summary>
    Public Property Z_NoeCode() As Long
        Get
            Return x_NoeCode
        End Get
        Set(ByVal value As Long)
            x_NoeCode = value
        End Set
    End Property
    ''' <summary>The code, "0" while the box is empty.</summary>
    Public Overrides Property z_ID() As Object
        Get
            If Code_Text = "" Then Return "0"
            Return Code_Text
        End Get
        Set(ByVal value As Object)
            If IsDBNull(value) OrElse Val(value) = 0 Then value = ""
            Code_Text = Convert.ToString(value)
        End Set
    End Property
#End Region
    ''' <summary>The code for an SQL statement, or Null while none is chosen.</summary>
    Public Function Null_String() As String
        If Val(z_ID) = 0 Then Return "Null"
        Return Val(z_ID)
    End Function
    ''' <summary>A shown box must name a record.</summary>
    Public Function Check_Validate() As Boolean
        If Not Me.Visible Or (Val(z_ID) <> 0 And Me.Text <> Nothing) Then Return True
        E_Error.EmptyError(Me, z_Caption, "")
        Return False
    End Function
    Protected Overrides Function Find_Name(ByVal xCode As String) As String
        Return Table_Name(xCode, x_SQL)
    End Function
    Protected Overrides Function Select_Code() As String
        Dim xCode As Long
        If x_Noe = Ze_Noe_Main.zn_A_T_Kala And x_SQL_Anbar <> Nothing Then
            Dim P() As String = Split(Replace(x_SQL_Anbar, vbCrLf, vbLf), vbLf)
            ReDim Preserve P(3)
            xCode = MDL_A_Kala_Select(Me.FindForm, Val(P(0)), True, Val(P(2)), P(1), x_NoeCode, Val(P(3)))
        Else
            xCode = MDL_Form_SMA(Me.FindForm, x_Noe, True, False, Nothing, x_SQL)
        End If
        If xCode = 0 Then Return Nothing
        Return xCode
    End Function
    Protected Overrides Sub Raise_Change()
        RaiseEvent Z_Change(Me)
    End Sub
End Class
