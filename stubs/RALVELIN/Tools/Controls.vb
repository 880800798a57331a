' Stand-in for RALVELIN.Tools: the same controls as ESH.Tools, and the group picker and report column list.
Namespace RALVELIN.Tools
    Public Class Form
        Inherits ESH.Tools.Form
    End Class
    Public Class Textbox
        Inherits ESH.Tools.Textbox
    End Class
    Public Class ComboBox
        Inherits ESH.Tools.ComboBox
    End Class
    Public Class Checkbox
        Inherits ESH.Tools.Checkbox
    End Class
    Public Class Z_Price
        Inherits ESH.Tools.Z_Price
    End Class
    Public Class Z_List
        Inherits ESH.Tools.Z_List
    End Class
    Public Class RALVELINDataGridView
        Inherits ESH.Tools.ESHDataGridView
    End Class

    ''' <summary>Picks a group of the tree table zName_Table (code, name, then the parent code in
    ''' zCode_C_GH); ID is the chosen code and Text its name.</summary>
    Public Class Z_Groh
        Inherits ESH.Tools.Z_Picker
        Public Event Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Public Event Z_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Public Event Z_Change(ByVal sender As Object, ByVal e As System.EventArgs)
        Public Enum NoeList
            enmNormal
        End Enum
        Public Property Noe_List As NoeList
        Public Property Get_Funtcion As Object
        Public Property IS_NextFocus As Boolean = True
        Public Property zName_Table As String = ""
        Public Property zCode_C_GH As String = ""
        Private WithEvents Cmb As New System.Windows.Forms.ComboBox With {.Dock = DockStyle.Fill, .DropDownStyle = ComboBoxStyle.DropDownList}
        Private Loaded As Boolean, Want As String = ""
        Public Sub New()
            Controls.Add(Cmb) : Controls.Add(Lbl)
        End Sub
        ''' <summary>The groups, without the root (the row that is its own parent).</summary>
        Private Sub Load_List()
            If Loaded OrElse zName_Table = "" Then Exit Sub
            Dim DT As DataTable = ESH.Tools.Set_New.Table(Me, "Select * From " & zName_Table & " Order By 1")
            If DT Is Nothing Then Exit Sub
            Loaded = True
            For Each R As DataRow In DT.Rows
                If zCode_C_GH <> "" AndAlso R.Table.Columns.Contains(zCode_C_GH) AndAlso (R(0) & "") = (R(zCode_C_GH) & "") Then Continue For
                Cmb.Items.Add(New Item With {.Code = R(0) & "", .Name = R(1) & ""})
            Next
            ID = Want
        End Sub
        Public Property ID As String
            Get
                Dim I As Item = TryCast(Cmb.SelectedItem, Item)
                Return If(I Is Nothing, Want, I.Code)
            End Get
            Set(ByVal value As String)
                Want = value & ""
                If Not Loaded Then Load_List()
                Cmb.SelectedIndex = -1
                For Each I As Item In Cmb.Items
                    If I.Code = Want Then Cmb.SelectedItem = I
                Next
            End Set
        End Property
        Public Property Value As String
            Get
                Return ID
            End Get
            Set(ByVal value As String)
                ID = value
            End Set
        End Property
        Public Overrides Property Text As String
            Get
                Return If(Cmb.SelectedItem Is Nothing, "", Cmb.SelectedItem.ToString)
            End Get
            Set(ByVal value As String)
            End Set
        End Property
        Private Sub Cmb_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles Cmb.DropDown
            Load_List()
        End Sub
        Private Sub Cmb_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Cmb.Enter
            Load_List()
        End Sub
        Private Sub Cmb_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Cmb.SelectedIndexChanged
            If Cmb.SelectedItem IsNot Nothing Then Want = CType(Cmb.SelectedItem, Item).Code
            RaiseEvent Z_Change(Me, e)
        End Sub
        Private Sub Cmb_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Cmb.KeyPress
            OnKeyPress(e)
            RaiseEvent Z_KeyPress(Me, e)
            If ESH.Tools.Set_New.Is_Enter(e, IS_NextFocus) Then RaiseEvent Z_KeyLost(Me, e)
        End Sub
    End Class

    ''' <summary>The columns a report offers: each its SQL expression, caption, kind and width.</summary>
    Public Class Find_Object
        Public Enum Noe_Object
            Noe_Code_St
            Noe_Code_OSt
        End Enum
        Public Class Column
            Public Field As String, Caption As String, Noe As Noe_Object, Width As Integer, Visible As Boolean
        End Class
        Public ReadOnly Columns As New List(Of Column)
        Public Sub New_List(ByVal Field As String, ByVal Caption As String, ByVal Noe As Noe_Object, _
                            Optional ByVal Width As Integer = -1, Optional ByVal Visible As Boolean = True)
            Columns.Add(New Column With {.Field = Field, .Caption = Caption, .Noe = Noe, .Width = Width, .Visible = Visible})
        End Sub
    End Class

    ' Imported by the program's files; nothing of them is called.
    Public Module MDLs_Control
    End Module
    Public Module MDLs_App_Paths
    End Module
End Namespace
