<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_A_G_Report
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

    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdReport As System.Windows.Forms.Button
    Friend WithEvents CHB_Code As RALVELIN.Tools.Checkbox
    Friend WithEvents Z_Date1 As Z_Date
    Friend WithEvents TxTCode1 As RALVELIN.Tools.Textbox
    Friend WithEvents TxTCode2 As RALVELIN.Tools.Textbox
    Friend WithEvents Z_Date2 As Z_Date
    Friend WithEvents CHB_Date As RALVELIN.Tools.Checkbox
    Friend WithEvents lblAz1 As System.Windows.Forms.Label
    Friend WithEvents lblAz2 As System.Windows.Forms.Label
    Friend WithEvents lblTa2 As System.Windows.Forms.Label
    Friend WithEvents lblTa1 As System.Windows.Forms.Label
    Friend WithEvents CHB_NoeSanad As RALVELIN.Tools.Checkbox
    Friend WithEvents CHB_User As RALVELIN.Tools.Checkbox
    Friend WithEvents CHB_Morakab As RALVELIN.Tools.Checkbox
    Friend WithEvents CHB_Zero As RALVELIN.Tools.Checkbox
    Friend WithEvents CHB_Perid As RALVELIN.Tools.Checkbox
    Friend WithEvents CMB_Noe As RALVELIN.Tools.ComboBox
    Friend WithEvents CMB_User As RALVELIN.Tools.ComboBox
    Friend WithEvents CMB_Report As RALVELIN.Tools.ComboBox
    Friend WithEvents CmdSaveRepor As System.Windows.Forms.Button
    Friend WithEvents lblTa11 As System.Windows.Forms.Label
    Friend WithEvents CHB_Kala As RALVELIN.Tools.Checkbox
    Friend WithEvents lblAz11 As System.Windows.Forms.Label
    Friend WithEvents Z_S_Kala1 As Z_SH
    Friend WithEvents Z_S_Kala2 As Z_SH
    Friend WithEvents lblTa17 As System.Windows.Forms.Label
    Friend WithEvents CHB_Anbar As RALVELIN.Tools.Checkbox
    Friend WithEvents lblAz17 As System.Windows.Forms.Label
    Friend WithEvents lblTa12 As System.Windows.Forms.Label
    Friend WithEvents CHB_Vahed As RALVELIN.Tools.Checkbox
    Friend WithEvents lblAz12 As System.Windows.Forms.Label
    Friend WithEvents lblTa13 As System.Windows.Forms.Label
    Friend WithEvents CHB_Groh As RALVELIN.Tools.Checkbox
    Friend WithEvents lblAz13 As System.Windows.Forms.Label
    Friend WithEvents lblTa16 As System.Windows.Forms.Label
    Friend WithEvents CHB_NoeKala As RALVELIN.Tools.Checkbox
    Friend WithEvents lblAz16 As System.Windows.Forms.Label
    Friend WithEvents lblTa14 As System.Windows.Forms.Label
    Friend WithEvents CHB_Tabaghe As RALVELIN.Tools.Checkbox
    Friend WithEvents lblAz14 As System.Windows.Forms.Label
    Friend WithEvents Z_S_Anbar1 As Z_SH
    Friend WithEvents Z_S_Tabaghe1 As Z_SH
    Friend WithEvents Z_S_Noe1 As Z_Select
    Friend WithEvents Z_S_Vahed1 As Z_Select
    Friend WithEvents Z_S_Tabaghe2 As Z_SH
    Friend WithEvents Z_S_Noe2 As Z_Select
    Friend WithEvents Z_S_Vahed2 As Z_Select
    Friend WithEvents Z_S_Anbar2 As Z_SH
    Friend WithEvents CMB_Faktor As RALVELIN.Tools.ComboBox
    Friend WithEvents CHB_Faktor As RALVELIN.Tools.Checkbox
    Friend WithEvents cmd_Report_Faktor As System.Windows.Forms.Button
    Friend WithEvents lblTa3 As System.Windows.Forms.Label
    Friend WithEvents txtMojody2 As RALVELIN.Tools.Textbox
    Friend WithEvents txtMojody1 As RALVELIN.Tools.Textbox
    Friend WithEvents CHB_Mojody As RALVELIN.Tools.Checkbox
    Friend WithEvents lblAz3 As System.Windows.Forms.Label
    Friend WithEvents Z_S_Groh1 As RALVELIN.Tools.Z_Groh
    Friend WithEvents Z_S_Groh2 As RALVELIN.Tools.Z_Groh
    Friend WithEvents lblPersonTA As System.Windows.Forms.Label
    Friend WithEvents CHB_Person As RALVELIN.Tools.Checkbox
    Friend WithEvents lblPersonAz As System.Windows.Forms.Label
    Friend WithEvents Z_Person1 As Z_SH
    Friend WithEvents Z_Person2 As Z_SH
    Friend WithEvents lblSanad_Ta As System.Windows.Forms.Label
    Friend WithEvents txtSanad2 As RALVELIN.Tools.Textbox
    Friend WithEvents txtSanad1 As RALVELIN.Tools.Textbox
    Friend WithEvents CHB_Sanad As RALVELIN.Tools.Checkbox
    Friend WithEvents lblSanad_Az As System.Windows.Forms.Label
    Friend WithEvents CMB_Maliat As RALVELIN.Tools.ComboBox
    Friend WithEvents CHB_Maliat As RALVELIN.Tools.Checkbox
    Friend WithEvents lblta_SG As System.Windows.Forms.Label
    Friend WithEvents CHB_S_Groh As RALVELIN.Tools.Checkbox
    Friend WithEvents lblaz_SG As System.Windows.Forms.Label
    Friend WithEvents lblTa_SR As System.Windows.Forms.Label
    Friend WithEvents CHB_S_Raste As RALVELIN.Tools.Checkbox
    Friend WithEvents lblaz_SR As System.Windows.Forms.Label
    Friend WithEvents Z_SL_Groh1 As Z_Select
    Friend WithEvents Z_SL_Raste1 As Z_Select
    Friend WithEvents Z_SL_Groh2 As Z_Select
    Friend WithEvents Z_SL_Raste2 As Z_Select
    Friend WithEvents CHB_Shobe As RALVELIN.Tools.Checkbox
    Friend WithEvents Z_SH_Shobe As Z_SH
    Friend WithEvents lblTa6 As System.Windows.Forms.Label
    Friend WithEvents lblTa5 As System.Windows.Forms.Label
    Friend WithEvents lblAz6 As System.Windows.Forms.Label
    Friend WithEvents lblAz5 As System.Windows.Forms.Label
    Friend WithEvents CHB_Hazine As RALVELIN.Tools.Checkbox
    Friend WithEvents CHB_Project As RALVELIN.Tools.Checkbox
    Friend WithEvents Z_Hazineh2 As Z_Select
    Friend WithEvents Z_Project2 As Z_Select
    Friend WithEvents Z_Hazineh1 As Z_Select
    Friend WithEvents Z_Project1 As Z_Select

    Public TableCode As Long
    Public TableName As String
End Class
