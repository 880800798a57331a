' Stand-in for the ESH.Tools control library (the vendor's controls cannot be had here).
Namespace ESH.Tools
    Public Class Form
        Inherits System.Windows.Forms.Form
    End Class
    Public Class Textbox
        Inherits System.Windows.Forms.TextBox
        Public Event Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Public Event Z_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Public Event Z_Change(ByVal sender As Object, ByVal e As System.EventArgs)
    End Class
    Public Class ComboBox
        Inherits System.Windows.Forms.ComboBox
        Public Event Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Public Event Z_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Public Event Z_Change(ByVal sender As Object, ByVal e As System.EventArgs)
    End Class
    Public Class Checkbox
        Inherits System.Windows.Forms.CheckBox
    End Class
    Public Class Z_Price
        Inherits System.Windows.Forms.TextBox
        Public Event Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Public Event Z_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Public Event Z_Change(ByVal sender As Object, ByVal e As System.EventArgs)
    End Class
    Public Class Z_Date
        Inherits System.Windows.Forms.UserControl
        Public Event Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Public Event Z_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Public Event Z_Change(ByVal sender As Object, ByVal e As System.EventArgs)
    End Class
    Public Class Z_Pic
        Inherits System.Windows.Forms.PictureBox
    End Class
    Public Class Z_List
        Inherits System.Windows.Forms.UserControl
    End Class
    Public Class ESHDataGridView
        Inherits System.Windows.Forms.Panel
        Public Event CellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs)
        Public Event AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Public Event UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Public Event DeletingRecords(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Public Event UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs)
        Public Event EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs)
        Public Event InitCustomEdit(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.InitCustomEditEventArgs)
        Public Event EndCustomEdit(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EndCustomEditEventArgs)
        Public Event SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Class
    Public Class Update_Sytetia
        Inherits System.ComponentModel.Component
    End Class
End Namespace
