''' <summary>
''' Places shortcut buttons on a form and stores a user's shortcut set. MDL_Short_Obj adds a button
''' and copies its name, text, colour, position, size and picture from a late-bound description.
''' MDL_Short_Save_Data clears the user's User_ShortCut rows and lets MdiMainForm.Short_Save_Rows
''' write them again.
''' </summary>
Module MdlsShorcut
    Public Structure ZE_Short_Form
        Public zName As String
        Public zCaption As String
        Public zID_Sc As Integer
        Public Visible As Boolean
    End Structure
    Public Const U_sc_Count As Integer = 199
    ''' <summary>
    ''' bShort is an Object, so Name, cColor, cTop and its other members are resolved at run time,
    ''' and a missing member throws at that point.
    ''' </summary>
    Public Sub MDL_Short_Obj(ByVal MeForm As Object, ByVal xMind As Button, ByVal bShort As Object)
        MeForm.Controls.Add(xMind)
        xMind.Show()
        xMind.Name = bShort.Name
        xMind.UseVisualStyleBackColor = False
        xMind.FlatStyle = FlatStyle.Flat
        xMind.BackColor = bShort.cColor
        xMind.Top = bShort.cTop
        xMind.Left = bShort.cLeft
        xMind.Text = bShort.Caption
        xMind.Width = bShort.cWidth
        xMind.Height = bShort.cHeight
        xMind.BackgroundImage = bShort.Pic
        xMind.BackgroundImageLayout = ImageLayout.Stretch
        xMind.Tag = "..."

    End Sub
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    Public Function MDL_Short_Save_Data(ByVal Meform As Form, ByVal cUser As Long) As Boolean
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Dim XStr As String = Nothing
        ' The delete runs first. The result is True only when Short_Save_Rows succeeds, and a
        ' False result returns at once after the old rows have been removed.
        E_Data.Sql_Command(Meform, "delete from User_ShortCut Where Code_User = '" & cUser & "'", True)
        If Not MdiMainForm.Short_Save_Rows(Meform, cUser) Then Exit Function
        MDL_Short_Save_Data = True

    End Function
End Module
