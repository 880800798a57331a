' Builds and runs the balance report chosen on this form, entirely through SQL views made on the
' fly. CmdReport_Click gathers the filter controls into WHERE fragments and creates a detail view
' of HS_Sanad joined to HS_SSanad and H_Hesab. A second view holds the rows before the chosen
' document or date range. A third view groups the detail rows by account, by Sarfasl or by both,
' with the amount columns set by CMB_Report_Col. The result goes to a chart, to Frm_Report_Save or
' to Mdl_HS_G_Taraz, and the same Del_Filde statements run once before the views are created and
' again at the end.
Imports RALVELIN.Tools.MDLs_Control
Imports RALVELIN.Public.mdls_Public
Imports RALVELIN.Data.Databank
Imports Janus.Data
Imports Janus.Windows.GridEX
Imports Stimulsoft.Report
Imports Sarresid.MdlsLock
Imports Sarresid.MdlsUserid
Imports Microsoft.VisualBasic.PowerPacks.Vs
Imports System.Data.SqlClient
Imports RALVELIN.Public
Imports RALVELIN.Tools.MDLs_App_Paths
Imports Sarresid.Mdls_Sanad
Imports Sarresid.Mdls_Report
Imports Sarresid.Mdls_Taraz
Imports RALVELIN.Public.MDLs_Print
Partial Public Class Frm_HS_G_Taraz
    Inherits ESH.Tools.Form

    ''' <summary>
    ''' Shared handler for the report and chart buttons, told apart by the sender's Name. The order
    ''' of work is fixed: read the opening and closing document settings, build the filters, build
    ''' the grouped SELECT, recreate the views, use them, then run the Del_Filde list again. Any
    ''' failed SQL command leaves at once, so the final Del_Filde loop is skipped on that path.
    ''' </summary>
    Sub CmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReport.Click, cmdChart.Click

        ' Reads Sanad_Start and Sanad_End from HS_Setting. Later SQL puts Sanad_Eftetahi and
        ' Sanad_Ekhtetamie directly inside Code_S IN(...) lists, so they must be SQL-ready lists
        ' of document codes.
        Sanad_Eftetahi = E_Data.Find_Dual_Data(Me, "Select Sanad_Start,Sanad_End From HS_Setting", Sanad_Ekhtetamie, Nothing, Nothing, Nothing, Nothing, Nothing)
        ' The chart query groups by the account level filter, so a chart request without CHB_Sath
        ' checked is refused before any SQL runs.
        If DirectCast(sender, Object).name = cmdChart.Name Then
            If Not CHB_Sath.Checked Then
                E_Error.EmptyError(CHB_Sath, CHB_Sath.Text, "")
                Exit Sub
            End If
        End If

        ' Each fragment either stays empty or starts with " AND ", so any mix of them can be
        ' appended after a WHERE or HAVING that already has a condition.
        Dim _WHERE_Sanad_1 As String
        Dim _WHERE_Sanad_2 As String
        Dim _WHERE_Sanad_3 As String
        Dim _WHERE_Sanad_4 As String

        Dim _WHERE_List_Shobe As String
        Dim _WHERE_Save As String
        Dim _WHERE_BGM As String
        Dim _WHERE_Level As String
        Dim _WHERE_Sath As String
        Dim _WHERE_Hazineh As String
        Dim _WHERE_BALANCE_Sanad As String
        Dim _WHERE_BalanceALL As String
        Dim _WHERE_BEDBES As String
        Dim _WHERE_SURCE As String

        ' Marker token written into every temporary view name while the SQL is built. Each
        ' statement has it replaced with ID_SYS_TMP just before it runs, which gives each run its
        ' own view names.
        Dim _ID_Z_S As String = "@###@"
        Dim _WHERE_Z As String = Nothing
        Dim _W_S_Save As String = Nothing
        Dim _W_Z_Save As String = Nothing
        Dim W_Sum_BedBes As Boolean

        _WHERE_SURCE = ""
        _WHERE_Sath = ""
        _WHERE_BalanceALL = ""
        _WHERE_BALANCE_Sanad = ""
        _WHERE_Level = ""
        _WHERE_BGM = ""
        _WHERE_Sanad_1 = ""
        _WHERE_Sanad_2 = ""
        _WHERE_Save = ""
        _WHERE_Hazineh = ""
        _WHERE_Sanad_3 = ""
        _WHERE_Sanad_4 = ""
        _WHERE_BEDBES = ""
        _WHERE_List_Shobe = ""

        ' Document-number range. Val turns the picker ids into numbers, so a blank or non-numeric
        ' id becomes 0 rather than breaking the SQL text. The Persian caption line added to
        ' _W_S_Save is passed on to the report.
        If Me.CheckBox1.Checked Then
            _WHERE_Sanad_1 = " AND HS_Sanad.Code_S Between " _
                        & Val(Z_Sanad_1.z_ID) & " AND " _
                        & Val(Z_Sanad_2.z_ID) & " "
            _W_S_Save += "از سند " & Z_Sanad_1.z_ID & " تا " & Z_Sanad_2.z_ID & vbCrLf

            ' Condition for the second view: documents numbered below the start of the range, for
            ' example Code_S < 120 when the range is 120 to 180.
            _W_Z_Save = " AND HS_Sanad.Code_S <" & Val(Z_Sanad_1.z_ID)

        End If

        ' Date range compared as text, with single quotes doubled so a quote typed in the box
        ' cannot end the SQL literal. The comparison orders correctly only if Date_S values share
        ' one fixed-width format.
        If Me.CheckBox2.Checked Then
            _WHERE_Sanad_2 = " AND HS_Sanad.Date_S Between '" _
                & Replace(Z_Date1.Text, "'", "''") & "' AND '" & Replace(Z_Date2.Text, "'", "''") & "' "
            _W_S_Save += "از تاريخ " & Z_Date1.Text & " تا " & Z_Date2.Text & vbCrLf

            ' Text comparison of dates earlier than the start date. Like _W_Z_Save, it is used
            ' only by the second view.
            _WHERE_Z = " AND HS_Sanad.Date_S <'" & Replace(Z_Date1.Text, "'", "''") & "'"
        End If

        ' Group filter: takes the top-level prefix of each line's account, whose length comes from
        ' H_Sath(0).Len_Sath, and keeps it only if H_Hesab lists that prefix under a Code_Groh
        ' inside the chosen range.
        If Me.CHB_Groh.Checked Then
            _WHERE_Sanad_3 = " AND Left(HS_SSanad.Code_H," & H_Sath(0).Len_Sath _
              & ") in (Select Code_H From H_Hesab Where Code_Groh Between " _
              & Val(Z_Groh1.z_ID) & " AND " & Val(Z_Groh2.z_ID) & ") "
        End If

        Dim WHERE_H As String = Nothing

        ' The account range gives two fragments. WHERE_H uses alias H and is passed to
        ' Mdl_HS_G_Taraz. The addition to _WHERE_Sanad_3 filters the detail rows.
        If Me.CheckBox3.Checked Then
            ' When both ends are the same account, it becomes a prefix match. For id '101',
            ' Left(Code_H,3) gives '101' for '10105', so every sub-account under 101 is included.
            If Z_Hesab1.z_ID = Z_Hesab2.z_ID Then
                WHERE_H = " AND Left(H.Code_H," _
                   & Len(Z_Hesab1.z_ID) & ") Between '" &
                   Replace(Z_Hesab1.z_ID, "'", "''") & "' AND '" & Replace(Z_Hesab2.z_ID, "'", "''") & "' "
                _WHERE_Sanad_3 += " AND Left(HS_SSanad.Code_H," _
                   & Len(Z_Hesab1.z_ID) & ") Between '" &
                   Replace(Z_Hesab1.z_ID, "'", "''") & "' AND '" & Replace(Z_Hesab2.z_ID, "'", "''") & "' "
            Else
                ' Different ends give a plain string BETWEEN, so codes are ordered as text: '2'
                ' sorts after '10', and any code between the ends is included whatever its length.
                WHERE_H = " AND H.Code_H Between '" & Replace(Z_Hesab1.z_ID, "'", "''") & "' AND '" & Replace(Z_Hesab2.z_ID, "'", "''") & "' "
                _WHERE_Sanad_3 += " AND HS_SSanad.Code_H Between '" & Replace(Z_Hesab1.z_ID, "'", "''") & "' AND '" & Replace(Z_Hesab2.z_ID, "'", "''") & "' "
            End If
        End If

        ' Sarfasl range. Like the other numeric ranges, both ends are inclusive and go through
        ' Val.
        If Me.CheckBox4.Checked Then
            _WHERE_Sanad_4 = " AND HS_SSanad.Code_SF Between " _
                & Val(Z_Sarfasl1.z_ID) & " AND " _
                & Val(Z_Sarfasl2.z_ID) & " "
        End If


        ' Project range. Its caption line is also added to _W_S_Save so it appears in the report
        ' heading text.
        If Me.CheckBox5.Checked Then
            _WHERE_Save = " AND HS_SSanad.Code_Pr Between " _
                        & Val(Z_Project1.z_ID) & " AND " _
                        & Val(Z_Project2.z_ID) & " "
            _W_S_Save += "از پروژه " & Z_Project1.z_ID & " تا " & Z_Project2.z_ID & vbCrLf
        End If

        If Me.CheckBox6.Checked Then
            _WHERE_Hazineh = " AND HS_SSanad.Code_Hz Between " _
                        & Val(Z_Hazineh1.z_ID) & " AND " _
                        & Val(Z_Hazineh2.z_ID) & " "
            _W_S_Save += "از مركز هزينه " & Z_Hazineh1.z_ID & " تا " & Z_Hazineh2.z_ID & vbCrLf
        End If


        ' Report types 0 and 2 group by H_Hesab, which has Code_Sath. Type 1 groups only by
        ' H_Sarfasl, so the level filter is left empty there.
        Select Case CMB_Report_Type.SelectedIndex
            Case 0, 2
                If CHB_Sath.Checked Then
                    _WHERE_Sath = " AND Code_Sath = " & H_Sath(CMB_Sath.SelectedIndex).Code_Sath
                End If

        End Select


        'get Noe sanad
        _WHERE_BGM = " AND HS_Sanad.BGM > 2 "

        ' Overrides the default BGM > 2 filter with one exact value. Index 0 gives 2 and index 1
        ' gives 4, so the first choice selects a value the default would exclude.
        If Me.CheckBox8.Checked Then
            _WHERE_BGM = " AND HS_Sanad.BGM = " & (CMB_Noe.SelectedIndex + 1) * 2
        End If


        ' The selected index is offset by the current user's Level_User. With Level_User 3, index
        ' 1 filters Level_U = 4.
        If CheckBox9.Checked Then
            _WHERE_Level = " AND HS_Sanad.Level_U = " & CMB_User.SelectedIndex + RALVELIN_User.z_User.Level_User
        End If

        ' Uses SUM, so it can only follow HAVING. It is appended after each grouped query's HAVING
        ' clause and keeps groups whose two totals differ.
        If CheckBox11.Checked Then
            _WHERE_BALANCE_Sanad = " AND ISNULL(SUM(Tr.Bed), 0) - ISNULL(SUM(Tr.Bes), 0) <> 0 "
        End If

        ' Appended to the grouped query's WHERE. Under a right outer join, accounts with no
        ' matching detail rows have NULL Tr columns, and this condition drops them.
        If CheckBox12.Checked Then
            _WHERE_BalanceALL = " AND Tr.Bed + Tr.Bes is not null "
        End If

        ' Checked after CheckBox8, so when both are ticked this broader BGM > 0 condition replaces
        ' the exact value.
        If CHB_BGN.Checked Then
            _WHERE_BGM = " AND HS_Sanad.BGM > 0 "
        End If


        ' Default branch filter from SMA_Shobe_Filter. Ticking CHB_Shobe replaces it with the
        ' explicit list in Z_List_Shobe.ID_Full, which must already be a comma-separated SQL list.
        _WHERE_List_Shobe = SMA_Shobe_Filter("HS_Sanad", False)
        If CHB_Shobe.Checked Then
            _WHERE_List_Shobe = " AND HS_Sanad.Code_Shobe in (" & Z_List_Shobe.ID_Full & ")"
        End If

        ' Keeps only lines with a positive amount on the chosen side. An index other than 0 or 1
        ' leaves the fragment empty.
        If Me.CHB_BedBes.Checked Then
            Select Case CMB_BedBes.SelectedIndex
                Case 0
                    _WHERE_BEDBES = " AND HS_SSanad.Bed > 0 "
                Case 1
                    _WHERE_BEDBES = " AND HS_SSanad.Bes > 0 "
            End Select
        End If


        ' Source filter by fixed codes. Index 2 accepts either of two codes, and an index outside
        ' 0 to 4 adds no filter.
        If Me.CheckBox13.Checked Then
            Select Case CMB_Surce.SelectedIndex
                Case 0
                    _WHERE_SURCE = " AND HS_SSanad.Source =" & 90
                Case 1
                    _WHERE_SURCE = " AND HS_SSanad.Source =" & 10
                Case 2
                    _WHERE_SURCE = " AND (HS_SSanad.Source =" & 30 & " OR HS_SSanad.Source =" & 31 & ")"
                Case 3
                    _WHERE_SURCE = " AND HS_SSanad.Source =" & 40
                Case 4
                    _WHERE_SURCE = " AND HS_SSanad.Source =" & 50
            End Select

        End If


        ' The custom tree is joined as a right outer join to view Tmp_HS_HC, which is created from
        ' Str_Costum_RPT further down. The ON columns follow Str_Costum_Noe: account, account plus
        ' Sarfasl, or Sarfasl alone. That view must therefore expose Code_H and/or Code_SF.
        Dim RPT_Str_Join As String = Nothing

        If CheckBox10.Checked Then
            If Str_Costum_RPT <> "" Then
                Select Case Str_Costum_Noe
                    Case Zen_Noe_Tree.xHesab
                        RPT_Str_Join = " Right Outer Join Tmp_HS_HC_" & _ID_Z_S & " HC ON HS_SSanad.Code_H = HC.Code_H "
                    Case Zen_Noe_Tree.xHesab_Sarfasl
                        RPT_Str_Join = " Right Outer Join Tmp_HS_HC_" & _ID_Z_S & " HC ON HS_SSanad.Code_SF = HC.Code_SF AND HS_SSanad.Code_H = HC.Code_H "
                    Case Zen_Noe_Tree.xSarfasl
                        RPT_Str_Join = " Right Outer Join Tmp_HS_HC_" & _ID_Z_S & " HC ON HS_SSanad.Code_SF = HC.Code_SF "
                End Select
            End If
        End If


        ' Starts with " As Select" so it can follow "Create View <name>" directly. HS_Sanad.BGN =
        ' 1 is always applied, and every column of HS_SSanad plus Date_S and BGM reach the view as
        ' Tr columns.
        Dim _SQL_ALL = " As Select HS_SSanad.*, Date_S,HS_Sanad.BGM FROM " _
                    & "dbo.HS_Sanad INNER JOIN dbo.HS_SSanad ON dbo.HS_Sanad.Code_S = dbo.HS_SSanad.Code_S " _
                    & "INNER JOIN dbo.H_Hesab ON dbo.HS_SSanad.Code_H = dbo.H_Hesab.Code_H " & RPT_Str_Join _
                    & " Where HS_Sanad.BGN = 1 "
        ' These filters are shared by both detail views. The range filters _WHERE_Sanad_1 and
        ' _WHERE_Sanad_2, and the before-range filters, are added per view when the Create
        ' statements are built.
        _SQL_ALL += _WHERE_Sanad_3 & _WHERE_Sanad_4 & _WHERE_Save & _WHERE_Hazineh & _WHERE_BGM _
                 & _WHERE_Level & _WHERE_SURCE & _WHERE_BEDBES & _WHERE_List_Shobe


        Dim _SQLT As String = ""
        ' Report layout id handed to the output code. Each branch below sets it to match the
        ' columns its SELECT produces.
        Dim _Report_Noe As Zen_Noe_HSG = Zen_Noe_HSG.zn_HSG_Taraz_4H

        ' Default right outer join keeps every account or Sarfasl row even when it has no detail
        ' rows, so unused codes show with zero totals. Branches switch to an inner join when an
        ' account, Sarfasl or custom-tree filter is on, so only matched codes appear.
        Dim _Join_Type As String = "RIGHT OUTER JOIN "

        ' Adds project and/or cost-center columns to both the SELECT list and the GROUP BY. Each
        ' code then splits into one row per project or cost center. The leading comma lets the
        ' fragment follow the last grouped column directly.
        Dim Sum_Code_P As String = ""
        If CHB_Proje.Checked Then Sum_Code_P = " ,Tr.Code_PR "
        If CHB_Hazine.Checked Then Sum_Code_P += " ,Tr.Code_Hz "

        ' Totals of the lines whose document is one of the Sanad_Eftetahi documents, with ISNULL
        ' turning an empty sum into 0.
        Dim S_Sum = ", ISNULL(SUM(case when Code_S in(" & Sanad_Eftetahi & ") then Tr.Bed end), 0) AS BED_S, " _
                          & "ISNULL(SUM(case when Code_S in(" & Sanad_Eftetahi & ") then Tr.Bes end), 0) AS BES_S "

        ' Totals of all other documents, so BED_S + BED equals the full Bed total.
        Dim s_Sum_BedBes = ", ISNULL(SUM(case when Code_S Not in(" & Sanad_Eftetahi & ") then Tr.Bed end), 0) AS BED, " _
                          & "ISNULL(SUM(case when Code_S Not in(" & Sanad_Eftetahi & ") then Tr.Bes end), 0) AS BES "

        ' Totals that exclude both the opening and the closing documents. Used with S_Sum and
        ' S_Sum_E, the three pairs split each total into opening, ordinary and closing parts.
        Dim S_Sum_Bed_Mah = ", ISNULL(SUM(case when Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bed end), 0) AS BED, " _
            & "ISNULL(SUM(case when Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bes end), 0) AS BES "

        ' Quarterly totals that leave out opening and closing documents. substring(Date_S,6,2)
        ' takes characters 6 and 7, the mm part of a 'yyyy/mm/dd' value, and months 01-03 go to
        ' Bed_1/Bes_1 and so on up to Bed_4/Bes_4.
        Dim S_Sum_Bed_12Mah = "
                        , ISNULL(SUM(case when substring(Date_S,6,2) in('01','02','03') AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bed end), 0) AS [Bed_1]  
                        , ISNULL(SUM(case when substring(Date_S,6,2) in('01','02','03') AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bes end), 0) AS [Bes_1] 
                        , ISNULL(SUM(case when substring(Date_S,6,2) in('04','05','06') AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bed end), 0) AS [Bed_2] 
                        , ISNULL(SUM(case when substring(Date_S,6,2) in('04','05','06') AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bes end), 0) AS [Bes_2] 
                        , ISNULL(SUM(case when substring(Date_S,6,2) in('07','08','09') AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bed end), 0) AS [Bed_3] 
                        , ISNULL(SUM(case when substring(Date_S,6,2) in('07','08','09') AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bes end), 0) AS [Bes_3] 
                        , ISNULL(SUM(case when substring(Date_S,6,2) in('10','11','12') AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bed end), 0) AS [Bed_4] 
                        , ISNULL(SUM(case when substring(Date_S,6,2) in('10','11','12') AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bes end), 0) AS [Bes_4] 
        "

        ' Same test as the quarterly block, but one pair per month, Bed_1/Bes_1 up to
        ' Bed_12/Bes_12. Rows whose characters 6 and 7 are not '01' to '12' fall into none of
        ' these columns.
        Dim S_Sum_Bed_Mah_Ch = ", ISNULL(SUM(case when substring(Date_S,6,2) ='01' AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bed end), 0) AS [Bed_1] 
                        , ISNULL(SUM(case when substring(Date_S,6,2) ='01' AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bes end), 0) AS [Bes_1] 

                        , ISNULL(SUM(case when substring(Date_S,6,2) ='02' AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bed end), 0) AS [Bed_2] 
                        , ISNULL(SUM(case when substring(Date_S,6,2) ='02' AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bes end), 0) AS [Bes_2] 

                        , ISNULL(SUM(case when substring(Date_S,6,2) ='03' AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bed end), 0) AS [Bed_3] 
                        , ISNULL(SUM(case when substring(Date_S,6,2) ='03' AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bes end), 0) AS [Bes_3] 

                        , ISNULL(SUM(case when substring(Date_S,6,2) ='04' AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bed end), 0) AS [Bed_4] 
                        , ISNULL(SUM(case when substring(Date_S,6,2) ='04' AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bes end), 0) AS [Bes_4]  

                        , ISNULL(SUM(case when substring(Date_S,6,2) ='05' AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bed end), 0) AS [Bed_5] 
                        , ISNULL(SUM(case when substring(Date_S,6,2) ='05' AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bes end), 0) AS [Bes_5] 

                        , ISNULL(SUM(case when substring(Date_S,6,2) ='06' AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bed end), 0) AS [Bed_6] 
                        , ISNULL(SUM(case when substring(Date_S,6,2) ='06' AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bes end), 0) AS [Bes_6] 

                        , ISNULL(SUM(case when substring(Date_S,6,2) ='07' AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bed end), 0) AS [Bed_7] 
                        , ISNULL(SUM(case when substring(Date_S,6,2) ='07' AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bes end), 0) AS [Bes_7] 

                        , ISNULL(SUM(case when substring(Date_S,6,2) ='08' AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bed end), 0) AS [Bed_8] 
                        , ISNULL(SUM(case when substring(Date_S,6,2) ='08' AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bes end), 0) AS [Bes_8] 

                        , ISNULL(SUM(case when substring(Date_S,6,2) ='09' AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bed end), 0) AS [Bed_9] 
                        , ISNULL(SUM(case when substring(Date_S,6,2) ='09' AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bes end), 0) AS [Bes_9] 

                        , ISNULL(SUM(case when substring(Date_S,6,2) ='10' AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bed end), 0) AS [Bed_10] 
                        , ISNULL(SUM(case when substring(Date_S,6,2) ='10' AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bes end), 0) AS [Bes_10] 

                        , ISNULL(SUM(case when substring(Date_S,6,2) ='11' AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bed end), 0) AS [Bed_11]  
                        , ISNULL(SUM(case when substring(Date_S,6,2) ='11' AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bes end), 0) AS [Bes_11] 

                        , ISNULL(SUM(case when substring(Date_S,6,2) ='12' AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bed end), 0) AS [Bed_12] 
                        , ISNULL(SUM(case when substring(Date_S,6,2) ='12' AND Code_S Not in(" & Sanad_Eftetahi & "," & Sanad_Ekhtetamie & ") then Tr.Bes end), 0) AS [Bes_12] 
