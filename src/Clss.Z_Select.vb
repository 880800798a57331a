''' <summary>
''' Picks one row of a small code table (z_Filde_Name, code z_ID_Name, name z_Name_Name) by its
''' code or through Frm_Select, which lists z_SQL_Select and can add and edit rows.
''' </summary>
Public Class Z_Select
    Inherits Z_Base
#Region "Dim"
    Public Event Z_Change(ByVal sender As Object, ByVal e As System.EventArgs)
    Private x_Form_Name As String
    Private x_SQL_Filter As String
    Private x_SQL_Select As String
    Public Property z_Form_Name() As String
        Get
            Return x_Form_Name
        End Get
        Set(ByVal value As String)
            x_Form_Name = value
        End Set
    End Property
    ''' <summary>A condition added to the rows, beginning with AND.</summary>
    Public Property z_SQL_Filter() As String
        Get
            Return x_SQL_Filter
        End Get
        Set(ByVal value As String)
            x_SQL_Filter = value
        End Set
    End Property
    ''' <summary>The columns Frm_Select lists, the code first.</summary>
    Public Property z_SQL_Select() As String
        Get
            Return x_SQL_Select
        End Get
        Set(ByVal value As String)
            x_SQL_Select = value
        End Set
    End Property
#End Region
    Protected Overrides Function Find_Name(ByVal xCode As String) As String
        Return Table_Name(xCode, x_SQL_Filter)
    End Function
    Protected Overrides Function Select_Code() As String
        Dim F As New Frm_Select
        F.Name_Fild = z_Filde_Name
        F.Name_ID = z_ID_Name
        F.Name_Name = z_Name_Name
        F.Me_Caption = z_Caption
        F.MeName = x_Form_Name
        F.x_SQL_Filter = x_SQL_Filter
        F.SQL_Select = x_SQL_Select
        Code_Select = 0
        If F.ShowDialog(Me.FindForm) <> DialogResult.Yes Then Return Nothing
        Select_Code = Code_Select
        Code_Select = 0
    End Function
    Protected Overrides Sub Raise_Change()
        RaiseEvent Z_Change(Me, Nothing)
    End Sub
End Class
