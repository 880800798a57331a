Imports ESH.Public

''' <summary>
''' The list of detail accounts (H_Sarfasl): add and edit through Frm_H_Sarfasl_New, delete an
''' unused one, link accounts through Frm_H_Sarfasl_H, and with isSelect pick one (DialogResult.Yes,
''' Code_SF). Given an account code (TableCode) and not Is_Not_Hesab, only its linked detail
''' accounts (H_Sarfasl_H) are listed.
''' </summary>
Public Class Frm_H_Sarfasl
    Public TableCode As String
    Public TableName As String
    Public isSelect As Boolean
    ''' <summary>
    ''' True by default, so the list is not filtered by account unless a caller sets it False.
    ''' </summary>
    Public Is_Not_Hesab As Boolean = True
    ''' <summary>
    ''' The picked detail account on return; it is 0 until a row is picked.
    ''' </summary>
    Public Code_SF As Long

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CmdSelect.Visible = isSelect
        SMA()
    End Sub

    ''' <summary>Keeps the rows whose name holds Find and, given an account, that are linked to it.</summary>
    Public Shared Function Sarfasl_List(ByVal DT As DataTable, ByVal Links As DataTable, ByVal cCode_H As String, ByVal Find As String) As DataTable
        ' Clone copies the columns but no rows, so the filtered rows are imported into an empty
        ' table of the same shape.
        Dim Out As DataTable = DT.Clone
        Dim SF_H As New HashSet(Of Long)
        If cCode_H <> "" Then
            For Each L As DataRow In Links.Rows
                ' Codes are trimmed before comparing, so padded Code_H values still match; each
                ' linked Code_SF appears once in the set.
                If L("Code_H").ToString.Trim = cCode_H Then SF_H.Add(Val(L("Code_SF")))
            Next
        End If
        For Each R As DataRow In DT.Rows
            ' With an account given, a row with no link to it is dropped, even when the account
            ' has no links at all (empty list).
            If cCode_H <> "" AndAlso Not SF_H.Contains(Val(R("Code_SF"))) Then Continue For
            ' String.Contains is an ordinal, case-sensitive match on the name only; an empty Find
            ' keeps every row.
            If Find <> "" AndAlso Not R("Name_SF").ToString.Contains(Find) Then Continue For
            Out.ImportRow(R)
        Next
        Return Out
    End Function

    Public Sub SMA()
        Dim DT As New DataTable, Links As New DataTable
        If Not E_Data.Open_Data(Me, DT, "Select Code_SF,Name_SF,Mobile_SF From H_Sarfasl Order By Code_SF") Then Exit Sub
        If Not E_Data.Open_Data(Me, Links, "Select Code_H,Code_SF From H_Sarfasl_H") Then Exit Sub
        ' TableCode & "" turns a Nothing code into an empty string, and Is_Not_Hesab True passes
        ' an empty code, which switches the link filter off.
        DGW.DataSource = Sarfasl_List(DT, Links, IIf(Is_Not_Hesab, "", TableCode & ""), TextFind.Text)
        DGW.Columns(0).HeaderText = "كد سرفصل"
        DGW.Columns(1).HeaderText = "عنوان سرفصل"
        DGW.Columns(2).HeaderText = "موبايل"
        ' Headers are set by column position, so they depend on the column order of the query
        ' above.
        DGW.Columns(1).Width = 300
    End Sub

    Private Function Current_SF() As Long
        If DGW.CurrentRow Is Nothing Then Return 0
        ' 0 stands for no current row; the pick, edit, link and delete buttons all stop on it.
        Return Val(ESH_Public.Null_Load(DGW.CurrentRow.Cells(0).Value))
    End Function

    Private Sub TextFind_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextFind.TextChanged
        ' Each keystroke reloads both tables from the database and filters again.
        SMA()
    End Sub

    Private Sub CmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelect.Click
        If Not isSelect Or Current_SF() = 0 Then Exit Sub
        Code_SF = Current_SF()
        Me.DialogResult = DialogResult.Yes
    End Sub

    Private Sub DGW_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGW.CellDoubleClick
        ' A double-click picks in selection mode and edits otherwise.
        If isSelect Then CmdSelect_Click(CmdSelect, Nothing) Else CmdEdit_Click(CmdEdit, Nothing)
    End Sub

    ''' <summary>A new detail account made while an account is given is linked to it (TableName of Frm_H_Sarfasl_New).</summary>
    Private Sub CmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNew.Click
        If Not ESH_User.Mdl_User_New() Then Exit Sub
        Dim F As New Frm_H_Sarfasl_New
        ' Only when the list is limited to an account, so the new detail account can be linked to
        ' it.
        If Not Is_Not_Hesab Then F.TableName = TableCode
        If F.ShowDialog(Me) = DialogResult.Yes Then SMA()
    End Sub

    Private Sub CmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEdit.Click
        If Current_SF() = 0 Then Exit Sub
        If Not ESH_User.Mdl_User_Edit() Then Exit Sub
        Dim F As New Frm_H_Sarfasl_New
        ' Passes the Code_SF of the current row as the record to edit.
        F.TableCode = Current_SF()
        If F.ShowDialog(Me) = DialogResult.Yes Then SMA()
    End Sub

    Private Sub CmdHesab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdHesab.Click
        If Current_SF() = 0 Then Exit Sub
        Dim F As New Frm_H_Sarfasl_H
        F.TableCode = Current_SF()
        F.TableName = DGW.CurrentRow.Cells(1).Value & ""
        F.ShowDialog(Me)
    End Sub

    ''' <summary>A detail account used on a voucher line is not deleted; its account links go with it (cascade).</summary>
    Private Sub CmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelete.Click
        Dim SF As Long = Current_SF()
        If SF = 0 Then Exit Sub
        If Not ESH_User.Mdl_User_Delete() Then Exit Sub
        ' The count is taken over voucher lines (HS_SSanad) before asking to confirm; any use
        ' blocks the delete.
        If Val(E_Data.Find_Data(Me, "Select Count(*) From HS_SSanad Where Code_SF = " & SF)) > 0 Then
            E_Error.MDL_MsgBox("اين سرفصل مورد استفاده قرار گرفته است و قابل حذف نمي باشد", ESH.Error.ESH_Error.Noe_Msgbox.information_, "", ESH.Error.ESH_Error.Noe_Button.OK_)
            Exit Sub
        End If
        ' The list is reloaded only when MsgBox_Delete returns True.
        If E_Data.MsgBox_Delete(Me, "H_Sarfasl", "Code_SF", CStr(SF), "", " آيا مايل به حذف " & DGW.CurrentRow.Cells(1).Value & " هستيد؟", True, False) Then SMA()
    End Sub
End Class
