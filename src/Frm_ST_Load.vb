''' <summary>
''' On load, runs subMain.Main hidden only when MdlsPoblic.MeDate is Nothing, then closes in either
''' case.
''' </summary>
Public Class Frm_ST_Load

    Private Sub frmLoad_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If MdlsPoblic.MeDate = Nothing Then
            Me.Visible = False
            subMain.Main()
            Me.Close()
        Else
            Me.Close()
        End If
    End Sub
End Class
