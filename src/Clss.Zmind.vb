''' <summary>
''' The title bar Mdl_GraphicLoad puts on a borderless form: its caption, the close, maximize,
''' minimize, help and graphic buttons, and the mouse that moves the form.
''' </summary>
Public Class Zmind
#Region "Dim"
    ''' <summary>
    ''' Close to Graphic are numbered 1 to 5 in the same order as the button array in Cmd_Click,
    ''' which depends on that order.
    ''' </summary>
    Public Enum Key
        None = 0
        Close = 1
        Maximize = 2
        Minimize = 3
        Help = 4
        Graphic = 5
    End Enum
    Public Enum CmdStyle
        Enabled = 0
        Disabled = 1
        UnVisible = 2
    End Enum
    Public Event Z_Mouse_Down(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Event Z_Mouse_Move(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Event Z_Mouse_Up(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Event Z_Clicks(ByVal sender As Object, ByVal Key As Zmind.Key)
    Private x_IS_Move As Boolean = True
    Public Property Z_Caption() As String
        Get
            Return lblCaption.Text
        End Get
        Set(ByVal value As String)
            lblCaption.Text = value
        End Set
    End Property
#End Region
    ''' <summary>The state of each button; IS_Move lets the bar move the form.</summary>
    Public Sub set_CmdEabled(ByVal cClose As CmdStyle, ByVal cMax As CmdStyle, ByVal cMin As CmdStyle, ByVal cHelp As CmdStyle, ByVal cGraphic As CmdStyle, ByVal IS_Move As Boolean)
        Dim xCmd() As Button = {CmdClose, CmdMax, CmdMin, CmdHelp, CmdGraphic}
        Dim xStyle() As CmdStyle = {cClose, cMax, cMin, cHelp, cGraphic}
        For I As Integer = 0 To xCmd.Length - 1
            ' Disabled keeps a button shown but not clickable. UnVisible hides it and also
            ' disables it.
            xCmd(I).Visible = xStyle(I) <> CmdStyle.UnVisible
            xCmd(I).Enabled = xStyle(I) = CmdStyle.Enabled
        Next
        x_IS_Move = IS_Move
    End Sub
    Private Sub Cmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click, CmdMax.Click, CmdMin.Click, CmdHelp.Click, CmdGraphic.Click
        ' The button's array position plus one gives its Key. For example, CmdMin at index 2 gives
        ' Minimize (3).
        Dim xKey As Key = Array.IndexOf(New Button() {CmdClose, CmdMax, CmdMin, CmdHelp, CmdGraphic}, sender) + 1
        RaiseEvent Z_Clicks(Me, xKey)
    End Sub
    Private Sub lblCaption_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblCaption.MouseDown
        ' Mouse down and move are passed on only while IS_Move allows moving.
        If x_IS_Move Then RaiseEvent Z_Mouse_Down(Me, e)
    End Sub
    Private Sub lblCaption_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblCaption.MouseMove
        If x_IS_Move Then RaiseEvent Z_Mouse_Move(Me, e)
    End Sub
    Private Sub lblCaption_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblCaption.MouseUp
        ' Mouse up is always raised, so a drag that began before moving was switched off can still
        ' end.
        RaiseEvent Z_Mouse_Up(Me, e)
    End Sub
End Class
