Imports System.Data.SqlClient
Imports ESH.Public
Imports ESH.Tools

Public Class Frm_ST_Pass

    Public TableCode As Int64
    Public TableName As String
    ''' <summary>
    ''' EditMode becomes True only when L_data finds an existing User_Setting row; while it is
    ''' False, S_Data writes nothing.
    ''' </summary>
    Dim EditMode As Boolean = False

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MdlsPoblic.Mdl_FrmClosing(Me, Nothing)
    End Sub
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form always edits the logged-in user and overwrites any TableCode a caller set
        ' before showing it.
        TableCode = ESH_User.z_User.Code_User
        ' A code of zero or less skips loading and disables saving, so CmdSave_Click then returns
        ' at its first check.
        If TableCode > 0 Then L_data() Else CmdSave.Enabled = False
    End Sub
    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Because this handler is Public, the check also covers direct calls from other code, not
        ' only button clicks.
        If Not CmdSave.Visible = True Or Not CmdSave.Enabled = True Then Exit Sub
        If txtName.Text = "" Then
            MdlsPoblic.E_Error.EmptyError(txtName, Label2.Text, "")
        ElseIf txtPass.Text = "" Then
            MdlsPoblic.E_Error.EmptyError(txtPass, Label5.Text, "")
        ElseIf Not txtPass.Text = txtPass2.Text Then
            MdlsPoblic.E_Error.MDL_MsgBox("كلمه عبور با تكرار آن يكسان نمي باشد") : MouseKeybord.Focus_(txtPass)
        Else
            Call S_Data()
        End If

    End Sub

#Region "Loade"
    Public Sub L_data()

        On Error GoTo L0
        Dim tDs As New DataSet
        If E_Data.Open_Data(Me, tDs, "Select * from User_Setting Where Code_User = '" & TableCode & "'") = False Then Exit Sub

        With tDs.Tables(0)
            If .Rows.Count = 0 Then Exit Sub
            EditMode = True
            ' Columns are read by position: the first fills the code box and the second the name
            ' box.
            txtCode.Text = .Rows(0)(0).ToString
            txtName.Text = .Rows(0)(1).ToString
        End With
        Exit Sub
L0:     E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub
#End Region

#Region "Save"
    Private Function S_Data() As Boolean
        On Error GoTo L0
        ' The password is encrypted before the query is built, and the encrypted text is stored in
        ' ID_S.
        Dim Cmd As String = "", PsSt As String = ESH_Public.Mdl_EncryptStr(txtPass.Text, MdlsLock.Encript_Pass)
        If EditMode = True Then
            ' Pass receives MeDate encrypted with the current time as key, so its stored value
            ' differs on each save.
            Cmd = "Update User_Setting Set Pass='" & ESH_Public.Mdl_EncryptStr(MdlsPoblic.MeDate, CStr(Now)) & "',ID_S ='" & PsSt & "' Where Code_User = " & TableCode
            If E_Data.Sql_Command(Me, Cmd) = False Then Exit Function
            ESH_Public.User_Log(ESH.Public.User.ZS_User_Log.Edit_View, txtCode.Text, Me.Text & " " & txtName.Text)
            ' Setting DialogResult to Yes closes a modal form and reports success to the caller.
            Me.DialogResult = Windows.Forms.DialogResult.Yes
            Return True
        End If
        Exit Function
L0: E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text)
    End Function

#End Region
    Private Sub TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPass.KeyPress, txtPass2.KeyPress
        ' Enter moves focus from the first password box to the second, then to the Save button,
        ' without saving.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Select Case sender.Name
                Case txtPass.Name : txtPass2.Focus()
                Case txtPass2.Name : CmdSave.Focus()
            End Select
        End If
    End Sub

End Class
