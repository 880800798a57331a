' Stand-in for ESH.Data.BackUP (SQL Server backup and restore): hands a period's schema to pg_dump and psql.
Imports System.IO
Imports Npgsql

Namespace ESH.Data
    Public Class BackUP
        Public Back_UP_Dir As String
        Public Back_UP_Auto As Boolean
        Public Back_UP_Sub As Boolean
        Public Back_Client As Boolean
        Public Back_UP_Enc As Boolean
        Public Back_UP_Pass As String
        Private ReadOnly xCon As NpgsqlConnectionStringBuilder
        Private ReadOnly IS_Server As Boolean

        Public Sub New(ByVal Con As Common.DbConnection, ByVal cIS_Server As Boolean)
            xCon = New NpgsqlConnectionStringBuilder(Con.ConnectionString)
            IS_Server = cIS_Server
        End Sub

        ' Writes the database (schema) DbName to the file FileName.
        Public Function Back_Data(ByVal Meform As Object, ByVal DbName As String, ByVal FileName As String, Optional ByVal IS_Msg As Boolean = True) As Boolean
            FileName = Local_Path(FileName)
            If Path.GetDirectoryName(FileName) <> "" Then Directory.CreateDirectory(Path.GetDirectoryName(FileName))
            Return Run(Meform, "pg_dump", "-n " & Arg(DbName.ToLowerInvariant()) & " -f " & Arg(FileName), IS_Msg)
        End Function

        ' Replaces the database (schema) DbName with the one in the file FileName.
        Public Function Restore_Database(ByVal Meform As Object, ByVal DbName As String, ByVal FileName As String) As Boolean
            FileName = Local_Path(FileName)
            If Not File.Exists(FileName) Then MsgBox(FileName, MsgBoxStyle.Critical) : Return False
            Using C As New NpgsqlConnection(xCon.ConnectionString)
                C.Open()
                Using Cmd As New NpgsqlCommand("DROP SCHEMA IF EXISTS """ & DbName.ToLowerInvariant().Replace("""", """""") & """ CASCADE", C) : Cmd.ExecuteNonQuery() : End Using
            End Using
            Return Run(Meform, "psql", "-v ON_ERROR_STOP=1 -q -f " & Arg(FileName), True)
        End Function

        Private Shared Function Local_Path(ByVal F As String) As String
            Return If(Path.DirectorySeparatorChar = "/"c, F.Replace("\"c, "/"c), F)
        End Function

        Private Shared Function Arg(ByVal S As String) As String
            Return """" & S.Replace("""", "\""") & """"
        End Function

        Private Function Run(ByVal Meform As Object, ByVal Exe As String, ByVal Args As String, ByVal IS_Msg As Boolean) As Boolean
            Dim P As New ProcessStartInfo(Exe, "-h " & Arg(xCon.Host) & " -p " & xCon.Port & " -U " & Arg(xCon.Username) & " -d " & Arg(xCon.Database) & " " & Args) With {
                .UseShellExecute = False, .RedirectStandardError = True, .CreateNoWindow = True}
            P.EnvironmentVariables("PGPASSWORD") = xCon.Password
            Using X As Process = Process.Start(P)
                Dim Err As String = X.StandardError.ReadToEnd()
                X.WaitForExit()
                If X.ExitCode = 0 Then Return True
                If IS_Msg Then MsgBox(Err, MsgBoxStyle.Critical, Exe)
                Return False
            End Using
        End Function
    End Class
End Namespace
