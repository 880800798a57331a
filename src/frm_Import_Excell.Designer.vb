<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Import_Excell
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
        Me.CMB_Import = New System.Windows.Forms.ComboBox()
        Me.CmdFile = New System.Windows.Forms.Button()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'DGW
        '
        Me.DGW.Location = New System.Drawing.Point(12, 48)
        Me.DGW.Name = "DGW"
        Me.DGW.Size = New System.Drawing.Size(636, 320)
        Me.DGW.TabIndex = 3
        Me.DGW.AllowUserToAddRows = False
        Me.DGW.AllowUserToDeleteRows = False
        Me.DGW.ReadOnly = True
        Me.DGW.Anchor = CType(15, System.Windows.Forms.AnchorStyles)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(580, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "نوع ورود اطلاعات"
        '
        'CMB_Import
        '
        Me.CMB_Import.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Import.Location = New System.Drawing.Point(270, 12)
        Me.CMB_Import.Name = "CMB_Import"
        Me.CMB_Import.Size = New System.Drawing.Size(300, 24)
        Me.CMB_Import.TabIndex = 0
        '
        'CmdFile
        '
        Me.CmdFile.Location = New System.Drawing.Point(224, 380)
        Me.CmdFile.Name = "CmdFile"
        Me.CmdFile.Size = New System.Drawing.Size(100, 35)
        Me.CmdFile.TabIndex = 1
        Me.CmdFile.Text = "انتخاب فايل"
        Me.CmdFile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdFile.Anchor = CType(6, System.Windows.Forms.AnchorStyles)
        '
        'CmdSave
        '
        Me.CmdSave.Location = New System.Drawing.Point(118, 380)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 2
        Me.CmdSave.Text = "ورود اطلاعات"
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Anchor = CType(6, System.Windows.Forms.AnchorStyles)
        '
        'CmdExit
        '
        Me.CmdExit.Location = New System.Drawing.Point(12, 380)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 4
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.Anchor = CType(6, System.Windows.Forms.AnchorStyles)
        '
        'frm_Import_Excell
        '
        Me.ClientSize = New System.Drawing.Size(660, 425)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CMB_Import)
        Me.Controls.Add(Me.DGW)
        Me.Controls.Add(Me.CmdFile)
        Me.Controls.Add(Me.CmdSave)
        Me.Controls.Add(Me.CmdExit)
        Me.CancelButton = Me.CmdExit
        Me.Name = "frm_Import_Excell"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ورود اطلاعات از اكسل"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGW As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CMB_Import As System.Windows.Forms.ComboBox
    Friend WithEvents CmdFile As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button

End Class
