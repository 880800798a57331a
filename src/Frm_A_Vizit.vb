''' <summary>
''' One sales agent of an invoice, a row of the invoice's temporary agents table (TableName, rows by
''' ID_FAV = TableCode, 0 for a new row): the agent, how the amount is reckoned (Ravesh, as dbo.VH_Jame
''' reads it: 0 a fixed amount, 1 a percent of the invoice total, 2 a percent of the items' total),
''' the amount or percent, the posting side (Noe) and the Vaset and Chap marks.
''' Returns DialogResult Yes once the row is written.
''' </summary>
Public Class Frm_A_Vizit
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
        CMB_Noe.Items.AddRange({"بستانكار واسطه", "بدهكار واسطه", "بستانكار واسطه از جمع"})
        CMB_Ravesh.SelectedIndex = 1 : CMB_Noe.SelectedIndex = 0
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim DS As New DataSet
        If E_Data.Open_Data(Me, DS, "Select Code_AV,Name_AV From A_T_Vizitor Order By Code_AV", Nothing, "DB") = False Then Exit Sub
        CMB_Code.DisplayMember = "Name_AV" : CMB_Code.ValueMember = "Code_AV"
        CMB_Code.DataSource = DS.Tables("DB")
        If TableCode = 0 Then Exit Sub
        Dim DR As New DataSet
        If E_Data.Open_Data(Me, DR, "Select * From " & TableName, Nothing, "DB") = False Then Exit Sub
        Dim R() As DataRow = DR.Tables("DB").Select("ID_FAV = " & TableCode)
        If R.Length = 0 Then Exit Sub
        CMB_Code.SelectedValue = CInt(R(0)("Code_AV"))
        CMB_Ravesh.SelectedIndex = CInt(R(0)("Ravesh"))
        txtDarsad.Text = CDec(R(0)("Darsad")).ToString
        CMB_Noe.SelectedIndex = CInt(R(0)("Noe"))
        CHB_Vaset.Checked = Not IsDBNull(R(0)("Vaset")) AndAlso CBool(R(0)("Vaset"))
        CHB_Chap.Checked = CBool(R(0)("Chap"))
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If CMB_Code.SelectedValue Is Nothing Then
            E_Error.EmptyError(CMB_Code, Label1.Text, "")
            Exit Sub
        End If
        Dim SQL As String
        If TableCode = 0 Then
            SQL = "Insert Into " & TableName & " (Code_AV,Ravesh,Darsad,Noe,Vaset,Chap) Values (@Code_AV,@Ravesh,@Darsad,@Noe,@Vaset,@Chap)"
        Else
            SQL = "Update " & TableName & " Set Code_AV=@Code_AV,Ravesh=@Ravesh,Darsad=@Darsad,Noe=@Noe,Vaset=@Vaset,Chap=@Chap Where ID_FAV=@ID"
        End If
        Dim P As New ESH.Data.Databank.ESH_ParametrCollection
        P.Add("@ID", SqlDbType.BigInt, TableCode)
        P.Add("@Code_AV", SqlDbType.SmallInt, CInt(CMB_Code.SelectedValue))
        P.Add("@Ravesh", SqlDbType.TinyInt, CMB_Ravesh.SelectedIndex)
        P.Add("@Darsad", SqlDbType.Money, Val(txtDarsad.Text))
        P.Add("@Noe", SqlDbType.TinyInt, CMB_Noe.SelectedIndex)
        P.Add("@Vaset", SqlDbType.Bit, CHB_Vaset.Checked)
        P.Add("@Chap", SqlDbType.Bit, CHB_Chap.Checked)
        If E_Data.ExecuteNonquery(Me, SQL, CommandType.Text, P.Params) = False Then Exit Sub
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub
End Class
