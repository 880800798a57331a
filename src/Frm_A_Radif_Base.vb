''' <summary>
''' What an invoice's cost row (Frm_A_Hazine) and agent row (Frm_A_Vizit) share: a row of the
''' invoice's temporary table TableName, found by its key ID_Col = TableCode (0 for a new row), with
''' its kind (CMB_Code, from the list Kind_Table: Kind_Code, Kind_Name), how the amount is reckoned
''' (Ravesh, as dbo.VH_Jame reads it: 0 a fixed amount, 1 a percent of the invoice total, 2 a percent
''' of the items' total), the amount or percent (Darsad) and Noe. The derived form sets the names, the
''' Noe items and its own columns (Show_Own, Own_Params). Returns DialogResult Yes once it is written.
''' </summary>
Public Class Frm_A_Radif_Base
    Public TableCode As Long
    Public TableName As String
    Protected Kind_Table, Kind_Code, Kind_Name, ID_Col As String

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    Public Sub New()
        InitializeComponent()
        CMB_Ravesh.Items.AddRange({"مبلغ ثابت", "درصد از مبلغ كل", "درصد از جمع اقلام"})
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DS As New DataSet
        If E_Data.Open_Data(Me, DS, "Select " & Kind_Code & "," & Kind_Name & " From " & Kind_Table & " Order By " & Kind_Code, Nothing, "DB") = False Then Exit Sub
        CMB_Code.DisplayMember = Kind_Name : CMB_Code.ValueMember = Kind_Code
        CMB_Code.DataSource = DS.Tables("DB")
        If TableCode = 0 Then Exit Sub
        Dim DR As New DataSet
        If E_Data.Open_Data(Me, DR, "Select * From " & TableName, Nothing, "DB") = False Then Exit Sub
        Dim R() As DataRow = DR.Tables("DB").Select(ID_Col & " = " & TableCode)
        If R.Length = 0 Then Exit Sub
        CMB_Code.SelectedValue = CInt(R(0)(Kind_Code))
        CMB_Ravesh.SelectedIndex = CInt(R(0)("Ravesh"))
        txtDarsad.Text = CDec(R(0)("Darsad")).ToString
        CMB_Noe.SelectedIndex = CInt(R(0)("Noe"))
        Show_Own(R(0))
    End Sub

    ''' <summary>
    ''' Shows the derived form's own columns of row R.
    ''' </summary>
    Protected Overridable Sub Show_Own(ByVal R As DataRow)
    End Sub

    ''' <summary>
    ''' Adds the derived form's own columns to P and returns their names, comma-separated.
    ''' </summary>
    Protected Overridable Function Own_Params(ByVal P As ESH.Data.Databank.ESH_ParametrCollection) As String
        Return Nothing
    End Function

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If CMB_Code.SelectedValue Is Nothing Then
            E_Error.EmptyError(CMB_Code, Label1.Text, "")
            Exit Sub
        End If
        Dim P As New ESH.Data.Databank.ESH_ParametrCollection
        P.Add("@ID", SqlDbType.BigInt, TableCode)
        P.Add("@" & Kind_Code, SqlDbType.SmallInt, CInt(CMB_Code.SelectedValue))
        P.Add("@Ravesh", SqlDbType.TinyInt, CMB_Ravesh.SelectedIndex)
        P.Add("@Darsad", SqlDbType.Money, Val(txtDarsad.Text))
        P.Add("@Noe", SqlDbType.TinyInt, CMB_Noe.SelectedIndex)
        Dim Cols() As String = (Kind_Code & ",Ravesh,Darsad,Noe," & Own_Params(P)).Split(","c)
        Dim SQL As String
        If TableCode = 0 Then
            SQL = "Insert Into " & TableName & " (" & Join(Cols, ",") & ") Values (@" & Join(Cols, ",@") & ")"
        Else
            SQL = "Update " & TableName & " Set " & String.Join(",", Cols.Select(Function(C) C & "=@" & C)) & " Where " & ID_Col & "=@ID"
        End If
        If E_Data.ExecuteNonquery(Me, SQL, CommandType.Text, P.Params) = False Then Exit Sub
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub
End Class
