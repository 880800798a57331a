' Moves data from the entry picked in Z_Sarfasl1 to the one picked in Z_Sarfasl2. Clicking Save
' checks that both fields are filled and asks for confirmation. S_Data then checks the database
' and runs the transfer. Only when it succeeds does the form log the action and close with
' DialogResult.Yes. The key-lost handlers move focus from the first field to the second, then to
' Save.
#Region "Imports "
Imports ESH.Error.ESH_Error
Imports ESH.Tools.MouseKeybord
Imports ESH.Public.User
Imports ESH.Data.Databank
Imports System.Data.SqlClient
Imports ESH.Public.mdls_ESH
#End Region

Public Class Frm_HS_Convert_SF
#Region "Form events"

#Region "Close Form"
    Private Sub FrmClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me)
    End Sub

    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

#End Region

    Public TableCode As Long
    Public TableName As String

#End Region

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

#Region "Save "
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Returns early when Save is hidden or disabled, so a direct call cannot get past the
        ' button's state.
        If Not CmdSave.Visible Or Not CmdSave.Enabled Then
            Exit Sub
        End If
        ' Text = Nothing is also true for an empty string, so a blank field stops the save with an
        ' error on that field.
        If Z_Sarfasl1.Text = Nothing Then
            E_Error.EmptyError(Z_Sarfasl1, Z_Sarfasl1.z_Caption)
            Exit Sub
        End If
        If Z_Sarfasl2.Text = Nothing Then
            E_Error.EmptyError(Z_Sarfasl2, Z_Sarfasl2.z_Caption)
            Exit Sub
        End If

        If E_Error.MDL_MsgBox("عملیات انتقال اسناد سرفصل " & Z_Sarfasl1.Text & " به " & Z_Sarfasl2.Text & " انجام شود؟", 5) <> MsgBoxResult.Yes Then Exit Sub
        ' Logging and DialogResult.Yes happen only when S_Data returns True.
        If S_Data() Then
            ESH_Public.User_Log(4, Z_Sarfasl2.z_ID, Me.Text & " " & Z_Sarfasl1.z_ID)
            E_Error.MDL_MsgBox("انتقال با موفقيت انجام شد")
            Me.DialogResult = System.Windows.Forms.DialogResult.Yes
        End If
    End Sub
    ''' <summary>
    ''' Any early exit leaves the result at its default of False.
    ''' </summary>
    Function S_Data() As Boolean
        ' Counts HS_SSanad rows joined to HS_Sanad with BGM = 20 for the source ID. Val turns the
        ' returned value into a number, and any count above zero blocks the transfer.
        Dim TMPNum1 = Val(E_Data.Find_Data(Me, "Select isnull(Count(*),0) From HS_SSanad SS Inner Join HS_Sanad S On S.Code_S = SS.Code_S Where BGM = 20 AND Code_SF =" & Z_Sarfasl1.z_ID))
        If TMPNum1 > 0 Then
            E_Error.MDL_MsgBox("این سرفصل در اسناد دائمی استفاده شده است و قابل انتقال نمی باشد")
            Focus_(Z_Sarfasl1)
            Exit Function
        End If
        ' Both IDs are joined straight into the procedure call text. If the command fails, the
        ' result stays False.
        If Not E_Data.Sql_Command(Me, "dbo.SP_Conver_Sarfasl " & Z_Sarfasl1.z_ID & "," & Z_Sarfasl2.z_ID) Then
            Exit Function
        End If

        S_Data = True
    End Function

#End Region


    ''' <summary>
    ''' Pressing the key-lost key in the first field moves focus to the second field.
    ''' </summary>
    Private Sub Z_sarfasl1_Z_KeyLost(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Sarfasl1.Z_KeyLost
        Z_Sarfasl2.Focus()
    End Sub

    Private Sub Z_sarfasl2_Z_KeyLost(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Sarfasl2.Z_KeyLost
        CmdSave.Focus()
    End Sub
End Class
