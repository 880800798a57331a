<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_K_Posht
    Inherits RALVELIN.Tools.Form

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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_Babat = New RALVELIN.Tools.Textbox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCode = New RALVELIN.Tools.Textbox()
        Me.Z_SH1 = New Sarresid.Z_SH()
        Me.z_Price1 = New RALVELIN.Tools.Z_Price()
        Me.Z_Date2 = New Sarresid.Z_Date()
        Me.Z_SH2 = New Sarresid.Z_SH()
        Me.Z_Price2 = New RALVELIN.Tools.Z_Price()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Z_SH_Shobe = New Sarresid.Z_SH()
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
        Me.CmdSave.Location = New System.Drawing.Point(576, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & _
        Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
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
        Me.CmdExit.TabIndex = 4
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(622, 224)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(76, 29)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "توضيحات:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Z_SH_Shobe)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 258)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(683, 68)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(396, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(47, 29)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "تاريخ:"
        '
        'txt_Babat
        '
        Me.txt_Babat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Babat.IS_NextFocus = True
        Me.txt_Babat.IS_No_Clear = False
        Me.txt_Babat.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.[String]
        Me.txt_Babat.IS_Validate = False
        Me.txt_Babat.Location = New System.Drawing.Point(189, 221)
        Me.txt_Babat.MaxLength = 60
        Me.txt_Babat.Name = "txt_Babat"
        Me.txt_Babat.Size = New System.Drawing.Size(427, 36)
        Me.txt_Babat.TabIndex = 8
        Me.txt_Babat.Value = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(176, 54)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 29)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "مبلغ:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(610, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(85, 29)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "شماره ثبت:"
        '
        'txtCode
        '
        Me.txtCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCode.IS_NextFocus = True
        Me.txtCode.IS_No_Clear = False
        Me.txtCode.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.[String]
        Me.txtCode.IS_Validate = False
        Me.txtCode.Location = New System.Drawing.Point(449, 50)
        Me.txtCode.MaxLength = 15
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(155, 36)
        Me.txtCode.TabIndex = 1
        Me.txtCode.Value = ""
        '
        'Z_SH1
        '
        Me.Z_SH1.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_SH1.Location = New System.Drawing.Point(12, 103)
        Me.Z_SH1.Name = "Z_SH1"
        Me.Z_SH1.Size = New System.Drawing.Size(683, 39)
        Me.Z_SH1.TabIndex = 6
        Me.Z_SH1.z_Caption = "از حساب پشتيبان:"
        Me.Z_SH1.z_Filde_Name = "K_HBank"
        Me.Z_SH1.z_ID = "0"
        Me.Z_SH1.z_ID_Name = "Code_HB"
        Me.Z_SH1.z_Name_Name = "Num_HB"
        Me.Z_SH1.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_K_HBank
        Me.Z_SH1.Z_NoeCode = 0
        Me.Z_SH1.Z_SQL = Nothing
        '
        'z_Price1
        '
        Me.z_Price1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.z_Price1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.z_Price1.IS_Focus_Format = True
        Me.z_Price1.IS_NextFocus = True
        Me.z_Price1.Location = New System.Drawing.Point(12, 50)
        Me.z_Price1.Name = "z_Price1"
        Me.z_Price1.Size = New System.Drawing.Size(158, 36)
        Me.z_Price1.TabIndex = 5
        Me.z_Price1.text = "0"
        Me.z_Price1.Value = 0R
        Me.z_Price1.z_Price = 0R
        Me.z_Price1.z_RedOnly = False
        '
        'Z_Date2
        '
        Me.Z_Date2.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date2.IS_NextFocus = True
        Me.Z_Date2.Location = New System.Drawing.Point(220, 51)
        Me.Z_Date2.Name = "Z_Date2"
        Me.Z_Date2.Size = New System.Drawing.Size(170, 35)
        Me.Z_Date2.TabIndex = 3
        Me.Z_Date2.Value = "1387/01/01"
        Me.Z_Date2.Z_IS_No_Roz = False
        Me.Z_Date2.z_IS_No_Sale = True
        '
        'Z_SH2
        '
        Me.Z_SH2.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_SH2.Location = New System.Drawing.Point(12, 164)
        Me.Z_SH2.Name = "Z_SH2"
        Me.Z_SH2.Size = New System.Drawing.Size(683, 39)
        Me.Z_SH2.TabIndex = 18
        Me.Z_SH2.z_Caption = "به حساب جاري:    "
        Me.Z_SH2.z_Filde_Name = "K_HBank"
        Me.Z_SH2.z_ID = "0"
        Me.Z_SH2.z_ID_Name = "Code_HB"
        Me.Z_SH2.z_Name_Name = "Num_HB"
        Me.Z_SH2.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_K_HBank
        Me.Z_SH2.Z_NoeCode = 0
        Me.Z_SH2.Z_SQL = Nothing
        '
        'Z_Price2
        '
        Me.Z_Price2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Price2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Price2.IS_Focus_Format = True
        Me.Z_Price2.IS_NextFocus = True
        Me.Z_Price2.Location = New System.Drawing.Point(10, 221)
        Me.Z_Price2.Name = "Z_Price2"
        Me.Z_Price2.Size = New System.Drawing.Size(107, 36)
        Me.Z_Price2.TabIndex = 20
        Me.Z_Price2.text = "0"
        Me.Z_Price2.Value = 0R
        Me.Z_Price2.z_Price = 0R
        Me.Z_Price2.z_RedOnly = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(123, 224)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 29)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "کارمزد:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Z_SH_Shobe
        '
        Me.Z_SH_Shobe.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH_Shobe.Location = New System.Drawing.Point(147, 24)
        Me.Z_SH_Shobe.Name = "Z_SH_Shobe"
        Me.Z_SH_Shobe.Size = New System.Drawing.Size(380, 36)
        Me.Z_SH_Shobe.TabIndex = 52
        Me.Z_SH_Shobe.z_Caption = "کد شعبه:"
        Me.Z_SH_Shobe.z_Filde_Name = "S_Shobe"
        Me.Z_SH_Shobe.z_ID = "0"
        Me.Z_SH_Shobe.z_ID_Name = "Code_Shobe"
        Me.Z_SH_Shobe.z_Name_Name = "Name_Shobe"
        Me.Z_SH_Shobe.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_S_Shobe
        Me.Z_SH_Shobe.Z_NoeCode = 0
        Me.Z_SH_Shobe.Z_SQL = Nothing
        '
        'Frm_K_Posht
        '
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(707, 338)
        Me.Controls.Add(Me.Z_Price2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Z_SH2)
        Me.Controls.Add(Me.Z_SH1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.z_Price1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txt_Babat)
        Me.Controls.Add(Me.Z_Date2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Frm_K_Posht"
        Me.Text = "انتقال از حساب پشتيبان"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Z_Date2 As Z_Date
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_Babat As RALVELIN.Tools.Textbox
    Friend WithEvents z_Price1 As RALVELIN.Tools.Z_Price
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCode As RALVELIN.Tools.Textbox
    Friend WithEvents Z_SH1 As Z_SH
    Friend WithEvents Z_SH2 As Z_SH
    Friend WithEvents Z_Price2 As RALVELIN.Tools.Z_Price
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Z_SH_Shobe As Z_SH
End Class
