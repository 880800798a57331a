Imports ESH.Error

''' <summary>
''' What the forms that carry something into another period (Frm_A_Dore, Frm_K_Dore) share: the
''' list of the company's other periods with the item text of Frm_HS_Dore, the database of the
''' period picked (Name_Dore_2, found through E_Dore/E_Company and Dore_Name_DB) and its start
''' (Date_Dore_2), the list of what is carried (SMA) and the question before carrying it (Asked).
''' </summary>
Public Class Frm_Dore_Base
    Public TableCode As Long
    Public TableName As String
    Protected Name_Dore_2 As String
    Protected Date_Dore_2 As String

    Private Sub FrmClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The same list and item text as Frm_HS_Dore.
        ESH_SData.FillComboBox(Me, CMB_Dore, String.Format("SELECT D.Name_Dore + ' - ' + C.Name_Comp " &
                "FROM dbo.E_Company AS C " &
                "INNER JOIN dbo.E_Dore AS D ON C.Code_Comp = D.Code_Comp " &
                "Where D.Code_Dore <> {0} AND D.Code_Comp = {1} " &
                "Order By Date_S Desc", Mdls_Sarresid.Dore_Code, Company_Code))
        CmdSave.Enabled = CMB_Dore.Items.Count > 0
        If CMB_Dore.Items.Count > 0 Then CMB_Dore.SelectedIndex = 0
        SMA()
    End Sub

    ''' <summary>
    ''' Lists in DGW what is carried.
    ''' </summary>
    Protected Overridable Sub SMA()
    End Sub

    Private Sub CMB_Dore_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMB_Dore.SelectedIndexChanged
        Dim Code_Dore_id_2, Code_Comp_id_2 As Long
        Code_Dore_id_2 = ESH_SData.Find_Dual_Data(Me, "SELECT D.Code_Dore,D.Code_Comp,D.Date_S FROM dbo.E_Company AS C INNER JOIN dbo.E_Dore AS D ON C.Code_Comp = D.Code_Comp " &
            " Where D.Name_Dore + ' - ' + C.Name_Comp ='" & Replace(CMB_Dore.SelectedItem.ToString(), "'", "''") & "'", Code_Comp_id_2, Date_Dore_2)
        Name_Dore_2 = Mdls_Sarresid.Dore_Name_DB(Code_Comp_id_2, Code_Dore_id_2)
    End Sub

    ''' <summary>
    ''' The head of CmdSave: a period is picked, there is something to carry (Rows) and the user
    ''' says yes to carrying What into it.
    ''' </summary>
    Protected Function Asked(ByVal What As String, ByVal Rows As Boolean) As Boolean
        If CMB_Dore.SelectedIndex = -1 Then
            E_Error.EmptyError(CMB_Dore, "دوره مالي ")
            Return False
        End If
        If Not Rows Then Return False
        Return E_Error.MDL_MsgBox("آیا مایل به انتقال " & What & " به " & CMB_Dore.Text & " هستید؟", ESH_Error.Noe_Msgbox.vbQuestion_YesNo, Me.Text) = MsgBoxResult.Yes
    End Function
End Class
