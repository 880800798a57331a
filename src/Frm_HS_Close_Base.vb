Imports Sarresid.Mdls_Sanad

''' <summary>
''' What the closing and profit-and-loss voucher forms (Frm_HS_Close, Frm_HS_Sod) share: the target
''' account and detail account, the voucher's number, date and description, the exit button, and
''' the closing voucher itself (Close_Sanad): each balance over the final vouchers gets a line on
''' its other side, and its counterpart goes to the target account. The voucher is saved temporary
''' (BGM 2), for review.
''' </summary>
Public Class Frm_HS_Close_Base
    Public TableCode As Long
    Public TableName As String

    Public Sub New()
        InitializeComponent()
        Z_Date1.Text = Dore_E_Date
        txtCode.Text = E_Data.Max_Data(Me, "HS_Sanad", "Code_S", 1)
    End Sub

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>The balances to close: per account and detail account, over the final vouchers.</summary>
    Public Shared Function Mande_SQL(ByVal xJoin As String, ByVal xWhere As String) As String
        Return " SELECT SS.Code_H, SS.Code_SF, dbo.UDF_M_Bed(SUM(SS.Bed)-SUM(SS.Bes),0) AS Bed, dbo.UDF_M_Bed(SUM(SS.Bes)-SUM(SS.Bed),0) AS Bes " _
            & " FROM dbo.HS_Sanad AS S INNER JOIN dbo.HS_SSanad AS SS ON S.Code_S = SS.Code_S " & xJoin _
            & " WHERE S.BGN = 1 AND S.BGM > 2 " & xWhere & " GROUP BY SS.Code_H, SS.Code_SF HAVING SUM(SS.Bed) <> SUM(SS.Bes)"
    End Function

    ''' <summary>Writes the closing voucher Code_S from the balances of Mande_SQL(xJoin, xWhere).</summary>
    Public Shared Function Close_Sanad(ByVal Meform As Form, ByVal xJoin As String, ByVal xWhere As String, ByVal Code_S As Long, ByVal Date_S As String, ByVal Sharh As String, ByVal Code_H_To As String, ByVal Code_SF_To As Long) As Boolean
        If Val(E_Data.Find_Data(Meform, "Select Code_S From HS_Sanad Where Code_S = " & Code_S)) > 0 Then
            E_Error.MDL_MsgBox("اين شماره سند موجود مي باشد، لطفا شماره سند ديگر وارد كنيد", ESH.Error.ESH_Error.Noe_Msgbox.information_, "", ESH.Error.ESH_Error.Noe_Button.OK_)
            Return False
        End If
        Dim Name_View As String = Mdls_Sarresid.Mdl_TMP_Name("V_Close_")
        If Not E_Data.Sql_Command(Meform, "Create View " & Name_View & " AS " & Mande_SQL(xJoin, xWhere)) Then Return False
        Try
            If Val(E_Data.Find_Data(Meform, "Select Count(*) From " & Name_View)) = 0 Then
                E_Error.MDL_MsgBox("حسابي با مانده براي بستن وجود ندارد")
                Return False
            End If
            Dim KP As New ESH.Data.Databank.ESH_ParametrCollection
            KP.Add("@Code_S", SqlDbType.Int, Code_S)
            KP.Add("@Date_S", SqlDbType.VarChar, Date_S)
            KP.Add("@Sharh", SqlDbType.VarChar, Sharh)
            KP.Add("@Code_User", SqlDbType.Int, ESH_User.z_User.Code_User)
            KP.Add("@BGM", SqlDbType.Int, Zen_Noe_Sanad_BGN.zn_Hs_Movaghat)
            KP.Add("@Source", SqlDbType.Int, Zen_Noe_Sanad.zMaly)
            KP.Add("@Level_U", SqlDbType.Int, ESH_User.z_User.Level_User)
            KP.Add("@ID_Sys", SqlDbType.Int, ID_SYS)
            KP.Add("@Code_H_To", SqlDbType.VarChar, Code_H_To)
            KP.Add("@Code_SF_To", SqlDbType.Int, Code_SF_To, True)
            ' Lines in account order, each balance followed by its counterpart, as in the closing voucher.
            Dim SQL As String = "INSERT INTO HS_Sanad (Code_S,Date_S,Sharh_S,Code_User,BGN,BGM,Source,Level_U,ID_Sys) VALUES(@Code_S,@Date_S,@Sharh,@Code_User,1,@BGM,@Source,@Level_U,@ID_Sys);" & vbCrLf _
                & "INSERT INTO HS_SSanad (Code_S,Code_H,Code_SF,Sharh,Bed,Bes,Source,BGN) Select @Code_S,Code_H,Code_SF,Sharh,Bed,Bes,@Source,1 From (" _
                & "Select 0 as Noe,Code_H as Code_Order,Code_H,Code_SF,@Sharh as Sharh,Bes as Bed,Bed as Bes From " & Name_View _
                & " Union ALL Select 1,Code_H,@Code_H_To,@Code_SF_To,@Sharh,Bed,Bes From " & Name_View & ") X Order By Code_Order,Noe"
            If Not E_Data.Begin_Transaction("HSC" & ID_SYS_TMP) Then Return False
            If Not E_Data.ExecuteNonquery(Meform, SQL, CommandType.Text, KP.Params) Then
                E_Data.RollBack_Transaction(Meform, "HSC" & ID_SYS_TMP)
                Return False
            End If
            E_Data.Commit_Transaction("HSC" & ID_SYS_TMP)
            ESH_Public.User_Log(ESH.Public.User.ZS_User_Log.LU_Sanad, Code_S, Meform.Text & " " & Sharh)
            Return True
        Finally
            E_Data.Sql_Command(Meform, " Del_Filde " & Name_View)
        End Try
    End Function

    ''' <summary>
    ''' The rest of CmdSave: checks the target account, number, description and date, writes the
    ''' closing voucher of the balances of Mande_SQL(xJoin, xWhere) and says Done.
    ''' </summary>
    Protected Sub Save(ByVal xJoin As String, ByVal xWhere As String, ByVal Done As String)
        If Z_Hesab2.z_ID & "" = "" Then E_Error.EmptyError(Z_Hesab2, Z_Hesab2.z_Caption, "") : Exit Sub
        If Not Z_Sarfasl2.IS_Sarfasl_Ejbar(True) Then Exit Sub
        If Val(txtCode.Text) = 0 Then E_Error.EmptyError(txtCode, "شماره سند", "") : Exit Sub
        If txtSharh.Text = "" Then E_Error.EmptyError(txtSharh, "شرح سند", "") : Exit Sub
        If Not Mdl_Sanad_Date(Z_Date1.Text) Then Exit Sub
        If Close_Sanad(Me, xJoin, xWhere, Val(txtCode.Text), Z_Date1.Text, txtSharh.Text, Z_Hesab2.z_ID, Val(Z_Sarfasl2.z_ID)) Then
            E_Error.MDL_MsgBox(Done)
            Me.DialogResult = DialogResult.Yes
        End If
    End Sub
End Class
