Imports ESH.Public

''' <summary>
''' The chart of accounts as a tree (H_Hesab): add, edit and delete accounts through
''' Frm_H_Hesab_New, and with isSelect pick one (DialogResult.Yes, Code_h). With isEndSelect only
''' an account with no sub-account can be picked. An account's parent is the longest other code
''' that begins its code.
''' </summary>
Public Class Frm_H_Hesab
    Public TableCode As Long
    Public TableName As String
    Public H_Sath_ID As Integer
    Public Code_GH As String
    Public Meform As Form
    Public isSelect As Boolean
    Public isEndSelect As Boolean
    Public cCode_Hesab As String
    Public Code_h As String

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
        If Me.Text = "" Then Me.Text = "حسابها"
        CmdSelect.Visible = isSelect
        SMA()
    End Sub

    ''' <summary>Fills a tree from rows of Code_H and Name_H; each node's Tag is its Code_H.</summary>
    Public Shared Sub Hesab_Tree(ByVal TRV As TreeView, ByVal DT As DataTable, Optional ByVal Code_GH As String = Nothing)
        TRV.Nodes.Clear()
        Dim Nodes As New Dictionary(Of String, TreeNode)
        ' Rows come sorted by code as text, so a prefix such as "1" is always placed before "101"
        ' and "10105"; a parent's node therefore already exists when its children arrive.
        For Each R As DataRow In DT.Select("", "Code_H")
            Dim H As String = R("Code_H").ToString.Trim
            ' With a prefix given, codes outside it are skipped; the prefix account itself passes
            ' StartsWith and becomes a root node.
            If Code_GH <> "" AndAlso Not H.StartsWith(Code_GH) Then Continue For
            Dim N As New TreeNode(H & " - " & R("Name_H").ToString)
            N.Tag = H
            ' The parent is searched only among codes already added, so a code whose prefixes are
            ' absent (or filtered out) becomes a root.
            Dim P As String = Parent_Code(H, Nodes.Keys)
            If P Is Nothing Then TRV.Nodes.Add(N) Else Nodes(P).Nodes.Add(N)
            ' Registered after the parent lookup, so a code is never its own parent.
            Nodes(H) = N
        Next
    End Sub

    Public Shared Function Parent_Code(ByVal H As String, ByVal Codes As IEnumerable(Of String)) As String
        Dim P As String = Nothing
        For Each C As String In Codes
            ' Only strictly shorter prefixes count, and the longest wins: among "1", "101" and
            ' "10105", the parent of "10105" is "101", not "1".
            If C.Length < H.Length AndAlso H.StartsWith(C) AndAlso (P Is Nothing OrElse C.Length > P.Length) Then P = C
        Next
        Return P
    End Function

    Public Sub SMA()
        Dim DT As New DataTable
        If Not E_Data.Open_Data(Me, DT, "Select Code_H,Name_H,Code_Sath From H_Hesab") Then Exit Sub
        Hesab_Tree(TRV, DT, Code_GH)
        ' cCode_Hesab, when set, wins over Code_h as the node to reselect after a reload.
        Dim Find As String = IIf(cCode_Hesab <> "", cCode_Hesab, Code_h)
        If Find <> "" Then
            For Each N As TreeNode In All_Nodes(TRV.Nodes)
                ' Tags are compared with the trimmed codes put there by Hesab_Tree; the first
                ' match is selected and scrolled into view.
                If N.Tag = Find Then TRV.SelectedNode = N : N.EnsureVisible() : Exit For
            Next
        End If
    End Sub

    Private Function All_Nodes(ByVal Nodes As TreeNodeCollection) As List(Of TreeNode)
        All_Nodes = New List(Of TreeNode)
        ' Depth-first, each node before its own children, by recursing into N.Nodes.
        For Each N As TreeNode In Nodes
            All_Nodes.Add(N)
            All_Nodes.AddRange(All_Nodes(N.Nodes))
        Next
    End Function

    ''' <summary>Level index of a code: the level whose running code length equals its length.</summary>
    Public Shared Function Sath_Index(ByVal H As String) As Integer
        For i As Integer = 0 To Mdls_Hesab.H_Sath.Length - 1
            ' Returns the first level whose running length matches; with running lengths 1, 3 and
            ' 5, a 3-character code gives 1 and a 4-character code gives -1.
            If Mdls_Hesab.H_Sath(i).Jame_Sath = H.Length Then Return i
        Next
        Return -1
    End Function

    Private Sub CmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelect.Click
        If Not isSelect Or TRV.SelectedNode Is Nothing Then Exit Sub
        Dim L As Integer = Sath_Index(TRV.SelectedNode.Tag)
        ' Refused when an end account is required and the node has children, or when a level is
        ' required (H_Sath_ID nonzero) and the code's level is unknown or has another Code_Sath.
        If (isEndSelect And TRV.SelectedNode.Nodes.Count > 0) Or (H_Sath_ID <> 0 AndAlso (L < 0 OrElse Mdls_Hesab.H_Sath(L).Code_Sath <> H_Sath_ID)) Then
            E_Error.MDL_MsgBox("لطفا حساب سطح مورد نظر را انتخاب كنيد", ESH.Error.ESH_Error.Noe_Msgbox.information_, "", ESH.Error.ESH_Error.Noe_Button.OK_)
            Exit Sub
        End If
        Code_h = TRV.SelectedNode.Tag
        ' Setting DialogResult closes a modally shown form, and the caller reads Code_h.
        Me.DialogResult = DialogResult.Yes
    End Sub

    Private Sub TRV_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs) Handles TRV.NodeMouseDoubleClick
        If isSelect Then CmdSelect_Click(CmdSelect, Nothing) Else CmdEdit_Click(CmdEdit, Nothing)
    End Sub

    ''' <summary>
    ''' A new account goes under the selected one (a first-level account when nothing is
    ''' selected), one level down, with that level's code length.
    ''' </summary>
    Private Sub CmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNew.Click
        If Not ESH_User.Mdl_User_New() Then Exit Sub
        Dim P As String = Nothing
        If TRV.SelectedNode IsNot Nothing Then P = TRV.SelectedNode.Tag
        ' With nothing selected, L is 0 (first level); otherwise it is the level below the
        ' selected code's level.
        Dim L As Integer = If(P Is Nothing, 0, Sath_Index(P) + 1)
        ' A selected account at the deepest level gives an L past the last index, so nothing
        ' opens.
        If L < 0 Or L > Mdls_Hesab.H_Sath.Length - 1 Then Exit Sub
        Dim F As New Frm_H_Hesab_New
        F.Code_GH = P
        F.Code_Sath = Mdls_Hesab.H_Sath(L).Code_Sath
        F.MaxLen = Mdls_Hesab.H_Sath(L).Len_Sath
        If F.ShowDialog(Me) = DialogResult.Yes Then SMA()
    End Sub

    Private Sub CmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEdit.Click
        If TRV.SelectedNode Is Nothing Then Exit Sub
        If Not ESH_User.Mdl_User_Edit() Then Exit Sub
        Dim H As String = TRV.SelectedNode.Tag
        Dim L As Integer = Sath_Index(H)
        If L < 0 Then Exit Sub
        Dim F As New Frm_H_Hesab_New
        F.TableName = H
        ' A root account has no parent node, so Code_GH stays empty for it.
        If TRV.SelectedNode.Parent IsNot Nothing Then F.Code_GH = TRV.SelectedNode.Parent.Tag
        F.Code_Sath = Mdls_Hesab.H_Sath(L).Code_Sath
        F.MaxLen = Mdls_Hesab.H_Sath(L).Len_Sath
        ' Set before the dialog so SMA reselects this account after the reload.
        Code_h = H
        If F.ShowDialog(Me) = DialogResult.Yes Then SMA()
    End Sub

    ''' <summary>An account with sub-accounts or with voucher lines is not deleted.</summary>
    Private Sub CmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelete.Click
        If TRV.SelectedNode Is Nothing Then Exit Sub
        If Not ESH_User.Mdl_User_Delete() Then Exit Sub
        Dim H As String = TRV.SelectedNode.Tag
        ' Or evaluates both sides, so the voucher-line count is queried even when the node has
        ' children; quotes in the code are doubled for the SQL literal.
        If TRV.SelectedNode.Nodes.Count > 0 Or Val(E_Data.Find_Data(Me, "Select Count(*) From HS_SSanad Where Code_H = '" & Replace(H, "'", "''") & "'")) > 0 Then
            E_Error.MDL_MsgBox("اين حساب مورد استفاده قرار گرفته است و قابل حذف نمي باشد", ESH.Error.ESH_Error.Noe_Msgbox.information_, "", ESH.Error.ESH_Error.Noe_Button.OK_)
            Exit Sub
        End If
        ' The tree is reloaded only when MsgBox_Delete returns True.
        If E_Data.MsgBox_Delete(Me, "H_Hesab", "Code_H", "'" & Replace(H, "'", "''") & "'", "", " آيا مايل به حذف " & TRV.SelectedNode.Text & " هستيد؟", True, False) Then SMA()
    End Sub
End Class
