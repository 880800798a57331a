<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_HS_Convert_SF
    Inherits ESH.Tools.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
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
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.L_Level = New System.Windows.Forms.Label()
        Me.Z_Sarfasl2 = New Sarresid.Z_Sarfasl()
        Me.Z_Sarfasl1 = New Sarresid.Z_Sarfasl()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(7, 21)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 3
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم")
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'ToltHelp
        '
        Me.ToltHelp.AutoPopDelay = 5000
        Me.ToltHelp.InitialDelay = 1000
        Me.ToltHelp.ReshowDelay = 100
        Me.ToltHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'CmdSave
        '
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(507, 22)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 2
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخير" & _
        "ه مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.L_Level)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 137)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(613, 62)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'L_Level
        '
        Me.L_Level.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Level.BackColor = System.Drawing.Color.Transparent
        Me.L_Level.ForeColor = System.Drawing.Color.Red
        Me.L_Level.Location = New System.Drawing.Point(113, 25)
        Me.L_Level.Name = "L_Level"
        Me.L_Level.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.L_Level.Size = New System.Drawing.Size(388, 29)
        Me.L_Level.TabIndex = 16
        Me.L_Level.Text = "حتما قبل از انتقال از اطلاعات پشتیبان تهیه کنید "
        Me.L_Level.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Z_Sarfasl2
        '
        Me.Z_Sarfasl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Sarfasl2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl2.Location = New System.Drawing.Point(12, 85)
        Me.Z_Sarfasl2.Name = "Z_Sarfasl2"
        Me.Z_Sarfasl2.Size = New System.Drawing.Size(613, 36)
        Me.Z_Sarfasl2.TabIndex = 7
        Me.Z_Sarfasl2.z_Caption = "سرفصل:"
        Me.Z_Sarfasl2.z_ID = CType(0, Long)
        Me.Z_Sarfasl2.z_IsCode_H = False
        Me.Z_Sarfasl2.z_obj_Hesab = Nothing
        '
        'Z_Sarfasl1
        '
        Me.Z_Sarfasl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Sarfasl1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl1.Location = New System.Drawing.Point(12, 34)
        Me.Z_Sarfasl1.Name = "Z_Sarfasl1"
        Me.Z_Sarfasl1.Size = New System.Drawing.Size(613, 36)
        Me.Z_Sarfasl1.TabIndex = 6
        Me.Z_Sarfasl1.z_Caption = "سرفصل:"
        Me.Z_Sarfasl1.z_ID = CType(0, Long)
        Me.Z_Sarfasl1.z_IsCode_H = False
        Me.Z_Sarfasl1.z_obj_Hesab = Nothing
        '
        'Frm_HS_Convert_SF
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(637, 206)
        Me.Controls.Add(Me.Z_Sarfasl2)
        Me.Controls.Add(Me.Z_Sarfasl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Frm_HS_Convert_SF"
        Me.Text = "انتقال عملیات سرفصل"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Z_Sarfasl1 As Sarresid.Z_Sarfasl
    Friend WithEvents Z_Sarfasl2 As Sarresid.Z_Sarfasl
    Friend WithEvents L_Level As System.Windows.Forms.Label

End Class
