' Holds the designer-side part of the partial form class Frm_A_Faktor, built on ESH.Tools.Form:
' its WithEvents control fields, the form's public and private state fields, and the Dispose
' override that frees the designer's component container before the base form cleans up.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports ESH.Data.Controller

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_A_Faktor
    Inherits ESH.Tools.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the class attach to these controls' events.
    ''' </summary>
    Friend WithEvents b_LBL As System.Windows.Forms.Label
    Friend WithEvents b_TXT As ESH.Tools.Textbox
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents TMI_RPT_Kartex2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMI_RPT_Kartex3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMI_RPT_Kartex4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents User_Info1 As User_Info
    Friend WithEvents lbl_Etebar As System.Windows.Forms.Label
    Friend WithEvents Z_SH_Shobe As Z_SH

#Region "Variables"
    Public TableName As String
    Public TableCode As Long
    Public MainIsSelect As Boolean

    'ForEditing
    Private EditMode As Boolean
    Private Find_Num As String
    Private StrFind As String
    Private Name_TMP_Data As String 'Name of tmp_Data TableInServer to save data
    Private Noe_Faktor As Mdls_Anbar.Zen_Noe_Faktor
    Private Tmp_Vizit_Filde As String
    Private Tmp_Hazine_Filde As String

    Private Back_SMA As System.Windows.Forms.DialogResult

    Public isSelect As Boolean
    Public Code_F_B As Long

    Private Is_Barghasht As Boolean
    Private Date_FB As String

    Private Darsad_Mal As Double
    Private Darsad_Avarez As Double
    Private BGN_User As ESH.Public.User.ZS_User_Levle
    Private IS_Person As Boolean
    Private SF_Noe_Price As Integer

    Private Code_K2F As Long

    Private xSave_Print As Boolean
#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when no container-owned components were created, so it is
        ' checked first; when disposing is False, managed objects are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in every case, so the base form releases its own resources even when components was
        ' not disposed.
        MyBase.Dispose(disposing)
    End Sub
End Class
