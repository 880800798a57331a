''' <summary>
''' One sales agent of an invoice, a row of the invoice's temporary agents table (rows by ID_FAV):
''' the agent (A_T_Vizitor), how the amount is reckoned, the amount or percent, the posting side
''' (Noe) and the Vaset and Chap marks.
''' </summary>
Public Class Frm_A_Vizit
    Inherits Frm_A_Radif_Base

    Public Sub New()
        InitializeComponent()
        Kind_Table = "A_T_Vizitor" : Kind_Code = "Code_AV" : Kind_Name = "Name_AV" : ID_Col = "ID_FAV"
        CMB_Noe.Items.AddRange({"بستانكار واسطه", "بدهكار واسطه", "بستانكار واسطه از جمع"})
        CMB_Ravesh.SelectedIndex = 1 : CMB_Noe.SelectedIndex = 0
    End Sub

    Protected Overrides Sub Show_Own(ByVal R As DataRow)
        CHB_Vaset.Checked = Not IsDBNull(R("Vaset")) AndAlso CBool(R("Vaset"))
        CHB_Chap.Checked = CBool(R("Chap"))
    End Sub

    Protected Overrides Function Own_Params(ByVal P As ESH.Data.Databank.ESH_ParametrCollection) As String
        P.Add("@Vaset", SqlDbType.Bit, CHB_Vaset.Checked)
        P.Add("@Chap", SqlDbType.Bit, CHB_Chap.Checked)
        Return "Vaset,Chap"
    End Function
End Class
