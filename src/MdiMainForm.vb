' Declares the state of a form derived from ESH.Tools.Form: menu items, a context menu, a status
' label, an SMS component and an update component, with private fields for colours, focus, mouse
' dragging and an edit flag. Nearly every control field is declared WithEvents, so event handlers
' elsewhere in the partial class can bind to it by a Handles clause instead of by AddHandler
' calls. No field is given a value here, so each one stays Nothing, False, zero or an empty colour
' until other code of the class assigns it.
Imports ESH.Public.Public
Imports ESH.Public.Class_Menu
Imports ESH.Tools.Tools

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MdiMainForm
    Inherits ESH.Tools.Form

    ''' <summary>
    ''' Container the Windows Forms designer uses for non-control components; it stays Nothing until
    ''' designer-generated setup code creates it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Menu items are Public, so any code holding a reference to this form can read or change them
    ''' (enable, hide, retitle). Being WithEvents, renaming one breaks every Handles clause that
    ''' names it, and the Handles clause must be edited in the same step.
    ''' </summary>
    Public WithEvents Mt_H_T_Company As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_H_T_Hesab As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_H_T_Dore As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_H_T_Sarfasl As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_H_T_Project As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_H_T_Hazine As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_H_T_Setting As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_H_ST_Sanad As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_H_ST_Asnad As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_H_ST_Search As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_H_ST_Edgham As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_H_ST_Copy As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_H_G_Tree As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_H_G_Roz As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_H_G_Daftar As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_ST_U_Tarif As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_ST_U_Report As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Identifiers written in non-Latin letters are ordinary Visual Basic names and behave like the
    ''' other fields. Any Handles clause citing them must spell them exactly, character for
    ''' character.
    ''' </summary>
    Public WithEvents بانكاطلاعاتيToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_S_B_Restore As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_S_B_Setting As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_K_T_Sandogh As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents صدورچكToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents چكهايواردهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents واريزنقديToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_K_C_Sadere As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_K_C_Variz As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_K_C_Daryaft As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_K_C_Daryaft_Edit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_K_N_Daryaft As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_K_N_Daryaf_Edit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_K_N_Pardakht As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_K_N_Pardakht_Edit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_A_T_Anbar As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_A_T_Hesab As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_A_T_Kala As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_A_T_Vizitor As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_A_T_Setting As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_A_F_Kharid As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_A_F_Kharid_Edit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_A_F_Pish As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_A_F_Forosh As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_A_F_Forosh_Edit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_A_F_Anbar As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_A_B_Kharid As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_A_B_Forosh As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_A_S_Ghati As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_A_S_Rialy As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_K_T_Bank As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_A_G_Report As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_A_F_Tolid As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_H_G_Sod As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_KH_Khadamat As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_H_ST_Sort As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_H_ST_Daem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_H_ST_Sod As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_H_ST_Ekhtetamie As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_K_Dore As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_SMS_Setting As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_CRM_SMS_Setting As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_SMS_SendOne As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_SMS_SendList As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_SMS_SendBGN As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_SMS_Recive As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_SMS_Recive_List As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_SMS_G_Send As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ContextMenuStrip is not part of the main menu bar and only appears when code or a control
    ''' shows it. Declaring it WithEvents lets its Opening and ItemClicked events be handled by
    ''' name.
    ''' </summary>
    Public WithEvents CMS_Report As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' Component field typed from the ESH.SMS library. It is WithEvents, so the events that type
    ''' raises can be handled in this class with Handles clauses.
    ''' </summary>
    Public WithEvents Z_SMS1 As ESH.SMS.Z_SMS
    Public WithEvents Mt_SMS_Modem_Setting As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_SMS_Send_List As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_K_Poshtiban As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_H_ST_Tankhah As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_SMS_Send_All As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_A_G_Kardex As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_A_T_Person As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_ST_U_Change As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_Email_Setting As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_Email_User As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_Email_Recive As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_Email_Send As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_Email_Reciv_List As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_Email_Send_List As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_A_F_Tolid_Riz As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_H_ST_Level As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_H_ST_Convert As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_A_S_Dore As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mt_H_ST_Convert_SF As ToolStripMenuItem
    Public WithEvents Mt_ST_Update As ToolStripMenuItem
    Public WithEvents Mt_A_H_Kharid As ToolStripMenuItem
    Public WithEvents Mt_A_H_Forosh As ToolStripMenuItem
    Public WithEvents Mt_ST_Server As ToolStripMenuItem
    Public WithEvents Mt_ST_About As ToolStripMenuItem
    Public WithEvents Mt_S_SQL As ToolStripMenuItem
    Public WithEvents Mt_H_ST_Close As ToolStripMenuItem
    Public WithEvents Mt_A_Price As ToolStripMenuItem
    Public WithEvents Mt_H_ST_Convert_HSF As ToolStripMenuItem
    Public WithEvents Mt_H_T_Dore_List As ToolStripMenuItem
    ''' <summary>
    ''' Unlike the surrounding items, this separator is Friend, so it can be reached only from code
    ''' in the same assembly.
    ''' </summary>
    Friend WithEvents ToolStripSeparator41 As ToolStripSeparator
    Public WithEvents Mt_H_T_Shobe As ToolStripMenuItem
    ''' <summary>
    ''' Status-strip label; as a Public field, outside code can also set its text.
    ''' </summary>
    Public WithEvents TTS_Find As ToolStripStatusLabel
    Public WithEvents Mt_S_Excel As ToolStripMenuItem
    Public WithEvents mt_HS_Import_Excell As ToolStripMenuItem

    ''' <summary>
    ''' Color is a structure, so these two fields start as Color.Empty until assigned; code reading
    ''' them before that gets an empty colour, not a default system colour.
    ''' </summary>
    Private SelectColor As Color
    Private LBLColor As Color
    ''' <summary>
    ''' Defaults to False until code of the class sets it.
    ''' </summary>
    Private SetFoucos As Boolean

#Region "-Drag Covering With No Border"
    ''--------------Mouse Drag Form --------------
    Dim cMouse_Drog As Boolean
    ''' <summary>
    ''' Declared with Dim at class level, which makes these fields Private. They are Double, while
    ''' WinForms mouse coordinates are Integer; storing them widens implicitly, but assigning a
    ''' Double back to an Integer property needs a narrowing conversion, which is implicit only with
    ''' Option Strict Off.
    ''' </summary>
    Dim cMouse_x As Double
    Dim cMouse_y As Double
#End Region

#Region " Other Short Keys"

    ''' <summary>
    ''' Private flag that starts False, so the class treats the form as not editing until code sets
    ''' it.
    ''' </summary>
    Private cIS_Edit As Boolean

#End Region


#Region "Update Sytetia-Version"

    ''' <summary>
    ''' Private and WithEvents: it is Nothing until an instance is assigned. Each time a new
    ''' instance is assigned, Visual Basic detaches Handles-bound handlers from the old object and
    ''' attaches them to the new one. Setting it back to Nothing stops those handlers from firing.
    ''' </summary>
    Private WithEvents xUpdate_Sytetia As ESH.Tools.Update_Sytetia


#End Region

End Class