"

        ' Totals of the lines in the Sanad_Ekhtetamie documents only, giving the closing part of
        ' the split.
        Dim S_Sum_E = ", ISNULL(SUM(Case When Code_S In(" & Sanad_Ekhtetamie & ") Then Tr.Bed End), 0) As BED_E, " _
                  & "ISNULL(SUM(Case When Code_S In(" & Sanad_Ekhtetamie & ") Then Tr.Bes End), 0) As BES_E "


        ' Outer choice picks the grouping (0 accounts, 1 Sarfasl, 2 both). The inner
        ' CMB_Report_Col choice picks the amount columns. The number of amount columns each layout
        ' produces is 2, 4, 6, 8, 14 or 30, as traced in each branch.
        Select Case CMB_Report_Type.SelectedIndex
            Case 0
                Select Case CMB_Report_Col.SelectedIndex
                    Case 0
                        ' Account grouping switches to an inner join when an account range or
                        ' custom tree limits the rows.
                        If CheckBox3.Checked Or CheckBox10.Checked Then
                            W_Sum_BedBes = False
                            _Join_Type = " Inner JOIN "
                        End If

                        ' ON H.Code_H = LEFT(Tr.Code_H, LEN(H.Code_H)) matches every account whose
                        ' code is a prefix of the line's account. A line on '10102' adds to '1',
                        ' '101' and '10102' if all exist, so parent accounts carry their
                        ' children's totals. The two dbo.UDF_M_Bed calls take the same two sums in
                        ' opposite orders.
                        _SQLT = " Select ROW_NUMBER() OVER(ORDER BY H.Code_H) As 'radif', H.Code_H, H.Code_Sath" _
                                     & ",H.Code_GH,H.Name_H," _
                                     & "dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bed), 0), ISNULL(SUM(Tr.Bes), 0)) " _
                                     & "AS Bed, dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bes), 0), ISNULL(SUM(Tr.Bed), 0)) " _
                                     & "AS Bes,dbo.H_Noe_Groh(H.Code_H) As Noe_Groh " & Sum_Code_P _
                                     & " FROM dbo.Tmp_HS_Trz_SS_" & _ID_Z_S & " AS Tr " & _Join_Type & " dbo.H_Hesab AS H " _
                                     & "ON H.Code_H = LEFT(Tr.Code_H, LEN(H.Code_H)) " _
                                     & "Where H.Code_H <> '' " & _WHERE_BalanceALL _
                                     & " GROUP BY H.Code_H, H.Name_H,H.Code_GH,H.Code_Sath " & Sum_Code_P _
                                     & " Having H.Code_H <> '' " & _WHERE_BALANCE_Sanad

                        ' Two amount columns: Bed and Bes.
                        _Report_Noe = Zen_Noe_HSG.zn_HSG_Taraz_2H
                    Case 1
                        If CheckBox3.Checked Or CheckBox10.Checked Then
                            W_Sum_BedBes = False
                            _Join_Type = " Inner JOIN "
                        End If

                        ' Four amount columns: the raw BED and BES sums plus the BedK and BesK
                        ' values from dbo.UDF_M_Bed.
                        _SQLT = " Select ROW_NUMBER() OVER(ORDER BY H.Code_H) as 'radif', H.Code_H," _
                                             & "H.Code_Sath,H.Code_GH, H.Name_H, " _
                                             & "ISNULL(SUM(Tr.Bed), 0) AS BED, ISNULL(SUM(Tr.Bes), 0) AS BES " _
                                             & ",dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bed), 0), ISNULL(SUM(Tr.Bes), 0))" _
                                             & " AS BedK, dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bes), 0), " _
                                             & "ISNULL(SUM(Tr.Bed), 0)) AS BesK ,dbo.H_Noe_Groh(H.Code_H) As Noe_Groh " _
                                             & Sum_Code_P & "  FROM dbo.Tmp_HS_Trz_SS_" & _ID_Z_S _
                                             & " AS Tr  " & _Join_Type & " dbo.H_Hesab AS H ON H.Code_H = LEFT(Tr.Code_H, LEN(H.Code_H)) " _
                                             & "Where H.Code_H <> '' " & _WHERE_BalanceALL & " GROUP BY H.Code_H,H.Code_GH, H.Name_H,H.Code_Sath " _
                                             & Sum_Code_P & " Having H.Code_H <> '' " & _WHERE_BALANCE_Sanad

                        _Report_Noe = Zen_Noe_HSG.zn_HSG_Taraz_4H
                    ' Needs the opening documents. Chech_Sanad_EE gets "-" in place of the closing
                    ' list, and a False result stops the handler before any view is touched.
                    Case 2
                        'Sum_sanad
                        If Not Chech_Sanad_EE(Sanad_Eftetahi, "-") Then Exit Sub

                        If CheckBox3.Checked Or CheckBox10.Checked Then
                            W_Sum_BedBes = False
                            _Join_Type = " Inner JOIN "
                        End If

                        ' Six amount columns: BED_S, BES_S, BED, BES, BedK and BesK.
                        _SQLT = " Select ROW_NUMBER() OVER(ORDER BY H.Code_H) as 'radif', H.Code_H,H.Code_Sath,H.Code_GH, H.Name_H "
                        _SQLT += S_Sum
                        _SQLT += s_Sum_BedBes
                        _SQLT += ", dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bed), 0), ISNULL(SUM(Tr.Bes), 0)) As BedK," _
                                        & " dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bes), 0), ISNULL(SUM(Tr.Bed), 0)) As BesK " _
                                        & ",dbo.H_Noe_Groh(H.Code_H) As Noe_Groh " _
                                        & Sum_Code_P & "  FROM dbo.Tmp_HS_Trz_SS_" & _ID_Z_S _
                                        & " As Tr  " & _Join_Type & " dbo.H_Hesab As H On H.Code_H = LEFT(Tr.Code_H, LEN(H.Code_H)) " _
                                        & "Where H.Code_H <> '' " & _WHERE_BalanceALL & " GROUP BY H.Code_H,H.Code_GH, H.Name_H,H.Code_Sath " _
                                        & Sum_Code_P & " Having H.Code_H <> '' " & _WHERE_BALANCE_Sanad

                        _Report_Noe = Zen_Noe_HSG.zn_HSG_Taraz_6H
                    Case 3
                        ' Layouts 3 to 5 put both Sanad_Eftetahi and Sanad_Ekhtetamie into IN
                        ' lists, so both are passed to Chech_Sanad_EE first.
                        If Not Chech_Sanad_EE(Sanad_Eftetahi, Sanad_Ekhtetamie) Then Exit Sub

                        If CheckBox3.Checked Or CheckBox10.Checked Then
                            W_Sum_BedBes = False
                            _Join_Type = " Inner JOIN "
                        End If
                        ' Eight amount columns: the opening pair, the pair without opening and
                        ' closing documents, the closing pair, and BedK/BesK.
                        _SQLT = " Select ROW_NUMBER() OVER(ORDER BY H.Code_H) as 'radif', H.Code_H,H.Code_Sath,H.Code_GH, H.Name_H "
                        _SQLT += S_Sum
                        _SQLT += S_Sum_Bed_Mah
                        _SQLT += S_Sum_E
                        _SQLT += ", dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bed), 0), ISNULL(SUM(Tr.Bes), 0)) As BedK," _
                                        & " dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bes), 0), ISNULL(SUM(Tr.Bed), 0)) As BesK " _
                                        & ",dbo.H_Noe_Groh(H.Code_H) As Noe_Groh " _
                                        & Sum_Code_P & "  FROM dbo.Tmp_HS_Trz_SS_" & _ID_Z_S _
                                        & " As Tr  " & _Join_Type & " dbo.H_Hesab As H On H.Code_H = LEFT(Tr.Code_H, LEN(H.Code_H)) " _
                                        & "Where H.Code_H <> '' " & _WHERE_BalanceALL & " GROUP BY H.Code_H,H.Code_GH, H.Name_H,H.Code_Sath " _
                                        & Sum_Code_P & " Having H.Code_H <> '' " & _WHERE_BALANCE_Sanad

                        _Report_Noe = Zen_Noe_HSG.zn_HSG_Taraz_8H
                    Case 4
                        If Not Chech_Sanad_EE(Sanad_Eftetahi, Sanad_Ekhtetamie) Then Exit Sub

                        If CheckBox3.Checked Or CheckBox10.Checked Then
                            W_Sum_BedBes = False
                            _Join_Type = " Inner JOIN "
                        End If
                        ' Fourteen amount columns: 2 opening, 8 quarterly, 2 closing and
                        ' BedK/BesK.
                        _SQLT = " Select ROW_NUMBER() OVER(ORDER BY H.Code_H) as 'radif', H.Code_H,H.Code_Sath,H.Code_GH, H.Name_H "
                        _SQLT += S_Sum
                        _SQLT += S_Sum_Bed_12Mah
                        _SQLT += S_Sum_E
                        _SQLT += ", dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bed), 0), ISNULL(SUM(Tr.Bes), 0)) As BedK," _
                               & " dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bes), 0), ISNULL(SUM(Tr.Bed), 0)) As BesK " _
                               & ",dbo.H_Noe_Groh(H.Code_H) As Noe_Groh " _
                               & Sum_Code_P & "  FROM dbo.Tmp_HS_Trz_SS_" & _ID_Z_S _
                               & " As Tr  " & _Join_Type & " dbo.H_Hesab As H On H.Code_H = LEFT(Tr.Code_H, LEN(H.Code_H)) " _
                               & "Where H.Code_H <> '' " & _WHERE_BalanceALL & " GROUP BY H.Code_H,H.Code_GH, H.Name_H,H.Code_Sath " _
                               & Sum_Code_P & " Having H.Code_H <> '' " & _WHERE_BALANCE_Sanad

                        _Report_Noe = Zen_Noe_HSG.zn_HSG_Taraz_14H
                    Case 5
                        If Not Chech_Sanad_EE(Sanad_Eftetahi, Sanad_Ekhtetamie) Then Exit Sub

                        If CheckBox3.Checked Or CheckBox10.Checked Then
                            W_Sum_BedBes = False
                            _Join_Type = " Inner JOIN "
                        End If
                        ' Thirty amount columns: 2 opening, 24 monthly, 2 closing and BedK/BesK.
                        _SQLT = " Select ROW_NUMBER() OVER(ORDER BY H.Code_H) as 'radif', H.Code_H,H.Code_Sath,H.Code_GH, H.Name_H "
                        _SQLT += S_Sum
                        _SQLT += S_Sum_Bed_Mah_Ch
                        _SQLT += S_Sum_E
                        _SQLT += ", dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bed), 0), ISNULL(SUM(Tr.Bes), 0)) As BedK," _
                               & " dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bes), 0), ISNULL(SUM(Tr.Bed), 0)) As BesK " _
                               & ",dbo.H_Noe_Groh(H.Code_H) As Noe_Groh " _
                               & Sum_Code_P & "  FROM dbo.Tmp_HS_Trz_SS_" & _ID_Z_S _
                               & " As Tr  " & _Join_Type & " dbo.H_Hesab As H On H.Code_H = LEFT(Tr.Code_H, LEN(H.Code_H)) " _
                               & "Where H.Code_H <> '' " & _WHERE_BalanceALL & " GROUP BY H.Code_H,H.Code_GH, H.Name_H,H.Code_Sath " _
                               & Sum_Code_P & " Having H.Code_H <> '' " & _WHERE_BALANCE_Sanad

                        _Report_Noe = Zen_Noe_HSG.zn_HSG_Taraz_30H
                End Select
            ' Sarfasl grouping joins the detail view to H_Sarfasl on an exact Code_SF match, with
            ' no prefix rollup. The inner join applies when a Sarfasl range or custom tree is
            ' active.
            Case 1
                Select Case CMB_Report_Col.SelectedIndex
                    Case 0
                        If CheckBox4.Checked Or CheckBox10.Checked Then
                            W_Sum_BedBes = False
                            _Join_Type = " Inner JOIN "
                        End If
                        ' Two-column Sarfasl layout. vbCrLf inside a single statement is harmless,
                        ' since only ";" followed by vbCrLf splits statements later.
                        _SQLT = " Select ROW_NUMBER() OVER(ORDER BY Sf.Code_SF) as 'radif', Sf.Code_SF, SF.Name_SF " & vbCrLf _
                           & "                    ,dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bed), 0), ISNULL(SUM(Tr.Bes), 0)) AS Bed, dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bes), 0)" & vbCrLf _
                           & "                    , ISNULL(SUM(Tr.Bed), 0)) AS Bes " & Sum_Code_P & "  FROM dbo.Tmp_HS_Trz_SS_" & _ID_Z_S _
                           & " AS Tr  " & _Join_Type & " dbo.H_Sarfasl AS SF " _
                           & "ON Tr.Code_SF = SF.Code_SF Where SF.Code_SF <> 0 " & _WHERE_BalanceALL & " GROUP BY SF.Code_SF,SF.Name_SF  " _
                           & Sum_Code_P & " Having SF.Code_SF <> 0 " & _WHERE_BALANCE_Sanad

                        _Report_Noe = Zen_Noe_HSG.zn_HSG_TarazSF_2
                    Case 1
                        If CheckBox4.Checked Or CheckBox10.Checked Then
                            W_Sum_BedBes = False
                            _Join_Type = " Inner JOIN "
                        End If
                        ' From here the Sarfasl layouts mirror the account layouts above, with 4,
                        ' 6, 8, 14 and 30 amount columns in order.
                        _SQLT = " Select ROW_NUMBER() OVER(ORDER BY Sf.Code_SF) as 'radif', Sf.Code_SF, SF.Name_SF " _
                                        & ",ISNULL(SUM(Tr.Bed), 0) AS BED, ISNULL(SUM(Tr.Bes), 0) AS BES " _
                                        & ",dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bed), 0), ISNULL(SUM(Tr.Bes), 0)) AS BedK, " _
                                        & "dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bes), 0), ISNULL(SUM(Tr.Bed), 0)) AS BesK " & Sum_Code_P & "  FROM dbo.Tmp_HS_Trz_SS_" & _ID_Z_S _
                                        & " AS Tr " & _Join_Type & " dbo.H_Sarfasl AS SF ON Tr.Code_SF = SF.Code_SF " _
                                        & "Where SF.Code_SF <> '' " & _WHERE_BalanceALL & " GROUP BY SF.Code_SF,SF.Name_SF " _
                                        & Sum_Code_P & "  Having SF.Code_SF <> '' " & _WHERE_BALANCE_Sanad

                        _Report_Noe = Zen_Noe_HSG.zn_HSG_TarazSF_4
                    Case 2
                        'Sum_sanad
                        If Not Chech_Sanad_EE(Sanad_Eftetahi, "-") Then Exit Sub

                        If CheckBox4.Checked Or CheckBox10.Checked Then
                            W_Sum_BedBes = False
                            _Join_Type = " Inner JOIN "
                        End If
                        _SQLT = " Select ROW_NUMBER() OVER(ORDER BY Sf.Code_SF) as 'radif', Sf.Code_SF, SF.Name_SF "
                        _SQLT += S_Sum
                        _SQLT += s_Sum_BedBes
                        _SQLT += ",dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bed), 0), ISNULL(SUM(Tr.Bes), 0)) AS BedK, dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bes), 0), ISNULL(SUM(Tr.Bed), 0)) AS BesK " & Sum_Code_P & "  FROM dbo.Tmp_HS_Trz_SS_" & _ID_Z_S _
                      & " AS Tr " & _Join_Type & " dbo.H_Sarfasl AS SF ON Tr.Code_SF = SF.Code_SF " _
                      & "Where SF.Code_SF <> '' " & _WHERE_BalanceALL & " GROUP BY SF.Code_SF,SF.Name_SF " _
                      & Sum_Code_P & "  Having SF.Code_SF <> '' " & _WHERE_BALANCE_Sanad

                        _Report_Noe = Zen_Noe_HSG.zn_HSG_TarazSF_6
                    Case 3
                        If Not Chech_Sanad_EE(Sanad_Eftetahi, Sanad_Ekhtetamie) Then Exit Sub

                        If CheckBox4.Checked Or CheckBox10.Checked Then
                            W_Sum_BedBes = False
                            _Join_Type = " Inner JOIN "
                        End If
                        _SQLT = " Select ROW_NUMBER() OVER(ORDER BY Sf.Code_SF) as 'radif', Sf.Code_SF, SF.Name_SF "
                        _SQLT += S_Sum
                        _SQLT += S_Sum_Bed_Mah
                        _SQLT += S_Sum_E
                        _SQLT += ",dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bed), 0), ISNULL(SUM(Tr.Bes), 0)) AS BedK, dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bes), 0), ISNULL(SUM(Tr.Bed), 0)) AS BesK " & Sum_Code_P & "  FROM dbo.Tmp_HS_Trz_SS_" & _ID_Z_S _
                    & " AS Tr " & _Join_Type & " dbo.H_Sarfasl AS SF ON Tr.Code_SF = SF.Code_SF " _
                    & "Where SF.Code_SF <> '' " & _WHERE_BalanceALL & " GROUP BY SF.Code_SF,SF.Name_SF " _
                    & Sum_Code_P & "  Having SF.Code_SF <> '' " & _WHERE_BALANCE_Sanad

                        _Report_Noe = Zen_Noe_HSG.zn_HSG_TarazSF_8
                    Case 4
                        If Not Chech_Sanad_EE(Sanad_Eftetahi, Sanad_Ekhtetamie) Then Exit Sub

                        If CheckBox4.Checked Or CheckBox10.Checked Then
                            W_Sum_BedBes = False
                            _Join_Type = " Inner JOIN "
                        End If
                        _SQLT = " Select ROW_NUMBER() OVER(ORDER BY Sf.Code_SF) as 'radif', Sf.Code_SF, SF.Name_SF "
                        _SQLT += S_Sum
                        _SQLT += S_Sum_Bed_12Mah
                        _SQLT += S_Sum_E
                        _SQLT += ",dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bed), 0), ISNULL(SUM(Tr.Bes), 0)) AS BedK, dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bes), 0), ISNULL(SUM(Tr.Bed), 0)) AS BesK " & Sum_Code_P & "  FROM dbo.Tmp_HS_Trz_SS_" & _ID_Z_S _
               & " AS Tr " & _Join_Type & " dbo.H_Sarfasl AS SF ON Tr.Code_SF = SF.Code_SF " _
               & "Where SF.Code_SF <> '' " & _WHERE_BalanceALL & " GROUP BY SF.Code_SF,SF.Name_SF " _
               & Sum_Code_P & "  Having SF.Code_SF <> '' " & _WHERE_BALANCE_Sanad

                        _Report_Noe = Zen_Noe_HSG.zn_HSG_TarazSF_14
                    Case 5
                        If Not Chech_Sanad_EE(Sanad_Eftetahi, Sanad_Ekhtetamie) Then Exit Sub

                        If CheckBox4.Checked Or CheckBox10.Checked Then
                            W_Sum_BedBes = False
                            _Join_Type = " Inner JOIN "
                        End If
                        _SQLT = " Select ROW_NUMBER() OVER(ORDER BY Sf.Code_SF) as 'radif', Sf.Code_SF, SF.Name_SF "
                        _SQLT += S_Sum
                        _SQLT += S_Sum_Bed_Mah_Ch
                        _SQLT += S_Sum_E
                        _SQLT += ",dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bed), 0), ISNULL(SUM(Tr.Bes), 0)) AS BedK, dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bes), 0), ISNULL(SUM(Tr.Bed), 0)) AS BesK " & Sum_Code_P & "  FROM dbo.Tmp_HS_Trz_SS_" & _ID_Z_S _
               & " AS Tr " & _Join_Type & " dbo.H_Sarfasl AS SF ON Tr.Code_SF = SF.Code_SF " _
               & "Where SF.Code_SF <> '' " & _WHERE_BalanceALL & " GROUP BY SF.Code_SF,SF.Name_SF " _
               & Sum_Code_P & "  Having SF.Code_SF <> '' " & _WHERE_BALANCE_Sanad

                        _Report_Noe = Zen_Noe_HSG.zn_HSG_TarazSF_30
                End Select
            ' Combined grouping joins the detail view to H_Sarfasl with _Join_Type, then always
            ' right-outer-joins H_Hesab by prefix. Here the account range, the Sarfasl range and
            ' the custom tree all trigger the inner join.
            Case 2
                Select Case CMB_Report_Col.SelectedIndex
                    Case 0
                        If CheckBox3.Checked Or CheckBox4.Checked Or CheckBox10.Checked Then
                            W_Sum_BedBes = False
                            _Join_Type = " Inner JOIN "
                        End If
                        ' Groups by account and Sarfasl together. An account that has lines under
                        ' several Sarfasl codes gives one row per pair, and ROW_NUMBER orders them
                        ' by account only.
                        _SQLT = " Select ROW_NUMBER() OVER(ORDER BY H.Code_H) as 'radif', H.Code_H,H.Code_Sath" _
                      & ",H.Code_GH, Sf.Code_SF, H.Name_H,SF.Name_SF " _
                      & ",dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bed), 0), ISNULL(SUM(Tr.Bes), 0)) AS Bed, " _
                      & "dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bes), 0), ISNULL(SUM(Tr.Bed), 0)) AS Bes" _
                      & "  ,dbo.H_Noe_Groh(H.Code_H) As Noe_Groh " _
                      & Sum_Code_P & "  FROM dbo.Tmp_HS_Trz_SS_" & _ID_Z_S _
                      & " AS Tr  " & _Join_Type & "  dbo.H_Sarfasl AS SF ON Tr.Code_SF = SF.Code_SF " _
                      & "RIGHT OUTER JOIN dbo.H_Hesab AS H ON H.Code_H = LEFT(Tr.Code_H, LEN(H.Code_H)) " _
                      & "Where H.Code_H <> '' " & _WHERE_BalanceALL & " GROUP BY H.Code_H,H.Code_GH, H.Name_H," _
                      & "SF.Code_SF,SF.Name_SF,H.Code_Sath  " _
                      & Sum_Code_P & " Having H.Code_H <> '' " & _WHERE_BALANCE_Sanad

                        _Report_Noe = Zen_Noe_HSG.zn_HSG_Taraz_2HS
                    Case 1
                        If CheckBox3.Checked Or CheckBox4.Checked Or CheckBox10.Checked Then
                            W_Sum_BedBes = False
                            _Join_Type = " Inner JOIN "
                        End If
                        _SQLT = " Select ROW_NUMBER() OVER(ORDER BY H.Code_H) as 'radif', H.Code_H," _
                   & " H.Code_Sath,H.Code_GH, Sf.Code_SF, H.Name_H,SF.Name_SF " _
                   & ",ISNULL(SUM(Tr.Bed), 0) AS BED, ISNULL(SUM(Tr.Bes), 0) AS BES " _
                   & ",dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bed), 0), ISNULL(SUM(Tr.Bes), 0)) AS BedK, " _
                   & "dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bes), 0), ISNULL(SUM(Tr.Bed), 0)) AS BesK " _
                   & ",dbo.H_Noe_Groh(H.Code_H) As Noe_Groh  " _
                   & Sum_Code_P _
                   & "  FROM dbo.Tmp_HS_Trz_SS_" & _ID_Z_S & " AS Tr " & _Join_Type & " dbo.H_Sarfasl AS SF ON Tr.Code_SF = SF.Code_SF " _
                   & "RIGHT OUTER JOIN dbo.H_Hesab AS H ON H.Code_H = LEFT(Tr.Code_H, LEN(H.Code_H)) " _
                   & "Where H.Code_H <> '' " & _WHERE_BalanceALL & " GROUP BY H.Code_H, H.Code_GH,H.Name_H," _
                   & "SF.Code_SF,SF.Name_SF,H.Code_Sath " & Sum_Code_P & "  Having H.Code_H <> '' " & _WHERE_BALANCE_Sanad

                        _Report_Noe = Zen_Noe_HSG.zn_HSG_Taraz_4HS
                    Case 2
                        'Sum_sanad
                        If Not Chech_Sanad_EE(Sanad_Eftetahi, "-") Then Exit Sub

                        If CheckBox3.Checked Or CheckBox4.Checked Or CheckBox10.Checked Then
                            W_Sum_BedBes = False
                            _Join_Type = " Inner JOIN "
                        End If

                        _SQLT = " Select ROW_NUMBER() OVER(ORDER BY H.Code_H) as 'radif', H.Code_H, H.Code_Sath,H.Code_GH, Sf.Code_SF, H.Name_H,SF.Name_SF "
                        _SQLT += S_Sum
                        _SQLT += s_Sum_BedBes
                        _SQLT += ",dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bed), 0), ISNULL(SUM(Tr.Bes), 0)) As BedK, " _
                         & "dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bes), 0), ISNULL(SUM(Tr.Bed), 0)) As BesK " _
                         & ",dbo.H_Noe_Groh(H.Code_H) As Noe_Groh  " _
                         & Sum_Code_P _
                         & "  FROM dbo.Tmp_HS_Trz_SS_" & _ID_Z_S _
                         & " As Tr " & _Join_Type & " dbo.H_Sarfasl As SF On Tr.Code_SF = SF.Code_SF " _
                         & "RIGHT OUTER JOIN dbo.H_Hesab As H On H.Code_H = LEFT(Tr.Code_H, LEN(H.Code_H)) " _
                         & "Where H.Code_H <> '' " & _WHERE_BalanceALL & " GROUP BY H.Code_H, H.Code_GH,H.Name_H," _
                         & "SF.Code_SF,SF.Name_SF,H.Code_Sath " & Sum_Code_P & "  Having H.Code_H <> '' " & _WHERE_BALANCE_Sanad

                        _Report_Noe = Zen_Noe_HSG.zn_HSG_Taraz_6HS
                    Case 3
                        If Not Chech_Sanad_EE(Sanad_Eftetahi, Sanad_Ekhtetamie) Then Exit Sub

                        If CheckBox3.Checked Or CheckBox4.Checked Or CheckBox10.Checked Then
                            W_Sum_BedBes = False
                            _Join_Type = " Inner JOIN "
                        End If

                        _SQLT = " Select ROW_NUMBER() OVER(ORDER BY H.Code_H) as 'radif', H.Code_H, H.Code_Sath,H.Code_GH, Sf.Code_SF, H.Name_H,SF.Name_SF "
                        _SQLT += S_Sum
                        _SQLT += S_Sum_Bed_Mah
                        _SQLT += S_Sum_E
                        _SQLT += ",dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bed), 0), ISNULL(SUM(Tr.Bes), 0)) As BedK, " _
                      & "dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bes), 0), ISNULL(SUM(Tr.Bed), 0)) As BesK " _
                      & ",dbo.H_Noe_Groh(H.Code_H) As Noe_Groh  " _
                      & Sum_Code_P _
                      & "  FROM dbo.Tmp_HS_Trz_SS_" & _ID_Z_S _
                      & " As Tr " & _Join_Type & " dbo.H_Sarfasl As SF On Tr.Code_SF = SF.Code_SF " _
                      & "RIGHT OUTER JOIN dbo.H_Hesab As H On H.Code_H = LEFT(Tr.Code_H, LEN(H.Code_H)) " _
                      & "Where H.Code_H <> '' " & _WHERE_BalanceALL & " GROUP BY H.Code_H, H.Code_GH,H.Name_H," _
                      & "SF.Code_SF,SF.Name_SF,H.Code_Sath " _
                      & Sum_Code_P & "  Having H.Code_H <> '' " & _WHERE_BALANCE_Sanad

                        _Report_Noe = Zen_Noe_HSG.zn_HSG_Taraz_8HS
                    Case 4
                        If Not Chech_Sanad_EE(Sanad_Eftetahi, Sanad_Ekhtetamie) Then Exit Sub

                        If CheckBox3.Checked Or CheckBox4.Checked Or CheckBox10.Checked Then
                            W_Sum_BedBes = False
                            _Join_Type = " Inner JOIN "
                        End If

                        _SQLT = " Select ROW_NUMBER() OVER(ORDER BY H.Code_H) as 'radif', H.Code_H, H.Code_Sath,H.Code_GH, Sf.Code_SF, H.Name_H,SF.Name_SF "
                        _SQLT += S_Sum
                        _SQLT += S_Sum_Bed_12Mah
                        _SQLT += S_Sum_E
                        _SQLT += ",dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bed), 0), ISNULL(SUM(Tr.Bes), 0)) As BedK, " _
                       & "dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bes), 0), ISNULL(SUM(Tr.Bed), 0)) As BesK " _
                       & ",dbo.H_Noe_Groh(H.Code_H) As Noe_Groh  " _
                       & Sum_Code_P _
                       & "  FROM dbo.Tmp_HS_Trz_SS_" & _ID_Z_S _
                       & " As Tr " & _Join_Type & " dbo.H_Sarfasl As SF On Tr.Code_SF = SF.Code_SF " _
                       & "RIGHT OUTER JOIN dbo.H_Hesab As H On H.Code_H = LEFT(Tr.Code_H, LEN(H.Code_H)) " _
                       & "Where H.Code_H <> '' " & _WHERE_BalanceALL & " GROUP BY H.Code_H, H.Code_GH,H.Name_H," _
                       & "SF.Code_SF,SF.Name_SF,H.Code_Sath " _
                       & Sum_Code_P & "  Having H.Code_H <> '' " & _WHERE_BALANCE_Sanad

                        _Report_Noe = Zen_Noe_HSG.zn_HSG_Taraz_14HS
                    Case 5
                        If Not Chech_Sanad_EE(Sanad_Eftetahi, Sanad_Ekhtetamie) Then Exit Sub

                        If CheckBox3.Checked Or CheckBox4.Checked Or CheckBox10.Checked Then
                            W_Sum_BedBes = False
                            _Join_Type = " Inner JOIN "
                        End If


                        _SQLT = " Select ROW_NUMBER() OVER(ORDER BY H.Code_H) as 'radif', H.Code_H, H.Code_Sath,H.Code_GH, Sf.Code_SF, H.Name_H,SF.Name_SF "
                        _SQLT += S_Sum
                        _SQLT += S_Sum_Bed_Mah_Ch
                        _SQLT += S_Sum_E
                        _SQLT += ",dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bed), 0), ISNULL(SUM(Tr.Bes), 0)) As BedK, " _
                       & "dbo.UDF_M_Bed(ISNULL(SUM(Tr.Bes), 0), ISNULL(SUM(Tr.Bed), 0)) As BesK " _
                       & ",dbo.H_Noe_Groh(H.Code_H) As Noe_Groh  " _
                       & Sum_Code_P _
                       & "  FROM dbo.Tmp_HS_Trz_SS_" & _ID_Z_S _
                       & " As Tr " & _Join_Type & " dbo.H_Sarfasl As SF On Tr.Code_SF = SF.Code_SF " _
                       & "RIGHT OUTER JOIN dbo.H_Hesab As H On H.Code_H = LEFT(Tr.Code_H, LEN(H.Code_H)) " _
                       & "Where H.Code_H <> '' " & _WHERE_BalanceALL & " GROUP BY H.Code_H, H.Code_GH,H.Name_H," _
                       & "SF.Code_SF,SF.Name_SF,H.Code_Sath " _
                       & Sum_Code_P & "  Having H.Code_H <> '' " & _WHERE_BALANCE_Sanad

                        _Report_Noe = Zen_Noe_HSG.zn_HSG_Taraz_30HS
                End Select
        End Select
        ' Both lists join statements with ";" followed by vbCrLf so they can be split back into
        ' single commands. The last statement has no trailing separator, so no empty element is
        ' produced.
        Dim _SQL_ALL_DEL = ""

        Dim _SQL_ALL_Create = ""

        If _SQL_ALL <> Nothing Then
            ' Del_Filde runs for each of the four view names, including the custom-tree view,
            ' whether or not that view is created this time.
            _SQL_ALL_DEL += " Del_Filde Tmp_HS_HC_" & _ID_Z_S & ";" & vbCrLf
            _SQL_ALL_DEL += " Del_Filde Tmp_HS_Trz_SS_" & _ID_Z_S & ";" & vbCrLf
            _SQL_ALL_DEL += " Del_Filde Tmp_HS_Trz_SS_" & _ID_Z_S & "X;" & vbCrLf
            _SQL_ALL_DEL += " Del_Filde Tmp_HS_Trz_Pr_" & _ID_Z_S


            ' The custom-tree view is created first because the detail view's RPT_Str_Join refers
            ' to it by name.
            If CheckBox10.Checked Then
                If Str_Costum_RPT <> "" Then
                    _SQL_ALL_Create += " Create View Tmp_HS_HC_" & _ID_Z_S & " As " & Str_Costum_RPT & ";" & vbCrLf
                    ' Points WHERE_H straight at the executed view name built from ID_SYS_TMP,
                    ' because this string goes to Mdl_HS_G_Taraz and never passes through the
                    ' marker replacement.
                    WHERE_H = " AND H.Code_H in (SELECT Code_H FROM Tmp_HS_HC_" & ID_SYS_TMP & ")"
                End If
            End If
            ' Detail view over the selected range. The document and date range filters are added
            ' only here, and they come after the WHERE built into _SQL_ALL.
            _SQL_ALL_Create += " Create View Tmp_HS_Trz_SS_" & _ID_Z_S & _SQL_ALL & _WHERE_Sanad_1 & _WHERE_Sanad_2 & _WHERE_List_Shobe & ";" & vbCrLf

            ' View of the same filtered rows from before the chosen document number and date,
            ' named with an extra "X". The grouped queries built here read only the range view,
            ' not this one.
            _SQL_ALL_Create += " Create View Tmp_HS_Trz_SS_" & _ID_Z_S & "X" & _SQL_ALL & _W_Z_Save & _WHERE_Z & _WHERE_List_Shobe & ";" & vbCrLf

            ' The grouped query reads Tmp_HS_Trz_SS by name, so this view can only be created
            ' after the detail view.
            _SQL_ALL_Create += " Create View Tmp_HS_Trz_Pr_" & _ID_Z_S & " As " & _SQLT

            ' Each command has the marker swapped for ID_SYS_TMP. If one fails, the handler stops
            ' and later commands do not run.
            For Each _Seleted_Row As String In Split(_SQL_ALL_DEL, ";" & vbCrLf)
                If Not E_Data.Sql_Command(Me, Replace(_Seleted_Row, _ID_Z_S, ID_SYS_TMP), True, "", Nothing) Then Exit Sub
            Next

            ' Creation runs in list order: custom tree, range view, before-range view, grouped
            ' view. A failure midway leaves the earlier views in place until the next Del_Filde
            ' pass.
            For Each _Seleted_Row As String In Split(_SQL_ALL_Create, ";" & vbCrLf)
                If Not E_Data.Sql_Command(Me, Replace(_Seleted_Row, _ID_Z_S, ID_SYS_TMP), True, "", Nothing) Then Exit Sub
            Next
        End If

        ' Uses the views just created. The chart path builds its own query, and the other path
        ' passes the filter strings to Mdl_HS_G_Taraz.
        Select Case DirectCast(sender, Object).name
            Case cmdChart.Name

                '....Create New Report............
                Dim SQL_Chart = "Select IsNull(SUM(Tr.Bed) - sum(Tr.Bes),0) As Price " _
                & ",dbo.HS_Name_Mah(Left(Right(date_s, 5), 2)) As Date_S,H.Name_H As [عنوان حساب]" _
                & ",dbo.HS_Name_Mah(Left(Right(date_s, 5), 2)) As [ماه] "
                ' Chart query by month name and account name, built on the executed range view.
                ' dbo.HS_Name_Mah gets Left(Right(date_s,5),2), which for 'yyyy/mm/dd' is the mm
                ' part. Price is the sum of Bed minus the sum of Bes per month and account.
                SQL_Chart += "FROM dbo.Tmp_HS_Trz_SS_" & ID_SYS_TMP & " " _
                                      & "As Tr " & _Join_Type & " dbo.H_Hesab As H " _
                             & "On H.Code_H = LEFT(Tr.Code_H, LEN(H.Code_H)) " _
                             & "Where H.Code_H <> '' " & _WHERE_Sath & _WHERE_BalanceALL _
                             & " GROUP BY dbo.HS_Name_Mah(Left(Right(date_s, 5), 2)), H.Name_H Having H.Name_H <> ''  " _
                             & "AND dbo.HS_Name_Mah(Left(Right(date_s, 5), 2)) <> '' " & _WHERE_BALANCE_Sanad

                ' Separate view name from Get_TMP_Name with prefix "C_Rpt_". The chart data view
                ' is managed apart from the four report views.
                Dim Str_TMP_Name As String = RALVELIN_Public.Get_TMP_Name("C_Rpt_", False)

                ' The chart loader gets only a view name, so the query must exist as a view before
                ' MDL_Chart_Load is called.
                If Not E_Data.Sql_Command(Me, (" Create View " & Str_TMP_Name & " AS " & SQL_Chart), True, "", Nothing) Then Exit Sub

                ' The trailing "ریال" argument is passed to the chart loader as given.
                MDL_Chart_Load(Me, Str_TMP_Name, True, "ریال")

                ' Del_Filde is run on the chart view once the chart has loaded. If it fails, the
                ' handler exits before the shared Del_Filde loop below.
                If Not E_Data.Sql_Command(Me, (" Del_Filde " & Str_TMP_Name), True, "", Nothing) Then Exit Sub

                '....End Create New Report............

            Case CmdSaveRepor.Name

                Dim Str_Save As String = Replace(_WHERE_Sath, "'", "char(39)") & "@#@" _
                                    & _Report_Noe & "@#@" _
                                    & CMB_Report_Type.SelectedItem & "@#@" _
                                    & Nothing & "@#@" _
                                    & Nothing & "@#@" _
                                    & Replace(_W_S_Save, "'", "char(39)")


                MDL_Form_Load(Me, New Frm_Report_Save(CMB_Report_Type.Text & " " & CMB_Report_Col.Text,
                                                      Str_Save, _SQL_ALL_Create, _SQL_ALL_DEL, _Report_Noe, 0), Nothing, Nothing, False, True)

            Case Else

                ' H_Sath is indexed by the combo's position even when the level filter is off. In
                ' that case -1 replaces the code, which tells Mdl_HS_G_Taraz that no level is
                ' selected.
                Dim _Code_Sath = H_Sath(CMB_Sath.SelectedIndex).Code_Sath
                If Not CHB_Sath.Checked Then _Code_Sath = -1

                ' Hands over the report layout id, the level filter, the caption text in
                ' _W_S_Save, the account filter WHERE_H and the state of several checkboxes.
                ' Mdl_HS_G_Taraz works on the views created above, which still exist at this
                ' point.
                Call Mdl_HS_G_Taraz(Me, _WHERE_Sath, _Report_Noe, CMB_Report_Type.Text & " " & CMB_Report_Col.Text, 0, 0, _W_S_Save, Nothing,
                                    CheckBox12.Checked, CheckBox11.Checked, W_Sum_BedBes, CHB_Proje.Checked,
                                    CHB_Hazine.Checked, WHERE_H, _Code_Sath)

        End Select

        ' Second pass of the same Del_Filde statements run before creation, done after the chart
        ' or report call returns.
        For Each _Seleted_Row As String In Split(_SQL_ALL_DEL, ";" & vbCrLf)
            If Not E_Data.Sql_Command(Me, Replace(_Seleted_Row, _ID_Z_S, ID_SYS_TMP), True, "", Nothing) Then Exit Sub
        Next
    End Sub


End Class
