''' <summary>
''' Links one Hesab entry to one Sarfasl entry by inserting a row into H_Sarfasl_H. The caller sets
''' TableCode or TableName before showing the form, and Load locks that side while leaving the other
''' picker editable. Save checks that both pickers are filled, then runs the insert and sets
''' DialogResult to Yes only when the command succeeds.
''' </summary>
Public Class Frm_H_Sarfasl_H_New

    Private Sub FrmClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call MdlsPoblic.Mdl_FrmClosing(Me, Nothing)
    End Sub
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' An empty TableName means the caller supplied a Sarfasl code, so the user picks the
        ' account.
        If TableName = "" Then
            Z_Hesab1.Enabled = True
            Z_Sarfasl1.Enabled = False
            Z_Sarfasl1.z_ID = TableCode

        Else
            Z_Hesab1.Enabled = False
            Z_Sarfasl1.Enabled = True
            Z_Hesab1.z_ID = TableName
        End If


    End Sub
    Public TableCode As Long
    Public TableName As String
    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Because this handler is public, it can run without a click, and this guard keeps a
        ' hidden or disabled button from saving.
        If CmdSave.Visible = False Or CmdSave.Enabled = False Then Exit Sub
        If Z_Hesab1.Text = Nothing Then
            E_Error.EmptyError(Z_Hesab1, Z_Hesab1.z_Caption, "")
            Exit Sub
        End If
        If Z_Sarfasl1.Text = Nothing Then
            E_Error.EmptyError(Z_Sarfasl1, Z_Sarfasl1.z_Caption, "")
            Exit Sub
        End If
        Call S_Data()
    End Sub
    Private Function S_Data() As Boolean
        Dim Sql As String = ""
        ' HL joins the account ID and the Sarfasl ID with an underscore, so account 12 with
        ' Sarfasl 5 gives '12_5'.
        Sql = "Insert into H_Sarfasl_H (Code_SF,Code_H,HL) values(" & Z_Sarfasl1.z_ID & ",'" & Replace(Z_Hesab1.z_ID, "'", "''") & "','" & Replace(Z_Hesab1.z_ID, "'", "''") & "_" & Z_Sarfasl1.z_ID & "')"
        If E_Data.Sql_Command(Me, Sql, True, "", Nothing) = False Then
            Exit Function
        End If
        Me.DialogResult = Windows.Forms.DialogResult.Yes


    End Function

    Private Sub Z_Hesab1_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Hesab1.Z_KeyLost
        CmdSave.Focus()

    End Sub

    ''' <summary>
    ''' Despite its name, this handles Z_KeyLost and sends focus to whichever control still needs
    ''' input.
    ''' </summary>
    Private Sub Z_Sarfasl1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Z_Sarfasl1.Z_KeyLost
        If Z_Hesab1.Enabled Then
            Z_Hesab1.Focus()
        Else
            CmdSave.Focus()
        End If

    End Sub
End Class
