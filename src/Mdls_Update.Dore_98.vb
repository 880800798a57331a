' Brings the database schema and some stored data up to date in steps, each guarded by a date in
' the zero-padded "yyyy/mm/dd" form. Each If block runs its SQL only when the caller's Update_Date
' sorts before that block's date. A database last updated at some point therefore receives only
' the later steps, in ascending date order. Earlier blocks create objects that later ones rely on,
' such as the S_Shobe table that the Code_Shobe foreign keys point to. The function ends by
' returning the newest step date.
Partial Module Mdls_Update

    ''' <summary>
    ''' Update_Date is compared as text, character by character, so it must use the same padded
    ''' layout as the step dates. For example, "1398/2/9" is a later date than "1398/02/16", but it
    ''' sorts after it because '2' beats '0' in the sixth position, so that step would be skipped.
    ''' </summary>
    Function Mdl_Setting_Update_Dore_98(ByVal Update_Date As String, ByVal cCode_Dore As String) As String

        ' Template in which {0} is the table name. It adds a nullable Code_Shobe column and a
        ' foreign key to S_Shobe, then enables that key. Passing "K_Daste", for example, yields a
        ' constraint named FK_K_Daste_Shobe.
        Dim Sq_Pm As String = "ALTER TABLE {0} Add Code_Shobe int Null; ALTER TABLE {0} WITH CHECK " & _
                            "ADD  CONSTRAINT [FK_{0}_Shobe] FOREIGN KEY(Code_Shobe) REFERENCES [S_Shobe] ([Code_Shobe])  ALTER TABLE {0} " & _
                            "CHECK CONSTRAINT [FK_{0}_Shobe]"

        If Update_Date < "1398/01/25" Then
            ' NOT NULL with Default(0) lets the column be added to a Setting table that already
            ' holds rows; each existing row gets 0.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE Setting Add IS_Shobe tinyint Not Null Default(0)", True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, "CREATE TABLE dbo.S_Shobe (Code_Shobe Int NOT NULL,Name_Shobe varchar(50) NULL,Code_Shobe_Master Int NULL,Code_H_Shobe varchar(25) NULL,Code_SF_Shobe int NULL,BGN Tinyint Not Null) " & _
                        " ON [PRIMARY]", True, "", Nothing)
            ' The primary key must exist before the self-reference below and before the Sq_Pm keys
            ' further down, because a foreign key can only reference a primary key or unique
            ' column.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE dbo.S_Shobe ADD CONSTRAINT PK_S_Shobe PRIMARY KEY CLUSTERED (Code_Shobe) WITH( STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]", True, "", Nothing)
            ' Makes Name_Shobe values distinct; in SQL Server this unique index also allows only
            ' one row whose Name_Shobe is NULL.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE UNIQUE NONCLUSTERED INDEX IX_S_Shobe ON dbo.S_Shobe(Name_Shobe) WITH( STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]", True, "", Nothing)
            ' Lets a row in S_Shobe point to another row of the same table. NO ACTION blocks
            ' deleting or recoding a row that is still referenced as Code_Shobe_Master.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE dbo.S_Shobe ADD CONSTRAINT" & vbTab & "FK_S_Shobe_S_Shobe FOREIGN KEY(Code_Shobe_Master) REFERENCES dbo.S_Shobe(Code_Shobe) ON UPDATE  NO ACTION ON DELETE  NO ACTION ", True, "", Nothing)

            ' Ties Code_H_Shobe to H_Hesab.Code_H. Here and in the next statement the columns are
            ' nullable, so rows without a link are allowed.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE S_Shobe  WITH CHECK ADD  CONSTRAINT [FK_S_Shobe_H_Hesab_Shobe] FOREIGN KEY(Code_H_Shobe) REFERENCES [dbo].[H_Hesab] ([Code_H])  ALTER TABLE S_Shobe " & _
                            "CHECK CONSTRAINT [FK_S_Shobe_H_Hesab_Shobe]", True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE S_Shobe  WITH CHECK ADD  CONSTRAINT [FK_S_Shobe_H_Sarfasl_Shobe] FOREIGN KEY(Code_SF_Shobe) REFERENCES [dbo].[H_Sarfasl] ([Code_SF])  ALTER TABLE S_Shobe " & _
                            "CHECK CONSTRAINT [FK_S_Shobe_H_Sarfasl_Shobe]", True, "", Nothing)

            ' The new Code_Shobe column is NULL in every existing row, so the WITH CHECK
            ' validation in Sq_Pm succeeds on populated tables.
            E_Data.Sql_Command(Frm_ST_Load, String.Format(Sq_Pm, "User_Setting"), True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, String.Format(Sq_Pm, "H_Sarfasl"), True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, String.Format(Sq_Pm, "K_HBank"), True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, String.Format(Sq_Pm, "K_Sandogh"), True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, String.Format(Sq_Pm, "K_Daste"), True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, String.Format(Sq_Pm, "K_Poshtiban"), True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, String.Format(Sq_Pm, "K_Variz"), True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, String.Format(Sq_Pm, "K_V_Check"), True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, String.Format(Sq_Pm, "K_Internet"), True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, String.Format(Sq_Pm, "K_Naghd"), True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, String.Format(Sq_Pm, "K_Check_S"), True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, String.Format(Sq_Pm, "K_Sanad"), True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, String.Format(Sq_Pm, "KH_Khadamat"), True, "", Nothing)

            E_Data.Sql_Command(Frm_ST_Load, String.Format(Sq_Pm, "A_Rialy"), True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, String.Format(Sq_Pm, "A_Tolid"), True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, String.Format(Sq_Pm, "A_Tabdil"), True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, String.Format(Sq_Pm, "A_T_Person"), True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, String.Format(Sq_Pm, "A_Faktor"), True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, String.Format(Sq_Pm, "HS_Sanad"), True, "", Nothing)


        End If

        If Update_Date < "1398/02/08" Then
            ' Nonclustered indexes support lookups and filters on H_Hesab.Code_Groh and
            ' H_Groh.Noe_Taraz.
            E_Data.Sql_Command(Frm_ST_Load, "CREATE NONCLUSTERED INDEX IX_H_Hesab_Code_Groh ON dbo.H_Hesab (Code_Groh)  ON [PRIMARY]", True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, "CREATE NONCLUSTERED INDEX IX_H_Groh_Noe_Taraz ON dbo.H_Groh (Noe_Taraz)  ON [PRIMARY]", True, "", Nothing)
        End If

        If Update_Date < "1398/02/09" Then
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table K_Sanad Add Code_Send Bigint Null", True, "", Nothing)
        End If

        If Update_Date < "1398/02/16" Then
            ' S_Shobe already exists here, because any Update_Date below this step's date is also
            ' below "1398/01/25", and that earlier block runs first.
            E_Data.Sql_Command(Frm_ST_Load, String.Format(Sq_Pm, "A_T_Anbar"), True, "", Nothing)
        End If


        If Update_Date < "1398/02/20" Then
            ' Uses three steps: add the column as nullable, copy Code_Check into it, then tighten
            ' it to NOT NULL. Adding a NOT NULL column without a default fails on a table that has
            ' rows.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table K_Check_S Add SN_Check Bigint Null", True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, "Update K_Check_S Set SN_Check = Code_Check", True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table K_Check_S Alter Column SN_Check Bigint Not Null", True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, "CREATE NONCLUSTERED INDEX IX_K_Check_SN ON dbo.K_Check_S (SN_Check) ON [PRIMARY]", True, "", Nothing)
        End If

        If Update_Date < "1398/07/03" Then
            ' Backfills H_Sarfasl_H from HS_SSanad with each distinct pair of Code_SF and Code_H.
            ' The HL key joins the two codes with an underscore, so Code_H '1101' with Code_SF 5
            ' gives '1101_5'. Pairs whose key is already present are skipped, and rows with
            ' Code_SF of 0 or less are left out.
            E_Data.Sql_Command(Frm_ST_Load, "Insert Into H_Sarfasl_H Select Distinct Code_SF,Code_H,Code_H + '_'+ ltrim(Code_SF) From HS_SSanad " & _
                               "Where Code_SF > 0 AND Code_H + '_'+ ltrim(Code_SF) Not in(Select HL From H_Sarfasl_H)", True, "", Nothing)
        End If

        If Update_Date < "1398/10/01" Then
            ' Get_AH_Dah returns a word for a pair of digit characters. When @Adad_1 is '1', the
            ' word is chosen by @Adad_2. For '2' to '9' it is chosen by @Adad_1 alone, and @Adad_2
            ' is ignored. Any other @Adad_1 sets nothing, so the result is NULL.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER Function [dbo].[Get_AH_Dah](@Adad_1 nvarchar(1),@Adad_2 nvarchar(1)) returns nvarchar(6)As begin" & vbCrLf & _
                                    "                Declare @Ret as nvarchar(10)" & vbCrLf & "                    If @Adad_1='1' " & vbCrLf & "                    begin" & vbCrLf & "                        " & _
                                    "If @Adad_2='0' set @Ret='ده'" & vbCrLf & "                        If @Adad_2='1' set @Ret='يازده'" & vbCrLf & "                        If @Adad_2='2' set @Ret='دوازده'" & vbCrLf & "                        " & _
                                    "If @Adad_2='3' set @Ret='سيزده'" & vbCrLf & "                        If @Adad_2='4' set @Ret='چهارده'" & vbCrLf & "                        If @Adad_2='5' set @Ret='پانزده'" & vbCrLf & "                        " & _
                                    "If @Adad_2='6' set @Ret='شانزده'" & vbCrLf & "                        If @Adad_2='7' set @Ret='هفده'" & vbCrLf & "                        If @Adad_2='8' set @Ret='هجده'" & vbCrLf & "                        " & _
                                    "If @Adad_2='9' set @Ret='نوزده'" & vbCrLf & "                    End" & vbCrLf & "                    If @Adad_1='2' set  @Ret='بيست'" & vbCrLf & "                    " & _
                                    "If @Adad_1='3' set  @Ret='سي'" & vbCrLf & "                    If @Adad_1='4' set  @Ret='چهل'" & vbCrLf & "                    If @Adad_1='5' set  @Ret='پنجاه'" & vbCrLf & "                    " & _
                                    "If @Adad_1='6' set  @Ret='شصت'" & vbCrLf & "                    If @Adad_1='7' set  @Ret='هفتاد'" & vbCrLf & "                    If @Adad_1='8' set  @Ret='هشتاد'" & vbCrLf & "                    " & _
                                    "If @Adad_1='9' set  @Ret='نود'" & vbCrLf & "                Return (@Ret)" & vbCrLf & "                End" & vbCrLf & "            ", True, "", Nothing)

            E_Data.Sql_Command(Frm_ST_Load, "Update Setting Set Date_Set = GETDATE(),UPV12 = '" & ESH_Public.Mdl_EncryptStr(Replace(My.Application.Info.Version.ToString, ".", ""), Update_Enc) & "' ", True, "", Nothing)


        End If

        If Update_Date < "1399/02/10" Then
            ' Both DEFAULT('') clauses fill existing rows, which lets the NOT NULL columns be
            ' added to a populated K_HBank.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table K_HBank Add SN_Cart varchar(20) NOT NULL DEFAULT(''),SN_Shaba Varchar (30) NOT NULL DEFAULT('') ", True, "", Nothing)
        End If

        If Update_Date < "1399/05/10" Then
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table K_Setting ADD Sharh_C_Ebtal Varchar(100) ", True, "", Nothing)
            ' Seeds the new column from Sharh_C_Mafghod, replacing one fixed word with another.
            ' K_Noe then gets a row with code 15.
            E_Data.Sql_Command(Frm_ST_Load, "Update K_Setting Set Sharh_C_Ebtal =  Replace(Sharh_C_Mafghod,'مفقودي','ابطالی')", True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, "Insert into K_Noe Values(15,'ابطالی',8388800)", True, "", Nothing)
        End If

        If Update_Date < "1399/08/01" Then
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table dbo.K_V_Check alter column Babat varchar(200)", True, "", Nothing)
        End If
        If Update_Date < "1399/11/27" Then
            ' The procedure copies invoice @Code_F as a new Noe_F 21 invoice. The new code is the
            ' largest Noe_F 21 code plus one, or 211 if none exists. SN_F takes @Code_F from its
            ' second digit on, so 1205 gives '205'. The detail rows are copied with Noe_FF -1, and
            ' the new code is selected back.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER PROCEDURE [dbo].[PR_Forosh_Kharid](@Code_F int) AS " & vbCrLf & _
                           "            Declare @Code_F_Faktor int" & vbCrLf & "            Select @Code_F_Faktor = isnull(Max(Code_F)+1,211) From A_Faktor Where " & _
                           "Noe_F = 21" & vbCrLf & vbCrLf & "            insert into A_Faktor" & vbCrLf & "                SELECT @Code_F_Faktor as Code_F,Date_F,Substring(ltrim(@Code_F),2,10) " & _
                           "as SN_F,Code_H,NULL AS Code_SF,Code_Pr,Code_Hz,Level_U,Sharh_F,Name_F,Tavasot,Tel,Takhfif_F,Code_User,ID_SYS,21 as Noe_F,0 as BGN,0 as " & _
                           "BGM,Price_Kol,Null as Code_F_B,IS_Mal,Price_Mal,Price_Avarez,Null as Code_AP,Code_HF,Getdate() as Date_Update,Code_Shobe " & vbCrLf & "                    " & _
                           "From A_Faktor  Where Code_F = @Code_F" & vbCrLf & vbCrLf & "            insert into A_Faktor_DTL " & vbCrLf & "                SELECT @Code_F_Faktor as Code_F,Code_K,Sharh_K,Code_VH," & _
                           "Num_F,Zarib,Price,Takhfif,Price_M,-1 as Noe_FF,ID_FF_B,Code_AN,Fild1,Fild2,Takhfif_P" & vbCrLf & "                    FROM dbo.A_Faktor_DTL Where Code_F = @Code_F" & vbCrLf & vbCrLf & "             Select @Code_F_Faktor", True, "", Nothing)
        End If

        If Update_Date < "1399/12/02" Then
            ' Runs through ExecuteNonquery rather than Sql_Command; Code_Import is the primary key
            ' of the new table.
            E_Data.ExecuteNonquery(Frm_ST_Load, "Create Table S_Import_Excell(Code_Import int Not Null PRIMARY KEY , Name_Import varchar(100) Not Null,Matn_Import varchar(Max) " & _
                            "Not Null,Matn_Check varchar(Max) Not Null,Matn_Q varchar(100) Not Null,BGN tinyint Not Null) ON [PRIMARY]")
        End If


        If Update_Date < "1400/06/25" Then
            ' Adds Code_Dore_K and Code_Dore_F to A_Setting.
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE A_Setting ADD Code_Dore_K int NULL,Code_Dore_F int", True, "", Nothing)
        End If

        ' Equals the newest step date. No block runs when Update_Date equals this value, because a
        ' string is not less than itself.
        Return "1400/06/25"
    End Function

End Module
