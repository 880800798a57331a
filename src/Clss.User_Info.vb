''' <summary>Shows which user wrote a record.</summary>
Public Class User_Info
    ''' <summary>Shows the name of the user Code_User (User_Setting).</summary>
    Public Sub Z_Load(ByVal Code_User As Object)
        lblUser.Text = Nothing
        If IsDBNull(Code_User) Or E_Data Is Nothing Then Exit Sub
        Dim DS As New DataSet
        If Not E_Data.Open_Data(Me.FindForm, DS, "Select Code_User,Name_User From User_Setting", Nothing, "DB") Then Exit Sub
        For Each R As DataRow In DS.Tables("DB").Rows
            If Val(R(0)) = Val(Code_User) Then lblUser.Text = "كاربر: " & Convert.ToString(R(1))
        Next
    End Sub
End Class
