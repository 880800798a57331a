' Applies per-user colour skins, opacity and background pictures to WinForms forms, and draws the
' borders and connector lines those forms use. Mdl_Graphic_Setting_Load fills the module-level
' Graphic_* fields from the "Blue" skin, and Mdl_Graphic_Default copies those fields into a
' nine-slot ObjectSet array. Mdl_GraphicLoad then overlays that array with the form's section of
' the user's Graphic_<code>.EGF file and paints the form. It also attaches a docked "xMind" Zmind
' title bar whose events go to the handlers here. The module also converts images to and from
' database byte arrays.
Imports System.Data.SqlClient
Imports System.IO
Module MdlsGraphic
    Public Graphic_Enabled As Boolean
    Public Graphic_SetFocus As Boolean
    Public Graphic_Color_Sel As Color
    Public Graphic_Color_DGW As Color
    Public Graphic_Color_FTitr As Color
    Public Graphic_Color_Back As Color
    Public Graphic_Color_Titr As Color
    Public Graphic_Color_CMD As Color
    Public Graphic_Opacity As Integer
    Public Graphic_PicDir As String
    ''' <summary>
    ''' One settings instance created when the module initialises; the three colours below read from
    ''' it once at that time.
    ''' </summary>
    Public X_Settings As My.MySettings = New My.MySettings()
    Public G_Cmd_BackColor As Color = X_Settings.cmd_BackColor
    Public G_Form_BackColor As Color = X_Settings.Form_BackColor
    Public Taghvim_BackColor As Color = X_Settings.Taghvim_BackColor
    Public frmGraphic_DGW As DataGridView
    Public Gr_Form As Form
    Public Gr_Name As String
    ''' <summary>
    ''' Clears the old picture first, so a path that fails to load leaves no background rather than
    ''' the previous one; errors are swallowed.
    ''' </summary>
    Public Sub Mdl_PicLoading(ByVal MeForm As Object, ByVal StrDir As String)
        On Error Resume Next
        MeForm.BackgroundImage = Nothing
        MeForm.BackgroundImage = Image.FromFile(StrDir)
    End Sub
    ''' <summary>
    ''' Turns a byte-array column value into an Image; DBNull or a zero-length array gives Nothing.
    ''' </summary>
    Public Function Mdl_PicLoading(ByVal cData As Object) As Image
        Dim IMG As Image =Nothing
        If IsDBNull(cData) Then Return Nothing
        Dim Values As Byte() = CType(cData, Byte())
        If cData Is Nothing Then Return Nothing
        If Values.Length > 0 Then
            Dim MMs As MemoryStream = New MemoryStream(Values, true)
            MMs.Write(Values, 0, Values.Length)
            ' The bitmap is copied into a new Bitmap before the stream closes, because a GDI+
            ' bitmap built on a stream needs that stream kept open.
            Using TmpBmp As New Bitmap(MMs)
                img = New Bitmap(TmpBmp)
            End Using
            MMs.Close()
            Return img
        Else
            Return Nothing
        End If
    End Function
   
   
    ''' <summary>
    ''' Slot order here must match Mdl_Graphic_Default: back, command, title, selection, grid, title
    ''' fore colour, opacity, picture folder, set-focus flag.
    ''' </summary>
    Sub Mdl_Graphic_Setting_Load()
        Dim strArray As MdlsPoblic.ObjectSet() = New MdlsPoblic.ObjectSet(8) {}
        ' Graphic theming is switched on or off by the Is_Graphic column of the Setting table.
        Graphic_Enabled = ESH_SData.Find_Data(Nothing, "Select Is_Graphic From Setting")
        MdlsXML.Mdl_XML_Read("Blue", "Graphic_Skins.EGF", "Skin", strArray)
        ' Colours are stored as Win32 integers, so alpha is not kept; ToWin32 on the save side
        ' gives the same format.
        Graphic_Color_Back = ColorTranslator.FromWin32(strArray(0).Value)
        Graphic_Color_CMD = ColorTranslator.FromWin32(strArray(1).Value)
        Graphic_Color_Titr = ColorTranslator.FromWin32(strArray(2).Value)
        Graphic_Color_Sel = ColorTranslator.FromWin32(strArray(3).Value)
        Graphic_Color_DGW = ColorTranslator.FromWin32(strArray(4).Value)
        Graphic_Color_FTitr = ColorTranslator.FromWin32(strArray(5).Value)
        Graphic_Opacity = strArray(6).Value
        Graphic_PicDir = strArray(7).Value
        ' Graphic_SetFocus keeps its current value when slot 8 compares equal to Nothing.
        If strArray(8).Value <> Nothing Then
            Graphic_SetFocus = strArray(8).Value
        End If
    End Sub
    ''' <summary>
    ''' Mdl_GraphicLoad calls this before reading the per-user file, so every slot starts with the
    ''' global skin value and carries the name used to look it up.
    ''' </summary>
    Sub Mdl_Graphic_Default(ByVal ObjectSt() As MdlsPoblic.ObjectSet)
        ObjectSt(0).Name = "Graphic_Color_Back"
        ObjectSt(1).Name = "Graphic_Color_CMD"
        ObjectSt(2).Name = "Graphic_Color_Titr"
        ObjectSt(3).Name = "Graphic_Color_Sel"
        ObjectSt(4).Name = "Graphic_Color_DGW"
        ObjectSt(5).Name = "Graphic_Color_FTitr"
        ObjectSt(6).Name = "Graphic_OpaCity"
        ObjectSt(7).Name = "Graphic_PicDir"
        ObjectSt(8).Name = "Graphic_SetFocus"

        ObjectSt(0).Value = ColorTranslator.ToWin32(Graphic_Color_Back)
        ObjectSt(1).Value = ColorTranslator.ToWin32(Graphic_Color_CMD)
        ObjectSt(2).Value = ColorTranslator.ToWin32(Graphic_Color_Titr)
        ObjectSt(3).Value = ColorTranslator.ToWin32(Graphic_Color_Sel)
        ObjectSt(4).Value = ColorTranslator.ToWin32(Graphic_Color_DGW)
        ObjectSt(5).Value = ColorTranslator.ToWin32(Graphic_Color_FTitr)
        ObjectSt(6).Value = Graphic_Opacity
        ObjectSt(7).Value = Graphic_PicDir
        ObjectSt(8).Value = Graphic_SetFocus
    End Sub

    ''' <summary>
    ''' Noe_Top picks the title-bar button layout: 0 also hooks Paint to redraw the border, while 1
    ''' and 2 enable different button sets. Values outside 0 to 2 get a title bar with no button
    ''' setup.
    ''' </summary>
    Public Sub Mdl_GraphicLoad(ByVal MeForm As Form, ByVal MeName As String, _
                                    Optional ByVal Noe_Top As Integer = 0)
        Dim iControl As Integer
        Dim ObjectSt As MdlsPoblic.ObjectSet() = New MdlsPoblic.ObjectSet(8) {}
        Dim Obj As New Object
        MeForm.Icon = Frm_ST_Load.Icon
        MeForm.Tag = Nothing
        AddHandler MeForm.KeyDown, AddressOf MouseKeybord.MDL_Hot_key
        ' When graphics are off or no user code is set, any existing title bar is removed and the
        ' form is made fully opaque.
        If (Not Graphic_Enabled) Or (ESH_User.z_User.Code_User = 0) Then
            If MeForm.Controls.IndexOfKey("xMind") <> -1 Then
                MeForm.Controls.RemoveByKey("xMind")
            End If
            MeForm.Opacity = 1
            Exit Sub
        End If
        Mdl_Graphic_Default(ObjectSt)
        MdlsXML.Mdl_XML_Read(MeName, "Graphic_" & ESH_User.z_User.Code_User & ".EGF", "Graphic_Setting", ObjectSt)
        ' This tests the global opacity, not the value just read for this form; zero leaves the
        ' form with only the icon, tag and hot-key handler set.
        If Graphic_Opacity = 0 Then Exit Sub
        ' With the set-focus flag on, the selection colour is stored in the form's Tag for other
        ' code to read.
        If ObjectSt(8).Value = True Then MeForm.Tag = ObjectSt(3).Value
        MeForm.BackColor = ColorTranslator.FromWin32(ObjectSt(0).Value)
        ' Opacity is kept as a percentage, for example 85 becomes 0.85.
        MeForm.Opacity = ObjectSt(6).Value / 100
        Mdl_PicLoading(MeForm, ObjectSt(7).Value)
        ' These lookups go by control name, and the button pass goes only one level deep. A
        ' control that has children is not itself checked; only its children are.
        For iControl = 0 To MeForm.Controls.Count - 1
            If MeForm.Controls.IndexOfKey("MenuStrip1") <> -1 Then
                MeForm.Controls("MenuStrip1").BackColor = ColorTranslator.FromWin32(ObjectSt(1).Value)
            End If
            If MeForm.Controls.IndexOfKey("StatusStrip1") <> -1 Then
                MeForm.Controls("StatusStrip1").BackColor = ColorTranslator.FromWin32(ObjectSt(1).Value)
            End If
            If MeForm.Controls.IndexOfKey("DGW") <> -1 Then
                Obj = MeForm.Controls("DGW")
                Obj.BackgroundColor = ColorTranslator.FromWin32(ObjectSt(4).Value)
            End If
            If MeForm.Controls(iControl).Controls.Count > 0 Then
                For i As Integer = 0 To MeForm.Controls(iControl).Controls.Count - 1
                    Dim TAGC As String
                    TAGC = MeForm.Controls(iControl).Controls(i).Tag
                    ' Buttons tagged "..." and every button on MdiMainForm keep their own colour.
                    If MeForm.Controls(iControl).Controls(i).GetType.ToString = "System.Windows.Forms.Button" _
                        And MeName <> "MdiMainForm" And TAGC <> "..." Then
                        MeForm.Controls(iControl).Controls(i).BackColor = ColorTranslator.FromWin32(ObjectSt(1).Value)
                    End If
                Next
            Else
                If MeForm.Controls(iControl).GetType.ToString = "System.Windows.Forms.Button" _
                    And MeName <> "MdiMainForm" And MeForm.Controls(iControl).Tag <> "..." Then
                    MeForm.Controls(iControl).BackColor = ColorTranslator.FromWin32(ObjectSt(1).Value)
                End If
            End If
        Next
        On Error Resume Next
        ' Closes every file opened with VB's FileOpen; errors from here on are ignored.
        FileClose()
        If MeForm.Controls.IndexOfKey("xMind") <> -1 Then
            MeForm.Controls("xMind").BackColor = ColorTranslator.FromWin32(ObjectSt(2).Value)
            MeForm.Controls("xMind").ForeColor = ColorTranslator.FromWin32(ObjectSt(5).Value)
            zMind_Paint(MeForm, Nothing)
        Else
            ' A new title bar replaces the window frame, so the form becomes borderless and
            ' zMind_Paint draws the edge instead.
            MeForm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            Dim newZmind As New Zmind()
            MeForm.Controls.Add(newZmind)
            newZmind.Name = "xMind"
            AddHandler newZmind.Z_Mouse_Up, AddressOf Zmind_MouseUp
            AddHandler newZmind.Z_Mouse_Down, AddressOf Zmind_MouseDown
            AddHandler newZmind.Z_Mouse_Move, AddressOf Zmind_MouseMove
            AddHandler newZmind.Z_Clicks, AddressOf Zmind_ClickS
            ' The handler is attached to the form so the title-bar caption follows later changes
            ' to the form's text.
            AddHandler MeForm.TextChanged, AddressOf Zmind_TextChanged
            newZmind.Show()
            newZmind.Width = MeForm.Width
            newZmind.Dock = DockStyle.Top
            newZmind.BackColor = ColorTranslator.FromWin32(ObjectSt(2).Value)
            newZmind.ForeColor = ColorTranslator.FromWin32(ObjectSt(5).Value)
            Select Case Noe_Top
                Case 0
                    AddHandler MeForm.Paint, AddressOf zMind_Paint
                    newZmind.set_CmdEabled(Zmind.CmdStyle.Enabled, Zmind.CmdStyle.Enabled, Zmind.CmdStyle.Enabled, _
                                           Zmind.CmdStyle.UnVisible, Zmind.CmdStyle.UnVisible, True)
                Case 1
                    newZmind.set_CmdEabled(Zmind.CmdStyle.Enabled, Zmind.CmdStyle.Enabled, Zmind.CmdStyle.Enabled, _
                                           Zmind.CmdStyle.Enabled, Zmind.CmdStyle.Enabled, True)
                Case 2
                    newZmind.set_CmdEabled(Zmind.CmdStyle.Enabled, Zmind.CmdStyle.Disabled, Zmind.CmdStyle.Enabled, _
                                           Zmind.CmdStyle.Enabled, Zmind.CmdStyle.UnVisible, True)

            End Select

            newZmind.Z_Caption = MeForm.Text
            zMind_Paint(MeForm, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Sender is the form; nothing happens if it has no title bar.
    ''' </summary>
    Public Sub Zmind_TextChanged(ByVal Sender As Object, ByVal e As System.EventArgs)
        If Sender.Controls.IndexOfKey("xMind") = -1 Then Exit Sub
        Sender.Controls("xMind").Z_Caption = Sender.text
    End Sub
    ''' <summary>
    ''' It draws through CreateGraphics rather than the event argument, so it also works when called
    ''' directly with e set to Nothing. Only borderless forms get the 5-pixel frame in the title-bar
    ''' colour, or black if there is no title bar.
    ''' </summary>
    Public Sub zMind_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim mColor As Color = Color.Black
        Dim myPen As Pen
        Dim myGraphics As Graphics
        Dim G_Mo As New Rectangle
        If sender.Controls.IndexOfKey("xMind") <> -1 Then mColor = sender.Controls("xMind").BackColor
        If sender.FormBorderStyle <> FormBorderStyle.None Then Exit Sub
        myGraphics = sender.CreateGraphics()
        G_Mo.X = 0
        G_Mo.Y = 0
        ' Subtracting 1 keeps the right and bottom edges inside the form's drawable area.
        G_Mo.Height = sender.Height - 1
        G_Mo.Width = sender.Width - 1
        myPen = New Pen(mColor, 5)
        myGraphics.DrawRectangle(myPen, G_Mo)
        myPen.Dispose()
        myGraphics.Dispose()
    End Sub
    ''' <summary>
    ''' Passes the owning form and its name to MDL_Zmind_ClickS; the returned result leads to no
    ''' action here.
    ''' </summary>
    Public Sub Zmind_ClickS(ByVal sender As Object, ByVal Key As Zmind.Key)
        Dim MDL_Cmd As DialogResult
        MDL_Cmd = MDL_Zmind_ClickS(sender.findform, Key, sender.findform.Name)
        If MDL_Cmd = DialogResult.OK Then
        End If
    End Sub
    ''' <summary>
    ''' Unlike down and up, move also passes the owning form so the mouse helper can act on it.
    ''' </summary>
    Private Sub Zmind_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        MDL_Mouse_Move(e, sender, sender.findform)
    End Sub
    Private Sub Zmind_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        MDL_Mouse_Down(e, sender)
    End Sub
    Private Sub Zmind_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        MDL_Mouse_Up(e, sender)
    End Sub
    ''' <summary>
    ''' Same frame as zMind_Paint, but with colour and pen width supplied by the caller.
    ''' </summary>
    Public Sub Mdl_Graphic(ByRef Meform As Form, ByVal Rangh As Color, ByVal Kolofty As Integer)
        Dim myPen As Pen
        Dim myGraphics As Graphics
        Dim G_Mo As New Rectangle
        If Meform.FormBorderStyle <> FormBorderStyle.None Then Exit Sub
        myGraphics = Meform.CreateGraphics()
        G_Mo.X = 0
        G_Mo.Y = 0
        G_Mo.Height = Meform.Height - 1
        G_Mo.Width = Meform.Width - 1
        myPen = New Pen(Rangh, Kolofty)
        myGraphics.DrawRectangle(myPen, G_Mo)
        myPen.Dispose()
        myGraphics.Dispose()
    End Sub

    Public Sub Mdl_Graphic_Line(ByRef Meform As Object, ByVal cColor As Color, ByVal LenPen As Integer, ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single)
        Dim myGraphics As Graphics = Meform.CreateGraphics()
        Dim myPen As Pen = New Pen(cColor, LenPen)
        myGraphics.DrawLine(myPen, X1, Y1, X2, Y2)
        myPen.Dispose()
        myGraphics.Dispose()
    End Sub

    ''' <summary>
    ''' Draws an L-shaped connector: a horizontal line at Obj1's centre height to Obj2's centre x,
    ''' then a vertical line to Obj2's centre. Xjame and Yjame shift the end point. The signs of P1x
    ''' and P1y pick which side the vertical line is offset by half the pen width. When both are
    ''' zero, the first two cases both run.
    ''' </summary>
    Public Sub Mdl_Graphic_OBJtoOBJ(ByVal sender As Object, ByVal Obj1 As Object, ByVal Obj2 As Object, ByVal Gz_Color As Color, ByVal Gz_Pen As Integer, Optional ByVal Xjame As Double = 0, Optional ByVal Yjame As Double = 0)
        Dim P1x = Obj2.left - Obj1.Left + Obj1.Width
        Dim P1y = Obj2.Top + Obj2.Height - Obj1.Top
        Dim P2x = (Obj1.Width / 2) + Obj1.Left
        Dim P2y = (Obj1.Height / 2) + Obj1.Top
        Dim P3x = (Obj2.Width / 2) + Obj2.Left + Xjame
        Dim P3y = (Obj2.Height / 2) + Obj2.Top + Yjame
        ' Example: Obj1 at (10,100) size 40x20 and Obj2 at (200,20) size 60x30 give P1x=230 and
        ' P1y=-50. The horizontal line runs from (30,110) to (230,110); with a pen of 4, the
        ' vertical line runs at x=228 from y=112 up to y=37.
        If P1x >= 0 And P1y <= 0 Then
            Call Mdl_Graphic_Line(sender, Gz_Color, Gz_Pen, P2x, P2y, P3x, P2y)
            Call Mdl_Graphic_Line(sender, Gz_Color, Gz_Pen, P3x - (Gz_Pen / 2), P2y + (Gz_Pen / 2), P3x - (Gz_Pen / 2), P3y + (Gz_Pen / 2))
        End If
        If P1x <= 0 And P1y >= 0 Then
            Call Mdl_Graphic_Line(sender, Gz_Color, Gz_Pen, P2x, P2y, P3x, P2y)
            Call Mdl_Graphic_Line(sender, Gz_Color, Gz_Pen, P3x + (Gz_Pen / 2), P2y + (Gz_Pen / 2), P3x + (Gz_Pen / 2), P3y + (Gz_Pen / 2))
        End If
        If P1x > 0 And P1y > 0 Then
            Call Mdl_Graphic_Line(sender, Gz_Color, Gz_Pen, P2x, P2y, P3x, P2y)
            Call Mdl_Graphic_Line(sender, Gz_Color, Gz_Pen, P3x - (Gz_Pen / 2), P2y - (Gz_Pen / 2), P3x - (Gz_Pen / 2), P3y - (Gz_Pen / 2))
        End If
        If P1x < 0 And P1y < 0 Then
            Call Mdl_Graphic_Line(sender, Gz_Color, Gz_Pen, P2x, P2y, P3x, P2y)
            Call Mdl_Graphic_Line(sender, Gz_Color, Gz_Pen, P3x + (Gz_Pen / 2), P2y + (Gz_Pen / 2), P3x + (Gz_Pen / 2), P3y + (Gz_Pen / 2))
        End If
    End Sub
    ''' <summary>
    ''' Writes the image as JPEG into one column of the row whose key matches, or stores NULL when
    ''' the image is Nothing. It returns True if at least one row changed. On any error it shows the
    ''' error box and returns False.
    ''' </summary>
    Public Function MDL_SaveImage(ByVal Meform As Form, ByVal keyfield As Integer, ByVal imagefield As Image, ByVal TableName As String, ByVal TableCode As String, ByVal TablePic As String) As Boolean
        Dim strupdate As String
        ' Table and column names are bracket-quoted with "]" doubled, so "My]Tab" becomes
        ' "[My]]Tab]"; TableCode is inserted as given.
        strupdate = "UPDATE [" & Replace(TableName, "]", "]]") & "] SET [" & Replace(TablePic, "]", "]]") & "] = @imagefield" & _
                    " WHERE (" & TableCode & " = @keyfield);"
        Dim strcheck As String
        strcheck = "SELECT COUNT(*) FROM [" & Replace(TableName, "]", "]]") & "]" & _
                   " WHERE (" & TableCode & " = @keyfield);"

        On Error GoTo Hag
        Dim cmd As Object = ESH_SData.Con.CreateCommand() : cmd.CommandText = strcheck
        cmd.Parameters.AddWithValue("@keyfield", keyfield)
        cmd.Parameters.Clear()

        ' The image parameter is added first, which is why it is addressed as Item(0) below.
        Dim P As New ESH.Data.Databank.ESH_ParametrCollection : P.Add("@imagefield", SqlDbType.VarBinary, Nothing, True) : P.Add("@keyfield", SqlDbType.Int, keyfield)
        cmd.Parameters.AddRange(P.Params.ToArray())

        If imagefield Is Nothing Then
            cmd.Parameters.Item(0).Value = DBNull.Value
        Else
            Using mstream As New IO.MemoryStream()
                imagefield.Save(mstream, System.Drawing.Imaging.ImageFormat.Jpeg)
                cmd.Parameters.Item(0).Value = mstream.ToArray()
            End Using
        End If
        ' The statement text passes through ESH_SData.Translate before it runs.
        cmd.CommandText = ESH_SData.Translate(strupdate)
        Return (cmd.ExecuteNonQuery() > 0)
        Hag:
        E_Error.Error_Box(Err, Meform, "SaveImage", True, "")
    End Function

End Module
