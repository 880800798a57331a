''' <summary>
''' Keyboard and mouse helpers of the forms: number-only keys, focus that skips what can't take it,
''' the form's hot keys, and moving a borderless form by its title bar (Zmind).
''' </summary>
Module MouseKeybord
    Private Mouse_Down_Point As Point
    Private Mouse_IS_Down As Boolean
    ''' <summary>The library's number keys, focus and hot keys (ESH.Tools.MouseKeybord) serve the program.</summary>
    Public Sub MDL_Num_Adad(ByVal e As KeyPressEventArgs, Optional ByVal cOther As String = "")
        ESH.Tools.MouseKeybord.MDL_Num_Adad(e, cOther)
    End Sub
    Public Function Focus_(ByVal xObj As Object) As Boolean
        Return ESH.Tools.MouseKeybord.Focus_(xObj)
    End Function
    Public Sub MDL_Hot_key(ByVal sender As Object, ByVal e As KeyEventArgs)
        ESH.Tools.MouseKeybord.MDL_Hot_key(sender, e)
    End Sub
    ''' <summary>0 the normal pointer, else the wait pointer.</summary>
    Public Sub Mdl_Mouse_Pointer(ByVal Noe As Integer)
        System.Windows.Forms.Cursor.Current = IIf(Noe = 0, Cursors.Default, Cursors.WaitCursor)
    End Sub
    Public Sub MDL_Mouse_Down(ByVal e As MouseEventArgs, ByVal sender As Object)
        If e.Button <> System.Windows.Forms.MouseButtons.Left Then Exit Sub
        Mouse_IS_Down = True
        Mouse_Down_Point = e.Location
    End Sub
    Public Sub MDL_Mouse_Move(ByVal e As MouseEventArgs, ByVal sender As Object, ByVal MeForm As Form)
        If Not Mouse_IS_Down Or MeForm Is Nothing Then Exit Sub
        If MeForm.WindowState <> FormWindowState.Normal Then Exit Sub
        MeForm.Location = New Point(MeForm.Left + e.X - Mouse_Down_Point.X, MeForm.Top + e.Y - Mouse_Down_Point.Y)
    End Sub
    Public Sub MDL_Mouse_Up(ByVal e As MouseEventArgs, ByVal sender As Object)
        Mouse_IS_Down = False
    End Sub
    ''' <summary>The title bar's buttons.</summary>
    Public Function MDL_Zmind_ClickS(ByVal MeForm As Form, ByVal Key As Zmind.Key, ByVal MeName As String) As DialogResult
        Select Case Key
            Case Zmind.Key.Close
                MeForm.Close()
                Return DialogResult.Cancel
            Case Zmind.Key.Maximize
                MeForm.WindowState = IIf(MeForm.WindowState = FormWindowState.Maximized, FormWindowState.Normal, FormWindowState.Maximized)
            Case Zmind.Key.Minimize
                MeForm.WindowState = FormWindowState.Minimized
            Case Zmind.Key.Help
                Mdl_HelpLoding(MeForm)
        End Select
        Return DialogResult.None
    End Function
End Module
