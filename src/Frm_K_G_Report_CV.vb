''' <summary>
''' A Windows Forms dialog that builds a filter over K_V_Check rows from optional ranges, a fixed
''' code choice and a sort choice, then either shows a report or saves the query. Each checkbox
''' enables its paired range inputs, and Enter moves focus along a fixed chain that skips ranges
''' whose inputs are disabled. CmdReport_Click appends the filter to a base query and creates a
''' temporary view from it. It passes that view to the report routine together with the ORDER BY
''' text, then runs Del_Filde with the view name. CmdSaveRepor_Click checks a permission first and
''' then reuses CmdReport_Click, which picks the save path from the sender.
''' </summary>
Public Class Frm_K_G_Report_CV
    Public TableCode As Long
    ''' <summary>
    ''' Appended verbatim after the built filter, both in the created view and in the saved query,
    ''' so any text here becomes part of the WHERE clause.
    ''' </summary>
    Public TableName As String

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MdlsPoblic.Mdl_FrmClosing(Me, Nothing)
    End Sub
    Public Sub New()
        MyBase.New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Index 0 of CMB_Noe adds no code filter, and index 0 of CMB_Tartib orders by Code_VC. Both
    ''' date ranges start at the Dore_S_Date to Dore_E_Date bounds.
    ''' </summary>
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        CMB_Noe.SelectedIndex = 0
        CMB_Tartib.SelectedIndex = 0
        Z_Date1.Text = Dore_S_Date
        Z_Date2.Text = Dore_E_Date
        Z_Date_D1.Text = Dore_S_Date
        Z_Date_D2.Text = Dore_E_Date
    End Sub
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxTCode1.KeyPress, TxTCode2.KeyPress, Z_Date_D1.Z_KeyLost, Z_Date_D2.Z_KeyLost, Z_Date1.Z_KeyLost, Z_Date2.Z_KeyLost, Z_Bank1.Z_KeyLost, Z_Bank2.Z_KeyLost, Z_Sandogh1.Z_KeyLost, Z_Sandogh2.Z_KeyLost, CMB_Noe.KeyPress, CMB_Tartib.KeyPress, TxTCode3.KeyPress, TxTCode4.KeyPress
        ' Only the two code boxes route keystrokes through MDL_Num_Adad, and they do so before the
        ' Enter test, so every key they receive is passed to it.
        If sender.name = TxTCode1.Name OrElse sender.name = TxTCode2.Name Then
            MouseKeybord.MDL_Num_Adad(e, "")
        End If
        ' Any key other than Enter (Chr(13)) stops here. Enter on the first box of a range focuses
        ' the second box, and the second box jumps to the next group's checkbox, so the chain ends
        ' at CmdReport.
        If e.KeyChar <> Chr(13) Then Exit Sub
        Select Case sender.Name
            Case TxTCode1.Name
                TxTCode2.Focus()
            Case TxTCode2.Name
                CHB_Price.Focus()
            Case TxTCode3.Name
                TxTCode4.Focus()
            Case TxTCode4.Name
                CHB_Date_D.Focus()
            Case Z_Date_D1.Name
                Z_Date_D2.Focus()
            Case Z_Date_D2.Name
                CHB_Date.Focus()
            Case Z_Date1.Name
                Z_Date2.Focus()
            Case Z_Date2.Name
                CHB_Sarfasl.Focus()
            Case Z_Bank1.Name
                Z_Bank2.Focus()
            Case Z_Bank2.Name
                CHB_PRJ.Focus()
            Case Z_Sandogh1.Name
                Z_Sandogh2.Focus()
            Case Z_Sandogh2.Name
                CMB_Noe.Focus()
            Case CMB_Noe.Name
                CMB_Tartib.Focus()
            Case CMB_Tartib.Name
                CmdReport.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Each checkbox enables its two inputs and their two labels. CHB_Sarfasl controls the Z_Bank
    ''' pair and CHB_PRJ controls the Z_Sandogh pair. CmdReport_Click tests Checked, not Enabled,
    ''' when it adds a range.
    ''' </summary>
    Private Sub CheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CHB_Code.CheckedChanged, CHB_Price.CheckedChanged, CHB_Date.CheckedChanged, CHB_PRJ.CheckedChanged, CHB_Sarfasl.CheckedChanged, CHB_Date_D.CheckedChanged
        Select Case sender.name
            Case CHB_Code.Name
                TxTCode1.Enabled = sender.Checked
                TxTCode2.Enabled = sender.Checked
                lblAz1.Enabled = sender.Checked
                lblTa1.Enabled = sender.Checked

            Case CHB_Price.Name
                TxTCode3.Enabled = sender.Checked
                TxTCode4.Enabled = sender.Checked
                lblAzP.Enabled = sender.Checked
                lblTaP.Enabled = sender.Checked

            Case CHB_Date_D.Name
                Z_Date_D1.Enabled = sender.Checked
                Z_Date_D2.Enabled = sender.Checked
                lblazDD.Enabled = sender.Checked
                lblTaDD.Enabled = sender.Checked

            Case CHB_Date.Name
                Z_Date1.Enabled = sender.Checked
                Z_Date2.Enabled = sender.Checked
                lblAz2.Enabled = sender.Checked
                lblTa2.Enabled = sender.Checked

            Case CHB_Sarfasl.Name
                Z_Bank1.Enabled = sender.Checked
                Z_Bank2.Enabled = sender.Checked
                lblAz4.Enabled = sender.Checked
                lblTa4.Enabled = sender.Checked

            Case CHB_PRJ.Name
                Z_Sandogh1.Enabled = sender.Checked
                Z_Sandogh2.Enabled = sender.Checked
                lblAz5.Enabled = sender.Checked
                lblTa5.Enabled = sender.Checked

        End Select
    End Sub
    ''' <summary>
    ''' Enter on a checkbox focuses the first input of its range when that input is enabled, and
    ''' otherwise the next checkbox. After CHB_PRJ, focus goes to CMB_Noe.
    ''' </summary>
    Private Sub CheckBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CHB_Code.KeyPress, CHB_PRJ.KeyPress, CHB_Price.KeyPress, CHB_Sarfasl.KeyPress, CHB_Date_D.KeyPress, CHB_Date.KeyPress
        If e.KeyChar <> Chr(13) Then Exit Sub

        Select Case sender.Name
            Case CHB_Code.Name
                If TxTCode1.Enabled = True Then
                    TxTCode1.Focus()
                Else
                    CHB_Price.Focus()
                End If
            Case CHB_Price.Name
                If TxTCode3.Enabled = True Then
                    TxTCode3.Focus()
                Else
                    CHB_Date_D.Focus()
                End If
            Case CHB_Date_D.Name
                If Z_Date_D1.Enabled = True Then
                    Z_Date_D1.Focus()
                Else
                    CHB_Date.Focus()
                End If

            Case CHB_Date.Name
                If Z_Date1.Enabled = True Then
                    Z_Date1.Focus()
                Else
                    CHB_Sarfasl.Focus()
                End If

            Case CHB_Sarfasl.Name
                If Z_Bank1.Enabled = True Then
                    Z_Bank1.Focus()
                Else
                    CHB_PRJ.Focus()
                End If

            Case CHB_PRJ.Name
                If Z_Sandogh1.Enabled = True Then
                    Z_Sandogh1.Focus()
                Else
                    CMB_Noe.Focus()
                End If
        End Select
    End Sub
    Public Sub CmdReport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdReport.Click
        ' Every fragment starts with " AND ", which is valid because the base query already ends
        ' with "Where K_SSanad.ID_KSS > 0".
        Dim Wher As String = ""
        Dim Wher_Ta As String = ""
        Dim FieldName As String = ""

        ' Val reads leading digits and gives 0 otherwise: "12a" becomes 12 and an empty box
        ' becomes 0, so two empty boxes give Between 0 AND 0. Between is inclusive, and reversed
        ' bounds match no rows.
        If CHB_Code.Checked = True Then Wher = Wher & " AND K_V_Check.Code_HBV Between " & Val(TxTCode1.Text) & " AND " & Val(TxTCode2.Text) & " "
        If CHB_Price.Checked = True Then Wher = Wher & " AND K_V_Check.Atf Between " & Val(TxTCode3.Text) & " AND " & Val(TxTCode4.Text) & " "
        ' Dates are compared as quoted text. Single quotes in the typed value are doubled so they
        ' stay inside the literal.
        If CHB_Date_D.Checked = True Then Wher = Wher & " AND K_V_Check.Date_S Between '" & Replace(Z_Date_D1.Text, "'", "''") & "' AND '" & Replace(Z_Date_D2.Text, "'", "''") & "' "
        If CHB_Date.Checked = True Then Wher = Wher & " AND K_V_Check.Date_V Between '" & Replace(Z_Date1.Text, "'", "''") & "' AND '" & Replace(Z_Date2.Text, "'", "''") & "' "
        ' The bank and box ranges use each control's z_ID rather than its displayed text.
        If CHB_Sarfasl.Checked = True Then Wher = Wher & " AND K_V_Check.Code_K_Bank Between " & Val(Z_Bank1.z_ID) & " AND " & Val(Z_Bank2.z_ID) & " "
        If CHB_PRJ.Checked = True Then Wher = Wher & " AND K_V_Check.Code_HS Between " & Val(Z_Sandogh1.z_ID) & " AND " & Val(Z_Sandogh2.z_ID) & " "
        ' Index 0 and any index outside 1 to 13 add nothing. Otherwise each index maps to one
        ' fixed code; for example, index 2 appends "Code_K_Noe = 105".
        Select Case CMB_Noe.SelectedIndex
            Case 0
            Case 1
                Wher = Wher & " AND K_V_Check.Code_K_Noe = " & 110
            Case 2
                Wher = Wher & " AND K_V_Check.Code_K_Noe = " & 105
            Case 3
                Wher = Wher & " AND K_V_Check.Code_K_Noe = " & 103
            Case 4
                Wher = Wher & " AND K_V_Check.Code_K_Noe = " & 111
            Case 5
                Wher = Wher & " AND K_V_Check.Code_K_Noe = " & 113
            Case 6
                Wher = Wher & " AND K_V_Check.Code_K_Noe = " & 114
            Case 7
                Wher = Wher & " AND K_V_Check.Code_K_Noe = " & 120
            Case 8
                Wher = Wher & " AND K_V_Check.Code_K_Noe = " & 123
            Case 9
                Wher = Wher & " AND K_V_Check.Code_K_Noe = " & 124
            Case 10
                Wher = Wher & " AND K_V_Check.Code_K_Noe = " & 130
            Case 11
                Wher = Wher & " AND K_V_Check.Code_K_Noe = " & 131
            Case 12
                Wher = Wher & " AND K_V_Check.Code_K_Noe = " & 134
            Case 13
                Wher = Wher & " AND K_V_Check.Code_K_Noe = " & 133
        End Select
        ' The ordering is passed separately to the report routine and never enters the view. An
        ' index outside 0 to 8 leaves just " Order By ".
        Wher_Ta = " Order By "
        Select Case CMB_Tartib.SelectedIndex
            Case 0
                Wher_Ta &= "Code_VC"
            Case 1
                Wher_Ta &= "SN_VC"
            Case 2
                Wher_Ta &= "Code_HBV"
            Case 3
                Wher_Ta &= "Atf"
            Case 4
                Wher_Ta &= "Date_S"
            Case 5
                Wher_Ta &= "Date_V"
            Case 6
                Wher_Ta &= "Name_K_Bank"
            Case 7
                Wher_Ta &= "Name_K_Noe"
            Case 8
                Wher_Ta &= "Price"
        End Select

        ' The view name is generated with the "K_Rpt_" prefix.
        Dim Tbl_Name As String = Mdl_TMP_Name("K_Rpt_", False)
        ' Joining K_SSanad can return one row for each K_SSanad line of the same K_Sanad, and
        ' Distinct collapses those duplicates back to single K_V_Check rows.
        Dim SQL As String = " SELECT Distinct K_V_Check.* " & _
                            "FROM K_V_Check INNER JOIN dbo.K_Sanad ON K_Sanad.Code_KS = K_V_Check.Code_KS " & _
                            "INNER JOIN dbo.K_SSanad ON dbo.K_Sanad.Code_KS = dbo.K_SSanad.Code_KS " & _
                            "Where K_SSanad.ID_KSS > 0"

        FieldName = "گزارش چكهاي دريافتي"

        ' One method serves both buttons, and the sender decides the path. The save path creates
        ' no view; it stores the query with every single quote replaced by char(39), using a
        ' binary comparison from position 1 with no replacement limit.
        If sender.name = CmdSaveRepor.Name Then
            MDL_Form_Load(Me, New Frm_Report_Save(FieldName, "", Replace(SQL & Wher & TableName, "'", "char(39)", 1, -1, CompareMethod.Binary), "", 113, 0), Nothing, Nothing, False, True)
        Else
            ' If creating the view fails, the method returns before the report and before
            ' Del_Filde.
            If Not E_Data.Sql_Command(Me, " Create View " & Tbl_Name & " AS " & SQL & Wher & TableName, True, "", Nothing) Then Exit Sub

            mdls_Khazaneh.Mdl_K_G_Reprot(Me, Tbl_Name, Zen_Noe_Prv.zn_K_V_Check, FieldName, 0, 0, Wher_Ta)
        End If

        ' Runs after either path with the same generated name, and its result is ignored.
        If E_Data.Sql_Command(Me, " Del_Filde " & Tbl_Name, True, "", Nothing) = False Then

        End If
    End Sub
    Public Sub CmdSaveRepor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdSaveRepor.Click
        ' The report runs only if the save permission check passes. Forwarding the original sender
        ' makes CmdReport_Click take the save branch.
        If Not ESH_User.Mdl_User_Report_Save() Then Exit Sub
        CmdReport_Click(sender, e)
    End Sub
End Class
