' Stand-in for the program's web-service client Sync_Server.WS_Data (updates sent from a sync server).
' No sync server can be had here: asked for the updates of a database, it has none to give.
Namespace Sync_Server
    Public Class WS_Data
        Public Property Url As String

        ' The zipped update commands waiting for the database; Nothing when there are none.
        Public Function _Get_Update(ByVal Name_DB As String) As Byte()
            Return Nothing
        End Function
    End Class
End Namespace
