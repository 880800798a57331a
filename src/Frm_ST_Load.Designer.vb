<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ST_Load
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ST_Load))
        Me.TextBox1 = New ESH.Tools.Textbox()
        Me.TextBox2 = New ESH.Tools.Textbox()
        Me.TextBox3 = New ESH.Tools.Textbox()
        Me.TextBox4 = New ESH.Tools.Textbox()
        Me.TextBox5 = New ESH.Tools.Textbox()
        Me.txt_SP_Rialy = New ESH.Tools.Textbox()
        Me.txt_A_Mojody = New ESH.Tools.Textbox()
        Me.A_Mojody_List = New ESH.Tools.Textbox()
        Me.txt_V_TmpRialy = New ESH.Tools.Textbox()
        Me.txt_SP_Conver_Hesab = New ESH.Tools.Textbox()
        Me.A_MinRate = New ESH.Tools.Textbox()
        Me.Get_AH_Dah = New ESH.Tools.Textbox()
        Me.txt_SP_Conver_Sarfasl = New ESH.Tools.Textbox()
        Me.txtMinRate_Forosh_New = New ESH.Tools.Textbox()
        Me.txt_SP_Conver_HS = New ESH.Tools.Textbox()
        Me.txt_New_Doreh = New ESH.Tools.Textbox()
        Me.A_Mojody_List_TB = New ESH.Tools.Textbox()
        Me.A_MinRate_Forosh_TB = New ESH.Tools.Textbox()
        Me.txt_FN_Horof = New ESH.Tools.Textbox()
        Me.txt_Get_A_Price = New ESH.Tools.Textbox()
        Me.TXT_PR_Forosh_Kharid = New ESH.Tools.Textbox()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox1.IS_NextFocus = True
        Me.TextBox1.IS_No_Clear = False
        Me.TextBox1.IS_Number = ESH.Tools.Textbox.Noe_Text.Text
        Me.TextBox1.IS_Validate = False
        Me.TextBox1.Location = New System.Drawing.Point(12, 27)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox1.Size = New System.Drawing.Size(485, 21)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Text = resources.GetString("TextBox1.Text")
        Me.TextBox1.Value = resources.GetString("TextBox1.Value")
        Me.TextBox1.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox2.IS_NextFocus = True
        Me.TextBox2.IS_No_Clear = False
        Me.TextBox2.IS_Number = ESH.Tools.Textbox.Noe_Text.Text
        Me.TextBox2.IS_Validate = False
        Me.TextBox2.Location = New System.Drawing.Point(12, 54)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox2.Size = New System.Drawing.Size(485, 21)
        Me.TextBox2.TabIndex = 1
        Me.TextBox2.Text = resources.GetString("TextBox2.Text")
        Me.TextBox2.Value = resources.GetString("TextBox2.Value")
        Me.TextBox2.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox3.IS_NextFocus = True
        Me.TextBox3.IS_No_Clear = False
        Me.TextBox3.IS_Number = ESH.Tools.Textbox.Noe_Text.Text
        Me.TextBox3.IS_Validate = False
        Me.TextBox3.Location = New System.Drawing.Point(12, 81)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox3.Size = New System.Drawing.Size(485, 21)
        Me.TextBox3.TabIndex = 2
        Me.TextBox3.Text = resources.GetString("TextBox3.Text")
        Me.TextBox3.Value = resources.GetString("TextBox3.Value")
        Me.TextBox3.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox4.IS_NextFocus = True
        Me.TextBox4.IS_No_Clear = False
        Me.TextBox4.IS_Number = ESH.Tools.Textbox.Noe_Text.Text
        Me.TextBox4.IS_Validate = False
        Me.TextBox4.Location = New System.Drawing.Point(12, 108)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox4.Size = New System.Drawing.Size(485, 21)
        Me.TextBox4.TabIndex = 3
        Me.TextBox4.Text = resources.GetString("TextBox4.Text")
        Me.TextBox4.Value = resources.GetString("TextBox4.Value")
        Me.TextBox4.Visible = False
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TextBox5.IS_NextFocus = True
        Me.TextBox5.IS_No_Clear = False
        Me.TextBox5.IS_Number = ESH.Tools.Textbox.Noe_Text.Text
        Me.TextBox5.IS_Validate = False
        Me.TextBox5.Location = New System.Drawing.Point(12, 135)
        Me.TextBox5.Multiline = True
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox5.Size = New System.Drawing.Size(485, 21)
        Me.TextBox5.TabIndex = 4
        Me.TextBox5.Text = resources.GetString("TextBox5.Text")
        Me.TextBox5.Value = resources.GetString("TextBox5.Value")
        Me.TextBox5.Visible = False
        '
        'txt_SP_Rialy
        '
        Me.txt_SP_Rialy.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_SP_Rialy.IS_NextFocus = True
        Me.txt_SP_Rialy.IS_No_Clear = False
        Me.txt_SP_Rialy.IS_Number = ESH.Tools.Textbox.Noe_Text.Text
        Me.txt_SP_Rialy.IS_Validate = False
        Me.txt_SP_Rialy.Location = New System.Drawing.Point(12, 162)
        Me.txt_SP_Rialy.Multiline = True
        Me.txt_SP_Rialy.Name = "txt_SP_Rialy"
        Me.txt_SP_Rialy.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_SP_Rialy.Size = New System.Drawing.Size(485, 21)
        Me.txt_SP_Rialy.TabIndex = 5
        Me.txt_SP_Rialy.Text = resources.GetString("txt_SP_Rialy.Text")
        Me.txt_SP_Rialy.Value = resources.GetString("txt_SP_Rialy.Value")
        Me.txt_SP_Rialy.Visible = False
        '
        'txt_A_Mojody
        '
        Me.txt_A_Mojody.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_A_Mojody.IS_NextFocus = True
        Me.txt_A_Mojody.IS_No_Clear = False
        Me.txt_A_Mojody.IS_Number = ESH.Tools.Textbox.Noe_Text.Text
        Me.txt_A_Mojody.IS_Validate = False
        Me.txt_A_Mojody.Location = New System.Drawing.Point(12, 189)
        Me.txt_A_Mojody.Multiline = True
        Me.txt_A_Mojody.Name = "txt_A_Mojody"
        Me.txt_A_Mojody.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_A_Mojody.Size = New System.Drawing.Size(485, 21)
        Me.txt_A_Mojody.TabIndex = 6
        Me.txt_A_Mojody.Text = resources.GetString("txt_A_Mojody.Text")
        Me.txt_A_Mojody.Value = resources.GetString("txt_A_Mojody.Value")
        Me.txt_A_Mojody.Visible = False
        '
        'A_Mojody_List
        '
        Me.A_Mojody_List.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.A_Mojody_List.IS_NextFocus = True
        Me.A_Mojody_List.IS_No_Clear = False
        Me.A_Mojody_List.IS_Number = ESH.Tools.Textbox.Noe_Text.Text
        Me.A_Mojody_List.IS_Validate = False
        Me.A_Mojody_List.Location = New System.Drawing.Point(12, 216)
        Me.A_Mojody_List.Multiline = True
        Me.A_Mojody_List.Name = "A_Mojody_List"
        Me.A_Mojody_List.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.A_Mojody_List.Size = New System.Drawing.Size(485, 21)
        Me.A_Mojody_List.TabIndex = 7
        Me.A_Mojody_List.Text = resources.GetString("A_Mojody_List.Text")
        Me.A_Mojody_List.Value = resources.GetString("A_Mojody_List.Value")
        Me.A_Mojody_List.Visible = False
        '
        'txt_V_TmpRialy
        '
        Me.txt_V_TmpRialy.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_V_TmpRialy.IS_NextFocus = True
        Me.txt_V_TmpRialy.IS_No_Clear = False
        Me.txt_V_TmpRialy.IS_Number = ESH.Tools.Textbox.Noe_Text.Text
        Me.txt_V_TmpRialy.IS_Validate = False
        Me.txt_V_TmpRialy.Location = New System.Drawing.Point(12, 243)
        Me.txt_V_TmpRialy.Multiline = True
        Me.txt_V_TmpRialy.Name = "txt_V_TmpRialy"
        Me.txt_V_TmpRialy.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_V_TmpRialy.Size = New System.Drawing.Size(485, 21)
        Me.txt_V_TmpRialy.TabIndex = 8
        Me.txt_V_TmpRialy.Text = resources.GetString("txt_V_TmpRialy.Text")
        Me.txt_V_TmpRialy.Value = resources.GetString("txt_V_TmpRialy.Value")
        Me.txt_V_TmpRialy.Visible = False
        '
        'txt_SP_Conver_Hesab
        '
        Me.txt_SP_Conver_Hesab.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_SP_Conver_Hesab.IS_NextFocus = True
        Me.txt_SP_Conver_Hesab.IS_No_Clear = False
        Me.txt_SP_Conver_Hesab.IS_Number = ESH.Tools.Textbox.Noe_Text.Text
        Me.txt_SP_Conver_Hesab.IS_Validate = False
        Me.txt_SP_Conver_Hesab.Location = New System.Drawing.Point(12, 270)
        Me.txt_SP_Conver_Hesab.Multiline = True
        Me.txt_SP_Conver_Hesab.Name = "txt_SP_Conver_Hesab"
        Me.txt_SP_Conver_Hesab.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_SP_Conver_Hesab.Size = New System.Drawing.Size(485, 21)
        Me.txt_SP_Conver_Hesab.TabIndex = 9
        Me.txt_SP_Conver_Hesab.Text = resources.GetString("txt_SP_Conver_Hesab.Text")
        Me.txt_SP_Conver_Hesab.Value = resources.GetString("txt_SP_Conver_Hesab.Value")
        Me.txt_SP_Conver_Hesab.Visible = False
        '
        'A_MinRate
        '
        Me.A_MinRate.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.A_MinRate.IS_NextFocus = True
        Me.A_MinRate.IS_No_Clear = False
        Me.A_MinRate.IS_Number = ESH.Tools.Textbox.Noe_Text.Text
        Me.A_MinRate.IS_Validate = False
        Me.A_MinRate.Location = New System.Drawing.Point(12, 297)
        Me.A_MinRate.Multiline = True
        Me.A_MinRate.Name = "A_MinRate"
        Me.A_MinRate.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.A_MinRate.Size = New System.Drawing.Size(485, 21)
        Me.A_MinRate.TabIndex = 10
        Me.A_MinRate.Text = resources.GetString("A_MinRate.Text")
        Me.A_MinRate.Value = resources.GetString("A_MinRate.Value")
        Me.A_MinRate.Visible = False
        '
        'Get_AH_Dah
        '
        Me.Get_AH_Dah.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Get_AH_Dah.IS_NextFocus = True
        Me.Get_AH_Dah.IS_No_Clear = False
        Me.Get_AH_Dah.IS_Number = ESH.Tools.Textbox.Noe_Text.Text
        Me.Get_AH_Dah.IS_Validate = False
        Me.Get_AH_Dah.Location = New System.Drawing.Point(12, 324)
        Me.Get_AH_Dah.Multiline = True
        Me.Get_AH_Dah.Name = "Get_AH_Dah"
        Me.Get_AH_Dah.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.Get_AH_Dah.Size = New System.Drawing.Size(485, 21)
        Me.Get_AH_Dah.TabIndex = 11
        Me.Get_AH_Dah.Text = resources.GetString("Get_AH_Dah.Text")
        Me.Get_AH_Dah.Value = resources.GetString("Get_AH_Dah.Value")
        Me.Get_AH_Dah.Visible = False
        '
        'txt_SP_Conver_Sarfasl
        '
        Me.txt_SP_Conver_Sarfasl.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_SP_Conver_Sarfasl.IS_NextFocus = True
        Me.txt_SP_Conver_Sarfasl.IS_No_Clear = False
        Me.txt_SP_Conver_Sarfasl.IS_Number = ESH.Tools.Textbox.Noe_Text.Text
        Me.txt_SP_Conver_Sarfasl.IS_Validate = False
        Me.txt_SP_Conver_Sarfasl.Location = New System.Drawing.Point(12, 351)
        Me.txt_SP_Conver_Sarfasl.Multiline = True
        Me.txt_SP_Conver_Sarfasl.Name = "txt_SP_Conver_Sarfasl"
        Me.txt_SP_Conver_Sarfasl.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_SP_Conver_Sarfasl.Size = New System.Drawing.Size(485, 21)
        Me.txt_SP_Conver_Sarfasl.TabIndex = 12
        Me.txt_SP_Conver_Sarfasl.Text = resources.GetString("txt_SP_Conver_Sarfasl.Text")
        Me.txt_SP_Conver_Sarfasl.Value = resources.GetString("txt_SP_Conver_Sarfasl.Value")
        Me.txt_SP_Conver_Sarfasl.Visible = False
        '
        'txtMinRate_Forosh_New
        '
        Me.txtMinRate_Forosh_New.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtMinRate_Forosh_New.IS_NextFocus = True
        Me.txtMinRate_Forosh_New.IS_No_Clear = True
        Me.txtMinRate_Forosh_New.IS_Number = ESH.Tools.Textbox.Noe_Text.Text
        Me.txtMinRate_Forosh_New.IS_Validate = False
        Me.txtMinRate_Forosh_New.Location = New System.Drawing.Point(12, 414)
        Me.txtMinRate_Forosh_New.Multiline = True
        Me.txtMinRate_Forosh_New.Name = "txtMinRate_Forosh_New"
        Me.txtMinRate_Forosh_New.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtMinRate_Forosh_New.Size = New System.Drawing.Size(485, 21)
        Me.txtMinRate_Forosh_New.TabIndex = 15
        Me.txtMinRate_Forosh_New.Text = resources.GetString("txtMinRate_Forosh_New.Text")
        Me.txtMinRate_Forosh_New.Value = resources.GetString("txtMinRate_Forosh_New.Value")
        Me.txtMinRate_Forosh_New.Visible = False
        '
        'txt_SP_Conver_HS
        '
        Me.txt_SP_Conver_HS.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_SP_Conver_HS.IS_NextFocus = True
        Me.txt_SP_Conver_HS.IS_No_Clear = False
        Me.txt_SP_Conver_HS.IS_Number = ESH.Tools.Textbox.Noe_Text.Text
        Me.txt_SP_Conver_HS.IS_Validate = False
        Me.txt_SP_Conver_HS.Location = New System.Drawing.Point(12, 458)
        Me.txt_SP_Conver_HS.Multiline = True
        Me.txt_SP_Conver_HS.Name = "txt_SP_Conver_HS"
        Me.txt_SP_Conver_HS.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_SP_Conver_HS.Size = New System.Drawing.Size(485, 21)
        Me.txt_SP_Conver_HS.TabIndex = 16
        Me.txt_SP_Conver_HS.Text = resources.GetString("txt_SP_Conver_HS.Text")
        Me.txt_SP_Conver_HS.Value = resources.GetString("txt_SP_Conver_HS.Value")
        Me.txt_SP_Conver_HS.Visible = False
        '
        'txt_New_Doreh
        '
        Me.txt_New_Doreh.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_New_Doreh.IS_NextFocus = True
        Me.txt_New_Doreh.IS_No_Clear = False
        Me.txt_New_Doreh.IS_Number = ESH.Tools.Textbox.Noe_Text.Text
        Me.txt_New_Doreh.IS_Validate = False
        Me.txt_New_Doreh.Location = New System.Drawing.Point(12, 485)
        Me.txt_New_Doreh.Multiline = True
        Me.txt_New_Doreh.Name = "txt_New_Doreh"
        Me.txt_New_Doreh.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_New_Doreh.Size = New System.Drawing.Size(485, 21)
        Me.txt_New_Doreh.TabIndex = 17
        Me.txt_New_Doreh.Text = resources.GetString("txt_New_Doreh.Text")
        Me.txt_New_Doreh.Value = resources.GetString("txt_New_Doreh.Value")
        Me.txt_New_Doreh.Visible = False
        '
        'A_Mojody_List_TB
        '
        Me.A_Mojody_List_TB.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.A_Mojody_List_TB.IS_NextFocus = True
        Me.A_Mojody_List_TB.IS_No_Clear = False
        Me.A_Mojody_List_TB.IS_Number = ESH.Tools.Textbox.Noe_Text.Text
        Me.A_Mojody_List_TB.IS_Validate = False
        Me.A_Mojody_List_TB.Location = New System.Drawing.Point(12, 512)
        Me.A_Mojody_List_TB.Multiline = True
        Me.A_Mojody_List_TB.Name = "A_Mojody_List_TB"
        Me.A_Mojody_List_TB.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.A_Mojody_List_TB.Size = New System.Drawing.Size(485, 21)
        Me.A_Mojody_List_TB.TabIndex = 18
        Me.A_Mojody_List_TB.Text = resources.GetString("A_Mojody_List_TB.Text")
        Me.A_Mojody_List_TB.Value = resources.GetString("A_Mojody_List_TB.Value")
        Me.A_Mojody_List_TB.Visible = False
        '
        'A_MinRate_Forosh_TB
        '
        Me.A_MinRate_Forosh_TB.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.A_MinRate_Forosh_TB.IS_NextFocus = True
        Me.A_MinRate_Forosh_TB.IS_No_Clear = False
        Me.A_MinRate_Forosh_TB.IS_Number = ESH.Tools.Textbox.Noe_Text.Text
        Me.A_MinRate_Forosh_TB.IS_Validate = False
        Me.A_MinRate_Forosh_TB.Location = New System.Drawing.Point(12, 539)
        Me.A_MinRate_Forosh_TB.Multiline = True
        Me.A_MinRate_Forosh_TB.Name = "A_MinRate_Forosh_TB"
        Me.A_MinRate_Forosh_TB.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.A_MinRate_Forosh_TB.Size = New System.Drawing.Size(485, 21)
        Me.A_MinRate_Forosh_TB.TabIndex = 19
        Me.A_MinRate_Forosh_TB.Text = resources.GetString("A_MinRate_Forosh_TB.Text")
        Me.A_MinRate_Forosh_TB.Value = resources.GetString("A_MinRate_Forosh_TB.Value")
        Me.A_MinRate_Forosh_TB.Visible = False
        '
        'txt_FN_Horof
        '
        Me.txt_FN_Horof.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_FN_Horof.IS_NextFocus = True
        Me.txt_FN_Horof.IS_No_Clear = False
        Me.txt_FN_Horof.IS_Number = ESH.Tools.Textbox.Noe_Text.Text
        Me.txt_FN_Horof.IS_Validate = False
        Me.txt_FN_Horof.Location = New System.Drawing.Point(12, 378)
        Me.txt_FN_Horof.Multiline = True
        Me.txt_FN_Horof.Name = "txt_FN_Horof"
        Me.txt_FN_Horof.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_FN_Horof.Size = New System.Drawing.Size(485, 21)
        Me.txt_FN_Horof.TabIndex = 20
        Me.txt_FN_Horof.Text = resources.GetString("txt_FN_Horof.Text")
        Me.txt_FN_Horof.Value = resources.GetString("txt_FN_Horof.Value")
        Me.txt_FN_Horof.Visible = False
        '
        'txt_Get_A_Price
        '
        Me.txt_Get_A_Price.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_Get_A_Price.IS_NextFocus = True
        Me.txt_Get_A_Price.IS_No_Clear = False
        Me.txt_Get_A_Price.IS_Number = ESH.Tools.Textbox.Noe_Text.Text
        Me.txt_Get_A_Price.IS_Validate = False
        Me.txt_Get_A_Price.Location = New System.Drawing.Point(12, 566)
        Me.txt_Get_A_Price.Multiline = True
        Me.txt_Get_A_Price.Name = "txt_Get_A_Price"
        Me.txt_Get_A_Price.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txt_Get_A_Price.Size = New System.Drawing.Size(485, 21)
        Me.txt_Get_A_Price.TabIndex = 21
        Me.txt_Get_A_Price.Text = resources.GetString("txt_Get_A_Price.Text")
        Me.txt_Get_A_Price.Value = resources.GetString("txt_Get_A_Price.Value")
        Me.txt_Get_A_Price.Visible = False
        '
        'TXT_PR_Forosh_Kharid
        '
        Me.TXT_PR_Forosh_Kharid.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TXT_PR_Forosh_Kharid.IS_NextFocus = True
        Me.TXT_PR_Forosh_Kharid.IS_No_Clear = False
        Me.TXT_PR_Forosh_Kharid.IS_Number = ESH.Tools.Textbox.Noe_Text.Text
        Me.TXT_PR_Forosh_Kharid.IS_Validate = False
        Me.TXT_PR_Forosh_Kharid.Location = New System.Drawing.Point(12, 593)
        Me.TXT_PR_Forosh_Kharid.Multiline = True
        Me.TXT_PR_Forosh_Kharid.Name = "TXT_PR_Forosh_Kharid"
        Me.TXT_PR_Forosh_Kharid.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TXT_PR_Forosh_Kharid.Size = New System.Drawing.Size(485, 21)
        Me.TXT_PR_Forosh_Kharid.TabIndex = 22
        Me.TXT_PR_Forosh_Kharid.Text = resources.GetString("TXT_PR_Forosh_Kharid.Text")
        Me.TXT_PR_Forosh_Kharid.Value = resources.GetString("TXT_PR_Forosh_Kharid.Value")
        Me.TXT_PR_Forosh_Kharid.Visible = False
        '
        'Frm_ST_Load
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 29.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(531, 613)
        Me.Controls.Add(Me.TXT_PR_Forosh_Kharid)
        Me.Controls.Add(Me.txt_Get_A_Price)
        Me.Controls.Add(Me.txt_FN_Horof)
        Me.Controls.Add(Me.A_MinRate_Forosh_TB)
        Me.Controls.Add(Me.A_Mojody_List_TB)
        Me.Controls.Add(Me.txt_New_Doreh)
        Me.Controls.Add(Me.txt_SP_Conver_HS)
        Me.Controls.Add(Me.txtMinRate_Forosh_New)
        Me.Controls.Add(Me.txt_SP_Conver_Sarfasl)
        Me.Controls.Add(Me.Get_AH_Dah)
        Me.Controls.Add(Me.A_MinRate)
        Me.Controls.Add(Me.txt_SP_Conver_Hesab)
        Me.Controls.Add(Me.txt_V_TmpRialy)
        Me.Controls.Add(Me.A_Mojody_List)
        Me.Controls.Add(Me.txt_A_Mojody)
        Me.Controls.Add(Me.txt_SP_Rialy)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_ST_Load"
        Me.Text = "frmLoad"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TextBox1 As ESH.Tools.Textbox
    Friend WithEvents TextBox2 As ESH.Tools.Textbox
    Friend WithEvents TextBox3 As ESH.Tools.Textbox
    Friend WithEvents TextBox4 As ESH.Tools.Textbox
    Friend WithEvents TextBox5 As ESH.Tools.Textbox
    Friend WithEvents txt_SP_Rialy As ESH.Tools.Textbox
    Friend WithEvents txt_A_Mojody As ESH.Tools.Textbox
    Friend WithEvents A_Mojody_List As ESH.Tools.Textbox
    Friend WithEvents txt_V_TmpRialy As ESH.Tools.Textbox
    Friend WithEvents txt_SP_Conver_Hesab As ESH.Tools.Textbox
    Friend WithEvents A_MinRate As ESH.Tools.Textbox
    Friend WithEvents Get_AH_Dah As ESH.Tools.Textbox
    Friend WithEvents txt_SP_Conver_Sarfasl As ESH.Tools.Textbox
    Friend WithEvents txtMinRate_Forosh_New As ESH.Tools.Textbox
    Friend WithEvents txt_SP_Conver_HS As ESH.Tools.Textbox
    Friend WithEvents txt_New_Doreh As ESH.Tools.Textbox
    Friend WithEvents A_Mojody_List_TB As ESH.Tools.Textbox
    Friend WithEvents A_MinRate_Forosh_TB As ESH.Tools.Textbox
    Friend WithEvents txt_FN_Horof As ESH.Tools.Textbox
    Friend WithEvents txt_Get_A_Price As ESH.Tools.Textbox
    Friend WithEvents TXT_PR_Forosh_Kharid As ESH.Tools.Textbox
End Class
