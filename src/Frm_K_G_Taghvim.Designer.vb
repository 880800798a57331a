<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_K_G_Taghvim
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
        Me.DGW = New System.Windows.Forms.DataGridView()
        Me.CmdSelect = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdYaddasht = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'DGW
        '
        Me.DGW.Location = New System.Drawing.Point(12, 12)
        Me.DGW.Name = "DGW"
        Me.DGW.Size = New System.Drawing.Size(536, 340)
        Me.DGW.TabIndex = 0
        Me.DGW.AllowUserToAddRows = False
        Me.DGW.AllowUserToDeleteRows = False
        Me.DGW.ReadOnly = True
        Me.DGW.MultiSelect = False
        Me.DGW.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGW.Anchor = CType(15, System.Windows.Forms.AnchorStyles)
        '
        'CmdSelect
        '
        Me.CmdSelect.Location = New System.Drawing.Point(448, 370)
        Me.CmdSelect.Name = "CmdSelect"
        Me.CmdSelect.Size = New System.Drawing.Size(100, 35)
        Me.CmdSelect.TabIndex = 1
        Me.CmdSelect.Text = "انتخاب"
        Me.CmdSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        '
        'CmdYaddasht
        '
        Me.CmdYaddasht.Location = New System.Drawing.Point(342, 370)
        Me.CmdYaddasht.Name = "CmdYaddasht"
        Me.CmdYaddasht.Size = New System.Drawing.Size(100, 35)
        Me.CmdYaddasht.TabIndex = 3
        Me.CmdYaddasht.Text = "يادداشت"
        Me.CmdYaddasht.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        '
        'CmdExit
        '
        Me.CmdExit.Location = New System.Drawing.Point(12, 370)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 2
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'Frm_K_G_Taghvim
        '
        Me.ClientSize = New System.Drawing.Size(560, 420)
        Me.Controls.Add(Me.DGW)
        Me.Controls.Add(Me.CmdSelect)
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.CmdYaddasht)
        Me.CancelButton = Me.CmdExit
        Me.Name = "Frm_K_G_Taghvim"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تقويم بانكي"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGW As System.Windows.Forms.DataGridView
    Friend WithEvents CmdSelect As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdYaddasht As System.Windows.Forms.Button

End Class
