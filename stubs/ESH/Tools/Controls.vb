' Stand-in for the ESH.Tools control library (the vendor's controls cannot be had here).
Namespace ESH.Tools
    ''' <summary>The base of the program's forms; KeyPreview lets the form's hot keys (MDL_Hot_key) see
    ''' the keys typed in its fields.</summary>
    Public Class Form
        Inherits System.Windows.Forms.Form
        Public Sub New()
            KeyPreview = True
        End Sub
    End Class

    ''' <summary>Hands the library the program's data bank, public, error and user objects, which
    ''' the controls use to read their lists and to report a refused value.</summary>
    Public Class Set_New
        Friend Shared E_Data, ESH_Public, E_Error, ESH_User As Object
        Public Sub New(ByVal cE_Data As Object, ByVal cESH_Public As Object, ByVal cE_Error As Object, ByVal cESH_User As Object)
            E_Data = cE_Data : ESH_Public = cESH_Public : E_Error = cE_Error : ESH_User = cESH_User
        End Sub
        ''' <summary>The rows of a SELECT, read through the program's data bank; Nothing while the
        ''' program has handed it none.</summary>
        Public Shared Function Table(ByVal Owner As Control, ByVal SQL As String) As DataTable
            If E_Data Is Nothing Then Return Nothing
            Dim DT As New DataTable
            If SQL = "" Then Return DT
            If Not E_Data.Open_Data(Owner.FindForm(), DT, SQL) Then DT.Clear()
            Return DT
        End Function
        ''' <summary>Tells the person that a field is empty or wrong, through the program's
        ''' E_Error.EmptyError as its own forms do, and puts the focus on the field.</summary>
        Friend Shared Sub Empty(ByVal Ctrl As Control, ByVal Caption As Object)
            Dim Cap As String = If(Caption Is Nothing, Near_Label(Ctrl), CStr(Caption))
            If E_Error IsNot Nothing Then
                E_Error.EmptyError(Ctrl, Cap, "")
            Else
                MessageBox.Show("مقدار " & Cap & " را وارد کنيد", "", MessageBoxButtons.OK, MessageBoxIcon.Warning, _
                                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading)
            End If
            Focus_(Ctrl)
        End Sub
        ''' <summary>The text of the label on the field's row nearest to it (its caption on the form).</summary>
        Private Shared Function Near_Label(ByVal Ctrl As Control) As String
            Dim Best As Label = Nothing, D As Integer = Integer.MaxValue
            If Ctrl.Parent IsNot Nothing Then
                For Each C As Control In Ctrl.Parent.Controls
                    Dim L As Label = TryCast(C, Label)
                    If L Is Nothing OrElse Math.Abs((L.Top + L.Height \ 2) - (Ctrl.Top + Ctrl.Height \ 2)) > Ctrl.Height Then Continue For
                    Dim X As Integer = Math.Min(Math.Abs(L.Left - Ctrl.Right), Math.Abs(Ctrl.Left - L.Right))
                    If X < D Then D = X : Best = L
                Next
            End If
            Return If(Best Is Nothing, Ctrl.Name, Best.Text.Trim.TrimEnd(":"c))
        End Function
        ''' <summary>For a key typed in a field: True for Enter, the key that moves on (the field then raises
        ''' Z_KeyLost); with Next_Focus it puts no line break or beep in the field.</summary>
        Public Shared Function Is_Enter(ByVal e As KeyPressEventArgs, ByVal Next_Focus As Boolean) As Boolean
            If e.KeyChar <> ChrW(Keys.Enter) Then Return False
            If Next_Focus Then e.Handled = True
            Return True
        End Function
    End Class

    Public Class Textbox
        Inherits System.Windows.Forms.TextBox
        Public Event Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Public Event Z_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Public Event Z_Change(ByVal sender As Object, ByVal e As System.EventArgs)
        ''' <summary>What a box takes. Value 0 and the kinds from 9 on take any text; 1 to 4 a whole
        ''' number (Value is a Long), 5 a number with a decimal point (Value is a Decimal), 6 to 8
        ''' digits kept as text (phone, serial, reference numbers).
        ''' The kinds the forms give that cannot be told apart by name (Number, Int) are set on free
        ''' text as well as on codes, so they take any text.</summary>
        Public Enum Noe_Text
            Text = 0
            Adad = 1
            Money = 2
            SH_Int = 3
            Z_Double = 4
            Number_Dot = 5
            SH_DigitInt = 6
            PInt = 7
            Increase_Number = 8
            Number = 9
            Int
            All
            [String]
            Str
            z_string
            Z_str
            IS_String
            SH_String
            IsText
            No_Text
            No_Number
            Normal
            None
            EN
            Fars
            Matn
            Yazeh
            Logic_All
            Text_def
            Txt_All
            zn_Txt
            zn_Removed
        End Enum
        Private Kind As Noe_Text = Noe_Text.Text
        Public Property IS_Number As Noe_Text
            Get
                Return Kind
            End Get
            Set(ByVal value As Noe_Text)
                Kind = value
            End Set
        End Property
        Public Property IS_NextFocus As Boolean = True
        Public Property IS_No_Clear As Boolean
        Public Property IS_Validate As Boolean
        Private ReadOnly Property Is_Whole As Boolean
            Get
                Return Kind >= Noe_Text.Adad AndAlso Kind <= Noe_Text.Z_Double
            End Get
        End Property
        Private ReadOnly Property Is_Digits As Boolean
            Get
                Return Kind >= Noe_Text.SH_DigitInt AndAlso Kind <= Noe_Text.Increase_Number
            End Get
        End Property
        ''' <summary>The box's value in its kind's type: a Long or a Decimal for number kinds, else the text.</summary>
        Public Property Value As Object
            Get
                If Is_Whole Then Return Z_Val
                If Kind = Noe_Text.Number_Dot Then Return CDec(Z_Val_Ashar)
                Return Text
            End Get
            Set(ByVal value As Object)
                If value Is Nothing OrElse IsDBNull(value) Then
                    Text = ""
                ElseIf (Is_Whole OrElse Kind = Noe_Text.Number_Dot) AndAlso IsNumeric(value) AndAlso Val(value) = 0 Then
                    Text = ""
                Else
                    Text = CStr(value)
                End If
            End Set
        End Property
        ''' <summary>The whole number in the box (digits typed in Persian count too).</summary>
        Public ReadOnly Property Z_Val As Long
            Get
                Return CLng(Fix(Z_Val_Ashar))
            End Get
        End Property
        ''' <summary>The number in the box with its decimals.</summary>
        Public ReadOnly Property Z_Val_Ashar As Double
            Get
                Return Val(Latin_Digits(Text).Trim)
            End Get
        End Property
        ''' <summary>False (and the person is told, on the field) when the box is empty, or holds no
        ''' number above zero in a number kind.</summary>
        Public Function Check_Validate(Optional ByVal Caption As Object = Nothing) As Boolean
            Dim Bad As Boolean = Text.Trim = ""
            If Not Bad AndAlso (Is_Whole OrElse Kind = Noe_Text.Number_Dot) Then Bad = Z_Val_Ashar <= 0
            If Bad Then Set_New.Empty(Me, Caption)
            Return Not Bad
        End Function
        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If Is_Whole OrElse Is_Digits Then
                MDL_Num_Adad(e, "")
            ElseIf Kind = Noe_Text.Number_Dot Then
                MDL_Num_Adad(e, ".")
                If e.KeyChar = "."c AndAlso (Text.Remove(SelectionStart, SelectionLength)).Contains(".") Then e.Handled = True
            End If
            MyBase.OnKeyPress(e)
            RaiseEvent Z_KeyPress(Me, e)
            If Set_New.Is_Enter(e, IS_NextFocus) Then RaiseEvent Z_KeyLost(Me, e)
        End Sub
        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            RaiseEvent Z_Change(Me, e)
        End Sub
    End Class

    Public Class ComboBox
        Inherits System.Windows.Forms.ComboBox
        Public Event Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Public Event Z_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Public Event Z_Change(ByVal sender As Object, ByVal e As System.EventArgs)
        Public Property IS_NextFocus As Boolean = True
        ''' <summary>The chosen position in a list that only picks, else the text.</summary>
        Public Property Value As Object
            Get
                If DropDownStyle = ComboBoxStyle.DropDownList Then Return SelectedIndex
                Return Text
            End Get
            Set(ByVal value As Object)
                If DropDownStyle = ComboBoxStyle.DropDownList OrElse TypeOf value Is Integer Then
                    Dim I As Integer = CInt(Val(value & ""))
                    If I < Items.Count Then SelectedIndex = I
                Else
                    Text = value & ""
                End If
            End Set
        End Property
        ''' <summary>False (and the person is told) when nothing is chosen or typed.</summary>
        Public Function Check_Validate(Optional ByVal Caption As Object = Nothing) As Boolean
            If SelectedIndex >= 0 OrElse Text.Trim <> "" Then Return True
            Set_New.Empty(Me, Caption)
            Return False
        End Function
        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            RaiseEvent Z_KeyPress(Me, e)
            If Set_New.Is_Enter(e, IS_NextFocus) Then RaiseEvent Z_KeyLost(Me, e)
        End Sub
        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            RaiseEvent Z_Change(Me, e)
        End Sub
    End Class

    Public Class Checkbox
        Inherits System.Windows.Forms.CheckBox
        Public Property IS_NextFocus As Boolean = True
        ''' <summary>1 when ticked, 0 when not, as the SQL stores it.</summary>
        Public ReadOnly Property Check_Val As Integer
            Get
                Return If(Checked, 1, 0)
            End Get
        End Property
    End Class

    ''' <summary>A money box: digits only, shown with thousands separators.</summary>
    Public Class Z_Price
        Inherits System.Windows.Forms.TextBox
        Public Event Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Public Event Z_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Public Event Z_Change(ByVal sender As Object, ByVal e As System.EventArgs)
        Public Property IS_NextFocus As Boolean = True
        ''' <summary>Separators are put in while the person types; otherwise when the box is left.</summary>
        Public Property IS_Focus_Format As Boolean
        ''' <summary>A price that may have decimals (a unit price, a voucher amount).</summary>
        Public Property IS_Big_Price As Boolean
        Private Formatting As Boolean, Last As Double
        Public Sub New()
            TextAlign = HorizontalAlignment.Right
        End Sub
        Public Property z_RedOnly As Boolean
            Get
                Return [ReadOnly]
            End Get
            Set(ByVal value As Boolean)
                [ReadOnly] = value
            End Set
        End Property
        Public Property z_Price As Double
            Get
                Return Val(Latin_Digits(Text).Replace(",", "").Trim)
            End Get
            Set(ByVal value As Double)
                Text = Price_Text(value)
            End Set
        End Property
        Public Property Value As Object
            Get
                Return z_Price
            End Get
            Set(ByVal value As Object)
                z_Price = Val(value & "")
            End Set
        End Property
        Private Shared Function Price_Text(ByVal N As Double) As String
            Return N.ToString("#,##0.####", Globalization.CultureInfo.InvariantCulture)
        End Function
        ''' <summary>The amount in Persian words (ESH.Public.Adad_To_Harf), with the currency when given.</summary>
        Public Function z_Horof(Optional ByVal Exchange As Object = Nothing) As String
            Dim T As Type = GetType(Z_Price).Assembly.GetType("ESH.Public.Adad_To_Harf")
            Dim H As Object = Activator.CreateInstance(T)
            Dim N As String = CStr(Math.Round(z_Price))
            If Exchange Is Nothing Then Return H.ConvertNumber(N)
            Return H.ConvertNumber(N, Exchange)
        End Function
        ''' <summary>False (and the person is told) for a negative amount, or zero when Not_Zero.</summary>
        Public Function Check_Validate(Optional ByVal Caption As Object = Nothing, Optional ByVal Not_Zero As Boolean = False) As Boolean
            If z_Price < 0 OrElse (Not_Zero AndAlso z_Price = 0) Then
                Set_New.Empty(Me, Caption)
                Return False
            End If
            Return True
        End Function
        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            MDL_Num_Adad(e, If(IS_Big_Price, ".", ""))
            If e.KeyChar = "."c AndAlso Text.Remove(SelectionStart, SelectionLength).Contains(".") Then e.Handled = True
            MyBase.OnKeyPress(e)
            RaiseEvent Z_KeyPress(Me, e)
            If Set_New.Is_Enter(e, IS_NextFocus) Then RaiseEvent Z_KeyLost(Me, e)
        End Sub
        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            If Formatting Then Exit Sub
            If IS_Focus_Format AndAlso Focused Then Re_Format()
            MyBase.OnTextChanged(e)
            If z_Price <> Last Then
                Last = z_Price
                RaiseEvent Z_Change(Me, e)
            End If
        End Sub
        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            Re_Format()
            MyBase.OnLeave(e)
        End Sub
        ''' <summary>Puts the separators in, keeping the caret at the same place from the right.</summary>
        Private Sub Re_Format()
            Dim T As String = Latin_Digits(Text).Replace(",", "").Trim
            If T = "" Then Exit Sub
            Dim F As String = Price_Text(Val(T))
            If T.EndsWith(".") Then F &= "."
            If F = Text Then Exit Sub
            Dim FromRight As Integer = Text.Length - SelectionStart
            Formatting = True
            Text = F
            Formatting = False
            SelectionStart = Math.Max(0, F.Length - FromRight)
        End Sub
    End Class

    ''' <summary>A Persian date box (yyyy/mm/dd).</summary>
    Public Class Z_Date
        Inherits System.Windows.Forms.UserControl
        Public Event Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Public Event Z_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Public Event Z_Change(ByVal sender As Object, ByVal e As System.EventArgs)
        Public Property IS_NextFocus As Boolean = True
        Public Property Z_IS_No_Roz As Boolean
        Public Property z_IS_No_Sale As Boolean
        Private WithEvents Box As New System.Windows.Forms.TextBox With {.Dock = DockStyle.Fill, .BorderStyle = BorderStyle.None, .MaxLength = 10, .TextAlign = HorizontalAlignment.Center}
        Private Good As String = ""
        Public Sub New()
            Controls.Add(Box)
            Reset()
        End Sub
        <System.ComponentModel.Browsable(True)> _
        Public Overrides Property Text As String
            Get
                Return Box.Text
            End Get
            Set(ByVal value As String)
                Box.Text = value
                If Is_Date(value) Then Good = value
            End Set
        End Property
        Public Property Value As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property
        ''' <summary>Today's date.</summary>
        Public Sub Reset()
            Dim P As New Globalization.PersianCalendar
            Text = String.Format("{0:0000}/{1:00}/{2:00}", P.GetYear(Now), P.GetMonth(Now), P.GetDayOfMonth(Now))
        End Sub
        ''' <summary>True for a real day of the Persian calendar written yyyy/mm/dd.</summary>
        Public Shared Function Is_Date(ByVal S As String) As Boolean
            Dim P() As String = Latin_Digits(S & "").Split("/"c)
            If P.Length <> 3 OrElse P(0).Length <> 4 OrElse P(1).Length <> 2 OrElse P(2).Length <> 2 Then Return False
            Dim Y, M, D As Integer
            If Not (Integer.TryParse(P(0), Y) AndAlso Integer.TryParse(P(1), M) AndAlso Integer.TryParse(P(2), D)) Then Return False
            Dim C As New Globalization.PersianCalendar
            Return Y >= 1 AndAlso M >= 1 AndAlso M <= 12 AndAlso D >= 1 AndAlso D <= C.GetDaysInMonth(Y, M)
        End Function
        Private Sub Box_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Box.KeyPress
            MDL_Num_Adad(e, "/")
            OnKeyPress(e)
            RaiseEvent Z_KeyPress(Me, e)
            If Set_New.Is_Enter(e, IS_NextFocus) Then RaiseEvent Z_KeyLost(Me, e)
        End Sub
        Private Sub Box_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Box.TextChanged
            OnTextChanged(e)
            RaiseEvent Z_Change(Me, e)
        End Sub
        ''' <summary>A date that is not a real day is not kept: the box goes back to the last good one.</summary>
        Private Sub Box_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Box.Leave
            If Is_Date(Box.Text) Then Good = Latin_Digits(Box.Text) : Box.Text = Good Else Box.Text = Good
        End Sub
        Private Sub Box_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Box.KeyDown
            OnKeyDown(e)
        End Sub
    End Class

    ''' <summary>A picture box whose picture a person picks from a file (double-click).</summary>
    Public Class Z_Pic
        Inherits System.Windows.Forms.PictureBox
        Public Property DisplayStyle As ToolStripItemDisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        Public Property Scan_Visible As Boolean
        Public Sub New()
            SizeMode = PictureBoxSizeMode.Zoom
        End Sub
        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            MyBase.OnDoubleClick(e)
            Using D As New OpenFileDialog With {.Filter = "Images|*.jpg;*.jpeg;*.png;*.bmp;*.gif|*.*|*.*"}
                If D.ShowDialog(FindForm) = DialogResult.OK Then
                    Using S As New IO.FileStream(D.FileName, IO.FileMode.Open, IO.FileAccess.Read)
                        Image = New Bitmap(Image.FromStream(S))
                    End Using
                End If
            End Using
        End Sub
    End Class

    ''' <summary>The base of the pickers with a caption beside them (Z_List, and RALVELIN's group picker):
    ''' the caption label, which each adds beside its picker, and the items (code, name) they list.</summary>
    Public MustInherit Class Z_Picker
        Inherits System.Windows.Forms.UserControl
        Protected ReadOnly Lbl As New Label With {.Dock = DockStyle.Right, .AutoSize = True, .TextAlign = ContentAlignment.MiddleRight}
        Public Property Caption As String
            Get
                Return Lbl.Text
            End Get
            Set(ByVal value As String)
                Lbl.Text = value
            End Set
        End Property
        Public Property Caption_Visible As Boolean
            Get
                Return Lbl.Visible
            End Get
            Set(ByVal value As Boolean)
                Lbl.Visible = value
            End Set
        End Property
        Protected Class Item
            Public Code As Object, Name As String
            Public Overrides Function ToString() As String
                Return Name
            End Function
        End Class
    End Class

    ''' <summary>A list of records (code, name from SH_SQL) to tick; ID_Full gives the ticked codes.</summary>
    Public Class Z_List
        Inherits Z_Picker
        Private WithEvents Btn As New Button With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleRight}
        Private ReadOnly Lst As New CheckedListBox With {.CheckOnClick = True, .BorderStyle = BorderStyle.None}
        Private WithEvents Drop As New ToolStripDropDown
        Private Loaded As Boolean
        Public Property SH_SQL As String = ""
        Public Property SH_Caption As String
        Public Property IS_User_List As Boolean
        Public Property Noe_SC As Integer
        Public Property ID As Object
        Public Property Value As Object
        Public Sub New()
            Controls.Add(Btn) : Controls.Add(Lbl)
            Drop.Items.Add(New ToolStripControlHost(Lst) With {.AutoSize = False, .Size = New Size(250, 200)})
        End Sub
        Private Sub Load_List()
            If Loaded Then Exit Sub
            Dim DT As DataTable = Set_New.Table(Me, SH_SQL)
            If DT Is Nothing Then Exit Sub
            Loaded = True
            For Each R As DataRow In DT.Rows
                Lst.Items.Add(New Item With {.Code = R(0), .Name = R(R.Table.Columns.Count - 1) & ""})
            Next
        End Sub
        ''' <summary>The ticked codes, comma separated; with none ticked, NULL (so IN (…) matches none).</summary>
        Public Property ID_Full As String
            Get
                Load_List()
                Dim L As New List(Of String)
                For Each I As Item In Lst.CheckedItems
                    L.Add(CStr(I.Code))
                Next
                Return If(L.Count = 0, "NULL", String.Join(",", L))
            End Get
            Set(ByVal value As String)
                If value = "" Then Exit Property
                Load_List()
                Dim Codes As New List(Of String)(value.Split(","c))
                For I As Integer = 0 To Lst.Items.Count - 1
                    Lst.SetItemChecked(I, Codes.Contains(CStr(CType(Lst.Items(I), Item).Code)))
                Next
                Show_Names()
            End Set
        End Property
        Private Sub Btn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn.Click
            Load_List()
            Drop.Show(Btn, 0, Btn.Height)
        End Sub
        Private Sub Drop_Closed(ByVal sender As Object, ByVal e As ToolStripDropDownClosedEventArgs) Handles Drop.Closed
            Show_Names()
        End Sub
        Private Sub Show_Names()
            Dim L As New List(Of String)
            For Each I As Item In Lst.CheckedItems
                L.Add(I.Name)
            Next
            Btn.Text = String.Join("، ", L)
        End Sub
    End Class

    ''' <summary>The online update's component; the program only holds it.</summary>
    Public Class Update_Sytetia
        Inherits System.ComponentModel.Component
    End Class
End Namespace
