''' <summary>
''' The command processor: runs the SQL the user types on the open period. A query shows its rows;
''' any other command runs and reports success. Opened with the user's code, for the log.
''' </summary>
Public Class frm_ST_SQL
    Public TableCode As Long
    Public TableName As String
    Private Code_User As Long

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    Public Sub New(ByVal cCode_User As Long)
        InitializeComponent()
        Code_User = cCode_User
    End Sub

    Public Sub CmdRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRun.Click
        Dim SQL As String = txtSQL.Text.Trim
        If SQL = Nothing Then Exit Sub
        If SQL.StartsWith("Select", StringComparison.OrdinalIgnoreCase) Then
            Dim DS As New DataSet
            If E_Data.Open_Data(Me, DS, SQL, Nothing, "DB") Then DGW.DataSource = DS.Tables("DB")
        ElseIf E_Data.Sql_Command(Me, SQL) Then
            DGW.DataSource = Nothing
            E_Error.MDL_MsgBox("دستورات با موفقیت اجرا شد")
        End If
    End Sub
End Class
