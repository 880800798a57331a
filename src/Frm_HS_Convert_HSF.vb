''' <summary>
''' Transfers data from the Z_Hesab1/Z_Sarfasl1 pair to the Z_Hesab2/Z_Sarfasl2 pair. CmdSave_Click
''' checks the inputs and asks for confirmation, then calls S_Data, which runs the checks against
''' the database and executes dbo.SP_Conver_Hesab_SF. Only when S_Data returns True does the form
''' write a user log entry, show a message and set DialogResult to Yes.
''' </summary>
Public Class Frm_HS_Convert_HSF
    Public TableCode As Long
    Public TableName As String
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Call MdlsPoblic.Mdl_FrmClosing(Me, Nothing)

    End Sub

    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click

        Me.Close()

    End Sub
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' The handler is Public and may be called directly, so it does nothing while the button is
        ' hidden or disabled.
        If Not CmdSave.Visible Or Not CmdSave.Enabled Then Exit Sub
        ' In VB an empty string compares equal to Nothing, so both blank and unset text stop here.
        If Z_Hesab1.Text = Nothing Then
            Call E_Error.EmptyError(Z_Hesab1, Z_Hesab1.z_Caption, "")
            Exit Sub
        ElseIf Z_Hesab2.Text = Nothing Then
            Call E_Error.EmptyError(Z_Hesab2, Z_Hesab2.z_Caption, "")
            Exit Sub
        End If
        If Not Z_Sarfasl1.IS_Sarfasl_Ejbar(True) Then Exit Sub
        If Not Z_Sarfasl2.IS_Sarfasl_Ejbar(True) Then Exit Sub
        ' Any answer other than Yes cancels the transfer.
        If E_Error.MDL_MsgBox("عملیات انتقال اسناد حساب " & Z_Hesab1.Text & " به " & Z_Hesab2.Text & " انجام شود؟", CType(5, ESH.Error.ESH_Error.Noe_Msgbox), "", CType(0, ESH.Error.ESH_Error.Noe_Button)) <> MsgBoxResult.Yes Then Exit Sub
        If S_Data() Then
            Call ESH_Public.User_Log(CType(4, ESH.Public.User.ZS_User_Log), Z_Hesab2.z_ID, Me.Text & " " & Z_Hesab1.z_ID)
            Call E_Error.MDL_MsgBox("انتقال با موفقيت انجام شد", CType(0, ESH.Error.ESH_Error.Noe_Msgbox), "", CType(0, ESH.Error.ESH_Error.Noe_Button))
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        End If
    End Sub

    Function S_Data() As Boolean
        ' Val turns a non-numeric result into 0. Any positive count of HS_SSanad rows joined to
        ' HS_Sanad with BGM = 20 for the source pair blocks the transfer.
        If Val(MdlsPoblic.E_Data.Find_Data(Me, "Select isnull(Count(*),0) From HS_SSanad SS Inner Join HS_Sanad S On S.Code_S = SS.Code_S Where BGM = 20 AND Code_H ='" & Replace(Z_Hesab1.z_ID, "'", "''") & "' AND Code_SF = " & Z_Sarfasl1.z_ID)) > 0 Then
            Call E_Error.MDL_MsgBox("این حساب در اسناد دائمی استفاده شده است و قابل انتقال نمی باشد", CType(0, ESH.Error.ESH_Error.Noe_Msgbox), "", CType(0, ESH.Error.ESH_Error.Noe_Button))
            MouseKeybord.Focus_(Z_Hesab1)
            Exit Function
        ElseIf Not MdlsPoblic.E_Data.Sql_Command(Me, "dbo.SP_Conver_Hesab_SF '" & Replace(Z_Hesab1.z_ID, "'", "''") & "','" & Replace(Z_Hesab2.z_ID, "'", "''") & "'," & Z_Sarfasl1.z_ID & "," & Z_Sarfasl2.z_ID, True, "", Nothing) Then
            Exit Function
        Else
            S_Data = True
        End If
    End Function


    ''' <summary>
    ''' When Z_KeyLost is raised, focus moves to the matching Z_Sarfasl field.
    ''' </summary>
    Private Sub Z_Hesab1_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Hesab1.Z_KeyLost
        Z_Sarfasl1.Focus()
    End Sub

    Private Sub Z_Hesab2_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Hesab2.Z_KeyLost
        Z_Sarfasl2.Focus()
    End Sub

End Class
