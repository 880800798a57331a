' Designer-side half of a form deriving from ESH.Tools.Form, declaring its check boxes, combo
' boxes and lists plus a few table and report fields, and disposing its component container before
' the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_HS_G_Taraz
    Inherits ESH.Tools.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Contained components are released only on an explicit Dispose call, and only when the
        ' designer actually created a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed last, on both paths, even when the container is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CHB_Groh As ESH.Tools.Checkbox
    Friend WithEvents Z_Groh2 As Sarresid.Z_SH
    Friend WithEvents CMB_Report_Col As ESH.Tools.ComboBox
    Friend WithEvents CMB_BedBes As ESH.Tools.ComboBox
    Friend WithEvents CHB_BedBes As ESH.Tools.Checkbox
    Friend WithEvents CHB_Shobe As ESH.Tools.Checkbox
    Friend WithEvents Z_List_Shobe As ESH.Tools.Z_List

    Public TableCode As Long
    Public TableName As String
    Dim Str_Costum_RPT As String
    Dim Str_Costum_Noe As Mdls_Sanad.Zen_Noe_Tree
End Class
