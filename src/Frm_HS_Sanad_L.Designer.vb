<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_HS_Sanad_L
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
        Me.CmdNew = New System.Windows.Forms.Button()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.cmdsSave = New System.Windows.Forms.Button()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.cmd_Per = New System.Windows.Forms.Button()
        Me.cmd_Next = New System.Windows.Forms.Button()
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TMI_RPT_HS = New System.Windows.Forms.ToolStripMenuItem()
        Me.TMI_RPT_S = New System.Windows.Forms.ToolStripMenuItem()
        Me.TMI_RPT_Mande = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TMI_Faktor = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCode = New ESH.Tools.Textbox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSharh = New ESH.Tools.Textbox()
        Me.ComboBox1 = New ESH.Tools.ComboBox()
        Me.ComboBox2 = New ESH.Tools.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lbl_HS = New System.Windows.Forms.Label()
        Me.lbl_Sourse = New System.Windows.Forms.Label()
        Me.lbl_Hz = New System.Windows.Forms.Label()
        Me.lbl_Pr = New System.Windows.Forms.Label()
        Me.txtMande = New ESH.Tools.Z_Price()
        Me.TxtBes = New ESH.Tools.Z_Price()
        Me.TxtBed = New ESH.Tools.Z_Price()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Lbl_SF = New System.Windows.Forms.Label()
        Me.User_Info1 = New Sarresid.User_Info()
        Me.Z_Date1 = New Sarresid.Z_Date()
        Me.MSH = New ESH.Tools.ESHDataGridView()
        Me.CMS.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(7, 23)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 5
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'ToltHelp
        '
        Me.ToltHelp.AutoPopDelay = 5000
        Me.ToltHelp.InitialDelay = 1000
        Me.ToltHelp.ReshowDelay = 100
        Me.ToltHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'CmdNew
        '
        Me.CmdNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdNew.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdNew.Location = New System.Drawing.Point(486, 23)
        Me.CmdNew.Name = "CmdNew"
        Me.CmdNew.Size = New System.Drawing.Size(100, 35)
        Me.CmdNew.TabIndex = 1
        Me.CmdNew.Text = "جديد"
        Me.ToltHelp.SetToolTip(Me.CmdNew, "(Ctrl + N)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اضافه كردن اطلاعات جديد ")
        Me.CmdNew.UseVisualStyleBackColor = False
        '
        'CmdSave
        '
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSave.Enabled = False
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(862, 23)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'cmdsSave
        '
        Me.cmdsSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdsSave.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdsSave.Enabled = False
        Me.cmdsSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdsSave.Location = New System.Drawing.Point(723, 23)
        Me.cmdsSave.Name = "cmdsSave"
        Me.cmdsSave.Size = New System.Drawing.Size(122, 35)
        Me.cmdsSave.TabIndex = 6
        Me.cmdsSave.Text = "ذخيره موقت"
        Me.ToltHelp.SetToolTip(Me.cmdsSave, "(F8)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تمايل به ذخيره موقت و سريع اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.cmdsSave.UseVisualStyleBackColor = False
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPrint.Location = New System.Drawing.Point(618, 23)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(72, 35)
        Me.cmdPrint.TabIndex = 12
        Me.cmdPrint.Text = " چاپ"
        Me.ToltHelp.SetToolTip(Me.cmdPrint, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'cmd_Per
        '
        Me.cmd_Per.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_Per.BackColor = System.Drawing.Color.SteelBlue
        Me.cmd_Per.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Per.Location = New System.Drawing.Point(224, 23)
        Me.cmd_Per.Name = "cmd_Per"
        Me.cmd_Per.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Per.Size = New System.Drawing.Size(56, 35)
        Me.cmd_Per.TabIndex = 26
        Me.cmd_Per.Text = ">>"
        Me.ToltHelp.SetToolTip(Me.cmd_Per, "سند قبلی")
        Me.cmd_Per.UseVisualStyleBackColor = False
        '
        'cmd_Next
        '
        Me.cmd_Next.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_Next.BackColor = System.Drawing.Color.SteelBlue
        Me.cmd_Next.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Next.Location = New System.Drawing.Point(166, 23)
        Me.cmd_Next.Name = "cmd_Next"
        Me.cmd_Next.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Next.Size = New System.Drawing.Size(56, 35)
        Me.cmd_Next.TabIndex = 27
        Me.cmd_Next.Text = "<<"
        Me.ToltHelp.SetToolTip(Me.cmd_Next, "سند بعدی")
        Me.cmd_Next.UseVisualStyleBackColor = False
        '
        'CMS
        '
        Me.CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TMI_RPT_HS, Me.TMI_RPT_S, Me.TMI_RPT_Mande, Me.ToolStripSeparator4, Me.TMI_Faktor})
        Me.CMS.Name = "CMS"
        Me.CMS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CMS.Size = New System.Drawing.Size(231, 120)
        '
        'TMI_RPT_HS
        '
        Me.TMI_RPT_HS.Name = "TMI_RPT_HS"
        Me.TMI_RPT_HS.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.TMI_RPT_HS.Size = New System.Drawing.Size(230, 22)
        Me.TMI_RPT_HS.Text = "گزارش حساب و سرفصل"
        '
        'TMI_RPT_S
        '
        Me.TMI_RPT_S.Name = "TMI_RPT_S"
        Me.TMI_RPT_S.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.TMI_RPT_S.Size = New System.Drawing.Size(230, 22)
        Me.TMI_RPT_S.Text = "گزارش دفتر سرفصل"
        '
        'TMI_RPT_Mande
        '
        Me.TMI_RPT_Mande.Name = "TMI_RPT_Mande"
        Me.TMI_RPT_Mande.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.TMI_RPT_Mande.Size = New System.Drawing.Size(230, 22)
        Me.TMI_RPT_Mande.Text = "مانده حساب تا اين ثبت"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(227, 6)
        '
        'TMI_Faktor
        '
        Me.TMI_Faktor.Name = "TMI_Faktor"
        Me.TMI_Faktor.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys)
        Me.TMI_Faktor.Size = New System.Drawing.Size(230, 22)
        Me.TMI_Faktor.Text = "نمايش عمليات خزانه"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmdPrint)
        Me.GroupBox1.Controls.Add(Me.cmdsSave)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.cmd_Next)
        Me.GroupBox1.Controls.Add(Me.CmdNew)
        Me.GroupBox1.Controls.Add(Me.cmd_Per)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 574)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(971, 68)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(897, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(86, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "شماره سند:"
        '
        'txtCode
        '
        Me.txtCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCode.Enabled = False
        Me.txtCode.IS_NextFocus = True
        Me.txtCode.IS_No_Clear = False
        Me.txtCode.IS_Number = ESH.Tools.Textbox.Noe_Text.All
        Me.txtCode.IS_Validate = False
        Me.txtCode.Location = New System.Drawing.Point(795, 31)
        Me.txtCode.MaxLength = 7
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(101, 36)
        Me.txtCode.TabIndex = 0
        Me.txtCode.Value = ""
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(714, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(78, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "تاريخ سند:"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(467, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(79, 29)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "شرح سند:"
        '
        'txtSharh
        '
        Me.txtSharh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSharh.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtSharh.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSharh.Enabled = False
        Me.txtSharh.IS_NextFocus = True
        Me.txtSharh.IS_No_Clear = False
        Me.txtSharh.IS_Number = ESH.Tools.Textbox.Noe_Text.All
        Me.txtSharh.IS_Validate = False
        Me.txtSharh.Location = New System.Drawing.Point(12, 31)
        Me.txtSharh.MaxLength = 150
        Me.txtSharh.Name = "txtSharh"
        Me.txtSharh.Size = New System.Drawing.Size(449, 36)
        Me.txtSharh.TabIndex = 2
        Me.txtSharh.Value = ""
        '
        'ComboBox1
        '
        Me.ComboBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Enabled = False
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.IS_NextFocus = True
        Me.ComboBox1.Items.AddRange(New Object() {"يادداشت شخصي", "سند موقت", "سند قطعي"})
        Me.ComboBox1.Location = New System.Drawing.Point(795, 543)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(114, 37)
        Me.ComboBox1.TabIndex = 8
        Me.ComboBox1.Value = -1
        '
        'ComboBox2
        '
        Me.ComboBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Enabled = False
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.IS_NextFocus = True
        Me.ComboBox2.Items.AddRange(New Object() {"مانده بدهكار", "مانده بستانكار", "مانده بدهكار و بستانكار"})
        Me.ComboBox2.Location = New System.Drawing.Point(584, 543)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(107, 37)
        Me.ComboBox2.TabIndex = 10
        Me.ComboBox2.Value = -1
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(911, 547)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(68, 29)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "نوع سند:"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(697, 546)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(89, 29)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "قفل كاربري:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 524)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(971, 60)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        '
        'lbl_HS
        '
        Me.lbl_HS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_HS.AutoSize = True
        Me.lbl_HS.BackColor = System.Drawing.Color.Transparent
        Me.lbl_HS.Font = New System.Drawing.Font("Titr", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_HS.ForeColor = System.Drawing.Color.DarkBlue
        Me.lbl_HS.Location = New System.Drawing.Point(911, 500)
        Me.lbl_HS.Name = "lbl_HS"
        Me.lbl_HS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl_HS.Size = New System.Drawing.Size(64, 29)
        Me.lbl_HS.TabIndex = 19
        Me.lbl_HS.Text = "                 "
        Me.lbl_HS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Sourse
        '
        Me.lbl_Sourse.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Sourse.AutoSize = True
        Me.lbl_Sourse.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Sourse.Font = New System.Drawing.Font("Titr", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_Sourse.ForeColor = System.Drawing.Color.Maroon
        Me.lbl_Sourse.Location = New System.Drawing.Point(12, 500)
        Me.lbl_Sourse.Name = "lbl_Sourse"
        Me.lbl_Sourse.Size = New System.Drawing.Size(64, 29)
        Me.lbl_Sourse.TabIndex = 20
        Me.lbl_Sourse.Text = "                 "
        '
        'lbl_Hz
        '
        Me.lbl_Hz.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Hz.AutoSize = True
        Me.lbl_Hz.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Hz.Font = New System.Drawing.Font("Titr", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_Hz.ForeColor = System.Drawing.Color.SeaGreen
        Me.lbl_Hz.Location = New System.Drawing.Point(735, 500)
        Me.lbl_Hz.Name = "lbl_Hz"
        Me.lbl_Hz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Hz.Size = New System.Drawing.Size(64, 29)
        Me.lbl_Hz.TabIndex = 21
        Me.lbl_Hz.Text = "                 "
        Me.lbl_Hz.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Pr
        '
        Me.lbl_Pr.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Pr.AutoSize = True
        Me.lbl_Pr.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Pr.Font = New System.Drawing.Font("Titr", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_Pr.ForeColor = System.Drawing.Color.SeaGreen
        Me.lbl_Pr.Location = New System.Drawing.Point(650, 500)
        Me.lbl_Pr.Name = "lbl_Pr"
        Me.lbl_Pr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Pr.Size = New System.Drawing.Size(61, 29)
        Me.lbl_Pr.TabIndex = 22
        Me.lbl_Pr.Text = "                "
        Me.lbl_Pr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMande
        '
        Me.txtMande.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtMande.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMande.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtMande.IS_Focus_Format = True
        Me.txtMande.IS_NextFocus = True
        Me.txtMande.Location = New System.Drawing.Point(16, 543)
        Me.txtMande.Name = "txtMande"
        Me.txtMande.Size = New System.Drawing.Size(135, 35)
        Me.txtMande.TabIndex = 17
        Me.txtMande.text = "0"
        Me.txtMande.Value = 0.0R
        Me.txtMande.z_Price = 0R
        Me.txtMande.z_RedOnly = True
        '
        'TxtBes
        '
        Me.TxtBes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtBes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBes.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtBes.ForeColor = System.Drawing.Color.Brown
        Me.TxtBes.IS_Focus_Format = True
        Me.TxtBes.IS_NextFocus = True
        Me.TxtBes.Location = New System.Drawing.Point(157, 543)
        Me.TxtBes.Name = "TxtBes"
        Me.TxtBes.Size = New System.Drawing.Size(135, 35)
        Me.TxtBes.TabIndex = 16
        Me.TxtBes.text = "0"
        Me.TxtBes.Value = 0.0R
        Me.TxtBes.z_Price = 0R
        Me.TxtBes.z_RedOnly = True
        '
        'TxtBed
        '
        Me.TxtBed.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TxtBed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBed.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtBed.ForeColor = System.Drawing.Color.Blue
        Me.TxtBed.IS_Focus_Format = True
        Me.TxtBed.IS_NextFocus = True
        Me.TxtBed.Location = New System.Drawing.Point(298, 543)
        Me.TxtBed.Name = "TxtBed"
        Me.TxtBed.Size = New System.Drawing.Size(135, 35)
        Me.TxtBed.TabIndex = 15
        Me.TxtBed.text = "0"
        Me.TxtBed.Value = 0.0R
        Me.TxtBed.z_Price = 0R
        Me.TxtBed.z_RedOnly = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 1000
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'Lbl_SF
        '
        Me.Lbl_SF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_SF.AutoSize = True
        Me.Lbl_SF.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_SF.Font = New System.Drawing.Font("Titr", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Lbl_SF.ForeColor = System.Drawing.Color.Crimson
        Me.Lbl_SF.Location = New System.Drawing.Point(823, 500)
        Me.Lbl_SF.Name = "Lbl_SF"
        Me.Lbl_SF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_SF.Size = New System.Drawing.Size(64, 29)
        Me.Lbl_SF.TabIndex = 31
        Me.Lbl_SF.Text = "                 "
        Me.Lbl_SF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'User_Info1
        '
        Me.User_Info1.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.User_Info1.Location = New System.Drawing.Point(795, 2)
        Me.User_Info1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.User_Info1.Name = "User_Info1"
        Me.User_Info1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.User_Info1.Size = New System.Drawing.Size(198, 23)
        Me.User_Info1.TabIndex = 25
        '
        'Z_Date1
        '
        Me.Z_Date1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Date1.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date1.Enabled = False
        Me.Z_Date1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date1.IS_NextFocus = True
        Me.Z_Date1.Location = New System.Drawing.Point(552, 32)
        Me.Z_Date1.Name = "Z_Date1"
        Me.Z_Date1.Size = New System.Drawing.Size(163, 35)
        Me.Z_Date1.TabIndex = 1
        Me.Z_Date1.Value = "1387/01/01"
        Me.Z_Date1.Z_IS_No_Roz = False
        Me.Z_Date1.z_IS_No_Sale = True
        '
        'MSH
        '
        Me.MSH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MSH.ContextMenuStrip = Me.CMS
        Me.MSH.CurrentRowIndex = -1
        Me.MSH.Enabled = False
        Me.MSH.Find_text = ""
        Me.MSH.Find_Visible = False
        Me.MSH.Location = New System.Drawing.Point(12, 78)
        Me.MSH.Name = "MSH"
        Me.MSH.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True
        Me.MSH.SelectedIndex = 0
        Me.MSH.Size = New System.Drawing.Size(971, 416)
        Me.MSH.TabIndex = 32
        Me.MSH.Text = "MSH_Dtl"
        Me.MSH.Toolbar_Expand = False
        Me.MSH.Visible_Top_Tools = False
        Me.MSH.VisualStyle = CType(5, Janus.Windows.GridEX.VisualStyle)
        Me.MSH.xCon = Nothing
        '
        'Frm_HS_Sanad_L
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(994, 646)
        Me.Controls.Add(Me.MSH)
        Me.Controls.Add(Me.Lbl_SF)
        Me.Controls.Add(Me.User_Info1)
        Me.Controls.Add(Me.lbl_Sourse)
        Me.Controls.Add(Me.lbl_Pr)
        Me.Controls.Add(Me.lbl_Hz)
        Me.Controls.Add(Me.lbl_HS)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtMande)
        Me.Controls.Add(Me.TxtBes)
        Me.Controls.Add(Me.TxtBed)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.txtSharh)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Z_Date1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.Name = "Frm_HS_Sanad_L"
        Me.Text = "سند حسابداري"
        Me.CMS.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents CmdNew As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCode As ESH.Tools.Textbox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Z_Date1 As Sarresid.Z_Date
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSharh As ESH.Tools.Textbox
    Friend WithEvents ComboBox1 As ESH.Tools.ComboBox
    Friend WithEvents ComboBox2 As ESH.Tools.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtBed As ESH.Tools.Z_Price
    Friend WithEvents TxtBes As ESH.Tools.Z_Price
    Friend WithEvents txtMande As ESH.Tools.Z_Price
    Friend WithEvents CMS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TMI_RPT_HS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMI_RPT_Mande As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdsSave As System.Windows.Forms.Button
    Friend WithEvents TMI_RPT_S As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TMI_Faktor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_HS As System.Windows.Forms.Label
    Friend WithEvents lbl_Sourse As System.Windows.Forms.Label
    Friend WithEvents lbl_Hz As System.Windows.Forms.Label
    Friend WithEvents lbl_Pr As System.Windows.Forms.Label
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents User_Info1 As Sarresid.User_Info
    Friend WithEvents cmd_Per As System.Windows.Forms.Button
    Friend WithEvents cmd_Next As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Lbl_SF As System.Windows.Forms.Label
    Friend WithEvents MSH As ESH.Tools.ESHDataGridView
End Class
