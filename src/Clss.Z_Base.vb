''' <summary>
''' The common box of the program's pickers (Z_SH, Z_Select, Z_Hesab, Z_Sarfasl): a caption, a code
''' typed in or picked from the kind's own list ("..." or F2), and the name found for that code.
''' z_ID is the code as typed; Text is the name, empty (= Nothing) while no record has that code.
''' A picker of a table's rows (Z_SH, Z_Select) names the table z_Filde_Name, its code column
''' z_ID_Name and its name column z_Name_Name, and finds the name through Table_Name.
''' </summary>
Public MustInherit Class Z_Base
#Region "Dim"
    Public Event Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    Public Event Z_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    Private x_Old_Code As String = ""
    Private x_Filde_Name As String
    Private x_ID_Name As String
    Private x_Name_Name As String
    Public Property z_Filde_Name() As String
        Get
            Return x_Filde_Name
        End Get
        Set(ByVal value As String)
            x_Filde_Name = value
        End Set
    End Property
    Public Property z_ID_Name() As String
        Get
            Return x_ID_Name
        End Get
        Set(ByVal value As String)
            x_ID_Name = value
        End Set
    End Property
    Public Property z_Name_Name() As String
        Get
            Return x_Name_Name
        End Get
        Set(ByVal value As String)
            x_Name_Name = value
        End Set
    End Property
    Public Property z_Caption() As String
        Get
            Return lblCaption.Text
        End Get
        Set(ByVal value As String)
            lblCaption.Text = value
        End Set
    End Property
    Public Overrides Property Text() As String
        Get
            Return lblName.Text
        End Get
        Set(ByVal value As String)
            lblName.Text = value
        End Set
    End Property
    Public Overridable Property z_ID() As Object
        Get
            Return Code_Text
        End Get
        Set(ByVal value As Object)
            Code_Text = Convert.ToString(value)
        End Set
    End Property
    Protected Property Code_Text() As String
        Get
            Return txtCode.Text.Trim
        End Get
        Set(ByVal value As String)
            txtCode.Text = value
            Check_Code()
        End Set
    End Property
#End Region
    ''' <summary>The name of the record with this code, or Nothing when there is none.</summary>
    Protected MustOverride Function Find_Name(ByVal xCode As String) As String
    ''' <summary>Opens the kind's own list; the code picked, or Nothing.</summary>
    Protected MustOverride Function Select_Code() As String
    Protected MustOverride Sub Raise_Change()
    ''' <summary>The name of the row of z_Filde_Name with code xCode among the rows of xWhere (beginning with AND), or Nothing.</summary>
    Protected Function Table_Name(ByVal xCode As String, ByVal xWhere As String) As String
        If x_Filde_Name = Nothing Or x_ID_Name = Nothing Or x_Name_Name = Nothing Or E_Data Is Nothing Then Return Nothing
        Dim DS As New DataSet
        If Not E_Data.Open_Data(Me.FindForm, DS, "Select " & x_ID_Name & "," & x_Name_Name & " From " & x_Filde_Name & " Where 1 = 1 " & xWhere, Nothing, "DB") Then Return Nothing
        For Each R As DataRow In DS.Tables("DB").Rows
            If Convert.ToString(R(0)).Trim = xCode Then Return Convert.ToString(R(1))
        Next
        Return Nothing
    End Function

    ''' <summary>Looks the typed code up and shows its name; True when the box is empty or the code was found.</summary>
    Friend Function Check_Code() As Boolean
        Dim xName As String = Nothing
        If Code_Text <> "" Then xName = Find_Name(Code_Text)
        lblName.Text = xName
        If x_Old_Code <> Code_Text Then
            x_Old_Code = Code_Text
            Raise_Change()
        End If
        Return Code_Text = "" Or xName <> Nothing
    End Function
    Public Sub Clear()
        Code_Text = ""
    End Sub
    Friend Sub Do_Select()
        Dim xCode As String = Select_Code()
        If xCode = Nothing Then Exit Sub
        Code_Text = xCode
        txtCode.Focus()
    End Sub
    Private Sub Z_Base_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        txtCode.Focus()
        txtCode.SelectAll()
    End Sub
    Private Sub txtCode_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtCode.KeyDown
        If e.KeyCode = Keys.F2 Then Do_Select()
    End Sub
    Private Sub txtCode_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtCode.KeyPress
        RaiseEvent Z_KeyPress(Me, e)
        If e.KeyChar <> ChrW(13) Then
            MouseKeybord.MDL_Num_Adad(e, "")
            Exit Sub
        End If
        e.Handled = True
        ' Enter passes on only from an empty box or a code that names a record.
        If Check_Code() Then RaiseEvent Z_KeyLost(Me, e)
    End Sub
    Private Sub txtCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.Leave
        Check_Code()
    End Sub
    Private Sub CmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelect.Click
        Do_Select()
    End Sub
End Class
