Imports Sarresid.Mdls_Sanad

''' <summary>
''' What the journal, ledger and profit-and-loss report forms share: the date and voucher ranges,
''' the report and exit buttons, and the showing of a report view through Frm_HS_Prv.
''' </summary>
Public Class Frm_HS_G_Base
    Public TableCode As Long
    Public TableName As String
    Protected S1, S2 As Long
    Protected D1, D2 As String

    Public Sub New()
        InitializeComponent()
        Z_Date1.Text = Dore_S_Date
        Z_Date2.Text = Dore_E_Date
    End Sub

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>Voucher-number and date ranges on HS_Sanad, as the trial balance writes them.</summary>
    Public Shared Function Sanad_Where(ByVal S1 As Long, ByVal S2 As Long, ByVal D1 As String, ByVal D2 As String) As String
        Sanad_Where = " AND HS_Sanad.BGN = 1 AND HS_Sanad.BGM > 2 "
        If S2 > 0 Then Sanad_Where &= " AND HS_Sanad.Code_S Between " & S1 & " AND " & S2 & " "
        If D1 <> Nothing Then Sanad_Where &= " AND HS_Sanad.Date_S Between '" & Replace(D1, "'", "''") & "' AND '" & Replace(D2, "'", "''") & "' "
    End Function

    ''' <summary>Reads the checked ranges into S1, S2, D1, D2 (0 and Nothing where unchecked) and returns their Sanad_Where.</summary>
    Protected Function Range_Where() As String
        S1 = 0 : S2 = 0 : D1 = Nothing : D2 = Nothing
        If CHB_Sanad.Checked Then S1 = Val(txtSanad1.Text) : S2 = Val(txtSanad2.Text)
        If CHB_Date.Checked Then D1 = Z_Date1.Text : D2 = Z_Date2.Text
        Return Sanad_Where(S1, S2, D1, D2)
    End Function

    ''' <summary>Makes the view S_Name from Body, shows it through Mdl_HS_G_Taraz as Noe under Cap, then drops it.</summary>
    Protected Sub Show_View(ByVal S_Name As String, ByVal Body As String, ByVal Noe As Zen_Noe_HSG, ByVal Cap As String, ByVal Code_Sath As Integer)
        If Not E_Data.Sql_Command(Me, " Del_Filde " & S_Name, True, "", Nothing) Then Exit Sub
        If Not E_Data.Sql_Command(Me, " Create View " & S_Name & Body, True, "", Nothing) Then Exit Sub
        Mdl_HS_G_Taraz(Me, "", Noe, Cap, 0, 0, IIf(D1 <> Nothing, "از تاريخ " & D1 & " تا " & D2, ""), Nothing, False, False, True, False, False, Nothing, Code_Sath)
        E_Data.Sql_Command(Me, " Del_Filde " & S_Name, True, "", Nothing)
    End Sub

    Private Sub CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CHB_Sanad.CheckedChanged, CHB_Date.CheckedChanged
        txtSanad1.Enabled = CHB_Sanad.Checked
        txtSanad2.Enabled = CHB_Sanad.Checked
        Z_Date1.Enabled = CHB_Date.Checked
        Z_Date2.Enabled = CHB_Date.Checked
    End Sub
End Class
