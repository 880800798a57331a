Imports ESH.[Public]
Imports ESH.Data
Module MdlsPoblic
    Public ESH_Public As New Poblic(G_Form_BackColor, G_Cmd_BackColor)
    Public MeDate As String
    Public ComputerName As String
    Public E_Error As New ESH.[Error].ESH_Error(ESH_Public, My.Application.Info.DirectoryPath & "\Error\Error.Log")
    Sub Mdl_FrmClosing(ByVal Meform As Form, Optional ByVal TimerTool As Timer = Nothing)

        If TimerTool IsNot Nothing Then
            TimerTool.Interval = 2000
            TimerTool.Enabled = False
        End If
    End Sub

    Public ESH_Adad As New Adad_To_Harf
    Public ESH_User As New User
    Public RALVELIN_Public As Poblic = ESH_Public
    Public RALVELIN_User As User = ESH_User
    Public ESH_Date As New _Date

    Public ID_Server As Integer = -1
    Public ESH_SData As New Databank("EHS_Setting", "sa", "<DB_PASSWORD>", ESH_Public, E_Error, 300)
    Public Company_Name As String
    Public Company_Code As String
    Public Company_logo As Image
    Public Code_Select As Long
    Public MSH_Code As Microsoft.VisualBasic.VariantType
    Public debug_Mode As Boolean
    Public E_Data As Databank
    Public ESH_Back As BackUP

    Public Function Mdl_Price_Format(cPrice As Double) As String
        Return String.Format("{0:N0}", CLng(cPrice))
    End Function
    Public Function Mdl_Price_Format_Val(cPrice As String) As Double
        If cPrice = "" Then
            Return 0
        Else
            Return Double.Parse(cPrice, Globalization.NumberStyles.Any)
        End If
    End Function
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    Function Mdl_HelpLoding(ByVal sebder As Form) As Boolean
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        MsgBox("Help")
    End Function

    Function Mdl_Aray_To_String(ByVal xArray As Object(), ByVal cMid As String, Optional ByVal cAval_Akhar As String = "", Optional ByVal is_Right_Delete As Boolean = True) As String
        Mdl_Aray_To_String = Nothing
        If IsNothing(xArray) Then Exit Function
        For I As Long = 0 To xArray.Length - 1
            If xArray(I) IsNot Nothing Then Mdl_Aray_To_String += cAval_Akhar & xArray(I).ToString & cAval_Akhar & cMid
        Next I
        If is_Right_Delete AndAlso Mdl_Aray_To_String IsNot Nothing Then Mdl_Aray_To_String = Mid(Mdl_Aray_To_String, 1, Mdl_Aray_To_String.Length - cMid.Length)
    End Function

    Public Structure ObjectSet
        Dim Name As String
        Dim Value As String
    End Structure

End Module
