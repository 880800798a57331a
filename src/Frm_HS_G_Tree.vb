Imports ESH.Public
Imports Sarresid.Mdls_Sanad

''' <summary>
''' Accounts, detail accounts (sarfasl) or accounts with their detail accounts as a tree. Without
''' Is_Select each node shows its balance over the final vouchers; with Is_Select the ticked
''' nodes become Str_Costum_RPT, the query a report joins to (Tmp_HS_HC_): Code_H, Code_SF or both.
''' </summary>
Public Class Frm_HS_G_Tree
    Public TableCode As Long
    Public TableName As String
    Public Is_Select As Boolean
    Public Noe_Tree As Zen_Noe_Tree
    Public Str_Costum_RPT As String

    Public Sub New(ByVal Noe As Zen_Noe_Tree)
        InitializeComponent()
        Noe_Tree = Noe
    End Sub

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TRV.CheckBoxes = Is_Select
        CmdSelect.Visible = Is_Select
        ' Setting SelectedIndex to the value it already holds raises no SelectedIndexChanged, so
        ' the tree is built directly in that case; otherwise the change event builds it.
        If CMB_Noe.SelectedIndex = Noe_Tree Then SMA() Else CMB_Noe.SelectedIndex = Noe_Tree
    End Sub

    Private Sub CMB_Noe_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMB_Noe.SelectedIndexChanged
        ' The combo index is cast straight to the tree kind, so the combo's item order must follow
        ' Zen_Noe_Tree's order.
        Noe_Tree = CMB_Noe.SelectedIndex
        SMA()
    End Sub

    Public Sub SMA()
        TRV.Nodes.Clear()
        Dim DT As New DataTable
        ' Account nodes are built for every kind except detail-only; detail nodes are hung under
        ' them below.
        If Noe_Tree <> Zen_Noe_Tree.xSarfasl Then
            If Not E_Data.Open_Data(Me, DT, "Select Code_H,Name_H From H_Hesab") Then Exit Sub
            Frm_H_Hesab.Hesab_Tree(TRV, DT)
        End If
        Dim DT_SF As New DataTable
        Select Case Noe_Tree
            Case Zen_Noe_Tree.xSarfasl
                If Not E_Data.Open_Data(Me, DT_SF, "Select Code_SF,Name_SF From H_Sarfasl Order By Code_SF") Then Exit Sub
                For Each R As DataRow In DT_SF.Rows
                    ' The empty account part before "|" makes Node_Mande and Costum_SQL treat the
                    ' node as a detail account of any account.
                    TRV.Nodes.Add(New TreeNode(R("Code_SF") & " - " & R("Name_SF")) With {.Tag = "|" & R("Code_SF")})
                Next
            Case Zen_Noe_Tree.xHesab_Sarfasl
                If Not E_Data.Open_Data(Me, DT_SF, "Select HH.Code_H,HH.Code_SF,SF.Name_SF From H_Sarfasl_H HH Inner Join H_Sarfasl SF On SF.Code_SF = HH.Code_SF Order By HH.Code_SF") Then Exit Sub
                ' Maps each node's Tag to its node, taken from a snapshot made before any detail
                ' node is added; for a duplicate Tag the last node wins.
                Dim Nodes As New Dictionary(Of String, TreeNode)
                For Each N As TreeNode In All_Nodes(TRV.Nodes)
                    Nodes(N.Tag) = N
                Next
                For Each R As DataRow In DT_SF.Rows
                    Dim H As String = R("Code_H").ToString.Trim
                    ' A detail account attaches only where an account node's Tag equals the
                    ' trimmed Code_H; rows for accounts absent from the tree are dropped.
                    If Nodes.ContainsKey(H) Then Nodes(H).Nodes.Add(New TreeNode(R("Code_SF") & " - " & R("Name_SF")) With {.Tag = H & "|" & R("Code_SF")})
                Next
        End Select
        ' Select mode keeps the bare labels and skips the balance query.
        If Not Is_Select Then Mande_Load()
    End Sub

    ''' <summary>
    ''' Collects nodes depth first, each parent before its children; later steps rely on reaching
    ''' nested nodes, not only the roots.
    ''' </summary>
    Private Function All_Nodes(ByVal Nodes As TreeNodeCollection) As List(Of TreeNode)
        All_Nodes = New List(Of TreeNode)
        For Each N As TreeNode In Nodes
            All_Nodes.Add(N)
            All_Nodes.AddRange(All_Nodes(N.Nodes))
        Next
    End Function

    ''' <summary>Adds each node's balance, as the trial balance counts it (final vouchers, BGM > 2).</summary>
    Private Sub Mande_Load()
        Dim DT As New DataTable
        If Not E_Data.Open_Data(Me, DT, "Select SS.Code_H,SS.Code_SF,Sum(SS.Bed) - Sum(SS.Bes) As Mande From HS_SSanad SS Inner Join HS_Sanad S On S.Code_S = SS.Code_S Where S.BGN = 1 AND S.BGM > 2 Group By SS.Code_H,SS.Code_SF") Then Exit Sub
        For Each N As TreeNode In All_Nodes(TRV.Nodes)
            Dim M As Double = Node_Mande(N.Tag, DT)
            ' For example, a balance of -1500 appends "1,500 بس".
            N.Text &= "   " & Format(Math.Abs(M), "#,0") & " " & Frm_HS_Prv.Tashkhis(M)
        Next
    End Sub

    ''' <summary>
    ''' Balance of a node: an account ("H") sums every line whose account code begins with H; a
    ''' detail account ("|SF") its lines; an account's detail account ("H|SF") the lines of both.
    ''' </summary>
    Public Shared Function Node_Mande(ByVal Tag As String, ByVal DT As DataTable) As Double
        ' Tag "11" gives P = {"11"} and sums rows with Code_H "11", "1101" and so on. Tag "|5"
        ' gives {"", "5"} and sums Code_SF 5 under any account. Tag "1101|5" needs both Code_H
        ' "1101" and Code_SF 5.
        Dim P As String() = Split(Tag, "|")
        Dim M As Double = 0
        For Each R As DataRow In DT.Rows
            Dim H As String = R("Code_H").ToString.Trim
            Dim SF As Long = Frm_HS_Prv.Nz(R("Code_SF"))
            If P.Length = 1 Then
                ' This is a plain prefix match, so "1" also takes account "12".
                If Not H.StartsWith(P(0)) Then Continue For
            Else
                If SF <> Val(P(1)) Then Continue For
                If P(0) <> "" And H <> P(0) Then Continue For
            End If
            M += Frm_HS_Prv.Nz(R("Mande"))
        Next
        Return M
    End Function

    ''' <summary>The query of the ticked nodes, with the columns the report joins on.</summary>
    Public Shared Function Costum_SQL(ByVal Noe As Zen_Noe_Tree, ByVal Tags As List(Of String)) As String
        Dim W As New List(Of String)
        For Each T As String In Tags
            ' Quotes are doubled before splitting, so each part can go inside a SQL string
            ' literal.
            Dim P As String() = Split(Replace(T, "'", "''"), "|")
            Select Case Noe
                Case Zen_Noe_Tree.xHesab
                    W.Add("Code_H Like '" & P(0) & "%'")
                Case Zen_Noe_Tree.xSarfasl
                    ' Detail-only tags always hold "|", so P(1) exists.
                    W.Add("Code_SF = " & Val(P(1)))
                Case Else
                    ' With ticked tags {"11", "1101|5"} the conditions are "Code_H Like '11%'" and
                    ' "(Code_H = '1101' AND Code_SF = 5)", joined by OR below.
                    If P.Length = 1 Then W.Add("Code_H Like '" & P(0) & "%'") Else W.Add("(Code_H = '" & P(0) & "' AND Code_SF = " & Val(P(1)) & ")")
            End Select
        Next
        ' Nothing is returned when no node was ticked.
        If W.Count = 0 Then Return Nothing
        Select Case Noe
            Case Zen_Noe_Tree.xHesab : Return "Select Code_H From H_Hesab Where " & Join(W.ToArray, " OR ")
            Case Zen_Noe_Tree.xSarfasl : Return "Select Code_SF From H_Sarfasl Where " & Join(W.ToArray, " OR ")
            Case Else : Return "Select Code_H,Code_SF From H_Sarfasl_H Where " & Join(W.ToArray, " OR ")
        End Select
    End Function

    Private Sub CmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelect.Click
        Dim Tags As New List(Of String)
        For Each N As TreeNode In All_Nodes(TRV.Nodes)
            If N.Checked Then Tags.Add(N.Tag)
        Next
        Str_Costum_RPT = Costum_SQL(Noe_Tree, Tags)
        ' With nothing ticked the dialog stays open and DialogResult is left unset.
        If Str_Costum_RPT = Nothing Then Exit Sub
        ' Setting DialogResult closes a modal form, and the caller reads Str_Costum_RPT after
        ' that.
        Me.DialogResult = DialogResult.Yes
    End Sub
End Class
