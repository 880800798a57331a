' Stand-in for the ESH.Tools keyboard and mouse helpers (MouseKeybord) and the library's modules.
Namespace ESH.Tools
    Public Module MouseKeybord
        ''' <summary>Persian and Arabic-Indic digits as Latin ones, so Val reads what a person typed.</summary>
        Public Function Latin_Digits(ByVal S As String) As String
            If S Is Nothing Then Return ""
            Dim C() As Char = S.ToCharArray
            For I As Integer = 0 To C.Length - 1
                Select Case AscW(C(I))
                    Case &H6F0 To &H6F9 : C(I) = ChrW(AscW(C(I)) - &H6F0 + 48)
                    Case &H660 To &H669 : C(I) = ChrW(AscW(C(I)) - &H660 + 48)
                    Case &H66B : C(I) = "."c
                End Select
            Next
            Return New String(C)
        End Function
        ''' <summary>Lets through digits (a Persian digit becomes a Latin one), control keys and the
        ''' characters in Chars; any other key is refused.</summary>
        Public Sub MDL_Num_Adad(ByVal e As KeyPressEventArgs, Optional ByVal Chars As String = "")
            If Char.IsControl(e.KeyChar) Then Exit Sub
            Dim C As Char = Latin_Digits(e.KeyChar)(0)
            If (C >= "0"c AndAlso C <= "9"c) OrElse (Chars <> "" AndAlso Chars.IndexOf(C) >= 0) Then
                e.KeyChar = C
            Else
                e.Handled = True
            End If
        End Sub
        ''' <summary>Moves the focus to Obj when it can take it; True when it did.</summary>
        Public Function Focus_(ByVal Obj As Object) As Boolean
            Dim C As Control = TryCast(Obj, Control)
            If C Is Nothing OrElse Not C.Visible OrElse Not C.Enabled Then Return False
            Return C.Focus()
        End Function
        ''' <summary>The shortcut keys the forms' tooltips announce, e.g. "(Ctrl + S)" on CmdSave or
        ''' "(Esc) - (F12)" on CmdExit: the button inside Sender whose tooltip names the key is clicked.</summary>
        Public Sub MDL_Hot_key(ByVal Sender As Object, ByVal e As KeyEventArgs)
            Dim Host As Control = TryCast(Sender, Control)
            If Host Is Nothing OrElse e Is Nothing OrElse e.Handled Then Exit Sub
            If e.KeyCode = Keys.ControlKey OrElse e.KeyCode = Keys.ShiftKey OrElse e.KeyCode = Keys.Menu Then Exit Sub
            Dim Key As String = If(e.KeyCode = Keys.Escape, "Esc", If(e.KeyCode = Keys.Return, "Enter", e.KeyCode.ToString))
            If e.Control Then Key = "Ctrl + " & Key
            ' A plain Enter belongs to the fields, which use it to move on.
            If Key = "Enter" OrElse (Not e.Control AndAlso Key.Length = 1) Then Exit Sub
            For Each F As Reflection.FieldInfo In Host.GetType.GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic)
                Dim Tip As ToolTip = TryCast(F.GetValue(Host), ToolTip)
                If Tip Is Nothing Then Continue For
                Dim B As Button = Find_Hot(Host, Tip, "(" & Key & ")")
                If B IsNot Nothing Then
                    e.Handled = True
                    B.PerformClick()
                    Exit Sub
                End If
            Next
        End Sub
        Private Function Find_Hot(ByVal Parent As Control, ByVal Tip As ToolTip, ByVal Key As String) As Button
            For Each C As Control In Parent.Controls
                If TypeOf C Is Button AndAlso C.Visible AndAlso C.Enabled AndAlso _
                    (Tip.GetToolTip(C) & "").IndexOf(Key, StringComparison.OrdinalIgnoreCase) >= 0 Then Return C
                Dim B As Button = Find_Hot(C, Tip, Key)
                If B IsNot Nothing Then Return B
            Next
            Return Nothing
        End Function
    End Module

    ' Imported by the program's files; nothing of them is called.
    Public Module Mdls
    End Module
    Public Module E_Const
    End Module
    Public Module Tools
    End Module
End Namespace
