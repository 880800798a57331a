' Runs the same report routine as CmdReport_Click, but only when the current user's
' Mdl_User_Report_Save flag is set.
Option Explicit On
Imports ESH.Data.ESH_Dim
Imports ESH.Tools
Partial Public Class Frm_HS_G_Taraz
    Inherits ESH.Tools.Form

    Public Sub CmdSaveRepor_Click(sender As System.Object, e As System.EventArgs) Handles CmdSaveRepor.Click
        If Not MdlsPoblic.ESH_User.Mdl_User_Report_Save Then
            Exit Sub
        End If
        ' Passes the original sender and event arguments through unchanged.
        Call CmdReport_Click(sender, e)
    End Sub
End Class
