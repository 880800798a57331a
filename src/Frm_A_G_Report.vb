Partial Public Class Frm_A_G_Report
    Inherits ESH.Tools.Form

    Private Sub FrmClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    Public Sub New()
        InitializeComponent()
        ' Runs in the constructor, before Load, so the visibility of Z_SH_Shobe is already settled
        ' when Frm_Load copies it onto CHB_Shobe.
        Shobe_Load(Z_SH_Shobe)
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Must run before CMB_User.SelectedIndex is set, so any items it adds are in place when
        ' index 0 is chosen.
        ESH_User.Mdl_Lelvel_Local(CMB_User, False)
        ' Each combo opens on its first entry as the default selection.
        CMB_Noe.SelectedIndex = 0
        CMB_User.SelectedIndex = 0
        CMB_Report.SelectedIndex = 0

        CMB_Faktor.SelectedIndex = 0
        CMB_Maliat.SelectedIndex = 0

        ' Report range opens preset to the current period's start and end dates.
        Z_Date1.Text = Dore_S_Date
        Z_Date2.Text = Dore_E_Date

        ' The branch selector itself always starts disabled.
        Z_SH_Shobe.Enabled = False
    End Sub

    Private Sub Frm_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' The branch checkbox is usable only when the branch selector is shown.
        CHB_Shobe.Enabled = Z_SH_Shobe.Visible
    End Sub
End Class
