<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Dore_Base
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CMB_Dore = New System.Windows.Forms.ComboBox()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'DGW
        '
        Me.DGW.Location = New System.Drawing.Point(12, 48)
        Me.DGW.Name = "DGW"
        Me.DGW.Size = New System.Drawing.Size(636, 320)
        Me.DGW.TabIndex = 2
        Me.DGW.AllowUserToAddRows = False
        Me.DGW.AllowUserToDeleteRows = False
        Me.DGW.ReadOnly = True
        Me.DGW.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGW.Anchor = CType(15, System.Windows.Forms.AnchorStyles)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(560, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "دوره مالي جديد"
        '
        'CMB_Dore
        '
        Me.CMB_Dore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Dore.Location = New System.Drawing.Point(250, 12)
        Me.CMB_Dore.Name = "CMB_Dore"
        Me.CMB_Dore.Size = New System.Drawing.Size(300, 24)
        Me.CMB_Dore.TabIndex = 0
        '
        'CmdSave
        '
        Me.CmdSave.Location = New System.Drawing.Point(118, 380)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 1
        Me.CmdSave.Text = "انتقال"
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Anchor = CType(6, System.Windows.Forms.AnchorStyles)
        '
        'CmdExit
        '
        Me.CmdExit.Location = New System.Drawing.Point(12, 380)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 3
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.Anchor = CType(6, System.Windows.Forms.AnchorStyles)
        '
        'Frm_Dore_Base
        '
        Me.ClientSize = New System.Drawing.Size(660, 425)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CMB_Dore)
        Me.Controls.Add(Me.DGW)
        Me.Controls.Add(Me.CmdSave)
        Me.Controls.Add(Me.CmdExit)
        Me.CancelButton = Me.CmdExit
        Me.Name = "Frm_Dore_Base"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "انتقال به دوره بعد"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGW As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CMB_Dore As System.Windows.Forms.ComboBox
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button

End Class
