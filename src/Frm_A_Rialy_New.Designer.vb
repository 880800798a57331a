<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_A_Rialy_New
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
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.cmdPreview = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Z_S_Anbar = New Global.Sarresid.Z_SH()
        Me.Z_Date1 = New Global.Sarresid.Z_Date()
        Me.Z_SH_Shobe = New Global.Sarresid.Z_SH()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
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
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(383, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ا" & _
                "طلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(7, 24)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 1
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'cmdPreview
        '
        Me.cmdPreview.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPreview.Location = New System.Drawing.Point(10, 99)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(140, 35)
        Me.cmdPreview.TabIndex = 10
        Me.cmdPreview.Text = "پيش نمايش"
        Me.ToltHelp.SetToolTip(Me.cmdPreview, "(Enter)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "رفتن به سطح بعدي")
        Me.cmdPreview.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(372, 102)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(133, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ريالي كردن تا تاريخ:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Z_SH_Shobe)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 150)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(490, 68)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        '
        'Z_S_Anbar
        '
        Me.Z_S_Anbar.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Anbar.Enabled = False
        Me.Z_S_Anbar.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Anbar.Location = New System.Drawing.Point(10, 40)
        Me.Z_S_Anbar.Name = "Z_S_Anbar"
        Me.Z_S_Anbar.Size = New System.Drawing.Size(490, 36)
        Me.Z_S_Anbar.TabIndex = 8
        Me.Z_S_Anbar.z_Caption = "انبار كالا:"
        Me.Z_S_Anbar.z_Filde_Name = "A_T_Anbar"
        Me.Z_S_Anbar.z_ID = "0"
        Me.Z_S_Anbar.z_ID_Name = "Code_AN"
        Me.Z_S_Anbar.z_Name_Name = "Name_AN"
        Me.Z_S_Anbar.z_Noe = Global.Sarresid.Z_SH.Ze_Noe_Main.zn_A_T_Anbar
        Me.Z_S_Anbar.Z_NoeCode = 0
        Me.Z_S_Anbar.Z_SQL = Nothing
        '
        'Z_Date1
        '
        Me.Z_Date1.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date1.IS_NextFocus = True
        Me.Z_Date1.Location = New System.Drawing.Point(156, 98)
        Me.Z_Date1.Name = "Z_Date1"
        Me.Z_Date1.Size = New System.Drawing.Size(210, 36)
        Me.Z_Date1.TabIndex = 7
        Me.Z_Date1.Value = "1388/01/01"
        Me.Z_Date1.Z_IS_No_Roz = False
        Me.Z_Date1.z_IS_No_Sale = True
        '
        'Z_SH_Shobe
        '
        Me.Z_SH_Shobe.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH_Shobe.Location = New System.Drawing.Point(113, 23)
        Me.Z_SH_Shobe.Name = "Z_SH_Shobe"
        Me.Z_SH_Shobe.Size = New System.Drawing.Size(264, 36)
        Me.Z_SH_Shobe.TabIndex = 55
        Me.Z_SH_Shobe.z_Caption = "کد شعبه:"
        Me.Z_SH_Shobe.z_Filde_Name = "S_Shobe"
        Me.Z_SH_Shobe.z_ID = "0"
        Me.Z_SH_Shobe.z_ID_Name = "Code_Shobe"
        Me.Z_SH_Shobe.z_Name_Name = "Name_Shobe"
        Me.Z_SH_Shobe.z_Noe = Global.Sarresid.Z_SH.Ze_Noe_Main.zn_S_Shobe
        Me.Z_SH_Shobe.Z_NoeCode = 0
        Me.Z_SH_Shobe.Z_SQL = Nothing
        '
        'Frm_A_Rialy_New
        '
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(512, 230)
        Me.Controls.Add(Me.cmdPreview)
        Me.Controls.Add(Me.Z_S_Anbar)
        Me.Controls.Add(Me.Z_Date1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Frm_A_Rialy_New"
        Me.Text = "ريالي كردن انبار"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Z_Date1 As Global.Sarresid.Z_Date
    Friend WithEvents Z_S_Anbar As Global.Sarresid.Z_SH
    Friend WithEvents cmdPreview As System.Windows.Forms.Button
    Friend WithEvents Z_SH_Shobe As Global.Sarresid.Z_SH
End Class
