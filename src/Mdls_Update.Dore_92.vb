' Brings a database forward through a series of dated schema and script changes, running each
' block only when the supplied Update_Date string sorts before that block's threshold. Blocks are
' checked in ascending threshold order, so a database at any earlier point receives every later
' change in sequence. Most changes are literal SQL, while several are scripts read from the Text
' of controls on Frm_ST_Load, and all go through E_Data.Sql_Command with that form. The function
' always returns the last threshold.
Imports RALVELIN.Data
Imports System.Windows.Forms

Partial Module Mdls_Update
    ''' <summary>
    ''' Update_Date is compared as text, so it must use the same zero-padded yyyy/mm/dd layout as
    ''' the thresholds for the ordering to hold. For example "1392/04/05" skips the blocks up to
    ''' "1392/04/02" and runs those from "1392/04/13" through "1392/12/25".
    ''' </summary>
    Public Function Mdl_Setting_Update_Dore_92(ByVal Update_Date As String, ByVal cCode_Dore As String) As String

#Region "ej"
        If Update_Date < "1392/01/15" Then
            ' Scripts taken from the form's text controls run exactly as entered, so changing
            ' those control texts changes what this step executes.
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.txt_V_TmpRialy.Text, True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.A_MinRate.Text, True, "", Nothing)
        End If
        If Update_Date < "1392/01/25" Then
            E_Data.Sql_Command(Frm_ST_Load, "ALTER TABLE A_T_Hesab Add Code_H_BK varchar(25) NULL,Code_SF_BK int NULL,Code_H_BF varchar(25) NULL,Code_SF_BF int NULL", True, "", Nothing)
            ' The Where Code_H_BK is Null filter copies the existing account codes only into rows
            ' not yet filled, so rerunning this step leaves values that are already set alone.
            E_Data.Sql_Command(Frm_ST_Load, "Update A_T_Hesab Set Code_H_BK = Code_H_MJ , Code_SF_BK = Code_SF_MJ,Code_H_BF = Code_H_F , Code_SF_BF = Code_SF_F Where Code_H_BK is Null", True, "", Nothing)
        End If
        If Update_Date < "1392/01/27" Then
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.Get_AH_Dah.Text, True, "", Nothing)
            ' This call comes before the txt_SP_Conver_Hesab script, so it acts on the database as
            ' it stood before that script ran.
            E_Data.Sql_Command(Frm_ST_Load, "dbo.Del_Filde SP_Conver_Hesab", True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.txt_SP_Conver_Hesab.Text, True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.txt_SP_Conver_Sarfasl.Text, True, "", Nothing)
        End If
        If Update_Date < "1392/04/02" Then
            ' The column is added nullable, filled with 0, then made Not Null; this order lets the
            ' column be added to a table that already holds rows, and reversing it would make the
            ' Not Null change fail on those rows.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table K_Poshtiban Add Price_K int Null", True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, "Update K_Poshtiban Set Price_K = 0 Where Price_K IS Null", True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table K_Poshtiban Alter Column Price_K int Not Null", True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table K_HBank Add Code_H_K varchar(25) Null,Code_SF_K int Null", True, "", Nothing)
        End If
        If Update_Date < "1392/04/13" Then
            ' Same add, fill, then Not Null sequence as Price_K, with existing detail rows getting
            ' a Takhfif of 0.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table KH_Khadamat_DTL Add Takhfif Money Null", True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, "Update KH_Khadamat_DTL Set Takhfif=0 Where Takhfif is null", True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table KH_Khadamat_DTL Alter Column Takhfif Money Not Null", True, "", Nothing)
        End If
        If Update_Date < "1392/05/01" Then
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table User_Save_Report Alter Column SQL_Create nvarchar(max)", True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table User_Save_Report Alter Column SQL_Del nvarchar(max)", True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table User_Save_Report Alter Column SQL_Create2 nvarchar(max)", True, "", Nothing)

            E_Data.Sql_Command(Frm_ST_Load, "Alter Table K_Variz Alter Column Peyghiry varchar(15)", True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table K_Variz Alter Column Erja varchar(15)", True, "", Nothing)

        End If
        If Update_Date < "1392/05/05" Then
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.txt_FN_Horof.Text, True, "", Nothing)
        End If
        If Update_Date < "1392/10/30" Then
            ' Existing checks take Code_VC as their SN_VC; a row whose Code_VC is null keeps a
            ' null SN_VC, and the following Not Null change would then fail.
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table K_V_Check Add SN_VC Varchar(15)", True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, "Update K_V_Check Set SN_VC = Code_VC Where SN_VC is null", True, "", Nothing)
            E_Data.Sql_Command(Frm_ST_Load, "Alter Table K_V_Check Alter Column SN_VC Varchar(15) Not Null", True, "", Nothing)
        End If

#End Region

        If Update_Date < "1392/12/18" Then
            ' Redefines A_Noe_F to map each listed @Noe code (11, 12, 20, 21, 22, 30, 31, 40, 51,
            ' 52) to a text label; any other code leaves @Name_Noe unset, so the function returns
            ' NULL.
            E_Data.Sql_Command(Frm_ST_Load, _
                               "ALTER FUNCTION [dbo].[A_Noe_F](@Noe tinyint) " & _
                                "RETURNS Varchar(25) as " & _
                                "Begin " & _
                                "Declare @Name_Noe varchar(25) " & _
                                "if @Noe = 11 " & _
                                "Begin " & _
                                "Set @Name_Noe = 'فاكتور خريد' " & _
                                "end " & _
                                " if @Noe = 12 " & _
                                "Begin " & _
                                "Set @Name_Noe = 'برگشت از خريد' " & _
                                "end " & _
                                "	if @Noe = 20 " & _
                                "Begin " & _
                                "Set @Name_Noe = 'پيش فاكتور' " & _
                                "end " & _
                                "	if @Noe = 21 " & _
                                "Begin " & _
                                "Set @Name_Noe = 'فاكتور فروش' " & _
                                "end " & _
                                "	if @Noe = 22 " & _
                                "Begin " & _
                                "Set @Name_Noe = 'برگشت از فروش' " & _
                                "end " & _
                                "	if @Noe = 30 " & _
                                "Begin " & _
                                "Set @Name_Noe = 'توليد' " & _
                                "end " & _
                                "	if @Noe = 40 " & _
                                "Begin " & _
                                "Set @Name_Noe = 'انتقال بين انبار' " & _
                                "end " & _
                                "if @Noe = 31 " & _
                                "Begin " & _
                                "Set @Name_Noe = 'توليد جزء' " & _
                                "end " & _
                                "if @Noe = 52 " & _
                                "Begin " & _
                                "Set @Name_Noe = 'رسید انبار' " & _
                                "end " & _
                                "if @Noe = 51 " & _
                                "Begin " & _
                                "Set @Name_Noe = 'حواله انبار' " & _
                                "end " & _
                                "Return @Name_Noe " & _
                                "End", True, "", Nothing)
        End If


        If Update_Date < "1392/12/25" Then
            ' Runs the same A_MinRate script used in the first block, so a database older than
            ' "1392/01/15" executes it twice in one call.
            E_Data.Sql_Command(Frm_ST_Load, Frm_ST_Load.A_MinRate.Text, True, "", Nothing)
        End If
        ' Returned whichever blocks ran; passing this value back in makes every comparison false,
        ' so no block runs.
        Return "1392/12/25"
    End Function

End Module
