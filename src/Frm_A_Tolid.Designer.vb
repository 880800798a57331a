<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_A_Tolid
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.CmdExit = New System.Windows.Forms.Button
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSEdit = New System.Windows.Forms.Button
        Me.CmdNew = New System.Windows.Forms.Button
        Me.CmdSDelete = New System.Windows.Forms.Button
        Me.CmdSave = New System.Windows.Forms.Button
        Me.CmdSNew = New System.Windows.Forms.Button
        Me.DGW = New System.Windows.Forms.DataGridView
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TMI_New = New System.Windows.Forms.ToolStripMenuItem
        Me.TMI_Edit = New System.Windows.Forms.ToolStripMenuItem
        Me.TMI_Delet = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.TMI_RPT_Kartex = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Z_SH_Shobe = New Sarresid.Z_SH
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCode = New ESH.Tools.Textbox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtSharh = New ESH.Tools.Textbox
        Me.cmbUser = New ESH.Tools.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.GRP = New System.Windows.Forms.GroupBox
        Me.txtNUM = New ESH.Tools.Textbox
        Me.lbl = New System.Windows.Forms.Label
        Me.lblVahed = New System.Windows.Forms.Label
        Me.Z_S_Kala = New Sarresid.Z_SH
        Me.Z_S_Hazine = New Sarresid.Z_Select
        Me.Z_S_Project = New Sarresid.Z_Select
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtSN = New ESH.Tools.Textbox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmd_Formula = New System.Windows.Forms.Button
        Me.Z_S_Anbar = New Sarresid.Z_SH
        Me.Z_Date1 = New Sarresid.Z_Date
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GRP.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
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
        Me.CmdSEdit.Location = New System.Drawing.Point(221, 23)
        Me.CmdSEdit.Name = "CmdSEdit"
        Me.CmdSEdit.Size = New System.Drawing.Size(102, 35)
        Me.CmdSEdit.TabIndex = 3
        Me.CmdSEdit.Text = "اصلاح ثبت"
        Me.ToltHelp.SetToolTip(Me.CmdSEdit, "(Ctrl + E)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اصلاح اطلاعات انتخاب شده" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "نكته:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "در صورتي كه داده مورد نظر شما در جاي ديگري مورد " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اس" & _
                "تفاده قرار گرفته باشد كد آن قابل اصلاح " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "نمي باشد و پيغام خطا داده مي شود.")
        Me.CmdSEdit.UseVisualStyleBackColor = False
        '
        'CmdNew
        '
        Me.CmdNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdNew.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdNew.Location = New System.Drawing.Point(757, 23)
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
        Me.CmdSDelete.Location = New System.Drawing.Point(112, 23)
        Me.CmdSDelete.Name = "CmdSDelete"
        Me.CmdSDelete.Size = New System.Drawing.Size(102, 35)
        Me.CmdSDelete.TabIndex = 4
        Me.CmdSDelete.Text = "حذف ثبت"
        Me.ToltHelp.SetToolTip(Me.CmdSDelete, "(Ctrl + D)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "حذف اطلاعات انتخاب شده" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "نكته:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "در صورتي كه داده مورد نظر شما در جاي ديگري مورد " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "استفاده قرار گرفته باشد قابل حذف نمي" & _
                " باشد و پيغام " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "خطا داده مي شود.")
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
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي " & _
                "بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'CmdSNew
        '
        Me.CmdSNew.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSNew.Enabled = False
        Me.CmdSNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSNew.Location = New System.Drawing.Point(330, 23)
        Me.CmdSNew.Name = "CmdSNew"
        Me.CmdSNew.Size = New System.Drawing.Size(102, 35)
        Me.CmdSNew.TabIndex = 2
        Me.CmdSNew.Text = "ثبت جديد"
        Me.ToltHelp.SetToolTip(Me.CmdSNew, "(Ctrl + N)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اضافه كردن اطلاعات جديد ")
        Me.CmdSNew.UseVisualStyleBackColor = False
        '
        'DGW
        '
        Me.DGW.AllowDrop = True
        Me.DGW.AllowUserToAddRows = False
        Me.DGW.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Azure
        Me.DGW.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGW.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.DGW.ColumnHeadersHeight = 35
        Me.DGW.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGW.ContextMenuStrip = Me.CMS
        Me.DGW.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGW.Enabled = False
        Me.DGW.Location = New System.Drawing.Point(11, 160)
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
        Me.CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TMI_New, Me.TMI_Edit, Me.TMI_Delet, Me.ToolStripSeparator3, Me.TMI_RPT_Kartex})
        Me.CMS.Name = "CMS"
        Me.CMS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CMS.Size = New System.Drawing.Size(133, 98)
        '
        'TMI_New
        '
        Me.TMI_New.Name = "TMI_New"
        Me.TMI_New.Size = New System.Drawing.Size(132, 22)
        Me.TMI_New.Text = "ثبت جديد"
        '
        'TMI_Edit
        '
        Me.TMI_Edit.Name = "TMI_Edit"
        Me.TMI_Edit.Size = New System.Drawing.Size(132, 22)
        Me.TMI_Edit.Text = "اصلاح ثبت"
        '
        'TMI_Delet
        '
        Me.TMI_Delet.Name = "TMI_Delet"
        Me.TMI_Delet.Size = New System.Drawing.Size(132, 22)
        Me.TMI_Delet.Text = "حذف ثبت"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(129, 6)
        '
        'TMI_RPT_Kartex
        '
        Me.TMI_RPT_Kartex.Name = "TMI_RPT_Kartex"
        Me.TMI_RPT_Kartex.Size = New System.Drawing.Size(132, 22)
        Me.TMI_RPT_Kartex.Text = "كاردكس كالا"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Z_SH_Shobe)
        Me.GroupBox1.Controls.Add(Me.CmdSNew)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Controls.Add(Me.CmdSDelete)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdNew)
        Me.GroupBox1.Controls.Add(Me.CmdSEdit)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 575)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(972, 68)
        Me.GroupBox1.TabIndex = 21
        Me.GroupBox1.TabStop = False
        '
        'Z_SH_Shobe
        '
        Me.Z_SH_Shobe.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH_Shobe.Location = New System.Drawing.Point(438, 22)
        Me.Z_SH_Shobe.Name = "Z_SH_Shobe"
        Me.Z_SH_Shobe.Size = New System.Drawing.Size(305, 36)
        Me.Z_SH_Shobe.TabIndex = 55
        Me.Z_SH_Shobe.z_Caption = "کد شعبه:"
        Me.Z_SH_Shobe.z_Filde_Name = "S_Shobe"
        Me.Z_SH_Shobe.z_ID = "0"
        Me.Z_SH_Shobe.z_ID_Name = "Code_Shobe"
        Me.Z_SH_Shobe.z_Name_Name = "Name_Shobe"
        Me.Z_SH_Shobe.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_S_Shobe
        Me.Z_SH_Shobe.Z_NoeCode = CType(0, Long)
        Me.Z_SH_Shobe.Z_SQL = Nothing
        Me.Z_SH_Shobe.Z_SQL_Anbar = Nothing
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(888, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(89, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "شماره برگه:"
        '
        'txtCode
        '
        Me.txtCode.Enabled = False
        Me.txtCode.IS_NextFocus = True
        Me.txtCode.IS_No_Clear = False
        Me.txtCode.IS_Number = ESH.Tools.Textbox.Noe_Text.Int
        Me.txtCode.IS_Validate = False
        Me.txtCode.Location = New System.Drawing.Point(795, 44)
        Me.txtCode.MaxLength = 7
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(91, 36)
        Me.txtCode.TabIndex = 1
        Me.txtCode.Value = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(742, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(47, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "تاريخ:"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(657, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(76, 29)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "توضيحات:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.txtSharh.IS_Number = ESH.Tools.Textbox.Noe_Text.Int
        Me.txtSharh.IS_Validate = False
        Me.txtSharh.Location = New System.Drawing.Point(111, 27)
        Me.txtSharh.MaxLength = 100
        Me.txtSharh.Name = "txtSharh"
        Me.txtSharh.Size = New System.Drawing.Size(540, 36)
        Me.txtSharh.TabIndex = 20
        Me.txtSharh.Value = ""
        '
        'cmbUser
        '
        Me.cmbUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUser.Enabled = False
        Me.cmbUser.FormattingEnabled = True
        Me.cmbUser.IS_NextFocus = True
        Me.cmbUser.Items.AddRange(New Object() {"مانده بدهكار", "مانده بستانكار", "مانده بدهكار و بستانكار"})
        Me.cmbUser.Location = New System.Drawing.Point(746, 27)
        Me.cmbUser.Name = "cmbUser"
        Me.cmbUser.Size = New System.Drawing.Size(129, 37)
        Me.cmbUser.TabIndex = 18
        Me.cmbUser.Value = -1
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(876, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(89, 29)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "قفل كاربري:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GRP
        '
        Me.GRP.Controls.Add(Me.txtNUM)
        Me.GRP.Controls.Add(Me.lbl)
        Me.GRP.Controls.Add(Me.lblVahed)
        Me.GRP.Controls.Add(Me.Z_S_Kala)
        Me.GRP.Controls.Add(Me.Z_S_Hazine)
        Me.GRP.Controls.Add(Me.Z_S_Project)
        Me.GRP.Location = New System.Drawing.Point(11, 81)
        Me.GRP.Name = "GRP"
        Me.GRP.Size = New System.Drawing.Size(970, 70)
        Me.GRP.TabIndex = 7
        Me.GRP.TabStop = False
        Me.GRP.Text = "ماده توليد شده"
        '
        'txtNUM
        '
        Me.txtNUM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNUM.Enabled = False
        Me.txtNUM.IS_NextFocus = True
        Me.txtNUM.IS_No_Clear = False
        Me.txtNUM.IS_Number = ESH.Tools.Textbox.Noe_Text.Int
        Me.txtNUM.IS_Validate = False
        Me.txtNUM.Location = New System.Drawing.Point(400, 28)
        Me.txtNUM.MaxLength = 6
        Me.txtNUM.Name = "txtNUM"
        Me.txtNUM.Size = New System.Drawing.Size(108, 36)
        Me.txtNUM.TabIndex = 6
        Me.txtNUM.Value = ""
        '
        'lbl
        '
        Me.lbl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl.AutoSize = True
        Me.lbl.BackColor = System.Drawing.Color.Transparent
        Me.lbl.Location = New System.Drawing.Point(514, 32)
        Me.lbl.Name = "lbl"
        Me.lbl.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl.Size = New System.Drawing.Size(52, 29)
        Me.lbl.TabIndex = 5
        Me.lbl.Text = "مقدار:"
        '
        'lblVahed
        '
        Me.lblVahed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVahed.AutoSize = True
        Me.lblVahed.BackColor = System.Drawing.Color.Transparent
        Me.lblVahed.ForeColor = System.Drawing.Color.DarkOrchid
        Me.lblVahed.Location = New System.Drawing.Point(330, 32)
        Me.lblVahed.Name = "lblVahed"
        Me.lblVahed.Size = New System.Drawing.Size(64, 29)
        Me.lblVahed.TabIndex = 7
        Me.lblVahed.Text = "كيلوگرم"
        '
        'Z_S_Kala
        '
        Me.Z_S_Kala.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_S_Kala.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Kala.Enabled = False
        Me.Z_S_Kala.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Kala.Location = New System.Drawing.Point(576, 28)
        Me.Z_S_Kala.Name = "Z_S_Kala"
        Me.Z_S_Kala.Size = New System.Drawing.Size(388, 37)
        Me.Z_S_Kala.TabIndex = 4
        Me.Z_S_Kala.z_Caption = "كالا:"
        Me.Z_S_Kala.z_Filde_Name = "A_T_Kala"
        Me.Z_S_Kala.z_ID = "0"
        Me.Z_S_Kala.z_ID_Name = "Code_K"
        Me.Z_S_Kala.z_Name_Name = "Name_K"
        Me.Z_S_Kala.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_A_T_Kala
        Me.Z_S_Kala.Z_NoeCode = CType(0, Long)
        Me.Z_S_Kala.Z_SQL = Nothing
        Me.Z_S_Kala.Z_SQL_Anbar = Nothing
        '
        'Z_S_Hazine
        '
        Me.Z_S_Hazine.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Hazine.Enabled = False
        Me.Z_S_Hazine.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Hazine.Location = New System.Drawing.Point(6, 29)
        Me.Z_S_Hazine.Name = "Z_S_Hazine"
        Me.Z_S_Hazine.Size = New System.Drawing.Size(171, 36)
        Me.Z_S_Hazine.TabIndex = 3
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
        Me.Z_S_Project.TabIndex = 2
        Me.Z_S_Project.z_Caption = "پروژه:"
        Me.Z_S_Project.z_Filde_Name = "H_Project"
        Me.Z_S_Project.z_Form_Name = "H_Project"
        Me.Z_S_Project.z_ID = ""
        Me.Z_S_Project.z_ID_Name = "Code_Pr"
        Me.Z_S_Project.z_Name_Name = "Name_Pr"
        Me.Z_S_Project.z_SQL_Filter = Nothing
        Me.Z_S_Project.z_SQL_Select = "Code_Pr as [كد پروژه],Name_Pr as [نام پروژه]"
        '
        'Label4
        '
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
        Me.txtSN.Enabled = False
        Me.txtSN.IS_NextFocus = True
        Me.txtSN.IS_No_Clear = False
        Me.txtSN.IS_Number = ESH.Tools.Textbox.Noe_Text.Int
        Me.txtSN.IS_Validate = False
        Me.txtSN.Location = New System.Drawing.Point(411, 44)
        Me.txtSN.MaxLength = 7
        Me.txtSN.Name = "txtSN"
        Me.txtSN.Size = New System.Drawing.Size(91, 36)
        Me.txtSN.TabIndex = 5
        Me.txtSN.Value = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.cmd_Formula)
        Me.GroupBox2.Controls.Add(Me.cmbUser)
        Me.GroupBox2.Controls.Add(Me.txtSharh)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 510)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(970, 70)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        '
        'cmd_Formula
        '
        Me.cmd_Formula.BackColor = System.Drawing.Color.SteelBlue
        Me.cmd_Formula.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Formula.Location = New System.Drawing.Point(6, 27)
        Me.cmd_Formula.Name = "cmd_Formula"
        Me.cmd_Formula.Size = New System.Drawing.Size(102, 35)
        Me.cmd_Formula.TabIndex = 56
        Me.cmd_Formula.Text = "فرمول تول?د"
        Me.cmd_Formula.UseVisualStyleBackColor = False
        '
        'Z_S_Anbar
        '
        Me.Z_S_Anbar.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Anbar.Enabled = False
        Me.Z_S_Anbar.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Anbar.Location = New System.Drawing.Point(11, 44)
        Me.Z_S_Anbar.Name = "Z_S_Anbar"
        Me.Z_S_Anbar.Size = New System.Drawing.Size(394, 36)
        Me.Z_S_Anbar.TabIndex = 6
        Me.Z_S_Anbar.z_Caption = "انبار كالا:"
        Me.Z_S_Anbar.z_Filde_Name = "A_T_Anbar"
        Me.Z_S_Anbar.z_ID = "0"
        Me.Z_S_Anbar.z_ID_Name = "Code_AN"
        Me.Z_S_Anbar.z_Name_Name = "Name_AN"
        Me.Z_S_Anbar.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_A_T_Anbar
        Me.Z_S_Anbar.Z_NoeCode = CType(0, Long)
        Me.Z_S_Anbar.Z_SQL = Nothing
        Me.Z_S_Anbar.Z_SQL_Anbar = Nothing
        '
        'Z_Date1
        '
        Me.Z_Date1.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date1.Enabled = False
        Me.Z_Date1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date1.IS_NextFocus = True
        Me.Z_Date1.Location = New System.Drawing.Point(570, 44)
        Me.Z_Date1.Name = "Z_Date1"
        Me.Z_Date1.Size = New System.Drawing.Size(170, 36)
        Me.Z_Date1.TabIndex = 3
        Me.Z_Date1.Value = "1387/01/01"
        Me.Z_Date1.Z_IS_No_Roz = False
        Me.Z_Date1.z_IS_No_Sale = True
        '
        'Frm_A_Tolid
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(994, 647)
        Me.Controls.Add(Me.DGW)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Z_S_Anbar)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtSN)
        Me.Controls.Add(Me.GRP)
        Me.Controls.Add(Me.Z_Date1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.Name = "Frm_A_Tolid"
        Me.Text = "حواله انبار"
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GRP.ResumeLayout(False)
        Me.GRP.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents CmdSEdit As System.Windows.Forms.Button
    Friend WithEvents CmdNew As System.Windows.Forms.Button
    Friend WithEvents CmdSDelete As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdSNew As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCode As ESH.Tools.Textbox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Z_Date1 As Sarresid.Z_Date
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSharh As ESH.Tools.Textbox
    Friend WithEvents cmbUser As ESH.Tools.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents DGW As System.Windows.Forms.DataGridView
    Friend WithEvents CMS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TMI_New As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMI_Edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMI_Delet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TMI_RPT_Kartex As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Z_S_Hazine As Sarresid.Z_Select
    Friend WithEvents Z_S_Project As Sarresid.Z_Select
    Friend WithEvents GRP As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSN As ESH.Tools.Textbox
    Friend WithEvents Z_S_Anbar As Sarresid.Z_SH
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Z_S_Kala As Sarresid.Z_SH
    Friend WithEvents txtNUM As ESH.Tools.Textbox
    Friend WithEvents lbl As System.Windows.Forms.Label
    Friend WithEvents lblVahed As System.Windows.Forms.Label
    Friend WithEvents Z_SH_Shobe As Z_SH
    Friend WithEvents cmd_Formula As System.Windows.Forms.Button
End Class
