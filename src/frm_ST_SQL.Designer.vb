<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ST_SQL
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
        Me.txtSQL = New System.Windows.Forms.TextBox()
        Me.CmdRun = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.DGW = New System.Windows.Forms.DataGridView()
        Me.SuspendLayout()
        '
        'txtSQL
        '
        Me.txtSQL.Location = New System.Drawing.Point(12, 12)
        Me.txtSQL.Name = "txtSQL"
        Me.txtSQL.Size = New System.Drawing.Size(616, 120)
        Me.txtSQL.TabIndex = 0
        Me.txtSQL.Multiline = True
        Me.txtSQL.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSQL.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'CmdRun
        '
        Me.CmdRun.Location = New System.Drawing.Point(528, 140)
        Me.CmdRun.Name = "CmdRun"
        Me.CmdRun.Size = New System.Drawing.Size(100, 35)
        Me.CmdRun.TabIndex = 1
        Me.CmdRun.Text = "اجرا"
        Me.CmdRun.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        '
        'CmdExit
        '
        Me.CmdExit.Location = New System.Drawing.Point(12, 140)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 2
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'DGW
        '
        Me.DGW.Location = New System.Drawing.Point(12, 185)
        Me.DGW.Name = "DGW"
        Me.DGW.Size = New System.Drawing.Size(616, 283)
        Me.DGW.TabIndex = 3
        Me.DGW.AllowUserToAddRows = False
        Me.DGW.AllowUserToDeleteRows = False
        Me.DGW.ReadOnly = True
        Me.DGW.MultiSelect = False
        Me.DGW.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGW.Anchor = CType(15, System.Windows.Forms.AnchorStyles)
        '
        'frm_ST_SQL
        '
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Controls.Add(Me.txtSQL)
        Me.Controls.Add(Me.CmdRun)
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.DGW)
        Me.CancelButton = Me.CmdExit
        Me.Name = "frm_ST_SQL"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SQL پردازشگر فرامين"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSQL As System.Windows.Forms.TextBox
    Friend WithEvents CmdRun As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents DGW As System.Windows.Forms.DataGridView

End Class
