''' <summary>
''' Sends one message to the ticked accounts (sarfasl) of V_SMS_Sarfasl, each to its own stored
''' mobile through MDL_SMS_Send_Save.
''' </summary>
Public Class Frm_SMS_Sarfasl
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
        If E_Data.Open_Data(Me, DS, "Select Code_SF,Name_SF,Name_Kamel,Company_SF,Name_H_SFG,Name_H_SFR From V_SMS_Sarfasl Order By Code_SF", Nothing, "DB") = False Then Exit Sub
        Dim T As DataTable = DS.Tables("DB")
        ' Send is added in front of the query's columns and set False on every row, so
        ' CmdSend_Click never reads a DBNull from it.
        T.Columns.Add("Send", GetType(Boolean)).SetOrdinal(0)
        For Each R As DataRow In T.Rows
            R("Send") = False
        Next
        DGW.DataSource = T
        For Each C As DataGridViewColumn In DGW.Columns
            ' Every column except Send is read-only, so the user can change only the ticks.
            C.ReadOnly = C.Name <> "Send"
        Next
    End Sub

    Public Sub CmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSend.Click
        If txtMatn.Text.Trim = Nothing Then
            E_Error.EmptyError(txtMatn, Label1.Text, "")
            Exit Sub
        End If
        ' If the user's SMS check fails, nothing is sent and no row is read.
        If ESH_User.Mdl_User_SMS(True) = False Then Exit Sub
        ' EndEdit commits a tick still being edited in its cell, so it reaches the DataTable
        ' before the loop.
        DGW.EndEdit()
        Dim N As Integer = 0
        For Each R As DataRow In CType(DGW.DataSource, DataTable).Rows
            ' AndAlso skips unticked rows. N counts only sends that returned True, so 5 ticked
            ' rows with one failure report 4.
            If CBool(R("Send")) AndAlso MDL_SMS_Send_Save(Me, 1, CLng(R("Code_SF")), "", txtMatn.Text.Trim) Then N += 1
        Next
        E_Error.MDL_MsgBox(N & " پيام ارسال شد")
    End Sub
End Class
