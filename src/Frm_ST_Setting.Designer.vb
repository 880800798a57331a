<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ST_Setting
    Inherits ESH.Tools.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Che_Graphic = New ESH.Tools.Checkbox()
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CHB_Wait = New ESH.Tools.Checkbox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(6, 24)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 1
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmdSave
        '
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(337, 25)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 125)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(446, 68)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'Che_Graphic
        '
        Me.Che_Graphic.AutoSize = True
        Me.Che_Graphic.IS_NextFocus = True
        Me.Che_Graphic.Location = New System.Drawing.Point(281, 43)
        Me.Che_Graphic.Name = "Che_Graphic"
        Me.Che_Graphic.Size = New System.Drawing.Size(181, 33)
        Me.Che_Graphic.TabIndex = 0
        Me.Che_Graphic.Text = "حالت گرافيكي فعال شود"
        Me.Che_Graphic.UseVisualStyleBackColor = True
        '
        'ToltHelp
        '
        Me.ToltHelp.AutoPopDelay = 5000
        Me.ToltHelp.InitialDelay = 1000
        Me.ToltHelp.ReshowDelay = 100
        Me.ToltHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'CHB_Wait
        '
        Me.CHB_Wait.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Wait.IS_NextFocus = True
        Me.CHB_Wait.Location = New System.Drawing.Point(192, 82)
        Me.CHB_Wait.Name = "CHB_Wait"
        Me.CHB_Wait.Size = New System.Drawing.Size(270, 27)
        Me.CHB_Wait.TabIndex = 336
        Me.CHB_Wait.Text = "فعال بودن ""لطفا چند لحظه صبر كنيد"""
        Me.CHB_Wait.UseVisualStyleBackColor = False
        '
        'Frm_ST_Setting
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(474, 201)
        Me.Controls.Add(Me.CHB_Wait)
        Me.Controls.Add(Me.Che_Graphic)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Frm_ST_Setting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تنظيمات"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Che_Graphic As ESH.Tools.Checkbox
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents CHB_Wait As ESH.Tools.Checkbox
End Class
