''' <summary>
''' The backup settings kept in the master Setting row: folder, automatic backup, backup on the
''' user's machine, a folder per day, encryption and its password (stored encrypted). Saving puts
''' them into force through MDL_Back_UP_Setting.
''' </summary>
Public Class Frm_ST_Back_UP_Setting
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
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim DS As New DataSet
        ' The Setting table is read through ESH_SData and only its first row is used. With no row,
        ' every field stays blank.
        If ESH_SData.Open_Data(Me, DS, "Select * from Setting ", Nothing, "DB") = False Then Exit Sub
        If DS.Tables("DB").Rows.Count = 0 Then Exit Sub
        With DS.Tables("DB").Rows(0)
            txtDir.Text = .Item("Back_Dir").ToString
            CHB_Auto.Checked = CBool(.Item("Back_Auto"))
            CHB_Client.Checked = CBool(.Item("Back_Client"))
            CHB_Sub.Checked = CBool(.Item("Back_Sub"))
            CHB_Enc.Checked = CBool(.Item("Back_Enc"))
            ' The password is stored encrypted with Encript_Back and shown decrypted.
            ' CmdSave_Click encrypts it again with the same key, so load and save must keep using
            ' the same one.
            txtPass.Text = ESH_Public.Mdl_DecryptStr(.Item("Back_Pass").ToString, Encript_Back)
        End With
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Only the folder is required. An empty password is still encrypted and stored.
        If txtDir.Text.Trim = Nothing Then
            E_Error.EmptyError(txtDir, Label1.Text, "")
            Exit Sub
        End If
        Dim P As New ESH.Data.Databank.ESH_ParametrCollection
        P.Add("@Back_Dir", SqlDbType.VarChar, txtDir.Text.Trim)
        P.Add("@Back_Auto", SqlDbType.Bit, CHB_Auto.Checked)
        P.Add("@Back_Client", SqlDbType.Bit, CHB_Client.Checked)
        P.Add("@Back_Sub", SqlDbType.Bit, CHB_Sub.Checked)
        P.Add("@Back_Enc", SqlDbType.Bit, CHB_Enc.Checked)
        P.Add("@Back_Pass", SqlDbType.VarChar, ESH_Public.Mdl_EncryptStr(txtPass.Text, Encript_Back))
        ' The UPDATE has no WHERE clause, so every row of Setting receives these values, while
        ' Frm_Load reads back only the first.
        If ESH_SData.ExecuteNonquery(Me, "Update Setting Set Back_Dir=@Back_Dir,Back_Auto=@Back_Auto,Back_Client=@Back_Client,Back_Sub=@Back_Sub,Back_Enc=@Back_Enc,Back_Pass=@Back_Pass", CommandType.Text, P.Params) = False Then Exit Sub
        ' This is reached only after the update succeeds. On failure the form stays open and
        ' MDL_Back_UP_Setting is not called.
        MDL_Back_UP_Setting()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
