Imports ESH.Public
Imports ESH.Data

''' <summary>
''' The user's shortcut buttons on the main window (User_ShortCut). In edit mode (TL_Short_Edit)
''' the buttons are dragged, added (TL_Short_New), edited or deleted (CMS_Shortcut) and saved
''' (TL_Short_Save); out of it a click runs the button's job through MDL_Short_Run.
''' </summary>
Partial Public Class MdiMainForm
    Inherits ESH.Tools.Form

    ''' <summary>
    ''' What MDL_Short_Obj places: one button of the shortcut desktop.
    ''' </summary>
    Private Class Short_Button
        Public Name, Caption As String
        Public cColor As Color
        Public cTop, cLeft, cWidth, cHeight As Integer
        Public Pic As Image = Nothing
    End Class

    ''' <summary>
    ''' Places the user's saved buttons, replacing those on the window.
    ''' </summary>
    Public Sub Short_Load()
        Dim DS As New DataSet
        Short_Clear()
        If Not E_Data.Open_Data(Me, DS, "Select * From User_ShortCut Where Code_User = " & ESH_User.z_User.Code_User & " Order By ID_SC") Then Exit Sub
        For Each Row As DataRow In DS.Tables("DB").Rows
            Dim bShort As New Short_Button
            bShort.Name = Row("Name_SC").ToString
            bShort.Caption = Row("Caption_SC").ToString
            bShort.cColor = Color.FromArgb(Row("Color_SC"))
            bShort.cTop = Row("Top_SC") : bShort.cLeft = Row("Left_SC")
            bShort.cWidth = Row("Width_SC") : bShort.cHeight = Row("Height_SC")
            Short_Add(bShort)
        Next
    End Sub

    Private Sub Short_Clear()
        For Each xMind As Control In Short_Buttons()
            Me.Controls.Remove(xMind)
            xMind.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' The shortcut buttons: MDL_Short_Obj marks them with the Tag "...".
    ''' </summary>
    Private Function Short_Buttons() As List(Of Control)
        Return Me.Controls.Cast(Of Control).Where(Function(x) "...".Equals(x.Tag)).ToList
    End Function

    Private Sub Short_Add(ByVal bShort As Short_Button)
        Dim xMind As New Button
        MDL_Short_Obj(Me, xMind, bShort)
        xMind.BringToFront()
        If cIS_Edit Then xMind.ContextMenuStrip = CMS_Shortcut
        AddHandler xMind.Click, AddressOf Short_Click
        AddHandler xMind.MouseDown, AddressOf Short_MouseDown
        AddHandler xMind.MouseMove, AddressOf Short_MouseMove
        AddHandler xMind.MouseUp, AddressOf Short_MouseUp
    End Sub

    ''' <summary>
    ''' Writes the window's buttons for the user, after MDL_Short_Save_Data has deleted his rows.
    ''' </summary>
    Friend Shared Function Short_Save_Rows(ByVal Meform As Form, ByVal cUser As Long) As Boolean
        For Each xMind As Control In Meform.Controls
            If Not "...".Equals(xMind.Tag) Then Continue For
            Dim KP As New Databank.ESH_ParametrCollection
            KP.Add("@Code_User", SqlDbType.Int, cUser)
            KP.Add("@Name_SC", SqlDbType.VarChar, xMind.Name)
            KP.Add("@Noe_SC", SqlDbType.SmallInt, ESH_User.Short_z_Obj.FirstOrDefault(Function(x) x.zName = xMind.Name).zID_Sc)
            KP.Add("@Caption_SC", SqlDbType.VarChar, xMind.Text)
            KP.Add("@Color_SC", SqlDbType.Int, xMind.BackColor.ToArgb)
            KP.Add("@Top_SC", SqlDbType.Int, xMind.Top)
            KP.Add("@Left_SC", SqlDbType.Int, xMind.Left)
            KP.Add("@Width_SC", SqlDbType.Int, xMind.Width)
            KP.Add("@Height_SC", SqlDbType.Int, xMind.Height)
            If Not E_Data.ExecuteNonquery(Meform, "Insert Into User_ShortCut (Code_User,Name_SC,Noe_SC,Caption_SC,Color_SC,Top_SC,Left_SC,Width_SC,Height_SC) Values (@Code_User,@Name_SC,@Noe_SC,@Caption_SC,@Color_SC,@Top_SC,@Left_SC,@Width_SC,@Height_SC)", CommandType.Text, KP.Params) Then Return False
        Next
        Return True
    End Function

#Region "Edit mode"
    ''' <summary>
    ''' Enters edit mode, or leaves it and puts back the buttons as last saved.
    ''' </summary>
    Private Sub TL_Short_Edit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TL_Short_Edit.Click
        Short_Edit(Not cIS_Edit)
        If Not cIS_Edit Then Short_Load()
    End Sub

    Private Sub Short_Edit(ByVal IS_Edit As Boolean)
        cIS_Edit = IS_Edit
        TL_Short_Edit.Checked = IS_Edit
        TL_Short_New.Enabled = IS_Edit
        TL_Short_Save.Enabled = IS_Edit
        For Each xMind As Control In Short_Buttons()
            xMind.ContextMenuStrip = If(IS_Edit, CMS_Shortcut, Nothing)
        Next
    End Sub

    Private Sub TL_Short_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TL_Short_Save.Click
        If MDL_Short_Save_Data(Me, ESH_User.z_User.Code_User) Then Short_Edit(False)
    End Sub

    ''' <summary>
    ''' Offers the jobs of the shortcut list that the user may use; the one picked becomes a new
    ''' button at the top left of the window.
    ''' </summary>
    Private Sub TL_Short_New_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TL_Short_New.Click
        Dim CMS As New ContextMenuStrip
        CMS.RightToLeft = RightToLeft.Yes
        For Each xObj In ESH_User.Short_z_Obj
            If xObj.zName = "" OrElse Not xObj.Visible OrElse Not ESH_User.Mdl_User_FormS(xObj.zName) Then Continue For
            Dim Item As ToolStripItem = CMS.Items.Add(xObj.zCaption)
            Item.Tag = xObj.zName
        Next
        AddHandler CMS.ItemClicked, Sub(s, a)
                                        Short_Add(New Short_Button With {.Name = a.ClickedItem.Tag, .Caption = a.ClickedItem.Text,
                                                  .cColor = G_Cmd_BackColor, .cTop = MenuStrip1.Bottom + 10, .cLeft = 10, .cWidth = 110, .cHeight = 60})
                                    End Sub
        CMS.Show(Cursor.Position)
    End Sub

    Private Sub CmM_Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmM_Delete.Click
        Dim xMind As Control = CMS_Shortcut.SourceControl
        If xMind Is Nothing Then Exit Sub
        Me.Controls.Remove(xMind)
        xMind.Dispose()
    End Sub

    ''' <summary>
    ''' Changes the button's caption, then its colour.
    ''' </summary>
    Private Sub CmM_Edit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmM_Edit.Click
        Dim xMind As Control = CMS_Shortcut.SourceControl
        If xMind Is Nothing Then Exit Sub
        Dim xCaption As String = InputBox(CmM_Edit.Text, MeCaption, xMind.Text)
        If xCaption <> "" Then xMind.Text = xCaption
        Dim CD As New ColorDialog
        CD.Color = xMind.BackColor
        If CD.ShowDialog(Me) = DialogResult.OK Then xMind.BackColor = CD.Color
    End Sub
#End Region

#Region "Button"
    Private Sub Short_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If cIS_Edit Then Exit Sub
        MDL_Short_Run(sender.Name)
    End Sub

    Private Sub Short_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        If Not cIS_Edit Or e.Button <> MouseButtons.Left Then Exit Sub
        cMouse_Drog = True
        cMouse_x = e.X
        cMouse_y = e.Y
    End Sub

    Private Sub Short_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        If Not cMouse_Drog Then Exit Sub
        sender.Left += e.X - cMouse_x
        sender.Top += e.Y - cMouse_y
    End Sub

    Private Sub Short_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        cMouse_Drog = False
    End Sub
#End Region

End Class
