' The rules the program's forms rest on in the ESH.Tools controls: input kinds, Enter, validation, hot keys.
Imports ESH.Tools

''' <summary>
''' Drives the ESH.Tools text box and price controls through their own protected OnKeyPress, one
''' character at a time as a person types, then checks the text, values, events and validation they
''' give. The nested Box and Price classes exist only to reach that protected handler.
''' Check_Validate reports refusals through the error object that Set_New hands the controls, so the
''' validation test swaps in Errors to record them and must hand the program's objects back before
''' it ends. Hot_Form gives the hot-key routine buttons whose tooltips name their keys.
''' </summary>
Public Class ControlsTests
    ''' <summary>Lets a test type into a box as a person would.</summary>
    Private Class Box
        Inherits Textbox
        ''' <summary>
        ''' The control's handler decides first. A character it leaves unhandled is then inserted as
        ''' a TextBox would insert it, except control characters, so Enter never lands in the text.
        ''' The caller gets the arguments back to check Handled.
        ''' </summary>
        Public Function Press(ByVal C As Char) As KeyPressEventArgs
            Dim E As New KeyPressEventArgs(C)
            OnKeyPress(E)
            ' Setting SelectedText inserts at the caret and moves the caret past the character, so
            ' successive presses append in order.
            If Not E.Handled AndAlso Not Char.IsControl(E.KeyChar) Then SelectedText = E.KeyChar
            Return E
        End Function
    End Class
    Private Class Price
        Inherits Z_Price
        Public Sub Type(ByVal S As String)
            For Each C As Char In S
                Dim E As New KeyPressEventArgs(C)
                OnKeyPress(E)
                ' Unlike Box.Press, there is no control-character check here, so only the price
                ' control's own handler keeps such characters out.
                If Not E.Handled Then SelectedText = E.KeyChar
            Next
        End Sub
    End Class
    ''' <summary>Stands where the program's E_Error is: records what EmptyError was told.</summary>
    Public Class Errors
        Public Told As New List(Of String)
        Public Sub EmptyError(ByVal Ctrl As Object, ByVal Caption As String, ByVal Matn As String)
            ' A Nothing caption reaches this method as the control's name, which is why the
            ' expected entries read "txtCode:txtCode".
            Told.Add(Ctrl.Name & ":" & Caption)
        End Sub
    End Class

    <Fact> Public Sub Number_kinds_take_digits_only_and_read_Persian_digits()
        Dim T As New Box With {.IS_Number = Textbox.Noe_Text.Adad}
        ' "1" is kept, "a" is refused, "۲" is read as 2, "-" is refused and "3" is kept, giving
        ' "123".
        For Each C As Char In "1a۲-3" : T.Press(C) : Next
        Assert.Equal("123", T.Text)
        Assert.Equal(123L, T.Value)
        Dim D As New Box With {.IS_Number = Textbox.Noe_Text.Number_Dot}
        ' The second dot is refused, so "2.5.1" becomes "2.51". Z_Val drops the fraction and gives
        ' 2.
        For Each C As Char In "2.5.1" : D.Press(C) : Next
        Assert.Equal("2.51", D.Text)
        Assert.Equal(2.51R, D.Z_Val_Ashar)
        Assert.Equal(2L, D.Z_Val)
        ' Kinds the forms put on descriptions and addresses take any text.
        Dim S As New Box With {.IS_Number = Textbox.Noe_Text.Number}
        For Each C As Char In "ab 1" : S.Press(C) : Next
        Assert.Equal("ab 1", S.Text)
    End Sub

    <Fact> Public Sub Enter_raises_Z_KeyLost_and_every_key_Z_KeyPress()
        Dim T As New Box, Lost As Integer, Pressed As Integer
        AddHandler T.Z_KeyLost, Sub(s, e) Lost += 1
        AddHandler T.Z_KeyPress, Sub(s, e) Pressed += 1
        T.Press("a"c) : T.Press("b"c)
        Assert.Equal(0, Lost)
        ' Only Enter raises Z_KeyLost. Z_KeyPress counts a, b and Enter alike, giving 3.
        Assert.True(T.Press(ChrW(13)).Handled)
        Assert.Equal(1, Lost)
        Assert.Equal(3, Pressed)
    End Sub

    <Fact> Public Sub Check_Validate_refuses_empty_boxes_and_zero_amounts()
        Dim E As New Errors
        ' Refusals must go to the recording object before any Check_Validate call.
        Dim S As New Set_New(Nothing, Nothing, E, Nothing)
        Dim Code As New Box With {.Name = "txtCode", .IS_Number = Textbox.Noe_Text.Money}
        Assert.False(Code.Check_Validate(Nothing))
        Code.Text = "0"
        Assert.False(Code.Check_Validate("کد"))
        Code.Text = "7"
        Assert.True(Code.Check_Validate(Nothing))
        Dim Sharh As New Box With {.Name = "txtSharh"}
        Sharh.Text = "   "
        Assert.False(Sharh.Check_Validate(Nothing))
        Dim P As New Price With {.Name = "txt_Price_1"}
        Assert.True(P.Check_Validate(Nothing))
        ' An empty price passes by default. The second argument makes a zero amount a refusal.
        Assert.False(P.Check_Validate(Nothing, True))
        Assert.Equal({"txtCode:txtCode", "txtCode:کد", "txtSharh:txtSharh", "txt_Price_1:txt_Price_1"}, E.Told.ToArray)
        ' The controls go back to the program's own objects, as the open period set them.
        S = New Set_New(Sarresid.MdlsPoblic.E_Data, Sarresid.MdlsPoblic.ESH_Public, Sarresid.MdlsPoblic.E_Error, Sarresid.MdlsPoblic.ESH_User)
    End Sub

    <Fact> Public Sub Z_Price_takes_digits_and_shows_separators()
        Dim P As New Price, Changes As Integer
        AddHandler P.Z_Change, Sub(s, e) Changes += 1
        ' "a" is refused and "۳" is read as 3, leaving 1234567.
        P.Type("12a۳4567")
        Assert.Equal(1234567.0R, P.z_Price)
        P.z_Price = 2500000
        Assert.Equal("2,500,000", P.Text)
        Assert.Equal(2500000.0R, P.Value)
        Assert.True(Changes >= 2)
    End Sub

    <Fact> Public Sub Hot_key_clicks_the_button_its_tooltip_names()
        Using F As New Hot_Form
            F.Show()
            MouseKeybord.MDL_Hot_key(F, New KeyEventArgs(Keys.Control Or Keys.S))
            ' A bare S clicks nothing; only Ctrl+S added "Save".
            MouseKeybord.MDL_Hot_key(F, New KeyEventArgs(Keys.S))
            Assert.Equal("Save", F.Clicked)
            ' Escape clicks the button whose tooltip names Esc, so "Exit" is appended after
            ' "Save".
            MouseKeybord.MDL_Hot_key(F, New KeyEventArgs(Keys.Escape))
            Assert.Equal("SaveExit", F.Clicked)
        End Using
    End Sub
    Private Class Hot_Form
        Inherits ESH.Tools.Form
        Private components As New System.ComponentModel.Container
        Friend WithEvents ToltHelp As New ToolTip(components)
        Friend WithEvents CmdSave As New Button, CmdExit As New Button
        Public Clicked As String = ""
        Public Sub New()
            Controls.Add(CmdSave) : Controls.Add(CmdExit)
            ToltHelp.SetToolTip(CmdSave, "(Ctrl + S)" & vbCrLf & "ذخيره")
            ToltHelp.SetToolTip(CmdExit, "(Esc) - (F12)" & vbCrLf & "بستن فرم")
        End Sub
        Private Sub CmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdSave.Click
            Clicked &= "Save"
        End Sub
        Private Sub CmdExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdExit.Click
            Clicked &= "Exit"
        End Sub
    End Class
End Class
