<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_HS_Sabt_New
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
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdHesab = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtSharh = New ESH.Tools.Textbox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Price_Bes = New ESH.Tools.Z_Price()
        Me.Price_Bed = New ESH.Tools.Z_Price()
        Me.Z_Sarfasl1 = New Z_Sarfasl()
        Me.Z_Hesab1 = New Z_Hesab()
        Me.Z_Hazine = New Z_Select()
        Me.Z_Project = New Z_Select()
        Me.cmd_HS = New System.Windows.Forms.Button()
        Me.cmd_S = New System.Windows.Forms.Button()
        Me.Z_Date1 = New Z_Date()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCode = New ESH.Tools.Textbox()
        Me.GRP_Barge = New System.Windows.Forms.GroupBox()
        Me.txtSN = New ESH.Tools.Textbox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GRP_Barge.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdExit
        '
        Me.CmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmdExit.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(9, 28)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 1
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmdSave
        '
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(597, 28)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين ك" & _
                "ليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'ToltHelp
        '
        Me.ToltHelp.AutoPopDelay = 5000
        Me.ToltHelp.InitialDelay = 1000
        Me.ToltHelp.ReshowDelay = 100
        Me.ToltHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'CmdHesab
        '
        Me.CmdHesab.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdHesab.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdHesab.Location = New System.Drawing.Point(13, 48)
        Me.CmdHesab.Name = "CmdHesab"
        Me.CmdHesab.Size = New System.Drawing.Size(54, 31)
        Me.CmdHesab.TabIndex = 11
        Me.CmdHesab.Text = ">>"
        Me.ToltHelp.SetToolTip(Me.CmdHesab, "دفتر حساب")
        Me.CmdHesab.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 382)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(707, 69)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        '
        'txtSharh
        '
        Me.txtSharh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSharh.AutoCompleteCustomSource.AddRange(New String() {"پرداخت نقدي بابت ", "دريافت نقدي بابت"})
        Me.txtSharh.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtSharh.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSharh.IS_NextFocus = True
        Me.txtSharh.IS_No_Clear = False
        Me.txtSharh.IS_Number = CType(0, ESH.Tools.Textbox.Noe_Text)
        Me.txtSharh.IS_Validate = False
        Me.txtSharh.Location = New System.Drawing.Point(13, 222)
        Me.txtSharh.MaxLength = 200
        Me.txtSharh.Name = "txtSharh"
        Me.txtSharh.Size = New System.Drawing.Size(629, 36)
        Me.txtSharh.TabIndex = 4
        Me.txtSharh.Value = ""
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(668, 224)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 29)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "&شرح:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(659, 155)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 29)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "&بدهكار:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(394, 155)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 29)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "بس&تانكار:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(12, 191)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(630, 24)
        Me.Label1.TabIndex = 9
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Price_Bes
        '
        Me.Price_Bes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Bes.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Bes.IS_Big_Price = True
        Me.Price_Bes.IS_Focus_Format = True
        Me.Price_Bes.IS_NextFocus = True
        Me.Price_Bes.Location = New System.Drawing.Point(237, 151)
        Me.Price_Bes.Name = "Price_Bes"
        Me.Price_Bes.Size = New System.Drawing.Size(158, 36)
        Me.Price_Bes.TabIndex = 3
        Me.Price_Bes.text = "0"
        Me.Price_Bes.Value = 0.0R
        Me.Price_Bes.z_Price = 0
        Me.Price_Bes.z_RedOnly = False
        '
        'Price_Bed
        '
        Me.Price_Bed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Bed.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Bed.IS_Big_Price = True
        Me.Price_Bed.IS_Focus_Format = True
        Me.Price_Bed.IS_NextFocus = True
        Me.Price_Bed.Location = New System.Drawing.Point(484, 151)
        Me.Price_Bed.Name = "Price_Bed"
        Me.Price_Bed.Size = New System.Drawing.Size(158, 36)
        Me.Price_Bed.TabIndex = 2
        Me.Price_Bed.text = "0"
        Me.Price_Bed.Value = 0.0R
        Me.Price_Bed.z_Price = 0
        Me.Price_Bed.z_RedOnly = False
        '
        'Z_Sarfasl1
        '
        Me.Z_Sarfasl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Sarfasl1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl1.Location = New System.Drawing.Point(237, 98)
        Me.Z_Sarfasl1.Name = "Z_Sarfasl1"
        Me.Z_Sarfasl1.Size = New System.Drawing.Size(479, 36)
        Me.Z_Sarfasl1.TabIndex = 1
        Me.Z_Sarfasl1.z_Caption = "سرفصل:"
        Me.Z_Sarfasl1.z_ID = CType(0, Long)
        Me.Z_Sarfasl1.z_IsCode_H = True
        Me.Z_Sarfasl1.z_obj_Hesab = Me.Z_Hesab1
        '
        'Z_Hesab1
        '
        Me.Z_Hesab1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Hesab1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hesab1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hesab1.Location = New System.Drawing.Point(69, 48)
        Me.Z_Hesab1.Name = "Z_Hesab1"
        Me.Z_Hesab1.Size = New System.Drawing.Size(656, 31)
        Me.Z_Hesab1.TabIndex = 0
        Me.Z_Hesab1.z_Auto_Complete = True
        Me.Z_Hesab1.z_Caption = "كد حساب:"
        Me.Z_Hesab1.z_ID = ""
        Me.Z_Hesab1.z_IS_EndSelect = True
        '
        'Z_Hazine
        '
        Me.Z_Hazine.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hazine.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hazine.Location = New System.Drawing.Point(13, 273)
        Me.Z_Hazine.Name = "Z_Hazine"
        Me.Z_Hazine.Size = New System.Drawing.Size(345, 39)
        Me.Z_Hazine.TabIndex = 6
        Me.Z_Hazine.z_Caption = "مركز هزينه:"
        Me.Z_Hazine.z_Filde_Name = "H_Hazineh"
        Me.Z_Hazine.z_Form_Name = "H_Hazineh"
        Me.Z_Hazine.z_ID = ""
        Me.Z_Hazine.z_ID_Name = "Code_Hz"
        Me.Z_Hazine.z_Name_Name = "Name_Hz"
        Me.Z_Hazine.z_SQL_Filter = Nothing
        Me.Z_Hazine.z_SQL_Select = "Code_Hz as [كد هزينه],Name_Hz as [نام مركز هزينه]"
        '
        'Z_Project
        '
        Me.Z_Project.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Project.BackColor = System.Drawing.Color.Transparent
        Me.Z_Project.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Project.Location = New System.Drawing.Point(371, 273)
        Me.Z_Project.Name = "Z_Project"
        Me.Z_Project.Size = New System.Drawing.Size(345, 39)
        Me.Z_Project.TabIndex = 5
        Me.Z_Project.z_Caption = "پروژه:      "
        Me.Z_Project.z_Filde_Name = "H_Project"
        Me.Z_Project.z_Form_Name = "H_Project"
        Me.Z_Project.z_ID = ""
        Me.Z_Project.z_ID_Name = "Code_Pr"
        Me.Z_Project.z_Name_Name = "Name_Pr"
        Me.Z_Project.z_SQL_Filter = Nothing
        Me.Z_Project.z_SQL_Select = "Code_Pr as [كد پروژه],Name_Pr as [نام پروژه]"
        '
        'cmd_HS
        '
        Me.cmd_HS.BackColor = System.Drawing.Color.SteelBlue
        Me.cmd_HS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_HS.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmd_HS.Location = New System.Drawing.Point(97, 99)
        Me.cmd_HS.Name = "cmd_HS"
        Me.cmd_HS.Size = New System.Drawing.Size(134, 35)
        Me.cmd_HS.TabIndex = 12
        Me.cmd_HS.Text = "دفتر حساب و سرفصل"
        Me.cmd_HS.UseVisualStyleBackColor = False
        '
        'cmd_S
        '
        Me.cmd_S.BackColor = System.Drawing.Color.SteelBlue
        Me.cmd_S.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_S.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmd_S.Location = New System.Drawing.Point(13, 99)
        Me.cmd_S.Name = "cmd_S"
        Me.cmd_S.Size = New System.Drawing.Size(82, 35)
        Me.cmd_S.TabIndex = 13
        Me.cmd_S.Text = "دفتر حساب"
        Me.cmd_S.UseVisualStyleBackColor = False
        '
        'Z_Date1
        '
        Me.Z_Date1.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date1.IS_NextFocus = True
        Me.Z_Date1.Location = New System.Drawing.Point(228, 25)
        Me.Z_Date1.Name = "Z_Date1"
        Me.Z_Date1.Size = New System.Drawing.Size(168, 35)
        Me.Z_Date1.TabIndex = 1
        Me.Z_Date1.Value = "1387/01/01"
        Me.Z_Date1.Z_IS_No_Roz = False
        Me.Z_Date1.z_IS_No_Sale = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(394, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(81, 29)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "تاريخ برگه:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(607, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(89, 29)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "شماره برگه:"
        '
        'txtCode
        '
        Me.txtCode.IS_NextFocus = True
        Me.txtCode.IS_No_Clear = False
        Me.txtCode.IS_Number = CType(1, ESH.Tools.Textbox.Noe_Text)
        Me.txtCode.IS_Validate = False
        Me.txtCode.Location = New System.Drawing.Point(475, 24)
        Me.txtCode.MaxLength = 7
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(131, 36)
        Me.txtCode.TabIndex = 0
        Me.txtCode.Value = CType(0, Long)
        '
        'GRP_Barge
        '
        Me.GRP_Barge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GRP_Barge.Controls.Add(Me.txtSN)
        Me.GRP_Barge.Controls.Add(Me.Label7)
        Me.GRP_Barge.Controls.Add(Me.txtCode)
        Me.GRP_Barge.Controls.Add(Me.Z_Date1)
        Me.GRP_Barge.Controls.Add(Me.Label6)
        Me.GRP_Barge.Controls.Add(Me.Label2)
        Me.GRP_Barge.Location = New System.Drawing.Point(9, 317)
        Me.GRP_Barge.Name = "GRP_Barge"
        Me.GRP_Barge.Size = New System.Drawing.Size(707, 69)
        Me.GRP_Barge.TabIndex = 7
        Me.GRP_Barge.TabStop = False
        '
        'txtSN
        '
        Me.txtSN.IS_NextFocus = True
        Me.txtSN.IS_No_Clear = False
        Me.txtSN.IS_Number = CType(0, ESH.Tools.Textbox.Noe_Text)
        Me.txtSN.IS_Validate = False
        Me.txtSN.Location = New System.Drawing.Point(9, 24)
        Me.txtSN.MaxLength = 15
        Me.txtSN.Name = "txtSN"
        Me.txtSN.Size = New System.Drawing.Size(161, 36)
        Me.txtSN.TabIndex = 2
        Me.txtSN.Value = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(171, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(56, 29)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "سریال:"
        '
        'Frm_HS_Sabt_New
        '
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(721, 463)
        Me.Controls.Add(Me.GRP_Barge)
        Me.Controls.Add(Me.cmd_S)
        Me.Controls.Add(Me.cmd_HS)
        Me.Controls.Add(Me.CmdHesab)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Price_Bes)
        Me.Controls.Add(Me.Price_Bed)
        Me.Controls.Add(Me.Z_Sarfasl1)
        Me.Controls.Add(Me.txtSharh)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Z_Hazine)
        Me.Controls.Add(Me.Z_Project)
        Me.Controls.Add(Me.Z_Hesab1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Frm_HS_Sabt_New"
        Me.Text = "ثبت جديد"
        Me.GroupBox1.ResumeLayout(False)
        Me.GRP_Barge.ResumeLayout(False)
        Me.GRP_Barge.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Z_Hesab1 As Z_Hesab
    Friend WithEvents Z_Project As Z_Select
    Friend WithEvents Z_Hazine As Z_Select
    Friend WithEvents txtSharh As ESH.Tools.Textbox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Z_Sarfasl1 As Z_Sarfasl
    Friend WithEvents Price_Bed As ESH.Tools.Z_Price
    Friend WithEvents Price_Bes As ESH.Tools.Z_Price
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmdHesab As System.Windows.Forms.Button
    Friend WithEvents cmd_HS As System.Windows.Forms.Button
    Friend WithEvents cmd_S As System.Windows.Forms.Button
    Friend WithEvents Z_Date1 As Z_Date
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCode As ESH.Tools.Textbox
    Friend WithEvents GRP_Barge As System.Windows.Forms.GroupBox
    Friend WithEvents txtSN As ESH.Tools.Textbox
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
