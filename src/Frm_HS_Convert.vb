' Moves the documents of one account (Z_Hesab1) onto another (Z_Hesab2) through a stored
' procedure. CmdSave_Click checks that both fields are filled and asks for confirmation, then
' calls S_Data. S_Data refuses the move if the source account appears in HS_SSanad rows whose
' HS_Sanad header has BGM = 20; otherwise it runs dbo.SP_Conver_Hesab. The log entry, the success
' message and the DialogResult are set only when S_Data returns True.
Imports RALVELIN.Data
Imports RALVELIN.Public
Imports RALVELIN.Error
Imports RALVELIN.Tools

Public Class Frm_HS_Convert
    Public TableCode As Int64
    Public TableName As String
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub

    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' The handler is Public and can be called directly, so this stops the transfer when the
        ' button is not usable.
        If CmdSave.Visible = False Or CmdSave.Enabled = False Then
            Exit Sub
        End If
        ' In VB a string compared to Nothing is treated as "", so an empty field also fails here.
        If Z_Hesab1.Text = Nothing Then
            E_Error.EmptyError(Z_Hesab1, Z_Hesab1.z_Caption, "")
            Exit Sub
        ElseIf Z_Hesab2.Text = Nothing Then
            E_Error.EmptyError(Z_Hesab2, Z_Hesab2.z_Caption, "")
            Exit Sub
        End If
        If E_Error.MDL_MsgBox("عملیات انتقال اسناد حساب " & Z_Hesab1.Text & " به " & Z_Hesab2.Text & " انجام شود؟", RALVELIN_Error.Noe_Msgbox.Msg_Ask, "", RALVELIN_Error.Noe_Button.Btn_Default) <> MsgBoxResult.Yes Then Exit Sub

        If S_Data() Then
            Call RALVELIN_Public.User_Log(User.ZS_User_Log.WindowsUpdate, Z_Hesab2.z_ID, MyBase.Text & " " & Z_Hesab1.z_ID)
            E_Error.MDL_MsgBox("انتقال با موفقيت انجام شد", RALVELIN_Error.Noe_Msgbox.Msg_Info, "", RALVELIN_Error.Noe_Button.Btn_Default)
            ' If the form was shown with ShowDialog, this closes it and reports Yes to the caller.
            MyBase.DialogResult = Windows.Forms.DialogResult.Yes
        End If
    End Sub

    Function S_Data() As Boolean
        ' Val returns 0 for an empty or non-numeric result, so the transfer is allowed to go ahead
        ' in that case.
        If Val(E_Data.Find_Data(Me, "Select isnull(Count(*),0) From HS_SSanad SS Inner Join HS_Sanad S On S.Code_S = SS.Code_S Where BGM = 20 AND Code_H ='" & Replace(Z_Hesab1.z_ID, "'", "''") & "'")) > 0 Then
            E_Error.MDL_MsgBox("این حساب در اسناد دائمی استفاده شده است و قابل انتقال نمی باشد", RALVELIN_Error.Noe_Msgbox.Msg_Info, "", RALVELIN_Error.Noe_Button.Btn_Default)
            Focus_(Z_Hesab1)
            Exit Function
        End If
        ' Quotes in each id are doubled so that the id stays inside its SQL literal.
        If E_Data.Sql_Command(Me, "dbo.SP_Conver_Hesab '" & Replace(Z_Hesab1.z_ID, "'", "''") & "','" & Replace(Z_Hesab2.z_ID, "'", "''") & "'", True, "", Nothing) = False Then Exit Function
        ' Every early exit leaves the default False.
        S_Data = True
    End Function
    ''' <summary>
    ''' Enter on the source account moves focus to the target account, and from there to Save.
    ''' </summary>
    Private Sub Z_Hesab1_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Hesab1.Z_KeyLost
        Me.Z_Hesab2.Focus()
    End Sub
    Private Sub Z_Hesab2_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Hesab2.Z_KeyLost
        Me.CmdSave.Focus()
    End Sub

End Class
