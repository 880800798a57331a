' Stand-in for RALVELIN.Error: the same message and error box as ESH.Error.
Namespace RALVELIN.Error
    Public Class RALVELIN_Error
        Inherits ESH.Error.ESH_Error
        Public Sub New(ByVal cPublic As ESH.Public.Poblic, ByVal cFile_Log As String)
            MyBase.New(cPublic, cFile_Log)
        End Sub
    End Class
End Namespace
