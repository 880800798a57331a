''' <summary>
''' A Persian date box (yyyy/mm/dd, or yyyy/mm with Z_IS_No_Roz). Enter takes the date only when it
''' is a date of the Persian calendar and, unless z_IS_No_Sale, one of the open period
''' (Dore_S_Date to Dore_E_Date).
''' </summary>
Public Class Z_Date
#Region "Dim"
    Public Event Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    Public Event Z_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    Public Event Z_Change(ByVal sender As Object, ByVal e As System.EventArgs)
    Private x_IS_NextFocus As Boolean
    Private x_IS_No_Roz As Boolean
    ''' <summary>
    ''' Defaults to True, so the open-period check stays off until a form clears this flag.
    ''' </summary>
    Private x_IS_No_Sale As Boolean = True
    Public Property IS_NextFocus() As Boolean
        Get
            Return x_IS_NextFocus
        End Get
        Set(ByVal value As Boolean)
            x_IS_NextFocus = value
        End Set
    End Property
    ''' <summary>The date has no day: yyyy/mm.</summary>
    Public Property Z_IS_No_Roz() As Boolean
        Get
            Return x_IS_No_Roz
        End Get
        Set(ByVal value As Boolean)
            x_IS_No_Roz = value
        End Set
    End Property
    ''' <summary>The date may lie outside the open period.</summary>
    Public Property z_IS_No_Sale() As Boolean
        Get
            Return x_IS_No_Sale
        End Get
        Set(ByVal value As Boolean)
            x_IS_No_Sale = value
        End Set
    End Property
    Public Property Value() As String
        Get
            Return txtDate.Text
        End Get
        Set(ByVal value As String)
            txtDate.Text = value
        End Set
    End Property
    Public Overrides Property Text() As String
        Get
            Return txtDate.Text
        End Get
        Set(ByVal value As String)
            txtDate.Text = value
        End Set
    End Property
#End Region
    ''' <summary>Today's date.</summary>
    Public Sub Reset()
        txtDate.Text = Mdl_Date_Load(Now)
    End Sub
    ''' <summary>The date written in full (1403/1/5 or 14030105 gives 1403/01/05), or Nothing when it is no Persian date.</summary>
    Friend Function Date_Format(ByVal xDate As String) As String
        ' A date typed without slashes gives one part. Eight characters are then cut into year,
        ' month and day, so "14030105" becomes "1403", "01", "05".
        Dim P() As String = Split(Trim(xDate), "/")
        If P.Length = 1 And Len(P(0)) = IIf(x_IS_No_Roz, 6, 8) Then P = New String() {Mid(P(0), 1, 4), Mid(P(0), 5, 2), Mid(P(0), 7)}
        If P.Length <> IIf(x_IS_No_Roz, 2, 3) Then Return Nothing
        For Each xP As String In P
            ' Each part must be a plain number. An empty part, a decimal point or a minus sign
            ' makes the whole text no date.
            If xP = "" Or Not IsNumeric(xP) OrElse xP.Contains(".") Or xP.Contains("-") Then Return Nothing
        Next
        Dim uYear As Integer = P(0), uMah As Integer = P(1)
        ' The year must be written with four digits and be below Pdate's last supported year. The
        ' month must be 1 to 12.
        If Len(P(0)) <> 4 Or uYear < 1 Or uYear > Pdate.GetYear(Pdate.MaxSupportedDateTime) - 1 Or uMah < 1 Or uMah > 12 Then Return Nothing
        Date_Format = uYear & "/" & Format(uMah, "00")
        If x_IS_No_Roz Then Exit Function
        Dim uRoz As Integer = P(2)
        ' The day is checked against Pdate's length for that month. If Pdate gives month 7 thirty
        ' days, 1403/07/31 returns Nothing.
        If uRoz < 1 Or uRoz > Pdate.GetDaysInMonth(uYear, uMah) Then Return Nothing
        Date_Format &= "/" & Format(uRoz, "00")
    End Function
    ''' <summary>An empty box, or a Persian date (of the open period unless z_IS_No_Sale); a wrong one is told.</summary>
    Public Function Check_Date() As Boolean
        If Trim(txtDate.Text) = "" Then Return True
        Dim xDate As String = Date_Format(txtDate.Text)
        If xDate = Nothing Then
            E_Error.MDL_MsgBox("تاريخ وارد شده معتبر نيست", ESH.Error.ESH_Error.Noe_Msgbox.information_, "", ESH.Error.ESH_Error.Noe_Button.OK_)
            Return False
        End If
        ' The box is rewritten in the full form before the period check, so a date outside the
        ' period still stays normalized.
        txtDate.Text = xDate
        ' The period check is skipped when no period start is set and for month-only dates.
        If Not x_IS_No_Sale And Dore_S_Date <> Nothing And Not x_IS_No_Roz Then
            ' These are string comparisons. They order dates correctly only while both sides use
            ' the same zero-padded yyyy/mm/dd form, as in "1403/01/05" < "1403/10/01".
            If xDate < Dore_S_Date Or xDate > Dore_E_Date Then
                E_Error.MDL_MsgBox("تاريخ خارج از دوره مالي است" & vbCrLf & Dore_S_Date & " - " & Dore_E_Date, ESH.Error.ESH_Error.Noe_Msgbox.information_, "", ESH.Error.ESH_Error.Noe_Button.OK_)
                Return False
            End If
        End If
        Return True
    End Function
    Private Sub Z_Date_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        txtDate.Focus()
        txtDate.SelectAll()
    End Sub
    Private Sub txtDate_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtDate.KeyPress
        RaiseEvent Z_KeyPress(Me, e)
        If e.KeyChar <> ChrW(13) Then
            ' Keys other than Enter go to MDL_Num_Adad with "/" passed, where Z_Base passes "".
            MouseKeybord.MDL_Num_Adad(e, "/")
            Exit Sub
        End If
        e.Handled = True
        ' A refused date keeps focus here with its text selected, and Z_KeyLost is not raised, so
        ' forms listening to it do not advance.
        If Not Check_Date() Then
            txtDate.SelectAll()
            Exit Sub
        End If
        ' With IS_NextFocus, focus moves to the next control in tab order before Z_KeyLost is
        ' raised.
        If x_IS_NextFocus And Me.Parent IsNot Nothing Then Me.Parent.SelectNextControl(Me, True, True, True, True)
        RaiseEvent Z_KeyLost(Me, e)
    End Sub
    Private Sub txtDate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDate.Leave
        ' Leaving only tidies a valid date and shows no message. Text that is no date stays as
        ' typed.
        If Date_Format(txtDate.Text) <> Nothing Then txtDate.Text = Date_Format(txtDate.Text)
    End Sub
    Private Sub txtDate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDate.TextChanged
        ' This also fires when Reset, Value, Text or Check_Date write the box, not only on typing.
        RaiseEvent Z_Change(Me, e)
    End Sub
End Class
