''' <summary>
''' Picks an account of H_Hesab by its code or through the account tree (MDL_Hesab_Load) and shows
''' its full name. With z_IS_EndSelect only an account with no sub-accounts is taken.
''' </summary>
Public Class Z_Hesab
    Inherits Z_Base
#Region "Dim"
    Public Event Z_Change(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' Defaults to True, so only accounts with no sub-accounts are accepted unless a form clears
    ''' it.
    ''' </summary>
    Private x_IS_EndSelect As Boolean = True
    Private x_Auto_Complete As Boolean
    Public Property z_IS_EndSelect() As Boolean
        Get
            Return x_IS_EndSelect
        End Get
        Set(ByVal value As Boolean)
            x_IS_EndSelect = value
        End Set
    End Property
    ''' <summary>The code box suggests the accounts' codes.</summary>
    Public Property z_Auto_Complete() As Boolean
        Get
            Return x_Auto_Complete
        End Get
        Set(ByVal value As Boolean)
            x_Auto_Complete = value
            txtCode.AutoCompleteMode = IIf(value, AutoCompleteMode.Suggest, AutoCompleteMode.None)
            txtCode.AutoCompleteSource = IIf(value, AutoCompleteSource.CustomSource, AutoCompleteSource.None)
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Returns every trimmed Code_H of H_Hesab, or an empty list when the query fails.
    ''' </summary>
    Private Function Hesab_Codes() As List(Of String)
        Hesab_Codes = New List(Of String)
        Dim DS As New DataSet
        If Not E_Data.Open_Data(Me.FindForm, DS, "Select Code_H From H_Hesab", Nothing, "DB") Then Exit Function
        For Each R As DataRow In DS.Tables("DB").Rows
            Hesab_Codes.Add(Convert.ToString(R(0)).Trim)
        Next
    End Function
    Protected Overrides Function Find_Name(ByVal xCode As String) As String
        If E_Data Is Nothing Then Return Nothing
        If x_IS_EndSelect Then
            For Each xH As String In Hesab_Codes()
                ' An account counts as having sub-accounts when a longer code starts with it. For
                ' example, "101" returns Nothing while "10101" exists. Each lookup reads the whole
                ' table again.
                If xH.Length > xCode.Length And xH.StartsWith(xCode) Then Return Nothing
            Next
        End If
        Return MDL_H_Name_Hesab(xCode)
    End Function
    Protected Overrides Function Select_Code() As String
        ' The tree opens on the current code and applies the same leaf-only rule.
        Return MDL_Hesab_Load(Me.FindForm, True, Nothing, 0, Code_Text, x_IS_EndSelect, z_Caption)
    End Function
    Protected Overrides Sub Raise_Change()
        RaiseEvent Z_Change(Me, Nothing)
    End Sub
    Private Sub txtCode_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.Enter
        ' Suggestions are reloaded on every entry, so accounts added elsewhere show up.
        If Not x_Auto_Complete Or E_Data Is Nothing Then Exit Sub
        txtCode.AutoCompleteCustomSource.Clear()
        txtCode.AutoCompleteCustomSource.AddRange(Hesab_Codes.ToArray)
    End Sub
End Class
