''' <summary>
''' Reminder of cheques: issued and received cheques due up to today that are neither passed nor
''' cancelled.
''' </summary>
Public Class Frm_K_Alert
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

    ''' <summary>The rows to remind of: due by Today (a yyyy/mm/dd date) and still open, that is
    ''' a state (received cheques add 100) other than passed or cancelled.</summary>
    Public Shared Function Alert_Filter(ByVal Today As String) As String
        Return "Date_V <= '" & Replace(Today, "'", "''") & "' AND (Noe_K % 100) NOT IN (" & CInt(Zen_Noe_Check.c_Pass) & "," & CInt(Zen_Noe_Check.c_Ebtal) & ")"
    End Function

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim DS As New DataSet
        If E_Data.Open_Data(Me, DS, Frm_K_G_Taghvim.SQL_Check, Nothing, "DB") = False Then Exit Sub
        DGW.DataSource = New DataView(DS.Tables("DB"), Alert_Filter(MeDate), "Date_V", DataViewRowState.CurrentRows)
    End Sub
End Class
