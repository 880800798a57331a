<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_K_V_Check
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
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button
        Me.CmdExit = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Z_SH_Shobe = New Sarresid.Z_SH
        Me.CmdSelect = New System.Windows.Forms.Button
        Me.txtMande = New ESH.Tools.Z_Price
        Me.TxtBes = New ESH.Tools.Z_Price
        Me.TxtBed = New ESH.Tools.Z_Price
        Me.Label3 = New System.Windows.Forms.Label
        Me.txt_Babat = New ESH.Tools.Textbox
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.z_Hazineh = New Sarresid.Z_Select
        Me.Z_Project = New Sarresid.Z_Select
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_Serial = New ESH.Tools.Textbox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txt_Atf = New ESH.Tools.Textbox
        Me.Z_Sandogh = New Sarresid.Z_SH
        Me.Z_Date_TH = New Sarresid.Z_Date
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.ComB_Noe = New ESH.Tools.ComboBox
        Me.Z_Bank = New Sarresid.Z_Select
        Me.Label7 = New System.Windows.Forms.Label
        Me.txt_Hesab = New ESH.Tools.Textbox
        Me.txt_Shobe = New ESH.Tools.Textbox
        Me.Label8 = New System.Windows.Forms.Label
        Me.z_Price1 = New ESH.Tools.Z_Price
        Me.Z_Date_SR = New Sarresid.Z_Date
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtCode = New ESH.Tools.Textbox
        Me.Z_Multi1 = New Sarresid.Z_Multi
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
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
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات ب" & _
                "ر روي بانك اطلاعاتي ذخيره مي شوند")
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
        Me.Label1.Location = New System.Drawing.Point(442, 150)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(47, 29)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "بابت:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Z_SH_Shobe)
        Me.GroupBox1.Controls.Add(Me.CmdSelect)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 555)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(683, 68)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'Z_SH_Shobe
        '
        Me.Z_SH_Shobe.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH_Shobe.Location = New System.Drawing.Point(123, 23)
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
        Me.Z_SH_Shobe.Z_SQL_Anbar = Nothing
        '
        'CmdSelect
        '
        Me.CmdSelect.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSelect.Location = New System.Drawing.Point(534, 24)
        Me.CmdSelect.Name = "CmdSelect"
        Me.CmdSelect.Size = New System.Drawing.Size(36, 35)
        Me.CmdSelect.TabIndex = 5
        Me.CmdSelect.Text = "..."
        Me.CmdSelect.UseVisualStyleBackColor = False
        '
        'txtMande
        '
        Me.txtMande.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMande.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtMande.IS_Focus_Format = True
        Me.txtMande.IS_NextFocus = True
        Me.txtMande.Location = New System.Drawing.Point(119, 530)
        Me.txtMande.Name = "txtMande"
        Me.txtMande.Size = New System.Drawing.Size(135, 35)
        Me.txtMande.TabIndex = 3
        Me.txtMande.text = "0"
        Me.txtMande.Value = 0
        Me.txtMande.z_Price = 0
        Me.txtMande.z_RedOnly = True
        '
        'TxtBes
        '
        Me.TxtBes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBes.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtBes.ForeColor = System.Drawing.Color.Brown
        Me.TxtBes.IS_Focus_Format = True
        Me.TxtBes.IS_NextFocus = True
        Me.TxtBes.Location = New System.Drawing.Point(260, 530)
        Me.TxtBes.Name = "TxtBes"
        Me.TxtBes.Size = New System.Drawing.Size(135, 35)
        Me.TxtBes.TabIndex = 2
        Me.TxtBes.text = "0"
        Me.TxtBes.Value = 0
        Me.TxtBes.z_Price = 0
        Me.TxtBes.z_RedOnly = True
        '
        'TxtBed
        '
        Me.TxtBed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBed.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtBed.ForeColor = System.Drawing.Color.Blue
        Me.TxtBed.IS_Focus_Format = True
        Me.TxtBed.IS_NextFocus = True
        Me.TxtBed.Location = New System.Drawing.Point(401, 530)
        Me.TxtBed.Name = "TxtBed"
        Me.TxtBed.Size = New System.Drawing.Size(135, 35)
        Me.TxtBed.TabIndex = 1
        Me.TxtBed.text = "0"
        Me.TxtBed.Value = 0
        Me.TxtBed.z_Price = 0
        Me.TxtBed.z_RedOnly = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(184, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(72, 29)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "سررسيد:"
        '
        'txt_Babat
        '
        Me.txt_Babat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Babat.IS_NextFocus = True
        Me.txt_Babat.IS_No_Clear = False
        Me.txt_Babat.IS_Number = ESH.Tools.Textbox.Noe_Text.Z_str
        Me.txt_Babat.IS_Validate = False
        Me.txt_Babat.Location = New System.Drawing.Point(8, 146)
        Me.txt_Babat.MaxLength = 60
        Me.txt_Babat.Name = "txt_Babat"
        Me.txt_Babat.Size = New System.Drawing.Size(428, 36)
        Me.txt_Babat.TabIndex = 7
        Me.txt_Babat.Value = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(635, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 29)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "مبلغ:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.z_Hazineh)
        Me.GroupBox2.Controls.Add(Me.Z_Project)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 319)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(683, 60)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'z_Hazineh
        '
        Me.z_Hazineh.BackColor = System.Drawing.Color.Transparent
        Me.z_Hazineh.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.z_Hazineh.Location = New System.Drawing.Point(6, 21)
        Me.z_Hazineh.Name = "z_Hazineh"
        Me.z_Hazineh.Size = New System.Drawing.Size(333, 36)
        Me.z_Hazineh.TabIndex = 1
        Me.z_Hazineh.z_Caption = "مركز هزينه:"
        Me.z_Hazineh.z_Filde_Name = "H_Hazineh"
        Me.z_Hazineh.z_Form_Name = "H_Hazineh"
        Me.z_Hazineh.z_ID = ""
        Me.z_Hazineh.z_ID_Name = "Code_Hz"
        Me.z_Hazineh.z_Name_Name = "Name_Hz"
        Me.z_Hazineh.z_SQL_Filter = Nothing
        Me.z_Hazineh.z_SQL_Select = "Code_Hz as [كد هزينه],Name_Hz as [نام مركز هزينه]"
        '
        'Z_Project
        '
        Me.Z_Project.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Project.BackColor = System.Drawing.Color.Transparent
        Me.Z_Project.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Project.Location = New System.Drawing.Point(358, 21)
        Me.Z_Project.Name = "Z_Project"
        Me.Z_Project.Size = New System.Drawing.Size(318, 36)
        Me.Z_Project.TabIndex = 0
        Me.Z_Project.z_Caption = "پروژه:"
        Me.Z_Project.z_Filde_Name = "H_Project"
        Me.Z_Project.z_Form_Name = "H_Project"
        Me.Z_Project.z_ID = ""
        Me.Z_Project.z_ID_Name = "Code_Pr"
        Me.Z_Project.z_Name_Name = "Name_Pr"
        Me.Z_Project.z_SQL_Filter = Nothing
        Me.Z_Project.z_SQL_Select = "Code_Pr as [كد پروژه],Name_Pr as [نام پروژه]"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(587, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(84, 29)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "سريال چك:"
        '
        'txt_Serial
        '
        Me.txt_Serial.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Serial.IS_NextFocus = True
        Me.txt_Serial.IS_No_Clear = False
        Me.txt_Serial.IS_Number = ESH.Tools.Textbox.Noe_Text.Z_Double
        Me.txt_Serial.IS_Validate = True
        Me.txt_Serial.Location = New System.Drawing.Point(450, 92)
        Me.txt_Serial.MaxLength = 15
        Me.txt_Serial.Name = "txt_Serial"
        Me.txt_Serial.Size = New System.Drawing.Size(135, 36)
        Me.txt_Serial.TabIndex = 3
        Me.txt_Serial.Text = "0"
        Me.txt_Serial.Value = 0L
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.txt_Atf)
        Me.GroupBox3.Controls.Add(Me.Z_Sandogh)
        Me.GroupBox3.Controls.Add(Me.Z_Date_TH)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 243)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(683, 77)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "صندوق دريافت كننده چك"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(89, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(51, 29)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "عطف:"
        '
        'txt_Atf
        '
        Me.txt_Atf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Atf.IS_NextFocus = True
        Me.txt_Atf.IS_No_Clear = False
        Me.txt_Atf.IS_Number = ESH.Tools.Textbox.Noe_Text.Z_str
        Me.txt_Atf.IS_Validate = False
        Me.txt_Atf.Location = New System.Drawing.Point(6, 29)
        Me.txt_Atf.MaxLength = 7
        Me.txt_Atf.Name = "txt_Atf"
        Me.txt_Atf.Size = New System.Drawing.Size(80, 36)
        Me.txt_Atf.TabIndex = 4
        Me.txt_Atf.Value = ""
        '
        'Z_Sandogh
        '
        Me.Z_Sandogh.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sandogh.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sandogh.Location = New System.Drawing.Point(385, 23)
        Me.Z_Sandogh.Name = "Z_Sandogh"
        Me.Z_Sandogh.Size = New System.Drawing.Size(292, 48)
        Me.Z_Sandogh.TabIndex = 0
        Me.Z_Sandogh.z_Caption = "صندوقدار:"
        Me.Z_Sandogh.z_Filde_Name = "K_Sandogh"
        Me.Z_Sandogh.z_ID = "0"
        Me.Z_Sandogh.z_ID_Name = "Code_HS"
        Me.Z_Sandogh.z_Name_Name = "Onvan_HS"
        Me.Z_Sandogh.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_K_Sandogh
        Me.Z_Sandogh.Z_NoeCode = 0
        Me.Z_Sandogh.Z_SQL = Nothing
        Me.Z_Sandogh.Z_SQL_Anbar = Nothing
        '
        'Z_Date_TH
        '
        Me.Z_Date_TH.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date_TH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date_TH.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date_TH.IS_NextFocus = True
        Me.Z_Date_TH.Location = New System.Drawing.Point(148, 30)
        Me.Z_Date_TH.Name = "Z_Date_TH"
        Me.Z_Date_TH.Size = New System.Drawing.Size(153, 35)
        Me.Z_Date_TH.TabIndex = 2
        Me.Z_Date_TH.Value = "1387/01/01"
        Me.Z_Date_TH.Z_IS_No_Roz = False
        Me.Z_Date_TH.z_IS_No_Sale = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(299, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(88, 29)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "تاريخ تحويل:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.ComB_Noe)
        Me.GroupBox4.Controls.Add(Me.Z_Bank)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.txt_Hesab)
        Me.GroupBox4.Controls.Add(Me.txt_Shobe)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.z_Price1)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.txt_Serial)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.Z_Date_SR)
        Me.GroupBox4.Controls.Add(Me.txt_Babat)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 54)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(683, 192)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "مشخصات چك"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(385, 95)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(65, 29)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "نوع چك:"
        '
        'ComB_Noe
        '
        Me.ComB_Noe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComB_Noe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComB_Noe.FormattingEnabled = True
        Me.ComB_Noe.IS_NextFocus = True
        Me.ComB_Noe.Items.AddRange(New Object() {"چك روز", "مدت دار", "انتظامي", "غیر تجاری"})
        Me.ComB_Noe.Location = New System.Drawing.Point(253, 91)
        Me.ComB_Noe.Name = "ComB_Noe"
        Me.ComB_Noe.Size = New System.Drawing.Size(132, 37)
        Me.ComB_Noe.TabIndex = 4
        Me.ComB_Noe.Value = -1
        '
        'Z_Bank
        '
        Me.Z_Bank.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Bank.BackColor = System.Drawing.Color.Transparent
        Me.Z_Bank.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Bank.Location = New System.Drawing.Point(188, 29)
        Me.Z_Bank.Name = "Z_Bank"
        Me.Z_Bank.Size = New System.Drawing.Size(222, 48)
        Me.Z_Bank.TabIndex = 1
        Me.Z_Bank.z_Caption = "بانك:"
        Me.Z_Bank.z_Filde_Name = "K_Bank"
        Me.Z_Bank.z_Form_Name = "K_Bank"
        Me.Z_Bank.z_ID = ""
        Me.Z_Bank.z_ID_Name = "Code_K_Bank"
        Me.Z_Bank.z_Name_Name = "Name_K_Bank"
        Me.Z_Bank.z_SQL_Filter = Nothing
        Me.Z_Bank.z_SQL_Select = "Code_K_Bank as 'كد' , Name_K_Bank as 'عنوان'"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(574, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 29)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "شماره حساب:"
        '
        'txt_Hesab
        '
        Me.txt_Hesab.IS_NextFocus = True
        Me.txt_Hesab.IS_No_Clear = False
        Me.txt_Hesab.IS_Number = ESH.Tools.Textbox.Noe_Text.Z_str
        Me.txt_Hesab.IS_Validate = False
        Me.txt_Hesab.Location = New System.Drawing.Point(416, 35)
        Me.txt_Hesab.MaxLength = 20
        Me.txt_Hesab.Name = "txt_Hesab"
        Me.txt_Hesab.Size = New System.Drawing.Size(152, 36)
        Me.txt_Hesab.TabIndex = 0
        Me.txt_Hesab.Value = ""
        '
        'txt_Shobe
        '
        Me.txt_Shobe.IS_NextFocus = True
        Me.txt_Shobe.IS_No_Clear = False
        Me.txt_Shobe.IS_Number = ESH.Tools.Textbox.Noe_Text.Z_str
        Me.txt_Shobe.IS_Validate = False
        Me.txt_Shobe.Location = New System.Drawing.Point(8, 35)
        Me.txt_Shobe.MaxLength = 50
        Me.txt_Shobe.Name = "txt_Shobe"
        Me.txt_Shobe.Size = New System.Drawing.Size(124, 36)
        Me.txt_Shobe.TabIndex = 2
        Me.txt_Shobe.Value = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(133, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 29)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "شعبه:"
        '
        'z_Price1
        '
        Me.z_Price1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.z_Price1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.z_Price1.IS_Focus_Format = True
        Me.z_Price1.IS_NextFocus = True
        Me.z_Price1.Location = New System.Drawing.Point(495, 146)
        Me.z_Price1.Name = "z_Price1"
        Me.z_Price1.Size = New System.Drawing.Size(140, 36)
        Me.z_Price1.TabIndex = 6
        Me.z_Price1.text = "0"
        Me.z_Price1.Value = 0
        Me.z_Price1.z_Price = 0
        Me.z_Price1.z_RedOnly = False
        '
        'Z_Date_SR
        '
        Me.Z_Date_SR.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date_SR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date_SR.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date_SR.IS_NextFocus = True
        Me.Z_Date_SR.Location = New System.Drawing.Point(8, 93)
        Me.Z_Date_SR.Name = "Z_Date_SR"
        Me.Z_Date_SR.Size = New System.Drawing.Size(173, 35)
        Me.Z_Date_SR.TabIndex = 5
        Me.Z_Date_SR.Value = "1387/01/01"
        Me.Z_Date_SR.Z_IS_No_Roz = False
        Me.Z_Date_SR.z_IS_No_Sale = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(658, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 29)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "کد:"
        '
        'txtCode
        '
        Me.txtCode.IS_NextFocus = True
        Me.txtCode.IS_No_Clear = False
        Me.txtCode.IS_Number = ESH.Tools.Textbox.Noe_Text.Z_Double
        Me.txtCode.IS_Validate = True
        Me.txtCode.Location = New System.Drawing.Point(504, 12)
        Me.txtCode.MaxLength = 20
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(152, 36)
        Me.txtCode.TabIndex = 5
        Me.txtCode.Text = "0"
        Me.txtCode.Value = 0L
        '
        'Z_Multi1
        '
        Me.Z_Multi1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Multi1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Multi1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Multi1.Location = New System.Drawing.Point(12, 382)
        Me.Z_Multi1.Name = "Z_Multi1"
        Me.Z_Multi1.Size = New System.Drawing.Size(683, 150)
        Me.Z_Multi1.TabIndex = 3
        Me.Z_Multi1.z_Filde_Name = "#K_TMP"
        Me.Z_Multi1.z_Noe = Sarresid.Z_Multi.Ze_Noe_KS_Form.kVCheck
        Me.Z_Multi1.z_tmp_Matn = ""
        Me.Z_Multi1.z_tmp_Price = 0
        '
        'Frm_K_V_Check
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(707, 626)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtMande)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.TxtBes)
        Me.Controls.Add(Me.TxtBed)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Z_Multi1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Frm_K_V_Check"
        Me.Text = "ثبت چكهاي دريافتي"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Z_Date_SR As Sarresid.Z_Date
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_Babat As ESH.Tools.Textbox
    Friend WithEvents z_Price1 As ESH.Tools.Z_Price
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents z_Hazineh As Sarresid.Z_Select
    Friend WithEvents Z_Project As Sarresid.Z_Select
    Friend WithEvents txtMande As ESH.Tools.Z_Price
    Friend WithEvents TxtBes As ESH.Tools.Z_Price
    Friend WithEvents TxtBed As ESH.Tools.Z_Price
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Z_Multi1 As Sarresid.Z_Multi
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_Serial As ESH.Tools.Textbox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Z_Sandogh As Sarresid.Z_SH
    Friend WithEvents Z_Date_TH As Sarresid.Z_Date
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_Atf As ESH.Tools.Textbox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Z_Bank As Sarresid.Z_Select
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_Hesab As ESH.Tools.Textbox
    Friend WithEvents txt_Shobe As ESH.Tools.Textbox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComB_Noe As ESH.Tools.ComboBox
    Friend WithEvents CmdSelect As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCode As ESH.Tools.Textbox
    Friend WithEvents Z_SH_Shobe As Sarresid.Z_SH
End Class
