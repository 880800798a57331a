Partial Class Frm_A_Faktor
    Inherits ESH.Tools.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSEdit = New System.Windows.Forms.Button()
        Me.CmdNew = New System.Windows.Forms.Button()
        Me.CmdSDelete = New System.Windows.Forms.Button()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdSNew = New System.Windows.Forms.Button()
        Me.cmd_Hazine = New System.Windows.Forms.Button()
        Me.cmd_Vizit = New System.Windows.Forms.Button()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.DGW = New System.Windows.Forms.DataGridView()
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TMI_New = New System.Windows.Forms.ToolStripMenuItem()
        Me.TMI_Edit = New System.Windows.Forms.ToolStripMenuItem()
        Me.TMI_Delet = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TMI_RPT_Kartex = New System.Windows.Forms.ToolStripMenuItem()
        Me.TMI_RPT_Kartex2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TMI_RPT_Kartex3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TMI_RPT_Kartex4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbBGN = New ESH.Tools.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCode = New ESH.Tools.Textbox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSharh = New ESH.Tools.Textbox()
        Me.cmbUser = New ESH.Tools.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GRP = New System.Windows.Forms.GroupBox()
        Me.Z_S_Sarfasl = New Z_Sarfasl()
        Me.Z_S_Hesab = New Z_Hesab()
        Me.Z_S_Hazine = New Z_Select()
        Me.Z_S_Project = New Z_Select()
        Me.Z_Person = New Z_SH()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSN = New ESH.Tools.Textbox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtName = New ESH.Tools.Textbox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTavasot = New ESH.Tools.Textbox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Price_Vizitor = New ESH.Tools.Z_Price()
        Me.Price_Hazine = New ESH.Tools.Z_Price()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtTel = New ESH.Tools.Textbox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CHB_Mal = New ESH.Tools.Checkbox()
        Me.Price_Mal = New ESH.Tools.Z_Price()
        Me.Price_Kala = New ESH.Tools.Z_Price()
        Me.Price_Takhfif = New ESH.Tools.Z_Price()
        Me.Price_Mandeh = New ESH.Tools.Z_Price()
        Me.b_LBL = New System.Windows.Forms.Label()
        Me.b_TXT = New ESH.Tools.Textbox()
        Me.lbl_Etebar = New System.Windows.Forms.Label()
        Me.User_Info1 = New User_Info()
        Me.Z_Date1 = New Z_Date()
        Me.Z_SH_Shobe = New Z_SH()
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GRP.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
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
        'CmdSEdit
        '
        Me.CmdSEdit.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSEdit.Enabled = False
        Me.CmdSEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSEdit.Location = New System.Drawing.Point(323, 23)
        Me.CmdSEdit.Name = "CmdSEdit"
        Me.CmdSEdit.Size = New System.Drawing.Size(102, 35)
        Me.CmdSEdit.TabIndex = 3
        Me.CmdSEdit.Text = "اصلاح ثبت"
        Me.ToltHelp.SetToolTip(Me.CmdSEdit, "(Ctrl + E)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اصلاح اطلاعات انتخاب شده" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "نكته:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "در صورتي كه داده مورد نظر شما در جاي ديگري مورد " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "استفاده قر" & _
                "ار گرفته باشد كد آن قابل اصلاح " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "نمي باشد و پيغام خطا داده مي شود.")
        Me.CmdSEdit.UseVisualStyleBackColor = False
        '
        'CmdNew
        '
        Me.CmdNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdNew.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdNew.Location = New System.Drawing.Point(600, 23)
        Me.CmdNew.Name = "CmdNew"
        Me.CmdNew.Size = New System.Drawing.Size(100, 35)
        Me.CmdNew.TabIndex = 1
        Me.CmdNew.Text = "جديد"
        Me.ToltHelp.SetToolTip(Me.CmdNew, "(Ctrl + N)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اضافه كردن اطلاعات جديد ")
        Me.CmdNew.UseVisualStyleBackColor = False
        '
        'CmdSDelete
        '
        Me.CmdSDelete.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSDelete.Enabled = False
        Me.CmdSDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSDelete.Location = New System.Drawing.Point(214, 23)
        Me.CmdSDelete.Name = "CmdSDelete"
        Me.CmdSDelete.Size = New System.Drawing.Size(102, 35)
        Me.CmdSDelete.TabIndex = 4
        Me.CmdSDelete.Text = "حذف ثبت"
        Me.ToltHelp.SetToolTip(Me.CmdSDelete, "(Ctrl + D)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "حذف اطلاعات انتخاب شده" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "نكته:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "در صورتي كه داده مورد نظر شما در جاي ديگري مورد " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "استفاده قر" & _
                "ار گرفته باشد قابل حذف نمي باشد و پيغام " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "خطا داده مي شود.")
        Me.CmdSDelete.UseVisualStyleBackColor = False
        '
        'CmdSave
        '
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSave.Enabled = False
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(863, 23)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخيره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي " & _
                "ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'CmdSNew
        '
        Me.CmdSNew.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSNew.Enabled = False
        Me.CmdSNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSNew.Location = New System.Drawing.Point(432, 23)
        Me.CmdSNew.Name = "CmdSNew"
        Me.CmdSNew.Size = New System.Drawing.Size(102, 35)
        Me.CmdSNew.TabIndex = 2
        Me.CmdSNew.Text = "ثبت جديد"
        Me.ToltHelp.SetToolTip(Me.CmdSNew, "(Ctrl + N)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اضافه كردن اطلاعات جديد ")
        Me.CmdSNew.UseVisualStyleBackColor = False
        '
        'cmd_Hazine
        '
        Me.cmd_Hazine.BackColor = System.Drawing.Color.SteelBlue
        Me.cmd_Hazine.Enabled = False
        Me.cmd_Hazine.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Hazine.Location = New System.Drawing.Point(585, 22)
        Me.cmd_Hazine.Name = "cmd_Hazine"
        Me.cmd_Hazine.Size = New System.Drawing.Size(142, 35)
        Me.cmd_Hazine.TabIndex = 0
        Me.cmd_Hazine.Text = "ساير هزينه ها"
        Me.ToltHelp.SetToolTip(Me.cmd_Hazine, "(Ctrl + N)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اضافه كردن اطلاعات جديد ")
        Me.cmd_Hazine.UseVisualStyleBackColor = False
        '
        'cmd_Vizit
        '
        Me.cmd_Vizit.BackColor = System.Drawing.Color.SteelBlue
        Me.cmd_Vizit.Enabled = False
        Me.cmd_Vizit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Vizit.Location = New System.Drawing.Point(196, 22)
        Me.cmd_Vizit.Name = "cmd_Vizit"
        Me.cmd_Vizit.Size = New System.Drawing.Size(142, 35)
        Me.cmd_Vizit.TabIndex = 2
        Me.cmd_Vizit.Text = "واسطه هاي فروش"
        Me.ToltHelp.SetToolTip(Me.cmd_Vizit, "(Ctrl + N)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اضافه كردن اطلاعات جديد ")
        Me.cmd_Vizit.UseVisualStyleBackColor = False
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPrint.Location = New System.Drawing.Point(745, 23)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(112, 35)
        Me.cmdPrint.TabIndex = 11
        Me.cmdPrint.Text = "ذخيره و چاپ"
        Me.ToltHelp.SetToolTip(Me.cmdPrint, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي " & _
                "ذخيره مي شوند")
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'DGW
        '
        Me.DGW.AllowDrop = True
        Me.DGW.AllowUserToAddRows = False
        Me.DGW.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Azure
        Me.DGW.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGW.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGW.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.DGW.ColumnHeadersHeight = 35
        Me.DGW.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGW.ContextMenuStrip = Me.CMS
        Me.DGW.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGW.Enabled = False
        Me.DGW.Location = New System.Drawing.Point(11, 157)
        Me.DGW.MultiSelect = False
        Me.DGW.Name = "DGW"
        Me.DGW.RowHeadersWidth = 25
        Me.DGW.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGW.RowTemplate.Height = 25
        Me.DGW.RowTemplate.ReadOnly = True
        Me.DGW.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGW.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGW.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGW.ShowEditingIcon = False
        Me.DGW.Size = New System.Drawing.Size(970, 342)
        Me.DGW.TabIndex = 8
        '
        'CMS
        '
        Me.CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TMI_New, Me.TMI_Edit, Me.TMI_Delet, Me.ToolStripSeparator3, Me.TMI_RPT_Kartex, Me.TMI_RPT_Kartex2, Me.TMI_RPT_Kartex3, Me.TMI_RPT_Kartex4})
        Me.CMS.Name = "CMS"
        Me.CMS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CMS.Size = New System.Drawing.Size(182, 164)
        '
        'TMI_New
        '
        Me.TMI_New.Name = "TMI_New"
        Me.TMI_New.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.TMI_New.Size = New System.Drawing.Size(181, 22)
        Me.TMI_New.Text = "ثبت جديد"
        '
        'TMI_Edit
        '
        Me.TMI_Edit.Name = "TMI_Edit"
        Me.TMI_Edit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.TMI_Edit.Size = New System.Drawing.Size(181, 22)
        Me.TMI_Edit.Text = "اصلاح ثبت"
        '
        'TMI_Delet
        '
        Me.TMI_Delet.Name = "TMI_Delet"
        Me.TMI_Delet.Size = New System.Drawing.Size(181, 22)
        Me.TMI_Delet.Text = "حذف ثبت"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(178, 6)
        '
        'TMI_RPT_Kartex
        '
        Me.TMI_RPT_Kartex.Name = "TMI_RPT_Kartex"
        Me.TMI_RPT_Kartex.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.TMI_RPT_Kartex.Size = New System.Drawing.Size(181, 22)
        Me.TMI_RPT_Kartex.Text = "كاردكس كالا"
        '
        'TMI_RPT_Kartex2
        '
        Me.TMI_RPT_Kartex2.Name = "TMI_RPT_Kartex2"
        Me.TMI_RPT_Kartex2.Size = New System.Drawing.Size(181, 22)
        Me.TMI_RPT_Kartex2.Text = "کاردکس ریالی"
        '
        'TMI_RPT_Kartex3
        '
        Me.TMI_RPT_Kartex3.Name = "TMI_RPT_Kartex3"
        Me.TMI_RPT_Kartex3.Size = New System.Drawing.Size(181, 22)
        Me.TMI_RPT_Kartex3.Text = "کاردکس مبلغ فروش"
        '
        'TMI_RPT_Kartex4
        '
        Me.TMI_RPT_Kartex4.Name = "TMI_RPT_Kartex4"
        Me.TMI_RPT_Kartex4.Size = New System.Drawing.Size(181, 22)
        Me.TMI_RPT_Kartex4.Text = "کاردکس خرید و فروش"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmdPrint)
        Me.GroupBox1.Controls.Add(Me.CmdSNew)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Controls.Add(Me.CmdSDelete)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdNew)
        Me.GroupBox1.Controls.Add(Me.CmdSEdit)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 669)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(972, 68)
        Me.GroupBox1.TabIndex = 21
        Me.GroupBox1.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(348, 48)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label12.Size = New System.Drawing.Size(78, 29)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "نوع فاكتور:"
        '
        'cmbBGN
        '
        Me.cmbBGN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBGN.Enabled = False
        Me.cmbBGN.FormattingEnabled = True
        Me.cmbBGN.IS_NextFocus = False
        Me.cmbBGN.Items.AddRange(New Object() {"فاكتور موقت", "فاكتور قطعي"})
        Me.cmbBGN.Location = New System.Drawing.Point(233, 44)
        Me.cmbBGN.Name = "cmbBGN"
        Me.cmbBGN.Size = New System.Drawing.Size(114, 37)
        Me.cmbBGN.TabIndex = 7
        Me.cmbBGN.Value = -1
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(888, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(96, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "شماره فاكتور:"
        '
        'txtCode
        '
        Me.txtCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCode.Enabled = False
        Me.txtCode.IS_NextFocus = True
        Me.txtCode.IS_No_Clear = False
        Me.txtCode.IS_Number = ESH.Tools.Textbox.Noe_Text.SH_Int
        Me.txtCode.IS_Validate = False
        Me.txtCode.Location = New System.Drawing.Point(797, 44)
        Me.txtCode.MaxLength = 12
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(89, 36)
        Me.txtCode.TabIndex = 1
        Me.txtCode.Text = "0"
        Me.txtCode.Value = CLng(0)
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(710, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(88, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "تاريخ فاكتور:"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(679, 638)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(76, 29)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "توضيحات:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSharh
        '
        Me.txtSharh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSharh.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtSharh.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSharh.Enabled = False
        Me.txtSharh.IS_NextFocus = True
        Me.txtSharh.IS_No_Clear = False
        Me.txtSharh.IS_Number = ESH.Tools.Textbox.Noe_Text.SH_String
        Me.txtSharh.IS_Validate = False
        Me.txtSharh.Location = New System.Drawing.Point(247, 634)
        Me.txtSharh.MaxLength = 100
        Me.txtSharh.Name = "txtSharh"
        Me.txtSharh.Size = New System.Drawing.Size(426, 36)
        Me.txtSharh.TabIndex = 20
        Me.txtSharh.Value = ""
        '
        'cmbUser
        '
        Me.cmbUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUser.Enabled = False
        Me.cmbUser.FormattingEnabled = True
        Me.cmbUser.IS_NextFocus = True
        Me.cmbUser.Items.AddRange(New Object() {"مانده بدهكار", "مانده بستانكار", "مانده بدهكار و بستانكار"})
        Me.cmbUser.Location = New System.Drawing.Point(768, 634)
        Me.cmbUser.Name = "cmbUser"
        Me.cmbUser.Size = New System.Drawing.Size(129, 37)
        Me.cmbUser.TabIndex = 18
        Me.cmbUser.Value = -1
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(898, 638)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(89, 29)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "قفل كاربري:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GRP
        '
        Me.GRP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GRP.Controls.Add(Me.Z_S_Sarfasl)
        Me.GRP.Controls.Add(Me.Z_S_Hazine)
        Me.GRP.Controls.Add(Me.Z_S_Project)
        Me.GRP.Controls.Add(Me.Z_Person)
        Me.GRP.Controls.Add(Me.Z_S_Hesab)
        Me.GRP.Location = New System.Drawing.Point(11, 81)
        Me.GRP.Name = "GRP"
        Me.GRP.Size = New System.Drawing.Size(970, 70)
        Me.GRP.TabIndex = 8
        Me.GRP.TabStop = False
        Me.GRP.Text = "ارتباط حسابداري"
        '
        'Z_S_Sarfasl
        '
        Me.Z_S_Sarfasl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_S_Sarfasl.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Sarfasl.Enabled = False
        Me.Z_S_Sarfasl.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Sarfasl.Location = New System.Drawing.Point(319, 29)
        Me.Z_S_Sarfasl.Name = "Z_S_Sarfasl"
        Me.Z_S_Sarfasl.Size = New System.Drawing.Size(272, 36)
        Me.Z_S_Sarfasl.TabIndex = 2
        Me.Z_S_Sarfasl.z_Caption = "سرفصل:"
        Me.Z_S_Sarfasl.z_ID = CType(0, Long)
        Me.Z_S_Sarfasl.z_IsCode_H = True
        Me.Z_S_Sarfasl.z_obj_Hesab = Me.Z_S_Hesab
        '
        'Z_S_Hesab
        '
        Me.Z_S_Hesab.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_S_Hesab.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Hesab.Enabled = False
        Me.Z_S_Hesab.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Hesab.Location = New System.Drawing.Point(593, 29)
        Me.Z_S_Hesab.Name = "Z_S_Hesab"
        Me.Z_S_Hesab.Size = New System.Drawing.Size(373, 36)
        Me.Z_S_Hesab.TabIndex = 0
        Me.Z_S_Hesab.z_Auto_Complete = True
        Me.Z_S_Hesab.z_Caption = "كد حساب:"
        Me.Z_S_Hesab.z_ID = ""
        Me.Z_S_Hesab.z_IS_EndSelect = True
        '
        'Z_S_Hazine
        '
        Me.Z_S_Hazine.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Hazine.Enabled = False
        Me.Z_S_Hazine.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Hazine.Location = New System.Drawing.Point(6, 29)
        Me.Z_S_Hazine.Name = "Z_S_Hazine"
        Me.Z_S_Hazine.Size = New System.Drawing.Size(171, 36)
        Me.Z_S_Hazine.TabIndex = 4
        Me.Z_S_Hazine.z_Caption = "مركز هزينه:"
        Me.Z_S_Hazine.z_Filde_Name = "H_Hazineh"
        Me.Z_S_Hazine.z_Form_Name = "H_Hazineh"
        Me.Z_S_Hazine.z_ID = ""
        Me.Z_S_Hazine.z_ID_Name = "Code_Hz"
        Me.Z_S_Hazine.z_Name_Name = "Name_Hz"
        Me.Z_S_Hazine.z_SQL_Filter = Nothing
        Me.Z_S_Hazine.z_SQL_Select = "Code_Hz as [كد هزينه],Name_Hz as [نام مركز هزينه]"
        '
        'Z_S_Project
        '
        Me.Z_S_Project.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_S_Project.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Project.Enabled = False
        Me.Z_S_Project.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Project.Location = New System.Drawing.Point(181, 29)
        Me.Z_S_Project.Name = "Z_S_Project"
        Me.Z_S_Project.Size = New System.Drawing.Size(135, 36)
        Me.Z_S_Project.TabIndex = 3
        Me.Z_S_Project.z_Caption = "پروژه:"
        Me.Z_S_Project.z_Filde_Name = "H_Project"
        Me.Z_S_Project.z_Form_Name = "H_Project"
        Me.Z_S_Project.z_ID = ""
        Me.Z_S_Project.z_ID_Name = "Code_Pr"
        Me.Z_S_Project.z_Name_Name = "Name_Pr"
        Me.Z_S_Project.z_SQL_Filter = Nothing
        Me.Z_S_Project.z_SQL_Select = "Code_Pr as [كد پروژه],Name_Pr as [نام پروژه]"
        '
        'Z_Person
        '
        Me.Z_Person.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Person.BackColor = System.Drawing.Color.Transparent
        Me.Z_Person.Enabled = False
        Me.Z_Person.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Person.Location = New System.Drawing.Point(319, 29)
        Me.Z_Person.Name = "Z_Person"
        Me.Z_Person.Size = New System.Drawing.Size(644, 36)
        Me.Z_Person.TabIndex = 1
        Me.Z_Person.z_Caption = "مشتری:"
        Me.Z_Person.z_Filde_Name = "A_T_Person"
        Me.Z_Person.z_ID = "0"
        Me.Z_Person.z_ID_Name = "Code_AP"
        Me.Z_Person.z_Name_Name = "Name_AP"
        Me.Z_Person.z_Noe = Z_SH.Ze_Noe_Main.zn_A_Person
        Me.Z_Person.Z_NoeCode = 0
        Me.Z_Person.Z_SQL = Nothing
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(508, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(56, 29)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "سريال:"
        '
        'txtSN
        '
        Me.txtSN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSN.Enabled = False
        Me.txtSN.IS_NextFocus = True
        Me.txtSN.IS_No_Clear = False
        Me.txtSN.IS_Number = ESH.Tools.Textbox.Noe_Text.SH_DigitInt
        Me.txtSN.IS_Validate = False
        Me.txtSN.Location = New System.Drawing.Point(428, 44)
        Me.txtSN.MaxLength = 7
        Me.txtSN.Name = "txtSN"
        Me.txtSN.Size = New System.Drawing.Size(80, 36)
        Me.txtSN.TabIndex = 5
        Me.txtSN.Value = ""
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(148, 603)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(59, 29)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "تخفيف:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(146, 644)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(98, 29)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "قابل پرداخت:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(149, 508)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(65, 29)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "جمع كالا:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(685, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(34, 29)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "نام:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtName
        '
        Me.TxtName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TxtName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.TxtName.Enabled = False
        Me.TxtName.IS_NextFocus = True
        Me.TxtName.IS_No_Clear = False
        Me.TxtName.IS_Number = ESH.Tools.Textbox.Noe_Text.SH_String
        Me.TxtName.IS_Validate = False
        Me.TxtName.Location = New System.Drawing.Point(479, 28)
        Me.TxtName.MaxLength = 50
        Me.TxtName.Name = "TxtName"
        Me.TxtName.Size = New System.Drawing.Size(200, 36)
        Me.TxtName.TabIndex = 1
        Me.TxtName.Value = ""
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(426, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(53, 29)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "توسط:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTavasot
        '
        Me.txtTavasot.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTavasot.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtTavasot.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtTavasot.Enabled = False
        Me.txtTavasot.IS_NextFocus = True
        Me.txtTavasot.IS_No_Clear = False
        Me.txtTavasot.IS_Number = ESH.Tools.Textbox.Noe_Text.SH_String
        Me.txtTavasot.IS_Validate = False
        Me.txtTavasot.Location = New System.Drawing.Point(206, 28)
        Me.txtTavasot.MaxLength = 50
        Me.txtTavasot.Name = "txtTavasot"
        Me.txtTavasot.Size = New System.Drawing.Size(214, 36)
        Me.txtTavasot.TabIndex = 3
        Me.txtTavasot.Value = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Price_Vizitor)
        Me.GroupBox2.Controls.Add(Me.cmd_Hazine)
        Me.GroupBox2.Controls.Add(Me.cmd_Vizit)
        Me.GroupBox2.Controls.Add(Me.Price_Hazine)
        Me.GroupBox2.Location = New System.Drawing.Point(247, 493)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(736, 64)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        '
        'Price_Vizitor
        '
        Me.Price_Vizitor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Vizitor.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Vizitor.ForeColor = System.Drawing.Color.Brown
        Me.Price_Vizitor.IS_Focus_Format = True
        Me.Price_Vizitor.IS_NextFocus = True
        Me.Price_Vizitor.Location = New System.Drawing.Point(10, 22)
        Me.Price_Vizitor.Name = "Price_Vizitor"
        Me.Price_Vizitor.Size = New System.Drawing.Size(186, 35)
        Me.Price_Vizitor.TabIndex = 3
        Me.Price_Vizitor.text = "0"
        Me.Price_Vizitor.Value = 0.0R
        Me.Price_Vizitor.z_Price = 0.0R
        Me.Price_Vizitor.z_RedOnly = True
        '
        'Price_Hazine
        '
        Me.Price_Hazine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Price_Hazine.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Hazine.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Hazine.ForeColor = System.Drawing.Color.Brown
        Me.Price_Hazine.IS_Focus_Format = True
        Me.Price_Hazine.IS_NextFocus = True
        Me.Price_Hazine.Location = New System.Drawing.Point(399, 22)
        Me.Price_Hazine.Name = "Price_Hazine"
        Me.Price_Hazine.Size = New System.Drawing.Size(186, 35)
        Me.Price_Hazine.TabIndex = 1
        Me.Price_Hazine.text = "0"
        Me.Price_Hazine.Value = 0.0R
        Me.Price_Hazine.z_Price = 0.0R
        Me.Price_Hazine.z_RedOnly = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.txtTel)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.txtTavasot)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.TxtName)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Location = New System.Drawing.Point(247, 554)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(736, 70)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "مشخصات فروشنده"
        '
        'txtTel
        '
        Me.txtTel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtTel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtTel.Enabled = False
        Me.txtTel.IS_NextFocus = True
        Me.txtTel.IS_No_Clear = False
        Me.txtTel.IS_Number = ESH.Tools.Textbox.Noe_Text.SH_DigitInt
        Me.txtTel.IS_Validate = False
        Me.txtTel.Location = New System.Drawing.Point(11, 28)
        Me.txtTel.MaxLength = 11
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(138, 36)
        Me.txtTel.TabIndex = 5
        Me.txtTel.Value = ""
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(155, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Size = New System.Drawing.Size(45, 29)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "تلفن:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CHB_Mal
        '
        Me.CHB_Mal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CHB_Mal.AutoSize = True
        Me.CHB_Mal.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CHB_Mal.ForeColor = System.Drawing.Color.Maroon
        Me.CHB_Mal.IS_NextFocus = True
        Me.CHB_Mal.Location = New System.Drawing.Point(148, 552)
        Me.CHB_Mal.Name = "CHB_Mal"
        Me.CHB_Mal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CHB_Mal.Size = New System.Drawing.Size(99, 28)
        Me.CHB_Mal.TabIndex = 22
        Me.CHB_Mal.Text = "ارزش افزوده"
        Me.CHB_Mal.UseVisualStyleBackColor = True
        '
        'Price_Mal
        '
        Me.Price_Mal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Price_Mal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Mal.Enabled = False
        Me.Price_Mal.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Mal.IS_Focus_Format = True
        Me.Price_Mal.IS_NextFocus = True
        Me.Price_Mal.Location = New System.Drawing.Point(10, 547)
        Me.Price_Mal.Name = "Price_Mal"
        Me.Price_Mal.Size = New System.Drawing.Size(136, 35)
        Me.Price_Mal.TabIndex = 23
        Me.Price_Mal.text = "0"
        Me.Price_Mal.Value = 0.0R
        Me.Price_Mal.Visible = False
        Me.Price_Mal.z_Price = 0.0R
        Me.Price_Mal.z_RedOnly = False
        '
        'Price_Kala
        '
        Me.Price_Kala.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Price_Kala.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Kala.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Kala.ForeColor = System.Drawing.Color.Blue
        Me.Price_Kala.IS_Focus_Format = True
        Me.Price_Kala.IS_NextFocus = True
        Me.Price_Kala.Location = New System.Drawing.Point(11, 505)
        Me.Price_Kala.Name = "Price_Kala"
        Me.Price_Kala.Size = New System.Drawing.Size(135, 35)
        Me.Price_Kala.TabIndex = 14
        Me.Price_Kala.text = "0"
        Me.Price_Kala.Value = 0.0R
        Me.Price_Kala.z_Price = 0.0R
        Me.Price_Kala.z_RedOnly = True
        '
        'Price_Takhfif
        '
        Me.Price_Takhfif.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Price_Takhfif.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Takhfif.Enabled = False
        Me.Price_Takhfif.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Takhfif.IS_Focus_Format = True
        Me.Price_Takhfif.IS_NextFocus = True
        Me.Price_Takhfif.Location = New System.Drawing.Point(10, 600)
        Me.Price_Takhfif.Name = "Price_Takhfif"
        Me.Price_Takhfif.Size = New System.Drawing.Size(136, 35)
        Me.Price_Takhfif.TabIndex = 12
        Me.Price_Takhfif.text = "0"
        Me.Price_Takhfif.Value = 0.0R
        Me.Price_Takhfif.z_Price = 0.0R
        Me.Price_Takhfif.z_RedOnly = False
        '
        'Price_Mandeh
        '
        Me.Price_Mandeh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Price_Mandeh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Mandeh.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Mandeh.IS_Focus_Format = True
        Me.Price_Mandeh.IS_NextFocus = True
        Me.Price_Mandeh.Location = New System.Drawing.Point(11, 641)
        Me.Price_Mandeh.Name = "Price_Mandeh"
        Me.Price_Mandeh.Size = New System.Drawing.Size(135, 35)
        Me.Price_Mandeh.TabIndex = 16
        Me.Price_Mandeh.text = "0"
        Me.Price_Mandeh.Value = 0.0R
        Me.Price_Mandeh.z_Price = 0.0R
        Me.Price_Mandeh.z_RedOnly = True
        '
        'b_LBL
        '
        Me.b_LBL.AutoSize = True
        Me.b_LBL.BackColor = System.Drawing.Color.Transparent
        Me.b_LBL.Location = New System.Drawing.Point(107, 48)
        Me.b_LBL.Name = "b_LBL"
        Me.b_LBL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.b_LBL.Size = New System.Drawing.Size(122, 29)
        Me.b_LBL.TabIndex = 45
        Me.b_LBL.Text = "برگشت از فاکتور:"
        Me.b_LBL.Visible = False
        '
        'b_TXT
        '
        Me.b_TXT.Enabled = False
        Me.b_TXT.IS_NextFocus = True
        Me.b_TXT.IS_No_Clear = False
        Me.b_TXT.IS_Number = ESH.Tools.Textbox.Noe_Text.SH_String
        Me.b_TXT.IS_Validate = False
        Me.b_TXT.Location = New System.Drawing.Point(12, 44)
        Me.b_TXT.MaxLength = 7
        Me.b_TXT.Name = "b_TXT"
        Me.b_TXT.Size = New System.Drawing.Size(89, 36)
        Me.b_TXT.TabIndex = 46
        Me.b_TXT.Value = ""
        Me.b_TXT.Visible = False
        '
        'lbl_Etebar
        '
        Me.lbl_Etebar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Etebar.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Etebar.ForeColor = System.Drawing.Color.SeaGreen
        Me.lbl_Etebar.Location = New System.Drawing.Point(12, 4)
        Me.lbl_Etebar.Name = "lbl_Etebar"
        Me.lbl_Etebar.Size = New System.Drawing.Size(780, 29)
        Me.lbl_Etebar.TabIndex = 48
        Me.lbl_Etebar.Text = "شماره فاكتور:"
        Me.lbl_Etebar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'User_Info1
        '
        Me.User_Info1.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.User_Info1.Location = New System.Drawing.Point(797, 2)
        Me.User_Info1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.User_Info1.Name = "User_Info1"
        Me.User_Info1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.User_Info1.Size = New System.Drawing.Size(198, 23)
        Me.User_Info1.TabIndex = 47
        '
        'Z_Date1
        '
        Me.Z_Date1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Date1.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date1.Enabled = False
        Me.Z_Date1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date1.IS_NextFocus = True
        Me.Z_Date1.Location = New System.Drawing.Point(564, 44)
        Me.Z_Date1.Name = "Z_Date1"
        Me.Z_Date1.Size = New System.Drawing.Size(147, 36)
        Me.Z_Date1.TabIndex = 3
        Me.Z_Date1.Value = "1387/01/01"
        Me.Z_Date1.Z_IS_No_Roz = False
        Me.Z_Date1.z_IS_No_Sale = True
        '
        'Z_SH_Shobe
        '
        Me.Z_SH_Shobe.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH_Shobe.Location = New System.Drawing.Point(719, 5)
        Me.Z_SH_Shobe.Name = "Z_SH_Shobe"
        Me.Z_SH_Shobe.Size = New System.Drawing.Size(279, 36)
        Me.Z_SH_Shobe.TabIndex = 55
        Me.Z_SH_Shobe.z_Caption = "کد شعبه:"
        Me.Z_SH_Shobe.z_Filde_Name = "S_Shobe"
        Me.Z_SH_Shobe.z_ID = "0"
        Me.Z_SH_Shobe.z_ID_Name = "Code_Shobe"
        Me.Z_SH_Shobe.z_Name_Name = "Name_Shobe"
        Me.Z_SH_Shobe.z_Noe = Z_SH.Ze_Noe_Main.zn_S_Shobe
        Me.Z_SH_Shobe.Z_NoeCode = 0
        Me.Z_SH_Shobe.Z_SQL = Nothing
        '
        'Frm_A_Faktor
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(994, 741)
        Me.Controls.Add(Me.Z_SH_Shobe)
        Me.Controls.Add(Me.lbl_Etebar)
        Me.Controls.Add(Me.User_Info1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.b_LBL)
        Me.Controls.Add(Me.cmbBGN)
        Me.Controls.Add(Me.b_TXT)
        Me.Controls.Add(Me.Price_Mal)
        Me.Controls.Add(Me.DGW)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtSN)
        Me.Controls.Add(Me.GRP)
        Me.Controls.Add(Me.Price_Kala)
        Me.Controls.Add(Me.Price_Takhfif)
        Me.Controls.Add(Me.Price_Mandeh)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtSharh)
        Me.Controls.Add(Me.cmbUser)
        Me.Controls.Add(Me.Z_Date1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.CHB_Mal)
        Me.Controls.Add(Me.Label2)
        Me.DoubleBuffered = True
        Me.Name = "Frm_A_Faktor"
        Me.Text = "حواله انبار"
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GRP.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
