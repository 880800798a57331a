Imports ESH.Public
Imports ESH.Data
Imports ESH.Error
Imports ESH.HardLock
Imports ESH.Email
Imports ESH.SMS
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports System.Text
Imports System.IO
Imports System.Math
Imports ESH.Tools
Imports Ionic.Zip


''' <summary>
''' Module-wide state for the open company and financial period, plus the routines that open a
''' period database, load its settings, fill the shortcut table and route shortcut names to forms.
''' Its public fields are shared by the whole project, so any code sees whatever the last successful
''' period load wrote.
''' </summary>
Module Mdls_Sarresid
    ''' <summary>
    ''' Prefix of the main window caption. Mdl_Setting_Dore_Load appends " - company - period" to
    ''' it.
    ''' </summary>
    Public Const MeCaption As String = "نرم افزار جامع حسابداري سررسيد"
    ''' <summary>
    ''' Dore_Code through Dore_DbName describe the currently open period. In this module only
    ''' Mdl_Setting_Dore_Load writes them, and only when its query returns a row, so after a failed
    ''' load they keep the previous period's values.
    ''' </summary>
    Public Dore_Code As Long
    Public Dore_Name As String
    Public Dore_S_Date As String
    Public Dore_E_Date As String
    Public Dore_DbName As String
    ''' <summary>
    ''' Read from the Setting table of the period database each time a period is loaded.
    ''' </summary>
    Public IS_Shobe As Boolean
    Public Code_Shobe As Long
    Public Pass_Atach As String = "<ATTACH_PASSWORD>"

    ''' <summary>
    ''' Builds a pseudo-random name for a scratch table: ID_SYS followed by the first ten characters
    ''' of a random product, rounded to a whole number. With IsTable True the name gets a leading
    ''' "#", which SQL Server treats as a temporary table local to the connection. Example:
    ''' Name_Form "Kala", ID_SYS "5" and a product that prints as "1234.56789012" give
    ''' "51234.56789", rounded to 51235, so the result is "#TMP_Kala_51235".
    ''' </summary>
    Public Function Mdl_TMP_Name(ByVal Name_Form As String, Optional ByVal IsTable As Boolean = True) As String
        Dim X As Double
        ' Randomize without an argument reseeds from the system timer, so separate runs don't
        ' repeat the same Rnd sequence.
        Randomize()
        ' Left works on the text form of the product, so the ten characters may include the
        ' decimal point. CDbl then parses ID_SYS and those characters together as one number.
        X = CDbl(ID_SYS & Left((Rnd() * 13601 * Rnd() * 112), 10))
        Return IIf(IsTable, "#", "") & "TMP_" & Name_Form & "_" & Math.Round(X)
    End Function

    ''' <summary>
    ''' Prepares directory paths, the machine name and today's date, then reports whether a server
    ''' name is configured. In VB a string compared with Nothing is also equal when empty, so an
    ''' empty server name returns False.
    ''' </summary>
    Public Function Mdl_Setting_File_Load() As Boolean
        Mdl_Dir_LoadDir()
        ComputerName = My.Computer.Name
        MeDate = Mdl_Date_Load(Now)
        Return ESH_SData.db_ServerName <> Nothing
    End Function

    ''' <summary>
    ''' Always reports success; no data-loading step runs here.
    ''' </summary>
    Public Function Mdl_Setting_Data_load() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Reads one period joined to its company and, when the row exists, copies it into the module
    ''' fields, the shared ESH_Public object and the main window. It returns True only on that path.
    ''' A failed query or an unknown company/period pair falls through to the default False with
    ''' every field unchanged. E_Data must already point at the period database, as Mdl_Dore_Open
    ''' arranges, because the branch flag and the level load read from it.
    ''' </summary>
    Public Function Mdl_Setting_Dore_Load(Code_Comp As Long, ByVal Code_Dore As Long) As Boolean

        Dim TBL As New DataSet
        ' The period table is read through ESH_SData, the system connection. Because both codes
        ' are in the filter, a period code that belongs to another company yields no row.
        If ESH_SData.Open_Data(Frm_ST_Load, TBL, "Select Code_Dore,Name_Dore,Date_S,Date_E,E_Dore.Code_Comp,Name_Comp,Pic_Comp from E_Dore Inner Join E_Company On E_Dore.Code_Comp=E_Company.Code_Comp Where Code_Dore = " & Code_Dore & " And E_Dore.Code_Comp = " & Code_Comp) = False Then
        ElseIf TBL.Tables(0).Rows.Count = 0 Then
        Else
            ' Columns 0 to 3 are read by position, so they depend on the order of the SELECT list
            ' above; reordering that list would swap code, name and dates. The text is converted
            ' to Long on assignment.
            Dore_Code = TBL.Tables(0).Rows(0)(0).ToString
            Dore_Name = TBL.Tables(0).Rows(0)(1).ToString
            Dore_S_Date = TBL.Tables(0).Rows(0)(2).ToString
            Dore_E_Date = TBL.Tables(0).Rows(0)(3).ToString
            ' A second lookup, by period code alone, which falls back to the generated database
            ' name when none is stored.
            Dore_DbName = Dore_Name_DB(Code_Comp, Code_Dore)
            Company_Name = TBL.Tables(0).Rows(0)("Name_Comp").ToString
            Company_Code = TBL.Tables(0).Rows(0)("Code_Comp").ToString
            Company_logo = Mdl_PicLoading(TBL.Tables(0).Rows(0)("Pic_Comp"))
            ' Copied into ESH_Public so that code sharing that object shows the same company name
            ' and logo.
            ESH_Public.Company_Name = Company_Name
            ESH_Public.Company_Logo = Company_logo
            ' Queried through E_Data, so this reads the period database's own Setting table, not
            ' the system one. The value is converted to Boolean on assignment.
            IS_Shobe = E_Data.Find_Data(Frm_ST_Load, "Select IS_Shobe From Setting")
            MDL_Hesab_Sotoh_Load(Frm_ST_Load)
            MDL_SMS_Replace()
            ' The status label shows "company - period" and the window caption repeats it after
            ' MeCaption, so Company_Name and Dore_Name must be set before this block.
            With MdiMainForm
                .TTS_Dore.Text = Company_Name & " - " & Dore_Name
                .TTS_Dore.ToolTipText = .TTS_Dore.Text
                .Text = MeCaption & " - " & .TTS_Dore.Text
                .TTS_Dore.Image = Company_logo
            End With

            Return True
        End If

    End Function

    ''' <summary>
    ''' Returns the database name stored for the period, or "EHS_Maly_" plus the company and period
    ''' codes when none is stored. For company 3 and period 7 with an empty Db_Name the result is
    ''' "EHS_Maly_3_7". Only the fallback uses Code_Comp.
    ''' </summary>
    Public Function Dore_Name_DB(ByVal Code_Comp, ByVal Code_Dore) As String
        Dim xDB As String = ESH_SData.Find_Data(Frm_ST_Load, "Select Db_Name From E_Dore WHere Code_Dore=" & Code_Dore)
        ' A Nothing result from Find_Data compares equal to "" in VB, so a missing row also takes
        ' the fallback name.
        If xDB <> "" Then Return xDB Else Return "EHS_Maly_" & Code_Comp & "_" & Code_Dore
    End Function

    ''' <summary>
    ''' Looks up the company a period belongs to; the result is converted to Long on return.
    ''' </summary>
    Public Function Dore_Code_CO(ByVal Code_Dore As Object) As Long
        Return ESH_SData.Find_Data(Frm_ST_Load, "Select Code_Comp From E_Dore Where Code_Dore=" & Code_Dore)
    End Function

    ''' <summary>
    ''' Switches the application to a company period. It builds a new E_Data connection for the
    ''' period's database, brings it up to date, loads its settings and backup configuration, and,
    ''' when Is_First is False, checks the current user again against the new period. If the server
    ''' can't be reached or the database can't be opened, End stops the whole process instead of
    ''' returning. A False result from Mdl_Setting_Update_Dore returns False, leaving E_Data on the
    ''' new database but the period fields unchanged.
    ''' </summary>
    Public Function Mdl_Dore_Open(ByVal Code_Comp As Long, ByVal Code_Dore As Long, ByVal Is_First As Boolean) As Boolean
        Dim DB_Name As String = Dore_Name_DB(Code_Comp, Code_Dore)
        ' Set before the connection is made, so anything that reads Company_Code while the
        ' database opens already sees the target company.
        Company_Code = Code_Comp
        ' Replaces the shared E_Data, so every later query in the program goes to this period's
        ' database. User name and password are taken from the system connection ESH_SData.
        E_Data = New Databank(DB_Name, ESH_SData.db_UserName, ESH_SData.db_Password, ESH_Public, E_Error, 300)
        ' End terminates the application at once; control never returns to the caller.
        If E_Data.Dir_Server(ID_Server) = False Then End
        E_Data.ConectionTimeOut = 600
        ' Opens DB_Name, passing "EHS_Maly" and a folder path built from the codes, for example
        ' "\Maly\3\7\" for company 3, period 7.
        If E_Data.Database_Open(DB_Name, "EHS_Maly", "\Maly\" & Code_Comp & "\" & Code_Dore & "\") = False Then End
        ' Must succeed before Mdl_Setting_Dore_Load runs, because that routine reads tables of the
        ' period database.
        If Mdl_Setting_Update_Dore(DB_Name) = False Then
        Else
            Mdl_Setting_Dore_Load(Code_Comp, Code_Dore)

            ' A new backup helper is bound to the connection just opened, so backups follow the
            ' period switch; its settings are reloaded on the next line.
            ESH_Back = New BackUP(E_Data.Con, E_Data.IS_Server)
            MDL_Back_UP_Setting()
            If debug_Mode Then MsgBox("9-MDL_Back_UP_Setting")
            Dim ESH_Set As ESH.Tools.Set_New = New ESH.Tools.Set_New(E_Data, ESH_Public, E_Error, ESH_User)
            ' On the first open the user has just logged in. On later switches the same user code
            ' and password are checked again for the new company and period.
            If Is_First = False Then
                If Mdl_UserCheck(MdiMainForm, Code_Comp, Code_Dore, ESH_User.z_User.Code_User, ESH_User.z_User.Pass_User, False) = False Then
                    ' Answering Yes keeps the switch; any other answer ends the application.
                    Dim x As New Frm_Splash(True)
                    If x.ShowDialog = Windows.Forms.DialogResult.Yes Then

                    Else
                        End
                    End If
                End If

            End If
            Return True
        End If
    End Function

    ''' <summary>
    ''' Reads the company table and, while it is empty, shows the company-definition dialog so that
    ''' a company can be created. OK re-runs the query; any other answer, or a failed query, returns
    ''' False. Once rows exist, the first row's first two columns become Company_Code and
    ''' Company_Name, so the column order of E_Company decides which values are taken.
    ''' </summary>
    Public Function Mdl_Setting_Company_Load() As Boolean
        Dim TBL As New DataSet
        Do
            ' The query runs on every pass, so a company added through the dialog is found by the
            ' next pass.
            If E_Data.Open_Data(Frm_ST_Load, TBL, "Select * from E_Company ") = False Then Exit Function
            If TBL.Tables(0).Rows.Count <> 0 Then
                Exit Do
            End If
            If Frm_ST_Company.ShowDialog = Windows.Forms.DialogResult.OK Then
            Else
                Exit Function
            End If
        Loop
        Company_Code = TBL.Tables(0).Rows(0)(0).ToString
        Company_Name = TBL.Tables(0).Rows(0)(1).ToString
        Return True
    End Function

    ''' <summary>
    ''' Maps a shortcut name to the form or helper it opens. Both sides are upper-cased, so
    ''' "frm_hs_sod" matches "Frm_HS_Sod", and a name that matches no Case does nothing. Some keys
    ''' are literal form names and others are Ze_Noe_Main member names via ToString, so renaming an
    ''' enum member changes its key.
    ''' </summary>
    Sub MDL_Short_Run(ByVal NameForm As String)
        Select Case UCase(NameForm)
            ' A bare form name uses the form's default instance, which can keep state between
            ' openings. Cases written with New get a fresh form each time.
            Case UCase("Frm_ST_Back_Up")
                MDL_Form_Load(MdiMainForm, Frm_ST_Back_Up)
            Case UCase("Frm_ST_SQL")
                ' The language is English only while the SQL form is open. MDL_Form_Load shows it
                ' modally by default, so the switch back to Farsi runs after the form closes.
                Mdl_Chang_Lang(Zen_Noe_Lang.z_English)
                MDL_Form_Load(MdiMainForm, New frm_ST_SQL(ESH_User.z_User.Code_User))
                Mdl_Chang_Lang(Zen_Noe_Lang.z_Farsi)
            ' Enum-keyed lists go through MDL_Form_SMA into the shared Frm_MSH form. Its cIs_User
            ' defaults to False, so these calls skip the permission check, except for the voucher
            ' list handled there.
            Case UCase(Ze_Noe_Main.zn_ST_Monasebat.ToString)
                MDL_Form_SMA(MdiMainForm, Ze_Noe_Main.zn_ST_Monasebat)
            Case UCase(Ze_Noe_Main.zn_ST_User.ToString)
                MDL_Form_SMA(MdiMainForm, Ze_Noe_Main.zn_ST_User)
            Case UCase("Frm_ST_Back_UP_Setting")
                MDL_Form_Load(MdiMainForm, Frm_ST_Back_UP_Setting)
            Case UCase("Frm_ST_Setting")
                MDL_Form_Load(MdiMainForm, Frm_ST_Setting)
            Case UCase("Frm_ST_G_User")
                MDL_Form_Load(MdiMainForm, Frm_ST_G_User)
            Case UCase("Frm_SMS_Internet")
                MDL_Form_Load(MdiMainForm, New Frm_SMS_Internet(MdiMainForm.Z_SMS1))
            Case UCase("Frm_SMS_Sarfasl")
                MDL_Form_Load(MdiMainForm, Frm_SMS_Sarfasl)
            Case UCase(Ze_Noe_Main.zn_ST_Company.ToString)
                MDL_Form_SMA(MdiMainForm, Ze_Noe_Main.zn_ST_Company)
            Case UCase(Ze_Noe_Main.zn_S_Shobe.ToString)
                MDL_Form_SMA(MdiMainForm, Ze_Noe_Main.zn_S_Shobe)
            Case UCase(Ze_Noe_Main.zn_ST_Dore.ToString)
                MDL_Form_SMA(MdiMainForm, Ze_Noe_Main.zn_ST_Dore)
            Case UCase(Ze_Noe_Main.zn_H_Hesab.ToString)
                ' Account definitions open through MDL_Hesab_Load instead of the generic list
                ' form.
                MDL_Hesab_Load(MdiMainForm, False, Nothing, 0, Nothing, False, "تعريف حسابها")
            Case UCase(Ze_Noe_Main.zn_H_Sotoh.ToString)
                MDL_Form_SMA(MdiMainForm, Ze_Noe_Main.zn_H_Sotoh)
            Case UCase("Frm_H_Sarfasl")
                MDL_Form_Load(MdiMainForm, New Frm_H_Sarfasl)
            Case UCase("Frm_HS_Sanad")
                Mdl_Edit_Sanad(MdiMainForm, 0, 0, 0)
            ' MDL_Form_SMA checks permission for this key even though cIs_User is left False.
            Case UCase(Ze_Noe_Main.zn_S_Asnad.ToString)
                MDL_Form_SMA(MdiMainForm, Ze_Noe_Main.zn_S_Asnad)
            Case UCase(Ze_Noe_Main.zn_S_F_Asnad.ToString)
                ' The only MDL_Form_Load call in this Select that passes cIs_User False, so it
                ' skips the permission check; it still opens modally.
                MDL_Form_Load(MdiMainForm, New Frm_Find_Sanad(0, Nothing), Nothing, Nothing, False, True)
            Case UCase("Frm_HS_G_Taraz")
                MDL_Form_Load(MdiMainForm, Frm_HS_G_Taraz)
            Case UCase("Frm_HS_G_Sod")
                MDL_Form_Load(MdiMainForm, Frm_HS_G_Sod)
            Case UCase("Frm_HS_G_Tree")
                MDL_Form_Load(MdiMainForm, New Frm_HS_G_Tree(Zen_Noe_Tree.xHesab))
            Case UCase("Frm_HS_G_Daftar")
                MDL_Form_Load(MdiMainForm, New Frm_HS_G_Daftar)
            Case UCase("Frm_HS_G_Rozname")
                MDL_Form_Load(MdiMainForm, New Frm_HS_G_Rozname)
            Case UCase("Frm_HS_Setting")
                MDL_Form_Load(MdiMainForm, Frm_HS_Setting)
            Case UCase("Frm_HS_Edgham")
                MDL_Form_Load(MdiMainForm, New Frm_HS_Edgham)
            Case UCase("Frm_HS_Copy")
                MDL_Form_Load(MdiMainForm, New Frm_HS_Copy)
            ' Three shortcuts share Frm_HS_Daem and differ only in the Noe_PDS mode passed to its
            ' constructor.
            Case UCase("Frm_HS_Daem")
                MDL_Form_Load(MdiMainForm, New Frm_HS_Daem(Frm_HS_Daem.Noe_PDS.Daem))
            Case UCase("Frm_HS_Print")
                MDL_Form_Load(MdiMainForm, New Frm_HS_Daem(Frm_HS_Daem.Noe_PDS.Print))
            Case UCase("Frm_HS_Level")
                MDL_Form_Load(MdiMainForm, New Frm_HS_Daem(Frm_HS_Daem.Noe_PDS.Level))
            Case UCase("Frm_HS_Sort")
                MDL_HS_Sort(MdiMainForm)
            Case UCase("Frm_HS_Match")
                ' The 0 becomes the TableCode string "0", which is not empty, so MDL_Form_Load
                ' sets TableCode on the form before showing it.
                MDL_Form_Load(MdiMainForm, New Frm_HS_Match, 0)
            Case UCase("Frm_HS_Sod")
                MDL_Form_Load(MdiMainForm, New Frm_HS_Sod)
            Case UCase("Frm_HS_Close")
                MDL_Form_Load(MdiMainForm, New Frm_HS_Close)
            Case UCase("Frm_HS_Dore")
                MDL_Form_Load(MdiMainForm, New Frm_HS_Dore)
            Case UCase("Frm_HS_Convert")
                MDL_Form_Load(MdiMainForm, New Frm_HS_Convert)
            Case UCase("Frm_HS_Convert_SF")
                MDL_Form_Load(MdiMainForm, New Frm_HS_Convert_SF)
            Case UCase("Frm_HS_Convert_HSF")
                MDL_Form_Load(MdiMainForm, New Frm_HS_Convert_HSF)
            Case UCase(Ze_Noe_Main.zn_HS_Tankhah.ToString)
                MDL_Form_SMA(MdiMainForm, Ze_Noe_Main.zn_HS_Tankhah)
            Case UCase("frm_HS_Import_Excell")
                MDL_Form_Load(MdiMainForm, New frm_HS_Import_Excell)
            Case UCase(Ze_Noe_Main.zn_K_HBank.ToString)
                MDL_Form_SMA(MdiMainForm, Ze_Noe_Main.zn_K_HBank)
            Case UCase(Ze_Noe_Main.zn_K_Sandogh.ToString)
                MDL_Form_SMA(MdiMainForm, Ze_Noe_Main.zn_K_Sandogh)
            Case UCase(Ze_Noe_Main.zn_K_Daste.ToString)
                MDL_Form_SMA(MdiMainForm, Ze_Noe_Main.zn_K_Daste)
            Case UCase(Ze_Noe_Main.zn_K_Check_S.ToString)
                ' Both check-list keys use MDL_Form_K_SMA with an empty string instead of
                ' MDL_Form_SMA.
                MDL_Form_K_SMA(MdiMainForm, Ze_Noe_Main.zn_K_Check_S, "")
            Case UCase(Ze_Noe_Main.zn_K_P_Naghd.ToString)
                MDL_Form_SMA(MdiMainForm, Ze_Noe_Main.zn_K_P_Naghd)
            Case UCase(Ze_Noe_Main.zn_K_D_Naghd.ToString)
                MDL_Form_SMA(MdiMainForm, Ze_Noe_Main.zn_K_D_Naghd)
            Case UCase("Frm_K_V_Check")
                MDL_Form_Load(MdiMainForm, New Frm_K_V_Check)
            Case UCase(Ze_Noe_Main.zn_K_Variz.ToString)
                MDL_Form_SMA(MdiMainForm, Ze_Noe_Main.zn_K_Variz)
            Case UCase(Ze_Noe_Main.zn_K_Internet.ToString)
                MDL_Form_SMA(MdiMainForm, Ze_Noe_Main.zn_K_Internet)
            Case UCase(Ze_Noe_Main.zn_K_V_Check.ToString)
                MDL_Form_K_SMA(MdiMainForm, Ze_Noe_Main.zn_K_V_Check, "")
            Case UCase("Frm_K_Setting")
                MDL_Form_Load(MdiMainForm, Frm_K_Setting)
            Case UCase("Frm_K_G_Taghvim")
                MDL_Form_Load(MdiMainForm, Frm_K_G_Taghvim)
            Case UCase("Frm_K_G_Report")
                MDL_Form_Load(MdiMainForm, Frm_K_G_Report)
            Case UCase(Ze_Noe_Main.zn_K_Posht.ToString)
                MDL_Form_SMA(MdiMainForm, Ze_Noe_Main.zn_K_Posht)
            Case UCase("Frm_K_Dore")
                MDL_Form_Load(MdiMainForm, New Frm_K_Dore)
            Case UCase(Ze_Noe_Main.zn_A_T_Anbar.ToString)
                MDL_Form_SMA(MdiMainForm, Ze_Noe_Main.zn_A_T_Anbar)
            Case UCase(Ze_Noe_Main.zn_A_T_Hesab.ToString)
                MDL_Form_SMA(MdiMainForm, Ze_Noe_Main.zn_A_T_Hesab)
            Case UCase(Ze_Noe_Main.zn_A_T_Kala.ToString)
                ' Goods open through MDL_A_Kala_Select. The Faktor keys that follow go to
                ' MDL_A_Faktor with their Zen_Noe_Faktor member and False.
                MDL_A_Kala_Select(MdiMainForm, 0, False, 0, "", Nothing, 0)
            Case UCase(Ze_Noe_Main.zn_A_T_Vizitor.ToString)
                MDL_Form_SMA(MdiMainForm, Ze_Noe_Main.zn_A_T_Vizitor)
            Case UCase(Ze_Noe_Main.zn_A_T_Hazine.ToString)
                MDL_Form_SMA(MdiMainForm, Ze_Noe_Main.zn_A_T_Hazine)
            Case UCase(Ze_Noe_Main.zn_A_T_Vahed.ToString)
                MDL_Form_SMA(MdiMainForm, Ze_Noe_Main.zn_A_T_Vahed)
            Case UCase(Ze_Noe_Main.zn_A_Person.ToString)
                MDL_Form_SMA(MdiMainForm, Ze_Noe_Main.zn_A_Person)
            Case UCase(Ze_Noe_Main.zn_A_Price.ToString)
                MDL_Form_SMA(MdiMainForm, Ze_Noe_Main.zn_A_Price)
            Case UCase("Frm_A_Setting")
                MDL_Form_Load(MdiMainForm, Frm_A_Setting)
            Case UCase("Frm_A_Rialy")
                MDL_Form_Load(MdiMainForm, Frm_A_Rialy)
            Case UCase(Ze_Noe_Main.zn_A_F_Kharid.ToString)
                MDL_A_Faktor(MdiMainForm, Zen_Noe_Faktor.F_Kharid, False)
            Case UCase(Ze_Noe_Main.zn_A_F_Forosh.ToString)
                MDL_A_Faktor(MdiMainForm, Zen_Noe_Faktor.F_Forosh, False)
            Case UCase(Ze_Noe_Main.zn_A_F_Tolid.ToString)
                MDL_A_Faktor(MdiMainForm, Zen_Noe_Faktor.F_T_Tolid, False)
            Case UCase(Ze_Noe_Main.zn_A_F_Tolid_Formula.ToString)
                MDL_Form_SMA(MdiMainForm, Ze_Noe_Main.zn_A_F_Tolid_Formula)
            Case UCase(Ze_Noe_Main.zn_A_F_Tolid_Riz.ToString)
                MDL_A_Faktor(MdiMainForm, Zen_Noe_Faktor.F_T_Tolid_Riz, False)
            Case UCase(Ze_Noe_Main.zn_A_F_Tabdil.ToString)
                MDL_A_Faktor(MdiMainForm, Zen_Noe_Faktor.F_T_Tabdil, False)
            Case UCase(Ze_Noe_Main.zn_A_F_Pish.ToString)
                MDL_A_Faktor(MdiMainForm, Zen_Noe_Faktor.F_F_PishFaktor, False)
            Case UCase(Ze_Noe_Main.zn_A_H_Kharid.ToString)
                MDL_A_Faktor(MdiMainForm, Zen_Noe_Faktor.H_Kharid, False)
            Case UCase(Ze_Noe_Main.zn_A_H_Forosh.ToString)
                MDL_A_Faktor(MdiMainForm, Zen_Noe_Faktor.H_Forosh, False)
            Case UCase(Ze_Noe_Main.zn_A_F_K_Barghasht.ToString)
                MDL_A_Faktor(MdiMainForm, Zen_Noe_Faktor.F_K_Barghasht, False)
            Case UCase(Ze_Noe_Main.zn_A_F_F_Barghasht.ToString)
                MDL_A_Faktor(MdiMainForm, Zen_Noe_Faktor.F_F_Barghasht, False)
            Case UCase("Frm_A_G_Report")
                MDL_Form_Load(MdiMainForm, New Frm_A_G_Report)
            Case UCase("Frm_A_G_Kardex")
                MDL_Form_Load(MdiMainForm, New Frm_A_G_Kardex)
            Case UCase("Frm_A_Dore")
                MDL_Form_Load(MdiMainForm, New Frm_A_Dore)
            Case UCase(Ze_Noe_Main.zn_KH_Khadamat.ToString)
                MDL_Form_SMA(MdiMainForm, Ze_Noe_Main.zn_KH_Khadamat)
        End Select

    End Sub

    ''' <summary>
    ''' Fills ESH_User.Short_z_Obj at fixed, sparse indexes from 1 to 220. Each entry gets zID_Sc
    ''' equal to its index, a zName, a caption and a Visible flag. zName is the key MDL_Short_Run
    ''' matches case-insensitively, so renaming a key must be done in both places. Visible is the
    ''' only thing that sets hidden entries apart from visible ones in this routine.
    ''' </summary>
    Public Sub MDL_Short_Load()

        Dim N As Integer = 1
        ' zID_Sc is given the same number as the index, so each entry carries its own slot number.
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_ST_Company.ToString
            .zCaption = "تعريف شركتها"
            .Visible = True
        End With
        N = 4
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_ST_Dore.ToString
            .zCaption = "تعريف دوره مالي"
            .Visible = True
        End With

        ' Indexes 10 to 40 hold mostly H-, HS- and S-prefixed names; 13 and 34 are the hidden ones
        ' in this range.
        N = 10
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_H_Hesab.ToString
            .zCaption = "تعريف حسابها"
            .Visible = True
        End With
        N = 11
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_H_Sotoh.ToString
            .zCaption = "تعريف سطوح"
            .Visible = True
        End With
        N = 12
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_H_Sarfasl"
            .zCaption = "تعريف سرفصل"
            .Visible = True
        End With
        N = 13
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_H_Groh.ToString
            .zCaption = "تعريف گروه حسابها"
            .Visible = False
        End With

        N = 14
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_S_Shobe.ToString
            .zCaption = "تعريف شعبات"
            .Visible = True
        End With
        N = 15
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_HS_Tankhah.ToString
            .zCaption = "فرم ثبت تنخواه"
            .Visible = True
        End With
        N = 16
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_HS_Close"
            .zCaption = "بستن و انتقال حسابها"
            .Visible = True
        End With
        N = 19
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_HS_Sanad_L"
            .zCaption = "سند حسابداري لیستی"
            .Visible = True
        End With
        N = 20
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_HS_Sanad"
            .zCaption = "سند حسابداري جديد"
            .Visible = True
        End With
        N = 21
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_S_Asnad.ToString
            .zCaption = "اسناد حسابداري"
            .Visible = True
        End With
        N = 22
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_S_F_Asnad.ToString
            .zCaption = "جستجو در اسناد"
            .Visible = True
        End With

        N = 23
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_HS_Setting"
            .zCaption = "تنظيمات حسابداري"
            .Visible = True
        End With
        N = 24
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_HS_Edgham"
            .zCaption = "ادغام اسناد حسابداري"
            .Visible = True
        End With
        N = 25
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_HS_Copy"
            .zCaption = "كپي سند حسابداري"
            .Visible = True
        End With
        N = 26
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_HS_Daem"
            .zCaption = "دائمي كردن اسناد"
            .Visible = True
        End With
        N = 27
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_HS_Print"
            .zCaption = "چاپ اسناد حسابداري"
            .Visible = True
        End With
        N = 28
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_HS_Sort"
            .zCaption = "مرتب سازي اسناد"
            .Visible = True
        End With

        N = 29
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_HS_Level"
            .zCaption = "تغییر سطح دسترسی"
            .Visible = True
        End With
        N = 30
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_HS_G_Taraz"
            .zCaption = "گزارش تراز مالي"
            .Visible = True
        End With
        N = 31
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_HS_G_Tree"
            .zCaption = "گزارش درختي حسابها"
            .Visible = True
        End With
        N = 32
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_HS_G_Daftar"
            .zCaption = "گزارش دفاتر حسابها"
            .Visible = True
        End With
        N = 33
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_HS_G_Rozname"
            .zCaption = "گزارش دفتر روزنامه"
            .Visible = True
        End With
        N = 34
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_HS_Match"
            .zCaption = "آناليز تطبيقي"
            .Visible = False
        End With
        N = 35
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_HS_G_Sod"
            .zCaption = "گزارش سود و زيان"
            .Visible = True
        End With
        N = 36
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_HS_Sod"
            .zCaption = "سند سود و زيان"
            .Visible = True
        End With
        N = 37
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_HS_Dore"
            .zCaption = "صدور سند اختتاميه.افتتاحيه"
            .Visible = True
        End With
        N = 38
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_HS_Convert"
            .zCaption = "انتقال عملیات حسابها"
            .Visible = True
        End With
        N = 39
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_HS_Convert_SF"
            .zCaption = "انتقال عملیات سرفصلها"
            .Visible = True
        End With
        N = 40
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_HS_Convert_HSF"
            .zCaption = "انتقال عملیات حساب و سرفصل"
            .Visible = True
        End With

        ' Indexes 41 to 75 hold K-prefixed names. Among the report entries 70 to 75, only 70 is
        ' visible.
        N = 41
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_K_HBank.ToString
            .zCaption = "تعريف حسابهاي بانكي"
            .Visible = True

        End With
        N = 42
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_K_Sandogh.ToString
            .zCaption = "تعريف صندوقها"
            .Visible = True

        End With
        N = 43
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_K_Daste.ToString
            .zCaption = "تعريف دسته چك"
            .Visible = True

        End With

        N = 44
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_K_Check_S.ToString
            .zCaption = "عمليات چكهاي صادره"
            .Visible = True

        End With
        N = 45
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_K_P_Naghd.ToString
            .zCaption = "پرداختهاي نقدي"
            .Visible = True

        End With
        N = 46
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_K_D_Naghd.ToString
            .zCaption = "دريافتهاي نقدي"
            .Visible = True

        End With

        N = 47
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_K_V_Check"
            .zCaption = "ثبت چكهاي دريافتي"
            .Visible = True

        End With
        N = 48
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_K_Variz.ToString
            .zCaption = "ثبت واريزهاي نقدي"
            .Visible = True

        End With
        N = 49
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_K_V_Check.ToString
            .zCaption = "عمليات چكهاي دريافتي"
            .Visible = True

        End With

        N = 50
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_K_Setting"
            .zCaption = "تنظيمات خزانه داري"
            .Visible = True
        End With

        N = 51
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_K_C_Sodor"
            .zCaption = "صدور چك"
            .Visible = False
        End With
        N = 52
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_K_Vosol"
            .zCaption = "پاس و برگشت چك"
            .Visible = False
        End With
        N = 53
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_K_V_Bank"
            .zCaption = "انتقال چكهاي دريافتي"
            .Visible = False
        End With
        N = 54
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_K_G_Taghvim"
            .zCaption = "تقويم بانكي"
            .Visible = True
        End With

        N = 60
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_K_Posht.ToString
            .zCaption = "ثبت انتقال از پشتيبان"
            .Visible = True
        End With

        N = 61
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_K_Internet.ToString
            .zCaption = "ثبت حواله هاي اينترنتي"
            .Visible = True
        End With


        N = 62
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_K_Dore"
            .zCaption = "انتقال چكها به دوره بعد"
            .Visible = True

        End With

        N = 70
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_K_G_Report"
            .zCaption = "گزارشات خزانه"
            .Visible = True
        End With
        N = 71
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_K_G_Report_C"
            .zCaption = "گزارشات چكهاي صادره"
            .Visible = False
        End With
        N = 72
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_K_G_Report_CV"
            .zCaption = "گزارشات چكهاي دريافتي"
            .Visible = False
        End With
        N = 73
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_K_G_Report_N"
            .zCaption = "گزارشات دريافت و پرداخت نقد"
            .Visible = False
        End With
        N = 74
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_K_G_Report_VR"
            .zCaption = "گزارشات واريز به بانك"
            .Visible = False
        End With
        N = 75
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)

            .zName = "Frm_K_G_Report_I"
            .zCaption = "گزارشات حواله اينترنتي"
            .Visible = False
        End With

        ' Indexes 100 to 140 hold A-prefixed names and the KH entry at 140. In MDL_Short_Run, 110
        ' to 121 go to MDL_A_Faktor, except 118, which goes to MDL_Form_SMA.
        N = 100
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_A_T_Anbar.ToString
            .zCaption = "تعريف انبار"
            .Visible = True
        End With

        N = 101
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_A_T_Hesab.ToString
            .zCaption = "تعريف طبقه كالاها"
            .Visible = True
        End With
        N = 102
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_A_T_Kala.ToString
            .zCaption = "تعريف كالاها"
            .Visible = True
        End With
        N = 103
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_A_T_Vizitor.ToString
            .zCaption = "تعريف واسطه هاي فروش"
            .Visible = True
        End With

        N = 104
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_A_Setting"
            .zCaption = "تنظيمات انبارداري"
            .Visible = True
        End With
        N = 105
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_A_T_Hazine.ToString
            .zCaption = "تعريف هزينه هاي فاكتور"
            .Visible = True
        End With
        N = 106
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_A_T_Vahed.ToString
            .zCaption = "تعريف واحد كالا"
            .Visible = True
        End With

        N = 107
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_A_Person.ToString
            .zCaption = "تعريف اشخاص مرتبط به انبار"
            .Visible = True
        End With
        N = 108
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_A_Dore"
            .zCaption = "انتقال انبار به سال بعد"
            .Visible = True
        End With

        N = 109
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_A_Price.ToString
            .zCaption = "قیمت گذاری کالاها"
            .Visible = True
        End With


        N = 110
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_A_F_Kharid.ToString
            .zCaption = "فاكتور خريد"
            .Visible = True
        End With
        N = 111
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_A_F_Forosh.ToString
            .zCaption = "فاكتور فروش"
            .Visible = True
        End With
        N = 112
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_A_F_K_Barghasht.ToString
            .zCaption = "فاكتور برگشت از خريد"
            .Visible = True
        End With
        N = 113
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_A_F_F_Barghasht.ToString
            .zCaption = "فاكتور برگشت از فروش"
            .Visible = True
        End With
        N = 114
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_A_F_Tolid.ToString
            .zCaption = "حواله تولید"
            .Visible = True
        End With
        N = 115
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_A_F_Tolid_Riz.ToString
            .zCaption = "حواله تولید جزء"
            .Visible = True
        End With
        N = 116
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_A_H_Kharid.ToString
            .zCaption = "رسید انبار"
            .Visible = True
        End With
        N = 117
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_A_H_Forosh.ToString
            .zCaption = "حواله انبار"
            .Visible = True
        End With

        N = 118
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_A_F_Tolid_Formula.ToString
            .zCaption = "فرمول تولید"
            .Visible = True
        End With
        N = 120
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_A_F_Tabdil.ToString
            .zCaption = "حواله بين انبار"
            .Visible = True
        End With
        N = 121
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_A_F_Pish.ToString
            .zCaption = "پيش فاكتور فروش"
            .Visible = True
        End With


        N = 130
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_A_Rialy"
            .zCaption = "ريالي كردن انبار"
            .Visible = True
        End With

        N = 135
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_A_G_Report"
            .zCaption = "گزارشات انبار"
            .Visible = True
        End With
        N = 136
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_A_G_Kardex"
            .zCaption = "گزارش کاردکس کالا"
            .Visible = True
        End With

        N = 140
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_KH_Khadamat.ToString
            .zCaption = "فاكتور خدمات"
            .Visible = True
        End With

        ' Indexes 160 to 164 register Email entries, all with Visible False.
        N = 160
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_Email_Send"
            .zCaption = "ارسال ايميل"
            .Visible = False
        End With
        N = 161
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_Email_Setting"
            .zCaption = "تنظیمات عمومی ایمیل"
            .Visible = False
        End With


        N = 162
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_Email_Recive"
            .zCaption = "دریافت ایمیل از سرور"
            .Visible = False
        End With
        N = 163
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_Email_Recive_List"
            .zCaption = "ایمیل های دریافتی"
            .Visible = False
        End With
        N = 164
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_ST_User_Email"
            .zCaption = "تنظيمات ايميل كاربر"
            .Visible = False
        End With

        ' Indexes 170 to 192 cover ST, SMS and backup entries and user administration.
        N = 170
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_ST_Setting"
            .zCaption = "تنظيمات برنامه"
            .Visible = True
        End With

        N = 171
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_ST_Monasebat.ToString
            .zCaption = "تعريف مناسبتها"
            .Visible = True
        End With
        N = 172
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_ST_SQL"
            .zCaption = "SQL پردازشگر فرامين"
            .Visible = True
        End With

        N = 173
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_SMS_Setting"
            .zCaption = "تنظیمات مودم"
            .Visible = False
        End With
        N = 174
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_SMS_Panel.ToString
            .zCaption = "تعريف پنل اينترنتي"
            .Visible = True
        End With
        N = 175
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_SMS_Internet"
            .zCaption = "تنظیمات سامانه اينترنتي"
            .Visible = True
        End With


        N = 176
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_SMS_All"
            .zCaption = "ارسال گروهي پيامك"
            .Visible = False
        End With
        N = 177
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_SMS_Send_List"
            .zCaption = "صندوق ارسال پيامك"
            .Visible = True
        End With
        N = 178
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_SMS_G_Send"
            .zCaption = "گزارش پيامهاي ارسالي"
            .Visible = True
        End With


        N = 179
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_SMS_Sarfasl"
            .zCaption = "ارسال پيامك گروهي"
            .Visible = True
        End With

        N = 180
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_ST_Back_UP_Setting"
            .zCaption = "تنظيمات پشتيانگيري"
            .Visible = True
        End With

        N = 181
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_ST_Back_Up"
            .zCaption = "پشتيبانگيري از اطلاعات"
            .Visible = True
        End With

        N = 182
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "MD_Restore_Data"
            .zCaption = "بازيابي اطلاعات"
            .Visible = True
        End With


        N = 183
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_Import_Excell"
            .zCaption = "دریافت از روی اکسل"
            .Visible = False
        End With

        N = 184
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_SMS_Recive_List"
            .zCaption = "صندوق پیامهای دریافتی"
            .Visible = True
        End With

        N = 185
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_C_SMS_Setting"
            .zCaption = "تنظيمات پیامک هوشمند"
            .Visible = True
        End With


        N = 186
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "frm_HS_Import_Excell"
            .zCaption = "ایمپورت اسناد"
            .Visible = True
        End With


        N = 190
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = Ze_Noe_Main.zn_ST_User.ToString
            .zCaption = "تعريف كاربران"
            .Visible = True
        End With
        N = 191
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "frmSubsystem"
            .zCaption = "زير سيستمها"
            .Visible = True
        End With
        N = 192
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Frm_ST_G_User"
            .zCaption = "گزارش كاربران"
            .Visible = True
        End With

        ' Indexes 200 to 220 are all hidden, and none of their names (User_, Sanad_, Visible_,
        ' MSH_, Alert_) has a case in MDL_Short_Run.
        N = 200
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "User_Delete"
            .zCaption = "اجازه حذف اطلاعات"
            .Visible = False
        End With
        N = 201
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "User_BGN"
            .zCaption = "اجازه بايگاني اطلاعات"
            .Visible = False
        End With
        N = 202
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "User_Edit"
            .zCaption = "اجازه اصلاح اطلاعات"
            .Visible = False
        End With
        N = 203
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "User_New"
            .zCaption = "اجازه ايجاد اطلاعات"
            .Visible = False
        End With
        N = 204
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "User_Short"
            .zCaption = "اجازه مديريت ميانبرها"
            .Visible = False
        End With
        N = 205
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "User_Report"
            .zCaption = "اجازه گزارشگيري"
            .Visible = False
        End With
        N = 206
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "User_SMS"
            .zCaption = "اجازه ارسال پيامك"
            .Visible = False
        End With
        N = 207
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "User_Report_Edit"
            .zCaption = "اجازه اصلاح گزارشات"
            .Visible = False
        End With
        N = 208
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "User_Report_Save"
            .zCaption = "اجازه مديريت گزارشات"
            .Visible = False
        End With

        N = 209
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Sanad_View"
            .zCaption = "اجازه مشاهده سند"
            .Visible = False
        End With
        N = 210
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Sanad_New"
            .zCaption = "اجازه سند جدید"
            .Visible = False
        End With
        N = 211
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Sanad_Edit"
            .zCaption = "اجازه اصلاح سند"
            .Visible = False
        End With
        N = 212
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Sanad_Delete"
            .zCaption = "اجازه حذف سند"
            .Visible = False
        End With

        N = 215
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Visible_Email"
            .zCaption = "مشاهده سامانه ایمیل"
            .Visible = False
        End With
        N = 216
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Visible_SMS"
            .zCaption = "مشاهده سامانه پیامک"
            .Visible = False
        End With
        N = 217
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Visible_Chat"
            .zCaption = "مشاهده سامانه پیام رسان"
            .Visible = False
        End With

        N = 218
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "MSH_Print"
            .zCaption = "چاپ لیستها"
            .Visible = False
        End With


        N = 219
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "MSH_Export"
            .zCaption = "خروجی اکسل لیستها"
            .Visible = False
        End With

        N = 220
        ESH_User.Short_z_Obj(N).zID_Sc = N
        With ESH_User.Short_z_Obj(N)
            .zName = "Alert_Check"
            .zCaption = "یادآوری چکها ابتدای برنامه"
            .Visible = False
        End With


    End Sub

    ''' <summary>
    ''' Shows any form through late binding. NewForm is Object, so TableCode, TableName, name,
    ''' ShowDialog and Show are resolved at run time, and a form lacking one of them throws.
    ''' Optional table values are set first, then permission is checked on the form's name; a denial
    ''' returns DialogResult.None without showing anything. A modal call returns the dialog's
    ''' result, while non-modal calls and errors return None, so None alone can't tell a denial from
    ''' a non-modal open or a failure.
    ''' </summary>
    Public Function MDL_Form_Load(ByVal MeForm As Windows.Forms.Form, ByVal NewForm As Object, Optional ByVal TableCode As String = Nothing, Optional ByVal TableName As String = Nothing, Optional ByVal cIs_User As Boolean = True, Optional ByVal isModal As Boolean = True) As DialogResult
        Dim xForm As Object = NewForm
        Try
            ' A VB string compared with Nothing is also equal when empty, so an empty TableCode is
            ' skipped just like an omitted one.
            If TableCode <> Nothing Then xForm.TableCode = TableCode
            If TableName <> Nothing Then xForm.TableName = TableName
            If cIs_User Then
                ' The check uses the form's Name property, so rights must be stored under that
                ' name.
                If ESH_User.Mdl_User_FormS(xForm.name, True) = False Then Return DialogResult.None
            End If
            If isModal Then
                Return NewForm.ShowDialog(MeForm)
            End If
            ' Shown with MeForm as owner, so it stays above its owner and closes with it.
            NewForm.Show(MeForm)
            Return DialogResult.None
        Catch ex As Exception
            ' Errors raised by late-bound members or by the form itself are reported here, and the
            ' function falls through to None.
            E_Error.Error_Box(ex, MeForm, True)
        End Try
        Return DialogResult.None
    End Function

    ''' <summary>
    ''' Opens the shared list form Frm_MSH for a Ze_Noe_Main kind and returns the code chosen in it.
    ''' The chosen code is read back from the module-wide MSH_Code, which is cleared before the
    ''' dialog and again after reading, so a value left by an earlier list can't leak into this
    ''' call. Returns 0 when permission is denied, when the dialog ends with anything but OK, or on
    ''' an error.
    ''' </summary>
    Public Function MDL_Form_SMA(ByVal MeForm As Windows.Forms.Form, ByVal cNoe_Form As Ze_Noe_Main, Optional ByVal Main_IS_Select As Boolean = False, Optional ByVal cIs_User As Boolean = False, Optional ByVal Code_Edit As Object = Nothing, Optional ByVal x_SQL As String = Nothing) As Long
        On Error GoTo L0
        If cIs_User Then
            If ESH_User.Mdl_User_FormS(cNoe_Form.ToString, True) = False Then
                Exit Function
            End If
        End If
        ' Voucher lists always get the permission check, whatever cIs_User says. With cIs_User
        ' True the check simply runs twice.
        If cNoe_Form = Ze_Noe_Main.zn_S_Asnad Then
            If ESH_User.Mdl_User_FormS(cNoe_Form.ToString, True) = False Then
                Exit Function
            End If
        End If
        ' xCode is typed as the VariantType enum, so it holds MSH_Code as that enum's underlying
        ' number, widened to Long on return. An MSH_Code of 42 returns 42, and VariantType.Empty,
        ' whose value is 0, returns 0.
        Dim xCode As VariantType
        Dim F As New Frm_MSH(cNoe_Form, Main_IS_Select, Code_Edit, x_SQL)
        MSH_Code = VariantType.Empty
        If F.ShowDialog(MeForm) = DialogResult.OK Then
            xCode = MSH_Code
            ' Cleared again so that the next reader of MSH_Code does not see this selection.
            MSH_Code = VariantType.Empty
            Return xCode
        End If
        Exit Function
' Error handler for the whole function; after reporting, it ends with the default return value 0.
L0:
        E_Error.Error_Box(Err, MeForm, "MDL_Form_Load", True)
    End Function

    ''' <summary>
    ''' Finds the next row whose cell in ColumnName contains ValueToSearch, ignoring case and
    ''' surrounding spaces, and marks it by painting it green. The scan always starts at the top,
    ''' and cells already green are passed over, so repeated calls act as "find next". With rows
    ''' "Ali", "Alireza" and "Bob", searching " ALI " selects row 0 on the first call and row 1 on
    ''' the second. The third call finds nothing, shows a message when IS_MSGBox is True and returns
    ''' False. The green marks stay until other code resets the colours.
    ''' </summary>
    Public Function SearchGridValue(ByVal dtg As DataGridView, ByVal ColumnName As String, ByVal ValueToSearch As String, Optional ByVal IS_MSGBox As Boolean = True) As Boolean
        Dim Found As Boolean = False
        Dim CellValue As String = ""
        ' An empty search text is contained in every string, so it matches the first cell not yet
        ' painted.
        Dim SearchValue As String = ValueToSearch.Trim.ToLower
        Dim StartIndex As Integer = 0
        Try
            If dtg.Rows.Count = 0 Then
                StartIndex = 0
            Else
                StartIndex = dtg.CurrentRow.Index + 1
            End If
            If StartIndex > dtg.Rows.Count Then StartIndex = dtg.Rows.Count - 1
            If dtg.Rows.Count > 0 Then
                For Each Row As DataGridViewRow In dtg.Rows
                    ' Convert.ToString turns Nothing or DBNull into an empty string, so empty
                    ' cells never match a non-empty search. An unknown ColumnName throws and is
                    ' handled by the Catch.
                    CellValue = Convert.ToString(Row.Cells(ColumnName).Value).Trim.ToLower
                    If CellValue.Contains(SearchValue) Then
                        Dim Cell As DataGridViewCell = Row.Cells(ColumnName)
                        If Cell.Style.BackColor <> Color.Green Then
                            Cell.Style.BackColor = Color.Green
                            ' A hidden cell can't become the current cell, so the whole row is
                            ' painted instead and the row's first cell is selected.
                            If Not Cell.Visible Then
                                For I As Integer = 0 To dtg.Columns.Count - 1
                                    Row.Cells(I).Style.BackColor = Color.Green
                                Next
                                dtg.CurrentCell = Row.Cells(0)
                            Else
                                ' Making the match the current cell also scrolls the grid to it.
                                dtg.CurrentCell = Cell
                            End If
                            Found = True
                        End If
                    End If
                    ' Each call takes only the first unpainted match.
                    If Found Then
                        Exit For
                    End If
                Next
            End If
            ' The message appears only when the grid has rows; an empty grid returns False
            ' silently.
            If Not Found Then
                If dtg.Rows.Count > 0 Then
                    Dim FirstCell As DataGridViewCell = dtg.Rows(0).Cells(ColumnName)
                    If IS_MSGBox Then MsgBox("موردی یافت نشد")
                End If
            End If
        Catch ex As Exception
            ' Any exception ends the search with Found still False, so the caller sees the same
            ' result as a miss.
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Information)
        End Try
        Return Found
    End Function

    ''' <summary>
    ''' Returns the SQL_Column text stored in S_Costume_MSH for a table name. Single quotes in the
    ''' name are doubled so it stays one SQL string literal: a name a'b is sent as 'a''b'. A Nothing
    ''' argument becomes an empty string and is looked up as ''.
    ''' </summary>
    Public Function Custome_SMA(ByVal MainTableName As Object) As String
        Return E_Data.Find_Data(Frm_ST_Load, "Select SQL_Column From S_Costume_MSH Where Name_Table='" & Replace(Convert.ToString(MainTableName), "'", "''") & "'")
    End Function

    ''' <summary>
    ''' Members carry explicit values with gaps (no 19, and nothing from 21 to 29), so each keeps
    ''' its number whatever the declaration order. A new member needs a number not already taken.
    ''' </summary>
    Public Enum Zen_Noe_Prv
        zn_A_Mojodi = 1
        zn_A_Mojodi_Rialy = 2
        zn_A_Kardex = 3
        zn_A_Kardex_Rialy = 4

        zn_A_Kardex_Forosh_Real = 5
        zn_A_Kardex_Forosh = 6
        zn_A_Faktor = 7
        zn_A_Rialy = 8
        zn_A_Person = 9

        zn_K_Ghardesh = 10
        zn_K_Sanad = 11
        zn_K_Check = 12
        zn_K_V_Check = 13
        zn_K_Naghd = 14

        zn_K_Variz = 15
        zn_K_Internet = 16
        zn_A_Mojodi_Mablagh = 17
        zn_A_Mojodi_8 = 18
        zn_P_Users = 20
        zn_C_SMS_Send = 30


    End Enum

    ''' <summary>
    ''' Numbering starts at 1, so no member has the default value 0.
    ''' </summary>
    Public Enum Zen_Noe_Select
        MF_Sotoh = 1
        Noe_car = 2

    End Enum

    ''' <summary>
    ''' Downloads a batch of SQL statements for Name_DB from the sync web service whose address is
    ''' stored in the period's Setting table, and runs it on E_Data. The reply is a
    ''' password-protected zip. UnZip returns the text of its first entry, which then passes through
    ''' Z_CompressedString with a passphrase before it is run. A missing reply or a blank script
    ''' shows a message and runs nothing. Success is reported only when Sql_Command returns True.
    ''' </summary>
    Public Sub Server_Sync(ByVal Name_DB As String)
        Dim SyncServer As New Sync_Server.WS_Data
        ' The address is read on every call, so a change to xServer in Setting takes effect at the
        ' next sync.
        SyncServer.Url = E_Data.Find_Data(MdiMainForm, "Select xServer From Setting")
        Dim Bytes() As Byte = SyncServer._Get_Update(Name_DB)
        If Bytes IsNot Nothing Then
            Dim SQL As String = UnZip(Bytes)
            Dim _Comp As New ESH.Public.Z_CompressedString(Encoding.GetEncoding("UTF-8"))
            _Comp.Passphrase = "<SYNC_PASSPHRASE>"
            _Comp.Compressed = SQL
            SQL = _Comp.UnCompressed
            ' Trim removes whitespace, and the comparison with Nothing also matches an empty
            ' string, so a script of only spaces or line breaks counts as empty.
            If SQL.Trim = Nothing Then
                E_Error.MDL_MsgBox("هیچ دستوری یافت نشد")
                Exit Sub
            End If

            ' The whole script goes to the period database in a single Sql_Command call.
            If E_Data.Sql_Command(MdiMainForm, SQL) Then
                E_Error.MDL_MsgBox("دستورات با موفقیت ذخیره شد")
            End If


        Else
            E_Error.MDL_MsgBox("هیچ دستوری یافت نشد")
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Opens a zip archive held in memory, extracts its first entry to a temporary text file in the
    ''' current directory, reads it back line by line and returns the lines joined with vbNewLine.
    ''' Only the first entry is ever read, because the loop returns on its first pass. An archive
    ''' with no entries returns Nothing. Any failure, including a failed extraction, is reported
    ''' through Error_Box and also returns Nothing.
    ''' </summary>
    Public Function UnZip(ByVal Getbytes() As Byte) As String
        Try
            Using x11 As New IO.MemoryStream(Getbytes)
            Using zip1 As ZipFile = ZipFile.Read(x11)
            ' Ionic.Zip applies this password when entries are extracted, not when the archive is
            ' read.
            zip1.Password = "<SYNC_PASSPHRASE>"
            If zip1.Entries.Count > 0 Then
                For Each e As ZipEntry In zip1.Entries
                    ' FileMode.CreateNew throws if a file with that name already exists. Building
                    ' the name from the current time in file-time units keeps it different between
                    ' calls.
                    Dim fileName As String = Now.ToFileTime & ".txt"
                    Dim x2 As System.IO.FileStream = New System.IO.FileStream(fileName, System.IO.FileMode.CreateNew)
                    ' On a failed extraction the half-written file is closed and deleted before
                    ' the exception is rethrown to the outer Catch.
                    Try
                        e.Extract(x2)
                    Catch
                        x2.Close()
                        Kill(fileName)
                        Throw
                    End Try
                    x2.Close()
                    ' FileOpen uses the fixed file number 100, which must not be open elsewhere at
                    ' this moment.
                    FileOpen(100, fileName, OpenMode.Input)
                    Dim A1(0) As String
                    Dim I As Integer
                    ' Lines are collected into a growing array. LineInput drops line endings and
                    ' Join puts vbNewLine between lines, so a file holding "A" and "B" returns "A"
                    ' & vbNewLine & "B" with no trailing newline. An empty file leaves only the
                    ' initial element, so the result is an empty string.
                    Do While Not (EOF(100))
                        ReDim Preserve A1(I)
                        A1(I) = LineInput(100)
                        I += 1
                    Loop
                    FileClose(100)
                    ' The temporary file is deleted once read, before the text is returned.
                    Kill(fileName)
                    Return Join(A1, vbNewLine)
                Next
            Else
                Return Nothing
            End If
            Return Nothing
            End Using
            End Using
        Catch ex As Exception
            E_Error.Error_Box(ex, MdiMainForm, True)
            Return Nothing
        End Try
    End Function
End Module
