<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_HS_G_Tree
    Inherits ESH.Tools.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TRV = New System.Windows.Forms.TreeView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CMB_Noe = New ESH.Tools.ComboBox()
        Me.CmdSelect = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        Me.TRV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TRV.HideSelection = False
        Me.TRV.Name = "TRV"
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.CMB_Noe, Me.CmdSelect, Me.CmdExit})
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(560, 60)
        Me.CMB_Noe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Noe.Items.AddRange(New Object() {"حساب و سرفصل", "حساب", "سرفصل"})
        Me.CMB_Noe.Location = New System.Drawing.Point(352, 24)
        Me.CMB_Noe.Name = "CMB_Noe"
        Me.CMB_Noe.Size = New System.Drawing.Size(200, 24)
        Me.CmdSelect.Location = New System.Drawing.Point(114, 18)
        Me.CmdSelect.Name = "CmdSelect"
        Me.CmdSelect.Size = New System.Drawing.Size(100, 35)
        Me.CmdSelect.Text = "انتخاب"
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.Location = New System.Drawing.Point(8, 18)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.Text = "خروج"
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(560, 520)
        Me.Controls.Add(Me.TRV)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Frm_HS_G_Tree"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.Text = "گزارش درختي حسابها"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents TRV As System.Windows.Forms.TreeView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CMB_Noe As ESH.Tools.ComboBox
    Friend WithEvents CmdSelect As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
End Class
