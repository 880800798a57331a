Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_K_Naghd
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
        Me.txtCode = New ESH.Tools.Textbox
        Me.z_Price1 = New ESH.Tools.Z_Price
        Me.Z_SH1 = New Sarresid.Z_SH
        Me.Z_Multi1 = New Sarresid.Z_Multi
        Me.Z_Date_N = New Sarresid.Z_Date
        Me.Z_SH_Shobe = New Sarresid.Z_SH
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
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
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بان" & _
                "ك اطلاعاتي ذخيره مي شوند")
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
        Me.Label1.Location = New System.Drawing.Point(648, 160)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(47, 29)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "بابت:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Z_SH_Shobe)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 468)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(683, 68)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        '
        'txtMande
        '
        Me.txtMande.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMande.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtMande.IS_Focus_Format = True
        Me.txtMande.IS_NextFocus = True
        Me.txtMande.Location = New System.Drawing.Point(121, 442)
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
        Me.TxtBes.Location = New System.Drawing.Point(262, 442)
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
        Me.TxtBed.Location = New System.Drawing.Point(403, 442)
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
        Me.Label3.Location = New System.Drawing.Point(395, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(78, 29)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "تاريخ سند:"
        '
        'txt_Babat
        '
        Me.txt_Babat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Babat.IS_NextFocus = False
        Me.txt_Babat.IS_No_Clear = False
        Me.txt_Babat.IS_Number = ESH.Tools.Textbox.Noe_Text.Matn
        Me.txt_Babat.IS_Validate = False
        Me.txt_Babat.Location = New System.Drawing.Point(12, 156)
        Me.txt_Babat.MaxLength = 60
        Me.txt_Babat.Name = "txt_Babat"
        Me.txt_Babat.Size = New System.Drawing.Size(614, 36)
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
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.z_Hazineh)
        Me.GroupBox2.Controls.Add(Me.Z_Project)
        Me.GroupBox2.Location = New System.Drawing.Point(14, 198)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(683, 72)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        '
        'z_Hazineh
        '
        Me.z_Hazineh.BackColor = System.Drawing.Color.Transparent
        Me.z_Hazineh.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.z_Hazineh.Location = New System.Drawing.Point(6, 27)
        Me.z_Hazineh.Name = "z_Hazineh"
        Me.z_Hazineh.Size = New System.Drawing.Size(332, 39)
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
        Me.Z_Project.Location = New System.Drawing.Point(344, 27)
        Me.Z_Project.Name = "Z_Project"
        Me.Z_Project.Size = New System.Drawing.Size(332, 39)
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
        Me.Label2.Location = New System.Drawing.Point(604, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(93, 29)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "شماره رسيد:"
        '
        'txtCode
        '
        Me.txtCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCode.IS_NextFocus = True
        Me.txtCode.IS_No_Clear = False
        Me.txtCode.IS_Number = ESH.Tools.Textbox.Noe_Text.Matn
        Me.txtCode.IS_Validate = False
        Me.txtCode.Location = New System.Drawing.Point(487, 50)
        Me.txtCode.MaxLength = 7
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(111, 36)
        Me.txtCode.TabIndex = 1
        Me.txtCode.Value = ""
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
        Me.z_Price1.Value = 0
        Me.z_Price1.z_Price = 0
        Me.z_Price1.z_RedOnly = False
        '
        'Z_SH1
        '
        Me.Z_SH1.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_SH1.Location = New System.Drawing.Point(12, 96)
        Me.Z_SH1.Name = "Z_SH1"
        Me.Z_SH1.Size = New System.Drawing.Size(683, 48)
        Me.Z_SH1.TabIndex = 6
        Me.Z_SH1.z_Caption = "صندوقدار:"
        Me.Z_SH1.z_Filde_Name = "K_Sandogh"
        Me.Z_SH1.z_ID = "0"
        Me.Z_SH1.z_ID_Name = "Code_HS"
        Me.Z_SH1.z_Name_Name = "Onvan_HS"
        Me.Z_SH1.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_K_Sandogh
        Me.Z_SH1.Z_NoeCode = 0
        Me.Z_SH1.Z_SQL = Nothing
        '
        'Z_Multi1
        '
        Me.Z_Multi1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Multi1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Multi1.Location = New System.Drawing.Point(14, 276)
        Me.Z_Multi1.Name = "Z_Multi1"
        Me.Z_Multi1.Size = New System.Drawing.Size(683, 168)
        Me.Z_Multi1.TabIndex = 10
        Me.Z_Multi1.z_Filde_Name = "#K_TMP"
        Me.Z_Multi1.z_Noe = Sarresid.Z_Multi.Ze_Noe_KS_Form.kChecks
        Me.Z_Multi1.z_tmp_Matn = ""
        Me.Z_Multi1.z_tmp_Price = 0
        '
        'Z_Date_N
        '
        Me.Z_Date_N.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date_N.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date_N.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date_N.IS_NextFocus = True
        Me.Z_Date_N.Location = New System.Drawing.Point(229, 51)
        Me.Z_Date_N.Name = "Z_Date_N"
        Me.Z_Date_N.Size = New System.Drawing.Size(162, 35)
        Me.Z_Date_N.TabIndex = 3
        Me.Z_Date_N.Value = "1388/01/01"
        Me.Z_Date_N.Z_IS_No_Roz = False
        Me.Z_Date_N.z_IS_No_Sale = True
        '
        'Z_SH_Shobe
        '
        Me.Z_SH_Shobe.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH_Shobe.Location = New System.Drawing.Point(144, 23)
        Me.Z_SH_Shobe.Name = "Z_SH_Shobe"
        Me.Z_SH_Shobe.Size = New System.Drawing.Size(380, 36)
        Me.Z_SH_Shobe.TabIndex = 54
        Me.Z_SH_Shobe.z_Caption = "کد شعبه:"
        Me.Z_SH_Shobe.z_Filde_Name = "S_Shobe"
        Me.Z_SH_Shobe.z_ID = "0"
        Me.Z_SH_Shobe.z_ID_Name = "Code_Shobe"
        Me.Z_SH_Shobe.z_Name_Name = "Name_Shobe"
        Me.Z_SH_Shobe.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_S_Shobe
        Me.Z_SH_Shobe.Z_NoeCode = 0
        Me.Z_SH_Shobe.Z_SQL = Nothing
        '
        'Frm_K_Naghd
        '
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(707, 548)
        Me.Controls.Add(Me.txtMande)
        Me.Controls.Add(Me.Z_SH1)
        Me.Controls.Add(Me.TxtBes)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtBed)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.Z_Multi1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.z_Price1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txt_Babat)
        Me.Controls.Add(Me.Z_Date_N)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Frm_K_Naghd"
        Me.Text = "دريافت و پرداخت نقدي"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Z_Date_N As Sarresid.Z_Date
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
    Friend WithEvents txtCode As ESH.Tools.Textbox
    Friend WithEvents Z_SH1 As Sarresid.Z_SH
    Friend WithEvents Z_SH_Shobe As Sarresid.Z_SH
End Class
