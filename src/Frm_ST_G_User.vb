' Builds a filtered users report from the User_Opr table. Five checkboxes each switch on one
' optional filter: a user range, a code range, a date range, a time range, or a single selection
' from the combo. The Enter key moves focus through a fixed chain of controls and skips any inputs
' that are disabled. On report, the checked filters become AND clauses on a temporary view. The
' view is passed to Mdl_K_G_Reprot and then Del_Filde is run against its name.
Imports ESH.Public
Imports ESH.Data
Imports Janus.Windows.GridEX
Imports System.Data.SqlClient
Public Class Frm_ST_G_User
    Public TableCode As Long
    Public TableName As String

    'Mdl_FrmClosing
    Private Sub FrmClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Private Sub Frm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Both date boxes start at MeDate, so turning on the date filter without editing it gives
        ' a one-day range.
        CMB_Report.SelectedIndex = 0
        Z_Date1.Text = MeDate
        Z_Date2.Text = MeDate
    End Sub


    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles TxTCode1.KeyPress, TxTCode2.KeyPress, CMB_Report.KeyPress, Z_SH1.Z_KeyLost, Z_SH2.Z_KeyLost, Z_Date1.Z_KeyLost, Z_Date2.Z_KeyLost, MaskedTextBox1.KeyPress, MaskedTextBox2.KeyPress
        ' Keystrokes in the two code boxes first go through MDL_Num_Adad, which runs before the
        ' Enter navigation below.
        Select Case sender.name
            Case TxTCode1.Name, TxTCode2.Name
                Call MDL_Num_Adad(e, "")
        End Select

        ' Enter moves from the first box of a pair to the second, and from the second box to the
        ' next checkbox in the chain.
        Select Case e.KeyChar
            Case Chr(Keys.Enter)
                Select Case sender.Name
                    Case Z_SH1.Name
                        Z_SH2.Focus()
                    Case Z_SH2.Name
                        CHB_Delete.Focus()
                    Case TxTCode1.Name
                        TxTCode2.Focus()
                    Case TxTCode2.Name
                        CHB_Date.Focus()
                    Case Z_Date1.Name
                        Z_Date2.Focus()
                    Case Z_Date2.Name
                        CHB_Saat.Focus()
                    Case MaskedTextBox1.Name
                        MaskedTextBox2.Focus()
                    Case MaskedTextBox2.Name
                        CHB_Noe.Focus()
                    Case CMB_Report.Name
                        CmdReport.Focus()
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Each checkbox enables or disables its paired inputs and labels. CmdReport_Click reads the
    ''' same Checked values, so a disabled range never reaches the query.
    ''' </summary>
    Private Sub CheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles CHB_USER.CheckedChanged, CHB_Delete.CheckedChanged, CHB_Date.CheckedChanged, CHB_Saat.CheckedChanged, CHB_Noe.CheckedChanged
        Select Case sender.name
            Case CHB_USER.Name
                Z_SH1.Enabled = sender.Checked
                Z_SH2.Enabled = sender.Checked
                lblAz1.Enabled = sender.Checked
                lblTa1.Enabled = sender.Checked

            Case CHB_Delete.Name
                TxTCode1.Enabled = sender.Checked
                TxTCode2.Enabled = sender.Checked
                lblAzP.Enabled = sender.Checked
                lblTaP.Enabled = sender.Checked

            Case CHB_Date.Name
                Z_Date1.Enabled = sender.Checked
                Z_Date2.Enabled = sender.Checked
                lblAz2.Enabled = sender.Checked
                lblTa2.Enabled = sender.Checked

            Case CHB_Saat.Name
                MaskedTextBox1.Enabled = sender.Checked
                MaskedTextBox2.Enabled = sender.Checked
                lblAz3.Enabled = sender.Checked
                lblTa3.Enabled = sender.Checked

            Case CHB_Noe.Name
                CMB_Report.Enabled = sender.Checked
        End Select
    End Sub

    ''' <summary>
    ''' If the checkbox's range is enabled, Enter goes into it. Otherwise focus jumps to the next
    ''' checkbox. With nothing checked the chain is CHB_USER, CHB_Delete, CHB_Date, CHB_Saat,
    ''' CHB_Noe, then CmdReport.
    ''' </summary>
    Private Sub CheckBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles CHB_USER.KeyPress, CHB_Delete.KeyPress, CHB_Date.KeyPress, CHB_Saat.KeyPress, CHB_Noe.KeyPress
        Select Case e.KeyChar
            Case Chr(Keys.Enter)
                Select Case sender.name
                    Case CHB_USER.Name
                        If Z_SH1.Enabled = True Then
                            Z_SH1.Focus()
                        Else
                            CHB_Delete.Focus()
                        End If
                    Case CHB_Delete.Name
                        If TxTCode1.Enabled = True Then
                            TxTCode1.Focus()
                        Else
                            CHB_Date.Focus()
                        End If
                    Case CHB_Date.Name
                        If Z_Date1.Enabled = True Then
                            Z_Date1.Focus()
                        Else
                            CHB_Saat.Focus()
                        End If
                    Case CHB_Saat.Name
                        If MaskedTextBox1.Enabled = True Then
                            MaskedTextBox1.Focus()
                        Else
                            CHB_Noe.Focus()
                        End If

                    Case CHB_Noe.Name
                        If CMB_Report.Enabled = True Then
                            CMB_Report.Focus()
                        Else
                            CmdReport.Focus()
                        End If
                End Select
        End Select
    End Sub

    Public Sub CmdReport_Click(sender As System.Object, e As System.EventArgs) Handles CmdReport.Click
        ' Each clause starts with " AND " so it can follow the fixed "Code_User > 0" condition. If
        ' nothing is checked, the view keeps only that base condition.
        Dim SQL_Query As String = ""
        If CHB_USER.Checked = True Then
            ' Val returns 0 for non-numeric text. For example, IDs "" and "15" give Between 0 AND
            ' 15.
            SQL_Query &= " AND User_Opr.Code_User Between " & Val(Z_SH1.z_ID) & " AND " & Val(Z_SH2.z_ID) & " "
        End If
        If CHB_Delete.Checked = True Then
            ' The cast makes the comparison numeric. For example, with bounds 5 and 20, a Code_SU
            ' of '12' is in range, which a string comparison would not give.
            SQL_Query &= " AND Cast(User_Opr.Code_SU as Bigint) Between " & Val(TxTCode1.Text) & " AND " & Val(TxTCode2.Text) & " "
        End If
        If CHB_Date.Checked = True Then
            ' Single quotes are doubled so the date text stays inside the SQL string literal.
            SQL_Query &= " AND DTF Between '" & Replace(Z_Date1.Text, "'", "''") & "' AND '" & Replace(Z_Date2.Text, "'", "''") & "' "
        End If

        If CHB_Saat.Checked = True Then
            ' SQL Server style 14 gives hh:mi:ss:mmm, and varchar(5) keeps only hh:mi. The result
            ' is compared as text with the masked values, such as '08:00' to '12:30'.
            SQL_Query &= " AND CONVERT(varchar(5), Time_SU, 14) Between '" & MaskedTextBox1.Text & "' AND '" & MaskedTextBox2.Text & "' "
        End If

        If CHB_Noe.Checked = True Then
            ' The combo's position is compared directly with Noe_SU, so the first item matches 0.
            SQL_Query &= " AND User_Opr.Noe_SU = " & CMB_Report.SelectedIndex
        End If

        Dim TMP_View As String = Mdl_TMP_Name("ST_Rpt_", False)
        Select Case sender.name
        End Select

        ' The report only runs if the view is created. If that command fails, the method exits
        ' without a report.
        If E_Data.Sql_Command(Me, " Create View " & TMP_View & " AS SELECT * From User_Opr Where Code_User > 0 " & SQL_Query, True, "", Nothing) Then

            Mdl_K_G_Reprot(Me, TMP_View, Zen_Noe_Prv.zn_P_Users, "گزارش كاربران", 0, 0, "")
            ' Del_Filde is run with the view name after the report call, and its result is not
            ' checked.
            If E_Data.Sql_Command(Me, " Del_Filde " & TMP_View, True, "", Nothing) Then
            End If
        Else
            Exit Sub
        End If
    End Sub

End Class
