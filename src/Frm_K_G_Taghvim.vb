''' <summary>
''' The bank calendar: every issued and received cheque by its due date. Opened with a date in
''' TableName it starts at that date; picking a row hands its due date back through K_Date_TG.
''' The note button opens the note of the chosen row's date (today's with no row) in Frm_K_Yaddasht.
''' </summary>
Public Class Frm_K_G_Taghvim
    Public TableCode As Long
    Public TableName As String
    ''' <summary>Due cheques of both kinds; Noe_K is the cheque's state (Code_K_Noe).</summary>
    Public Const SQL_Check As String = "Select Date_V,'صادره' as Noe,Code_Check as Code,Price,Code_K_Noe as Noe_K From K_Check_S Where Date_V <> '' " &
                                       "Union All Select Date_V,'دريافتي',Code_VC,Price,Code_K_Noe From K_V_Check Where Date_V <> '' Order By Date_V"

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
        If E_Data.Open_Data(Me, DS, SQL_Check, Nothing, "DB") = False Then Exit Sub
        DGW.DataSource = DS.Tables("DB")
        If TableName = Nothing Then Exit Sub
        ' Start at the first cheque due on or after the caller's date.
        For Each R As DataGridViewRow In DGW.Rows
            If String.CompareOrdinal(R.Cells("Date_V").Value.ToString, TableName) >= 0 Then DGW.CurrentCell = R.Cells(0) : Exit For
        Next
    End Sub

    Public Sub CmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelect.Click, DGW.DoubleClick
        If DGW.CurrentRow Is Nothing Then Exit Sub
        K_Date_TG = DGW.CurrentRow.Cells("Date_V").Value.ToString
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Public Sub CmdYaddasht_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdYaddasht.Click
        MDL_Form_Load(Me, New Frm_K_Yaddasht, Nothing, If(DGW.CurrentRow Is Nothing, MeDate, DGW.CurrentRow.Cells("Date_V").Value.ToString), False, True)
    End Sub
End Class
