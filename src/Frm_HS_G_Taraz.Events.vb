' Drives the filter panel of a report form. The constructor fills the level combo from
' Mdls_Hesab.H_Sath, picks default selections and fills the date range and the branch-filtered
' document pickers. The CheckedChanged handler enables or disables the filter controls paired with
' each checkbox. The KeyPress handler uses that enabled state to move focus on Enter.
' CmdSelect_Click reuses the single nFrm dialog and copies its selection into Str_Costum_RPT and
' Str_Costum_Noe.
Imports RALVELIN.Error.RALVELIN_Error
Partial Public Class Frm_HS_G_Taraz
    Inherits ESH.Tools.Form

    ''' <summary>
    ''' Created once with the form and reused by every CmdSelect click, because a modal WinForms
    ''' dialog is hidden rather than disposed when ShowDialog returns.
    ''' </summary>
    Dim nFrm As Frm_HS_G_Tree = New Frm_HS_G_Tree(Mdls_Sanad.Zen_Noe_Tree.xHesab)

    Private Sub FrmClosing(ByVal sender As Object, _
           ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is handed to the shared Mdl_FrmClosing routine, with Nothing as its second
        ' argument.
        MdlsPoblic.Mdl_FrmClosing(Me, Nothing)
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MdlsPoblic.RALVELIN_User.Mdl_Lelvel_Local(CMB_User, False)
        ' Clearing first keeps exactly one entry per H_Sath element in array order, so combo index
        ' x corresponds to H_Sath(x).
        CMB_Sath.Items.Clear()
        For x As Integer = 0 To Mdls_Hesab.H_Sath.Length - 1
            CMB_Sath.Items.Add(Mdls_Hesab.H_Sath(x).Name_Sath)
        Next
        ' SelectedIndex is either -1 or a valid index and never -2, so these defaults are applied
        ' on every construction.
        If CMB_Report_Type.SelectedIndex <> -2 Then
            ' Index 0 needs at least one item; if H_Sath is empty this assignment throws
            ' ArgumentOutOfRangeException.
            CMB_Sath.SelectedIndex = 0
            CMB_Noe.SelectedIndex = 0
            CMB_User.SelectedIndex = 0


            CMB_Report_Type.SelectedIndex = 0
            ' Defaults to the second entry, so CMB_Report_Col must hold at least two items.
            CMB_Report_Col.SelectedIndex = 1
            CMB_Surce.SelectedIndex = 0
            CMB_BedBes.SelectedIndex = 0

        End If
        ' The branch checkbox can only be used when Mdls_Sarresid.IS_Shobe is true.
        CHB_Shobe.Enabled = Mdls_Sarresid.IS_Shobe
        ' The date filter starts out covering the period from Dore_S_Date to Dore_E_Date.
        Z_Date1.Text = Mdls_Sarresid.Dore_S_Date
        Z_Date2.Text = Mdls_Sarresid.Dore_E_Date

        ' Both document-number pickers get the same branch filter built for "HS_Sanad", so the
        ' start and end of the range draw on the same records.
        Z_Sanad_1.Z_SQL = MDLs_Shobe.SMA_Shobe_Filter("HS_Sanad", False)
        Z_Sanad_2.Z_SQL = MDLs_Shobe.SMA_Shobe_Filter("HS_Sanad", False)


    End Sub
    Private Sub Frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The string returned by MDL_HS_BGM is shown in lbl_Error.
        lbl_Error.Text = Mdls_Sanad.MDL_HS_BGM(Me, "HS_Sanad")
    End Sub


    ''' <summary>
    ''' Finds the sender by comparing its name against each checkbox in turn and stops at the first
    ''' match. The matched box's Checked value is copied to the Enabled property of its filter
    ''' controls. For example, unchecking CheckBox2 disables Z_Date1, Z_Date2, lblAz2 and lblTa2.
    ''' </summary>
    Private Sub CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged, CheckBox2.CheckedChanged, CheckBox3.CheckedChanged, CheckBox4.CheckedChanged, CheckBox5.CheckedChanged, CheckBox6.CheckedChanged, CheckBox8.CheckedChanged, CheckBox9.CheckedChanged, CheckBox10.CheckedChanged, CheckBox13.CheckedChanged, CHB_Sath.CheckedChanged, CHB_Groh.CheckedChanged, CHB_BedBes.CheckedChanged, CHB_Shobe.CheckedChanged
        ' Late-bound access: sender is an Object, so name and Checked are resolved at run time.
        Dim Name_ As Object = sender.name

        If Name_ = CheckBox1.Name Then


            Z_Sanad_1.Enabled = sender.Checked
            Z_Sanad_2.Enabled = sender.Checked
            lblAz1.Enabled = sender.Checked
            lblTa1.Enabled = sender.Checked
            Exit Sub
        End If
        If Name_ = CheckBox2.Name Then


            Z_Date1.Enabled = sender.Checked
            Z_Date2.Enabled = sender.Checked
            lblAz2.Enabled = sender.Checked
            lblTa2.Enabled = sender.Checked

            Exit Sub
        End If
        If Name_ = CHB_Groh.Name Then


            Z_Groh1.Enabled = sender.Checked
            Z_Groh2.Enabled = sender.Checked
            lblAxGr.Enabled = sender.Checked
            lblTa_Gr.Enabled = sender.Checked

            Exit Sub
        End If
        If Name_ = CheckBox3.Name Then


            Z_Hesab1.Enabled = sender.Checked
            Z_Hesab2.Enabled = sender.Checked
            lblAz3.Enabled = sender.Checked
            lblTa3.Enabled = sender.Checked

            Exit Sub
        End If
        If Name_ = CheckBox4.Name Then


            Z_Sarfasl1.Enabled = sender.Checked
            Z_Sarfasl2.Enabled = sender.Checked
            lblAz4.Enabled = sender.Checked
            lblTa4.Enabled = sender.Checked

            Exit Sub
        End If
        If Name_ = CheckBox5.Name Then


            Z_Project1.Enabled = sender.Checked
            Z_Project2.Enabled = sender.Checked
            lblAz5.Enabled = sender.Checked
            lblTa5.Enabled = sender.Checked

            Exit Sub
        End If
        If Name_ = CheckBox6.Name Then


            Z_Hazineh1.Enabled = sender.Checked
            Z_Hazineh2.Enabled = sender.Checked
            lblAz6.Enabled = sender.Checked
            lblTa6.Enabled = sender.Checked

            Exit Sub
        End If
        ' Each of these checkboxes controls a single control instead of a from/to pair.
        If Name_ = CHB_Sath.Name Then
            CMB_Sath.Enabled = sender.Checked
            Exit Sub
        End If
        If Name_ = CheckBox8.Name Then
            CMB_Noe.Enabled = sender.Checked
            Exit Sub
        End If
        If Name_ = CheckBox9.Name Then
            CMB_User.Enabled = sender.Checked
            Exit Sub
        End If
        If Name_ = CheckBox10.Name Then
            CmdSelect.Enabled = sender.Checked
            Exit Sub
        End If
        If Name_ = CheckBox13.Name Then
            CMB_Surce.Enabled = sender.Checked
            Exit Sub
        End If
        If Name_ = CHB_BedBes.Name Then
            CMB_BedBes.Enabled = sender.Checked
            Exit Sub
        End If
        If Name_ = CHB_Shobe.Name Then
            Z_List_Shobe.Enabled = sender.Checked
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Turns Enter on a checkbox into navigation. If the box's own filter control is enabled, focus
    ''' goes into it. Otherwise focus moves to the next checkbox in the chain. For example, Enter on
    ''' CheckBox3 while Z_Hesab1 is disabled focuses CheckBox4.
    ''' </summary>
    Private Sub CheckBox1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles CheckBox5.KeyPress, CheckBox4.KeyPress, CheckBox3.KeyPress, CheckBox2.KeyPress, CheckBox13.KeyPress, CheckBox12.KeyPress, CheckBox11.KeyPress, CheckBox10.KeyPress, CheckBox9.KeyPress, CheckBox8.KeyPress, CheckBox6.KeyPress, CheckBox1.KeyPress, CHB_Sath.KeyPress, CHB_BedBes.KeyPress, CHB_Groh.KeyPress
        ' Any key other than Enter (character 13) is left to its default handling.
        If e.KeyChar <> Chr(13) Then Exit Sub

        Dim Name_ As Object = sender.name
        If Name_ = CheckBox1.Name Then
            If Z_Sanad_1.Enabled Then : Z_Sanad_1.Focus() : Exit Sub : End If
            CheckBox2.Focus()
            Exit Sub
        End If
        If Name_ = CheckBox2.Name Then
            If Z_Date1.Enabled Then : Z_Date1.Focus() : Exit Sub : End If
            CHB_Groh.Focus()

            Exit Sub
        End If
        If Name_ = CHB_Groh.Name Then
            If Z_Groh1.Enabled Then : Z_Groh1.Focus() : Exit Sub : End If
            CheckBox3.Focus()

            Exit Sub
        End If

        If Name_ = CheckBox3.Name Then
            If Z_Hesab1.Enabled Then : Z_Hesab1.Focus() : Exit Sub : End If

            CheckBox4.Focus()

            Exit Sub
        End If

        If Name_ = CheckBox4.Name Then
            If Z_Sarfasl1.Enabled Then : Z_Sarfasl1.Focus() : Exit Sub : End If
            CheckBox5.Focus()

            Exit Sub
        End If

        If Name_ = CheckBox5.Name Then
            If Z_Project1.Enabled Then : Z_Project1.Focus() : Exit Sub : End If
            CheckBox6.Focus()

            Exit Sub
        End If

        If Name_ = CheckBox6.Name Then
            If Z_Hazineh1.Enabled Then : Z_Hazineh1.Focus() : Exit Sub : End If
            CHB_Sath.Focus()
            Exit Sub

        End If

        If Name_ = CHB_Sath.Name Then
            If CMB_Sath.Enabled Then : CMB_Sath.Focus() : Exit Sub : End If
            CheckBox8.Focus()
            Exit Sub

        End If

        If Name_ = CheckBox8.Name Then
            If CMB_Noe.Enabled Then : CMB_Noe.Focus() : Exit Sub : End If
            CheckBox9.Focus()
            Exit Sub

        End If

        If Name_ = CheckBox9.Name Then
            If CMB_User.Enabled Then : CMB_User.Focus() : Exit Sub : End If
            CheckBox10.Focus()
            Exit Sub

        End If

        If Name_ = CheckBox10.Name Then
            If CmdSelect.Enabled Then : CmdSelect.Focus() : Exit Sub : End If
            CHB_BedBes.Focus()
            Exit Sub

        End If
        ' Both CHB_BedBes and CheckBox13 continue to CheckBox11 when their combo is disabled.
        If Name_ = CHB_BedBes.Name Then
            If CMB_BedBes.Enabled Then : CMB_BedBes.Focus() : Exit Sub : End If

            CheckBox11.Focus()
            Exit Sub

        End If
        If Name_ = CheckBox13.Name Then
            If CMB_Surce.Enabled Then : CMB_Surce.Focus() : Exit Sub : End If
            CheckBox11.Focus()
            Exit Sub
        End If
        ' CheckBox11 and CheckBox12 have no paired control, so they simply lead on toward
        ' CmdReport.
        If Name_ = CheckBox11.Name Then
            CheckBox12.Focus()
            Exit Sub
        End If
        If Name_ = CheckBox12.Name Then
            CmdReport.Focus()
            Exit Sub
        End If

    End Sub

    Private Sub CmdSelect_Click(sender As System.Object, e As System.EventArgs) Handles CmdSelect.Click
        ' Is_Select is set before every ShowDialog call on the reused dialog.
        nFrm.Is_Select = True


        ' The selection is copied only on DialogResult.Yes; any other result keeps the previously
        ' stored values.
        If nFrm.ShowDialog = DialogResult.Yes Then
            Str_Costum_RPT = nFrm.Str_Costum_RPT
            Str_Costum_Noe = nFrm.Noe_Tree
        End If

    End Sub
    ''' <summary>
    ''' Returns True only when both arguments are non-empty. In VB, comparing a String with Nothing
    ''' treats "" as equal to Nothing, so an empty string also counts as missing.
    ''' </summary>
    Private Function Chech_Sanad_EE(ByVal Sanad_Eftetahi As String, ByVal Sanad_Ekhtetamie As String) As Boolean
        Dim xMsg As String = Nothing

        If Sanad_Eftetahi <> Nothing And Sanad_Ekhtetamie <> Nothing Then Return True

        ' One sentence is added for each missing setting, so the warning names exactly the
        ' settings that are undefined.
        If Sanad_Eftetahi = Nothing Then xMsg = "لطفا اسناد افتتاحیه را در صفحه تنظیمات حسابداری تعریف کنید"
        ' When only the second argument is missing, xMsg starts as Nothing, so the message begins
        ' with the newline.
        If Sanad_Ekhtetamie = Nothing Then xMsg &= ControlChars.NewLine & "لطفا اسناد اختتامیه را در صفحه تنظیمات حسابداری تعریف کنید"
        ' The warning is shown with only an OK button before False is returned.
        MdlsPoblic.E_Error.MDL_MsgBox(xMsg, Noe_Msgbox.Warning, "", Noe_Button.OK)

        Return False

    End Function

End Class
