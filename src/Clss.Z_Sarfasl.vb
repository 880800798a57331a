''' <summary>
''' Picks a detail account (sarfasl) of H_Sarfasl by its code or through its list
''' (MDL_Sarfasl_Select). With z_IsCode_H the sarfasl must be one of the account in z_obj_Hesab
''' (H_Sarfasl_H).
''' </summary>
Public Class Z_Sarfasl
    Inherits Z_Base
#Region "Dim"
    Public Event Z_Change(ByVal sender As Object, ByVal e As System.EventArgs)
    Private x_IsCode_H As Boolean
    Private x_obj_Hesab As Z_Hesab
    Public Property z_IsCode_H() As Boolean
        Get
            Return x_IsCode_H
        End Get
        Set(ByVal value As Boolean)
            x_IsCode_H = value
        End Set
    End Property
    Public Property z_obj_Hesab() As Z_Hesab
        Get
            Return x_obj_Hesab
        End Get
        Set(ByVal value As Z_Hesab)
            x_obj_Hesab = value
        End Set
    End Property
    Public Overrides Property z_ID() As Object
        Get
            Return CLng(Val(Code_Text))
        End Get
        Set(ByVal value As Object)
            If IsDBNull(value) OrElse Val(value) = 0 Then value = ""
            Code_Text = Convert.ToString(value)
        End Set
    End Property
#End Region
    Private Function Code_H() As String
        If x_IsCode_H And x_obj_Hesab IsNot Nothing Then Return x_obj_Hesab.z_ID
        Return Nothing
    End Function
    ''' <summary>The sarfasl codes of the account (H_Sarfasl_H).</summary>
    Private Function Sarfasl_Hesab(ByVal cCode_H As String) As List(Of String)
        Sarfasl_Hesab = New List(Of String)
        Dim DS As New DataSet
        If Not E_Data.Open_Data(Me.FindForm, DS, "Select Code_H,Code_SF From H_Sarfasl_H", Nothing, "DB") Then Exit Function
        For Each R As DataRow In DS.Tables("DB").Rows
            If Convert.ToString(R(0)).Trim = cCode_H Then Sarfasl_Hesab.Add(Convert.ToString(R(1)).Trim)
        Next
    End Function
    Protected Overrides Function Find_Name(ByVal xCode As String) As String
        If E_Data Is Nothing Then Return Nothing
        If Code_H() <> Nothing AndAlso Not Sarfasl_Hesab(Code_H).Contains(xCode) Then Return Nothing
        Return MDL_H_Name_Sarfasl(Val(xCode))
    End Function
    Protected Overrides Function Select_Code() As String
        Dim xCode As Long = MDL_Sarfasl_Select(Me.FindForm, Code_H, Code_H() = Nothing)
        If xCode = 0 Then Return Nothing
        Return xCode
    End Function
    ''' <summary>
    ''' A code typed must be a sarfasl (of the account, with z_IsCode_H); with IS_Ejbar an account
    ''' that has sarfasls needs one of them.
    ''' </summary>
    Public Function IS_Sarfasl_Ejbar(ByVal IS_Ejbar As Boolean) As Boolean
        If Code_Text <> "" Then
            If Check_Code() Then Return True
        ElseIf Not IS_Ejbar Or Code_H() = Nothing Then
            Return True
        ElseIf Sarfasl_Hesab(Code_H).Count = 0 Then
            Return True
        End If
        E_Error.MDL_MsgBox("سرفصل انتخابي شما نامعتبر است", ESH.Error.ESH_Error.Noe_Msgbox.information_, "", ESH.Error.ESH_Error.Noe_Button.OK_)
        txtCode.Focus()
        Return False
    End Function
    Protected Overrides Sub Raise_Change()
        RaiseEvent Z_Change(Me, Nothing)
    End Sub
End Class
