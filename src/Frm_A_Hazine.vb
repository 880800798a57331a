''' <summary>
''' One cost of an invoice, a row of the invoice's temporary costs table (rows by ID_FHZ): the cost
''' kind (A_T_Hazine), its title (Name_FHZ, the kind's name when left empty), how the amount is
''' reckoned, the amount or percent and whether it is added to the invoice (Noe 1) or taken off it
''' (Noe 0).
''' </summary>
Public Class Frm_A_Hazine
    Inherits Frm_A_Radif_Base

    Public Sub New()
        InitializeComponent()
        ' The title's row sits under the kind: the shared rows one row lower, after it in tab order.
        For Each C As Control In New Control() {Label2, CMB_Ravesh, Label3, txtDarsad, Label4, CMB_Noe}
            C.Top += 35 : C.TabIndex += 2
        Next
        Kind_Table = "A_T_Hazine" : Kind_Code = "Code_AHZ" : Kind_Name = "Name_AHZ" : ID_Col = "ID_FHZ"
        CMB_Noe.Items.AddRange({"كسر از فاكتور", "اضافه به فاكتور"})
        CMB_Ravesh.SelectedIndex = 0 : CMB_Noe.SelectedIndex = 1
    End Sub

    Protected Overrides Sub Show_Own(ByVal R As DataRow)
        txtName.Text = R("Name_FHZ").ToString
    End Sub

    Private Sub CMB_Code_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMB_Code.SelectionChangeCommitted
        If txtName.Text = Nothing Then txtName.Text = CMB_Code.Text
    End Sub

    Protected Overrides Function Own_Params(ByVal P As ESH.Data.Databank.ESH_ParametrCollection) As String
        If txtName.Text.Trim = Nothing Then txtName.Text = CMB_Code.Text
        P.Add("@Name_FHZ", SqlDbType.VarChar, txtName.Text.Trim)
        Return "Name_FHZ"
    End Function
End Class
