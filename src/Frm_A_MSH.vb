''' <summary>
''' The inventory documents of one kind (invoices, returns, pro-formas, production, transfers,
''' dispatch notes), all kept in A_Faktor by Noe_F: New and Edit go through MDL_A_Edit_Faktor, which
''' also deletes; a pick returns Code_F through MSH_Code.
''' </summary>
Friend Class Frm_A_MSH
    Inherits Frm_MSH
    Private Noe_Faktor As Zen_Noe_Faktor
    Public Sub New(ByVal cNoe_Form As Zen_Noe_Faktor, Optional ByVal Main_IS_Select As Boolean = False)
        MyBase.New(Nothing, Main_IS_Select, Nothing, Nothing)
        Noe_Faktor = cNoe_Form
        K("A_Faktor", "Code_F", "فاكتورها")
        xFilter = "Noe_F = " & CInt(cNoe_Form)
        IS_Delete = False
        Select Case cNoe_Form
            Case Zen_Noe_Faktor.F_Kharid : xPerm = Z_SH.Ze_Noe_Main.zn_A_F_Kharid.ToString
            Case Zen_Noe_Faktor.F_K_Barghasht : xPerm = Z_SH.Ze_Noe_Main.zn_A_F_K_Barghasht.ToString
            Case Zen_Noe_Faktor.F_F_PishFaktor : xPerm = Z_SH.Ze_Noe_Main.zn_A_F_Pish.ToString
            Case Zen_Noe_Faktor.F_Forosh : xPerm = Z_SH.Ze_Noe_Main.zn_A_F_Forosh.ToString
            Case Zen_Noe_Faktor.F_F_Barghasht : xPerm = Z_SH.Ze_Noe_Main.zn_A_F_F_Barghasht.ToString
            Case Zen_Noe_Faktor.F_T_Tolid : xPerm = Z_SH.Ze_Noe_Main.zn_A_F_Tolid.ToString
            Case Zen_Noe_Faktor.F_T_Tolid_Riz : xPerm = Z_SH.Ze_Noe_Main.zn_A_F_Tolid_Riz.ToString
            Case Zen_Noe_Faktor.F_T_Tabdil : xPerm = Z_SH.Ze_Noe_Main.zn_A_F_Tabdil.ToString
            Case Zen_Noe_Faktor.H_Forosh : xPerm = Z_SH.Ze_Noe_Main.zn_A_H_Forosh.ToString
            Case Zen_Noe_Faktor.H_Kharid : xPerm = Z_SH.Ze_Noe_Main.zn_A_H_Kharid.ToString
        End Select
    End Sub
    Protected Overrides Sub Set_Kind()
    End Sub
    ''' <summary>A new return starts from the invoice it returns, picked from that invoice's list.</summary>
    Protected Overrides Sub Open_Edit(ByVal xCode As Long)
        Dim Code_F_B As Long = 0
        If xCode = 0 And (Noe_Faktor = Zen_Noe_Faktor.F_K_Barghasht Or Noe_Faktor = Zen_Noe_Faktor.F_F_Barghasht) Then
            Code_F_B = MDL_A_Faktor(Me, IIf(Noe_Faktor = Zen_Noe_Faktor.F_K_Barghasht, Zen_Noe_Faktor.F_Kharid, Zen_Noe_Faktor.F_Forosh), True)
            If Code_F_B = 0 Then Exit Sub
        End If
        MDL_A_Edit_Faktor(Me, xCode, Noe_Faktor, True, Code_F_B)
        SMA()
    End Sub
End Class
