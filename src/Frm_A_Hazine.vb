''' <summary>
''' One cost of an invoice, a row of the invoice's temporary costs table (TableName, rows by
''' ID_FHZ = TableCode, 0 for a new row): the cost kind, its title, how the amount is reckoned
''' (Ravesh, as dbo.VH_Jame reads it), the amount or percent and whether it is added to the invoice
''' (Noe 1) or taken off it (Noe 0). Returns DialogResult Yes once the row is written.
''' </summary>
Public Class Frm_A_Hazine
    Public TableCode As Long
    Public TableName As String

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    Public Sub New()
        InitializeComponent()
        CMB_Ravesh.Items.AddRange({"مبلغ ثابت", "درصد از مبلغ كل", "درصد از جمع اقلام"})
        CMB_Noe.Items.AddRange({"كسر از فاكتور", "اضافه به فاكتور"})
        CMB_Ravesh.SelectedIndex = 0 : CMB_Noe.SelectedIndex = 1
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim DS As New DataSet
        If E_Data.Open_Data(Me, DS, "Select Code_AHZ,Name_AHZ From A_T_Hazine Order By Code_AHZ", Nothing, "DB") = False Then Exit Sub
        CMB_Code.DisplayMember = "Name_AHZ" : CMB_Code.ValueMember = "Code_AHZ"
        CMB_Code.DataSource = DS.Tables("DB")
        If TableCode = 0 Then Exit Sub
        Dim DR As New DataSet
        If E_Data.Open_Data(Me, DR, "Select * From " & TableName, Nothing, "DB") = False Then Exit Sub
        Dim R() As DataRow = DR.Tables("DB").Select("ID_FHZ = " & TableCode)
        If R.Length = 0 Then Exit Sub
        CMB_Code.SelectedValue = CInt(R(0)("Code_AHZ"))
        txtName.Text = R(0)("Name_FHZ").ToString
        CMB_Ravesh.SelectedIndex = CInt(R(0)("Ravesh"))
        txtDarsad.Text = CDec(R(0)("Darsad")).ToString
        CMB_Noe.SelectedIndex = CInt(R(0)("Noe"))
    End Sub

    Private Sub CMB_Code_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMB_Code.SelectionChangeCommitted
        If txtName.Text = Nothing Then txtName.Text = CMB_Code.Text
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If CMB_Code.SelectedValue Is Nothing Then
            E_Error.EmptyError(CMB_Code, Label1.Text, "")
            Exit Sub
        End If
        If txtName.Text.Trim = Nothing Then txtName.Text = CMB_Code.Text
        Dim SQL As String
        If TableCode = 0 Then
            SQL = "Insert Into " & TableName & " (Code_AHZ,Name_FHZ,Ravesh,Darsad,Noe) Values (@Code_AHZ,@Name_FHZ,@Ravesh,@Darsad,@Noe)"
        Else
            SQL = "Update " & TableName & " Set Code_AHZ=@Code_AHZ,Name_FHZ=@Name_FHZ,Ravesh=@Ravesh,Darsad=@Darsad,Noe=@Noe Where ID_FHZ=@ID"
        End If
        Dim P As New ESH.Data.Databank.ESH_ParametrCollection
        P.Add("@ID", SqlDbType.BigInt, TableCode)
        P.Add("@Code_AHZ", SqlDbType.SmallInt, CInt(CMB_Code.SelectedValue))
        P.Add("@Name_FHZ", SqlDbType.VarChar, txtName.Text.Trim)
        P.Add("@Ravesh", SqlDbType.TinyInt, CMB_Ravesh.SelectedIndex)
        P.Add("@Darsad", SqlDbType.Money, Val(txtDarsad.Text))
        P.Add("@Noe", SqlDbType.TinyInt, CMB_Noe.SelectedIndex)
        If E_Data.ExecuteNonquery(Me, SQL, CommandType.Text, P.Params) = False Then Exit Sub
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub
End Class
