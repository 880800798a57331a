<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_K_G_Report_CV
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
        Me.CmdReport = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdSaveRepor = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CHB_Code = New ESH.Tools.Checkbox()
        Me.TxTCode1 = New ESH.Tools.Textbox()
        Me.TxTCode2 = New ESH.Tools.Textbox()
        Me.CHB_Date = New ESH.Tools.Checkbox()
        Me.CHB_Sarfasl = New ESH.Tools.Checkbox()
        Me.CHB_PRJ = New ESH.Tools.Checkbox()
        Me.lblAz1 = New System.Windows.Forms.Label()
        Me.lblAz2 = New System.Windows.Forms.Label()
        Me.lblAz4 = New System.Windows.Forms.Label()
        Me.lblTa4 = New System.Windows.Forms.Label()
        Me.lblTa2 = New System.Windows.Forms.Label()
        Me.lblTa1 = New System.Windows.Forms.Label()
        Me.lblAz5 = New System.Windows.Forms.Label()
        Me.lblTa5 = New System.Windows.Forms.Label()
        Me.lblTaP = New System.Windows.Forms.Label()
        Me.CHB_Price = New ESH.Tools.Checkbox()
        Me.lblAzP = New System.Windows.Forms.Label()
        Me.TxTCode3 = New ESH.Tools.Textbox()
        Me.TxTCode4 = New ESH.Tools.Textbox()
        Me.CMB_Noe = New ESH.Tools.ComboBox()
        Me.CMB_Tartib = New ESH.Tools.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Z_Sandogh2 = New Sarresid.Z_SH()
        Me.Z_Sandogh1 = New Sarresid.Z_SH()
        Me.Z_Bank2 = New Sarresid.Z_Select()
        Me.Z_Bank1 = New Sarresid.Z_Select()
        Me.Z_Date2 = New Sarresid.Z_Date()
        Me.Z_Date1 = New Sarresid.Z_Date()
        Me.lblTaDD = New System.Windows.Forms.Label()
        Me.lblazDD = New System.Windows.Forms.Label()
        Me.CHB_Date_D = New ESH.Tools.Checkbox()
        Me.Z_Date_D2 = New Sarresid.Z_Date()
        Me.Z_Date_D1 = New Sarresid.Z_Date()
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
        'CmdReport
        '
        Me.CmdReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdReport.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdReport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdReport.Location = New System.Drawing.Point(454, 24)
        Me.CmdReport.Name = "CmdReport"
        Me.CmdReport.Size = New System.Drawing.Size(100, 35)
        Me.CmdReport.TabIndex = 0
        Me.CmdReport.Text = "گزارش"
        Me.ToltHelp.SetToolTip(Me.CmdReport, "(Ctrl + Enter)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تعيين اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "گزارشات آماده خواهن" & _
                "د شد")
        Me.CmdReport.UseVisualStyleBackColor = False
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(7, 24)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 2
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmdSaveRepor
        '
        Me.CmdSaveRepor.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSaveRepor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSaveRepor.Location = New System.Drawing.Point(130, 24)
        Me.CmdSaveRepor.Name = "CmdSaveRepor"
        Me.CmdSaveRepor.Size = New System.Drawing.Size(122, 35)
        Me.CmdSaveRepor.TabIndex = 1
        Me.CmdSaveRepor.Text = "ذخيره گزارش"
        Me.ToltHelp.SetToolTip(Me.CmdSaveRepor, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر رو" & _
                "ي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSaveRepor.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.CmdSaveRepor)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdReport)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 443)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(560, 68)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        '
        'CHB_Code
        '
        Me.CHB_Code.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Code.AutoSize = True
        Me.CHB_Code.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Code.IS_NextFocus = True
        Me.CHB_Code.Location = New System.Drawing.Point(445, 49)
        Me.CHB_Code.Name = "CHB_Code"
        Me.CHB_Code.Size = New System.Drawing.Size(119, 33)
        Me.CHB_Code.TabIndex = 0
        Me.CHB_Code.Text = "شماره حساب:"
        Me.CHB_Code.UseVisualStyleBackColor = False
        '
        'TxTCode1
        '
        Me.TxTCode1.Enabled = False
        Me.TxTCode1.IS_NextFocus = True
        Me.TxTCode1.IS_Number = ESH.Tools.Textbox.Noe_Text.Str
        Me.TxTCode1.IS_Validate = False
        Me.TxTCode1.Location = New System.Drawing.Point(210, 47)
        Me.TxTCode1.MaxLength = 15
        Me.TxTCode1.Name = "TxTCode1"
        Me.TxTCode1.Size = New System.Drawing.Size(163, 36)
        Me.TxTCode1.TabIndex = 1
        '
        'TxTCode2
        '
        Me.TxTCode2.Enabled = False
        Me.TxTCode2.IS_NextFocus = True
        Me.TxTCode2.IS_Number = ESH.Tools.Textbox.Noe_Text.Str
        Me.TxTCode2.IS_Validate = False
        Me.TxTCode2.Location = New System.Drawing.Point(17, 47)
        Me.TxTCode2.MaxLength = 15
        Me.TxTCode2.Name = "TxTCode2"
        Me.TxTCode2.Size = New System.Drawing.Size(163, 36)
        Me.TxTCode2.TabIndex = 2
        '
        'CHB_Date
        '
        Me.CHB_Date.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Date.AutoSize = True
        Me.CHB_Date.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Date.IS_NextFocus = True
        Me.CHB_Date.Location = New System.Drawing.Point(441, 209)
        Me.CHB_Date.Name = "CHB_Date"
        Me.CHB_Date.Size = New System.Drawing.Size(125, 33)
        Me.CHB_Date.TabIndex = 6
        Me.CHB_Date.Text = "تاريخ سررسيد:"
        Me.CHB_Date.UseVisualStyleBackColor = False
        '
        'CHB_Sarfasl
        '
        Me.CHB_Sarfasl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Sarfasl.AutoSize = True
        Me.CHB_Sarfasl.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Sarfasl.IS_NextFocus = True
        Me.CHB_Sarfasl.Location = New System.Drawing.Point(501, 263)
        Me.CHB_Sarfasl.Name = "CHB_Sarfasl"
        Me.CHB_Sarfasl.Size = New System.Drawing.Size(65, 33)
        Me.CHB_Sarfasl.TabIndex = 12
        Me.CHB_Sarfasl.Text = "بانك:"
        Me.CHB_Sarfasl.UseVisualStyleBackColor = False
        '
        'CHB_PRJ
        '
        Me.CHB_PRJ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_PRJ.AutoSize = True
        Me.CHB_PRJ.BackColor = System.Drawing.Color.Transparent
        Me.CHB_PRJ.IS_NextFocus = True
        Me.CHB_PRJ.Location = New System.Drawing.Point(467, 319)
        Me.CHB_PRJ.Name = "CHB_PRJ"
        Me.CHB_PRJ.Size = New System.Drawing.Size(99, 33)
        Me.CHB_PRJ.TabIndex = 15
        Me.CHB_PRJ.Text = "صندوقدار:"
        Me.CHB_PRJ.UseVisualStyleBackColor = False
        '
        'lblAz1
        '
        Me.lblAz1.AutoSize = True
        Me.lblAz1.BackColor = System.Drawing.Color.Transparent
        Me.lblAz1.Enabled = False
        Me.lblAz1.Location = New System.Drawing.Point(379, 51)
        Me.lblAz1.Name = "lblAz1"
        Me.lblAz1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz1.Size = New System.Drawing.Size(23, 29)
        Me.lblAz1.TabIndex = 27
        Me.lblAz1.Text = "از"
        '
        'lblAz2
        '
        Me.lblAz2.AutoSize = True
        Me.lblAz2.BackColor = System.Drawing.Color.Transparent
        Me.lblAz2.Enabled = False
        Me.lblAz2.Location = New System.Drawing.Point(379, 211)
        Me.lblAz2.Name = "lblAz2"
        Me.lblAz2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz2.Size = New System.Drawing.Size(23, 29)
        Me.lblAz2.TabIndex = 28
        Me.lblAz2.Text = "از"
        '
        'lblAz4
        '
        Me.lblAz4.AutoSize = True
        Me.lblAz4.BackColor = System.Drawing.Color.Transparent
        Me.lblAz4.Enabled = False
        Me.lblAz4.Location = New System.Drawing.Point(379, 265)
        Me.lblAz4.Name = "lblAz4"
        Me.lblAz4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz4.Size = New System.Drawing.Size(23, 29)
        Me.lblAz4.TabIndex = 30
        Me.lblAz4.Text = "از"
        '
        'lblTa4
        '
        Me.lblTa4.AutoSize = True
        Me.lblTa4.BackColor = System.Drawing.Color.Transparent
        Me.lblTa4.Enabled = False
        Me.lblTa4.Location = New System.Drawing.Point(182, 265)
        Me.lblTa4.Name = "lblTa4"
        Me.lblTa4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa4.Size = New System.Drawing.Size(22, 29)
        Me.lblTa4.TabIndex = 36
        Me.lblTa4.Text = "تا"
        '
        'lblTa2
        '
        Me.lblTa2.AutoSize = True
        Me.lblTa2.BackColor = System.Drawing.Color.Transparent
        Me.lblTa2.Enabled = False
        Me.lblTa2.Location = New System.Drawing.Point(182, 211)
        Me.lblTa2.Name = "lblTa2"
        Me.lblTa2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa2.Size = New System.Drawing.Size(22, 29)
        Me.lblTa2.TabIndex = 34
        Me.lblTa2.Text = "تا"
        '
        'lblTa1
        '
        Me.lblTa1.AutoSize = True
        Me.lblTa1.BackColor = System.Drawing.Color.Transparent
        Me.lblTa1.Enabled = False
        Me.lblTa1.Location = New System.Drawing.Point(182, 51)
        Me.lblTa1.Name = "lblTa1"
        Me.lblTa1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa1.Size = New System.Drawing.Size(22, 29)
        Me.lblTa1.TabIndex = 33
        Me.lblTa1.Text = "تا"
        '
        'lblAz5
        '
        Me.lblAz5.AutoSize = True
        Me.lblAz5.BackColor = System.Drawing.Color.Transparent
        Me.lblAz5.Enabled = False
        Me.lblAz5.Location = New System.Drawing.Point(379, 321)
        Me.lblAz5.Name = "lblAz5"
        Me.lblAz5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz5.Size = New System.Drawing.Size(23, 29)
        Me.lblAz5.TabIndex = 31
        Me.lblAz5.Text = "از"
        '
        'lblTa5
        '
        Me.lblTa5.AutoSize = True
        Me.lblTa5.BackColor = System.Drawing.Color.Transparent
        Me.lblTa5.Enabled = False
        Me.lblTa5.Location = New System.Drawing.Point(182, 321)
        Me.lblTa5.Name = "lblTa5"
        Me.lblTa5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa5.Size = New System.Drawing.Size(22, 29)
        Me.lblTa5.TabIndex = 37
        Me.lblTa5.Text = "تا"
        '
        'lblTaP
        '
        Me.lblTaP.AutoSize = True
        Me.lblTaP.BackColor = System.Drawing.Color.Transparent
        Me.lblTaP.Enabled = False
        Me.lblTaP.Location = New System.Drawing.Point(182, 107)
        Me.lblTaP.Name = "lblTaP"
        Me.lblTaP.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTaP.Size = New System.Drawing.Size(22, 29)
        Me.lblTaP.TabIndex = 52
        Me.lblTaP.Text = "تا"
        '
        'CHB_Price
        '
        Me.CHB_Price.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Price.AutoSize = True
        Me.CHB_Price.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Price.IS_NextFocus = True
        Me.CHB_Price.Location = New System.Drawing.Point(454, 105)
        Me.CHB_Price.Name = "CHB_Price"
        Me.CHB_Price.Size = New System.Drawing.Size(112, 33)
        Me.CHB_Price.TabIndex = 3
        Me.CHB_Price.Text = "شماره عطف:"
        Me.CHB_Price.UseVisualStyleBackColor = False
        '
        'lblAzP
        '
        Me.lblAzP.AutoSize = True
        Me.lblAzP.BackColor = System.Drawing.Color.Transparent
        Me.lblAzP.Enabled = False
        Me.lblAzP.Location = New System.Drawing.Point(379, 107)
        Me.lblAzP.Name = "lblAzP"
        Me.lblAzP.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAzP.Size = New System.Drawing.Size(23, 29)
        Me.lblAzP.TabIndex = 51
        Me.lblAzP.Text = "از"
        '
        'TxTCode3
        '
        Me.TxTCode3.Enabled = False
        Me.TxTCode3.IS_NextFocus = True
        Me.TxTCode3.IS_Number = ESH.Tools.Textbox.Noe_Text.Str
        Me.TxTCode3.IS_Validate = False
        Me.TxTCode3.Location = New System.Drawing.Point(210, 100)
        Me.TxTCode3.MaxLength = 15
        Me.TxTCode3.Name = "TxTCode3"
        Me.TxTCode3.Size = New System.Drawing.Size(163, 36)
        Me.TxTCode3.TabIndex = 4
        '
        'TxTCode4
        '
        Me.TxTCode4.Enabled = False
        Me.TxTCode4.IS_NextFocus = True
        Me.TxTCode4.IS_Number = ESH.Tools.Textbox.Noe_Text.Str
        Me.TxTCode4.IS_Validate = False
        Me.TxTCode4.Location = New System.Drawing.Point(17, 100)
        Me.TxTCode4.MaxLength = 15
        Me.TxTCode4.Name = "TxTCode4"
        Me.TxTCode4.Size = New System.Drawing.Size(163, 36)
        Me.TxTCode4.TabIndex = 5
        '
        'CMB_Noe
        '
        Me.CMB_Noe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Noe.FormattingEnabled = True
        Me.CMB_Noe.IS_NextFocus = True
        Me.CMB_Noe.Items.AddRange(New Object() {"همه موارد", "دريافتي نقد", "دريافتي مدت دار", "دريافتي انتظامي", "وصولي", "مفقودي", "برگشتي", "انتقالي", "انتقالي مفقودي", "انتقالي برگشتي", "نزد بانك", "وصولي نزد بانك", "برگشتي نزد بانك", "مفقودي نزد بانك"})
        Me.CMB_Noe.Location = New System.Drawing.Point(267, 377)
        Me.CMB_Noe.Name = "CMB_Noe"
        Me.CMB_Noe.Size = New System.Drawing.Size(204, 37)
        Me.CMB_Noe.TabIndex = 18
        '
        'CMB_Tartib
        '
        Me.CMB_Tartib.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Tartib.FormattingEnabled = True
        Me.CMB_Tartib.IS_NextFocus = True
        Me.CMB_Tartib.Items.AddRange(New Object() {"کد", "شماره چک", "شماره حساب", "شماره عطف", "تاریخ دریافت", "تاریخ سررسید", "بانک", "وضعیت", "مبلغ"})
        Me.CMB_Tartib.Location = New System.Drawing.Point(12, 377)
        Me.CMB_Tartib.Name = "CMB_Tartib"
        Me.CMB_Tartib.Size = New System.Drawing.Size(168, 37)
        Me.CMB_Tartib.TabIndex = 19
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(472, 380)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(93, 29)
        Me.Label9.TabIndex = 63
        Me.Label9.Text = "وضعيت چك:"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(182, 380)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(74, 29)
        Me.Label1.TabIndex = 64
        Me.Label1.Text = "به ترتيب:"
        '
        'Z_Sandogh2
        '
        Me.Z_Sandogh2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sandogh2.Enabled = False
        Me.Z_Sandogh2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sandogh2.Location = New System.Drawing.Point(13, 315)
        Me.Z_Sandogh2.Name = "Z_Sandogh2"
        Me.Z_Sandogh2.Size = New System.Drawing.Size(163, 37)
        Me.Z_Sandogh2.TabIndex = 17
        Me.Z_Sandogh2.z_Caption = ""
        Me.Z_Sandogh2.z_Filde_Name = "K_Sandogh"
        Me.Z_Sandogh2.z_ID = "0"
        Me.Z_Sandogh2.z_ID_Name = "Code_HS"
        Me.Z_Sandogh2.z_Name_Name = "Onvan_HS"
        Me.Z_Sandogh2.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_K_Sandogh
        Me.Z_Sandogh2.Z_NoeCode = 0
        Me.Z_Sandogh2.Z_SQL = Nothing
        '
        'Z_Sandogh1
        '
        Me.Z_Sandogh1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sandogh1.Enabled = False
        Me.Z_Sandogh1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sandogh1.Location = New System.Drawing.Point(210, 315)
        Me.Z_Sandogh1.Name = "Z_Sandogh1"
        Me.Z_Sandogh1.Size = New System.Drawing.Size(163, 37)
        Me.Z_Sandogh1.TabIndex = 16
        Me.Z_Sandogh1.z_Caption = ""
        Me.Z_Sandogh1.z_Filde_Name = "K_Sandogh"
        Me.Z_Sandogh1.z_ID = "0"
        Me.Z_Sandogh1.z_ID_Name = "Code_HS"
        Me.Z_Sandogh1.z_Name_Name = "Onvan_HS"
        Me.Z_Sandogh1.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_K_Sandogh
        Me.Z_Sandogh1.Z_NoeCode = 0
        Me.Z_Sandogh1.Z_SQL = Nothing
        '
        'Z_Bank2
        '
        Me.Z_Bank2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Bank2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Bank2.Enabled = False
        Me.Z_Bank2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Bank2.Location = New System.Drawing.Point(12, 263)
        Me.Z_Bank2.Name = "Z_Bank2"
        Me.Z_Bank2.Size = New System.Drawing.Size(163, 37)
        Me.Z_Bank2.TabIndex = 14
        Me.Z_Bank2.z_Caption = ""
        Me.Z_Bank2.z_Filde_Name = "K_Bank"
        Me.Z_Bank2.z_Form_Name = "K_Bank"
        Me.Z_Bank2.z_ID = ""
        Me.Z_Bank2.z_ID_Name = "Code_K_Bank"
        Me.Z_Bank2.z_Name_Name = "Name_K_Bank"
        Me.Z_Bank2.z_SQL_Filter = Nothing
        Me.Z_Bank2.z_SQL_Select = "Code_K_Bank as 'كد' , Name_K_Bank as 'عنوان'"
        '
        'Z_Bank1
        '
        Me.Z_Bank1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Bank1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Bank1.Enabled = False
        Me.Z_Bank1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Bank1.Location = New System.Drawing.Point(210, 259)
        Me.Z_Bank1.Name = "Z_Bank1"
        Me.Z_Bank1.Size = New System.Drawing.Size(163, 37)
        Me.Z_Bank1.TabIndex = 13
        Me.Z_Bank1.z_Caption = ""
        Me.Z_Bank1.z_Filde_Name = "K_Bank"
        Me.Z_Bank1.z_Form_Name = "K_Bank"
        Me.Z_Bank1.z_ID = ""
        Me.Z_Bank1.z_ID_Name = "Code_K_Bank"
        Me.Z_Bank1.z_Name_Name = "Name_K_Bank"
        Me.Z_Bank1.z_SQL_Filter = Nothing
        Me.Z_Bank1.z_SQL_Select = "Code_K_Bank as 'كد' , Name_K_Bank as 'عنوان'"
        '
        'Z_Date2
        '
        Me.Z_Date2.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date2.Enabled = False
        Me.Z_Date2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date2.IS_NextFocus = True
        Me.Z_Date2.Location = New System.Drawing.Point(17, 205)
        Me.Z_Date2.Name = "Z_Date2"
        Me.Z_Date2.Size = New System.Drawing.Size(163, 37)
        Me.Z_Date2.TabIndex = 8
        Me.Z_Date2.z_IS_No_Sale = True
        '
        'Z_Date1
        '
        Me.Z_Date1.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date1.Enabled = False
        Me.Z_Date1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date1.IS_NextFocus = True
        Me.Z_Date1.Location = New System.Drawing.Point(210, 205)
        Me.Z_Date1.Name = "Z_Date1"
        Me.Z_Date1.Size = New System.Drawing.Size(163, 37)
        Me.Z_Date1.TabIndex = 7
        Me.Z_Date1.z_IS_No_Sale = True
        '
        'lblTaDD
        '
        Me.lblTaDD.AutoSize = True
        Me.lblTaDD.BackColor = System.Drawing.Color.Transparent
        Me.lblTaDD.Enabled = False
        Me.lblTaDD.Location = New System.Drawing.Point(182, 159)
        Me.lblTaDD.Name = "lblTaDD"
        Me.lblTaDD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTaDD.Size = New System.Drawing.Size(22, 29)
        Me.lblTaDD.TabIndex = 69
        Me.lblTaDD.Text = "تا"
        '
        'lblazDD
        '
        Me.lblazDD.AutoSize = True
        Me.lblazDD.BackColor = System.Drawing.Color.Transparent
        Me.lblazDD.Enabled = False
        Me.lblazDD.Location = New System.Drawing.Point(379, 159)
        Me.lblazDD.Name = "lblazDD"
        Me.lblazDD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblazDD.Size = New System.Drawing.Size(23, 29)
        Me.lblazDD.TabIndex = 68
        Me.lblazDD.Text = "از"
        '
        'CHB_Date_D
        '
        Me.CHB_Date_D.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Date_D.AutoSize = True
        Me.CHB_Date_D.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Date_D.IS_NextFocus = True
        Me.CHB_Date_D.Location = New System.Drawing.Point(448, 157)
        Me.CHB_Date_D.Name = "CHB_Date_D"
        Me.CHB_Date_D.Size = New System.Drawing.Size(118, 33)
        Me.CHB_Date_D.TabIndex = 65
        Me.CHB_Date_D.Text = "تاريخ دریافت:"
        Me.CHB_Date_D.UseVisualStyleBackColor = False
        '
        'Z_Date_D2
        '
        Me.Z_Date_D2.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date_D2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date_D2.Enabled = False
        Me.Z_Date_D2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date_D2.IS_NextFocus = True
        Me.Z_Date_D2.Location = New System.Drawing.Point(17, 153)
        Me.Z_Date_D2.Name = "Z_Date_D2"
        Me.Z_Date_D2.Size = New System.Drawing.Size(163, 37)
        Me.Z_Date_D2.TabIndex = 67
        Me.Z_Date_D2.z_IS_No_Sale = True
        '
        'Z_Date_D1
        '
        Me.Z_Date_D1.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date_D1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date_D1.Enabled = False
        Me.Z_Date_D1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date_D1.IS_NextFocus = True
        Me.Z_Date_D1.Location = New System.Drawing.Point(210, 153)
        Me.Z_Date_D1.Name = "Z_Date_D1"
        Me.Z_Date_D1.Size = New System.Drawing.Size(163, 37)
        Me.Z_Date_D1.TabIndex = 66
        Me.Z_Date_D1.z_IS_No_Sale = True
        '
        'Frm_K_G_Report_CV
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(577, 523)
        Me.Controls.Add(Me.lblTaDD)
        Me.Controls.Add(Me.lblazDD)
        Me.Controls.Add(Me.CHB_Date_D)
        Me.Controls.Add(Me.Z_Date_D2)
        Me.Controls.Add(Me.Z_Date_D1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.CMB_Tartib)
        Me.Controls.Add(Me.CMB_Noe)
        Me.Controls.Add(Me.Z_Sandogh2)
        Me.Controls.Add(Me.Z_Sandogh1)
        Me.Controls.Add(Me.Z_Bank2)
        Me.Controls.Add(Me.Z_Bank1)
        Me.Controls.Add(Me.TxTCode4)
        Me.Controls.Add(Me.TxTCode3)
        Me.Controls.Add(Me.lblTaP)
        Me.Controls.Add(Me.CHB_Price)
        Me.Controls.Add(Me.lblAzP)
        Me.Controls.Add(Me.lblTa5)
        Me.Controls.Add(Me.lblTa4)
        Me.Controls.Add(Me.lblTa2)
        Me.Controls.Add(Me.lblTa1)
        Me.Controls.Add(Me.lblAz5)
        Me.Controls.Add(Me.lblAz4)
        Me.Controls.Add(Me.lblAz2)
        Me.Controls.Add(Me.CHB_PRJ)
        Me.Controls.Add(Me.CHB_Sarfasl)
        Me.Controls.Add(Me.CHB_Date)
        Me.Controls.Add(Me.Z_Date2)
        Me.Controls.Add(Me.TxTCode2)
        Me.Controls.Add(Me.TxTCode1)
        Me.Controls.Add(Me.Z_Date1)
        Me.Controls.Add(Me.CHB_Code)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblAz1)
        Me.DoubleBuffered = True
        Me.Name = "Frm_K_G_Report_CV"
        Me.Text = "گزراش چكهاي دريافتي"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdReport As System.Windows.Forms.Button
    Friend WithEvents CHB_Code As ESH.Tools.Checkbox
    Friend WithEvents Z_Date1 As Sarresid.Z_Date
    Friend WithEvents TxTCode1 As ESH.Tools.Textbox
    Friend WithEvents TxTCode2 As ESH.Tools.Textbox
    Friend WithEvents Z_Date2 As Sarresid.Z_Date
    Friend WithEvents CHB_Date As ESH.Tools.Checkbox
    Friend WithEvents CHB_Sarfasl As ESH.Tools.Checkbox
    Friend WithEvents CHB_PRJ As ESH.Tools.Checkbox
    Friend WithEvents lblAz1 As System.Windows.Forms.Label
    Friend WithEvents lblAz2 As System.Windows.Forms.Label
    Friend WithEvents lblAz4 As System.Windows.Forms.Label
    Friend WithEvents lblTa4 As System.Windows.Forms.Label
    Friend WithEvents lblTa2 As System.Windows.Forms.Label
    Friend WithEvents lblTa1 As System.Windows.Forms.Label
    Friend WithEvents lblAz5 As System.Windows.Forms.Label
    Friend WithEvents lblTa5 As System.Windows.Forms.Label
    Friend WithEvents CmdSaveRepor As System.Windows.Forms.Button
    Friend WithEvents lblTaP As System.Windows.Forms.Label
    Friend WithEvents CHB_Price As ESH.Tools.Checkbox
    Friend WithEvents lblAzP As System.Windows.Forms.Label
    Friend WithEvents TxTCode3 As ESH.Tools.Textbox
    Friend WithEvents TxTCode4 As ESH.Tools.Textbox
    Friend WithEvents Z_Bank1 As Sarresid.Z_Select
    Friend WithEvents Z_Bank2 As Sarresid.Z_Select
    Friend WithEvents Z_Sandogh1 As Sarresid.Z_SH
    Friend WithEvents Z_Sandogh2 As Sarresid.Z_SH
    Friend WithEvents CMB_Noe As ESH.Tools.ComboBox
    Friend WithEvents CMB_Tartib As ESH.Tools.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTaDD As System.Windows.Forms.Label
    Friend WithEvents lblazDD As System.Windows.Forms.Label
    Friend WithEvents CHB_Date_D As ESH.Tools.Checkbox
    Friend WithEvents Z_Date_D2 As Sarresid.Z_Date
    Friend WithEvents Z_Date_D1 As Sarresid.Z_Date
End Class
