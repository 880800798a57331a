' Stand-in for ESH.Data.Databank (SQL Server access): runs the program's T-SQL on PostgreSQL, one schema per database.
Imports System.IO
Imports Npgsql
Imports NpgsqlTypes
Imports ESH.Public
Imports ESH.Error

Namespace ESH.Data
    Public Class Databank
        Public db_Name As String
        Public db_UserName As String
        Public db_Password As String
        Public db_ServerName As String
        Public db_Patch As String
        Public db_Port As Integer = 5432
        Public db_Database As String = "sarresid"
        Public ConectionTimeOut As Integer
        Public IS_Server As Boolean
        Private ESH_Public As Poblic
        Private E_Error As ESH_Error
        Private xCon As NpgsqlConnection
        Private xTran As NpgsqlTransaction
        Private xTran_Depth As Integer ' transactions begun inside the open one, as SQL Server nests them

        Public Sub New(ByVal Name As String, ByVal User As String, ByVal Password As String, ByVal cESH_Public As Poblic, ByVal cE_Error As ESH_Error, ByVal TimeOut As Integer)
            db_Name = Name : db_UserName = User : db_Password = Password
            ESH_Public = cESH_Public : E_Error = cE_Error : ConectionTimeOut = TimeOut
        End Sub

        ' A parameter list for ExecuteNonquery.
        Public Class ESH_ParametrCollection
            Public Params As New List(Of Common.DbParameter)
            Public Sub Add(ByVal Name As String, ByVal Noe As SqlDbType, ByVal Value As Object, Optional ByVal IS_Null As Boolean = False, Optional ByVal Size As Integer = 0)
                Dim P As New NpgsqlParameter(Name.TrimStart("@"c), PgType(Noe))
                ' An enum goes as its number, as SqlClient sends it.
                If TypeOf Value Is [Enum] Then Value = Convert.ToInt64(Value)
                If Value Is Nothing OrElse IsDBNull(Value) OrElse (IS_Null AndAlso (Value.ToString() = "" OrElse Value.ToString() = "0")) Then
                    P.Value = DBNull.Value
                Else
                    Select Case P.NpgsqlDbType
                        Case NpgsqlDbType.Smallint : P.Value = CShort(If(TypeOf Value Is Boolean, If(Value, 1, 0), Val(Value.ToString())))
                        Case NpgsqlDbType.Integer : P.Value = CInt(Val(Value.ToString()))
                        Case NpgsqlDbType.Bigint : P.Value = CLng(Val(Value.ToString()))
                        Case NpgsqlDbType.Numeric : P.Value = CDec(Val(Value.ToString()))
                        Case NpgsqlDbType.Real : P.Value = CSng(Val(Value.ToString()))
                        Case NpgsqlDbType.Double : P.Value = CDbl(Val(Value.ToString()))
                        Case NpgsqlDbType.Timestamp : P.Value = CDate(Value)
                        Case NpgsqlDbType.Bytea : P.Value = Value
                        Case Else : P.Value = Value.ToString()
                    End Select
                End If
                Params.Add(P)
            End Sub
        End Class

        Friend Shared Function PgType(ByVal Noe As SqlDbType) As NpgsqlDbType
            Select Case Noe
                Case SqlDbType.Int : Return NpgsqlDbType.Integer
                Case SqlDbType.SmallInt, SqlDbType.TinyInt, SqlDbType.Bit : Return NpgsqlDbType.Smallint
                Case SqlDbType.BigInt : Return NpgsqlDbType.Bigint
                Case SqlDbType.Money, SqlDbType.SmallMoney, SqlDbType.Decimal : Return NpgsqlDbType.Numeric
                Case SqlDbType.Real : Return NpgsqlDbType.Real
                Case SqlDbType.Float : Return NpgsqlDbType.Double
                Case SqlDbType.DateTime, SqlDbType.SmallDateTime, SqlDbType.DateTime2, SqlDbType.Date : Return NpgsqlDbType.Timestamp
                Case SqlDbType.Image, SqlDbType.VarBinary, SqlDbType.Binary : Return NpgsqlDbType.Bytea
                Case Else : Return NpgsqlDbType.Varchar
            End Select
        End Function

        '------------------------------------------------------------------ connection
        ' Reads the server from Setting\Server.ini beside the program (Server=, Port=, Database=).
        Public Function Dir_Server(Optional ByRef ID_Server As Integer = -1) As Boolean
            Dim Dir As String = AppDomain.CurrentDomain.BaseDirectory
            db_Patch = Dir.TrimEnd("\"c, "/"c)
            Dim F As String = Path.Combine(Path.Combine(Dir, "Setting"), "Server.ini")
            If Not File.Exists(F) Then
                E_Error.MDL_MsgBox("Server setting file not found: " & F)
                Return False
            End If
            For Each Line As String In File.ReadAllLines(F)
                Dim K As Integer = Line.IndexOf("="c)
                If K < 0 Then Continue For
                Dim V As String = Line.Substring(K + 1).Trim()
                Select Case Line.Substring(0, K).Trim().ToUpperInvariant()
                    Case "SERVER" : db_ServerName = V
                    Case "PORT" : db_Port = CInt(V)
                    Case "DATABASE" : db_Database = V
                End Select
            Next
            IS_Server = db_ServerName = "127.0.0.1" OrElse db_ServerName.ToLowerInvariant() = "localhost"
            If ID_Server < 0 Then ID_Server = 0
            Return db_ServerName <> ""
        End Function

        Friend ReadOnly Property Schema As String
            Get
                Return db_Name.ToLowerInvariant()
            End Get
        End Property

        Friend Function ConString(ByVal Database As String) As String
            Dim B As New NpgsqlConnectionStringBuilder With {.Host = If(db_ServerName, "127.0.0.1"), .Port = db_Port, .Database = Database,
                .Username = db_UserName, .Password = db_Password, .Pooling = False, .PersistSecurityInfo = True, .CommandTimeout = Math.Max(ConectionTimeOut, 30), .Timeout = 15}
            Return B.ConnectionString
        End Function

        ' The open connection of this database (its schema leads search_path).
        Public ReadOnly Property Con As Common.DbConnection
            Get
                If xCon Is Nothing OrElse xCon.State <> ConnectionState.Open Then
                    xTran = Nothing
                    If db_ServerName Is Nothing Then Dir_Server() ' used before the start reads the server setting: read it now
                    Try
                        xCon = New NpgsqlConnection(ConString(db_Database))
                        xCon.Open()
                    Catch ex As PostgresException When ex.SqlState = "3D000"
                        Using C As New NpgsqlConnection(ConString("postgres"))
                            C.Open()
                            Using Cmd As New NpgsqlCommand("CREATE DATABASE " & TSql.Quote(db_Database), C) : Cmd.ExecuteNonQuery() : End Using
                        End Using
                        xCon = New NpgsqlConnection(ConString(db_Database))
                        xCon.Open()
                    End Try
                    Using Cmd As New NpgsqlCommand("SET search_path TO " & TSql.Quote(Schema) & ", public", xCon) : Cmd.ExecuteNonQuery() : End Using
                End If
                Return xCon
            End Get
        End Property

        ' Opens the database; a missing one is created from Database\<Template>.sql beside the program.
        Public Function Database_Open(ByVal Name As String, ByVal Template As String, ByVal Folder As String, Optional ByVal IS_Master As Boolean = False) As Boolean
            Try
                db_Name = Name
                Dim C As NpgsqlConnection = Con
                Using Cmd As New NpgsqlCommand("SELECT count(*) FROM pg_namespace WHERE nspname = @n", C)
                    Cmd.Parameters.AddWithValue("n", Schema)
                    If CLng(Cmd.ExecuteScalar()) > 0 Then Return True
                End Using
                Dim F As String = Path.Combine(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Database"), Template & ".sql")
                Dim Batches As New List(Of String)
                If File.Exists(F) Then
                    Batches.AddRange(Text.RegularExpressions.Regex.Split(File.ReadAllText(F), "^\s*GO\s*$", Text.RegularExpressions.RegexOptions.Multiline Or Text.RegularExpressions.RegexOptions.IgnoreCase))
                End If
                Using T As NpgsqlTransaction = C.BeginTransaction()
                    Run_Pg(C, "CREATE SCHEMA " & TSql.Quote(Schema) & ";" & Helpers.Replace("{S}", TSql.Quote(Schema)).Replace("{s}", Schema))
                    For Each B As String In Batches
                        Dim P As String = Translate(B)
                        Try
                            If P <> "" Then Run_Pg(C, P)
                        Catch ex As Exception
                            Throw New Exception(ex.Message & vbCrLf & B & vbCrLf & P, ex)
                        End Try
                    Next
                    T.Commit()
                End Using
                Return True
            Catch ex As Exception
                E_Error.Error_Box(ex, Nothing, True, "", Nothing)
                Return False
            End Try
        End Function

        Private Sub Run_Pg(ByVal C As NpgsqlConnection, ByVal Sql As String)
            Using Cmd As New NpgsqlCommand(Sql, C)
                Cmd.CommandTimeout = Math.Max(ConectionTimeOut, 30)
                Cmd.ExecuteNonQuery()
            End Using
        End Sub

        ' The PostgreSQL text of one T-SQL batch.
        Public Function Translate(ByVal Sql As String) As String
            If Text.RegularExpressions.Regex.IsMatch(Sql & "", "^\s*(CREATE|ALTER)\s", Text.RegularExpressions.RegexOptions.IgnoreCase) Then Learn(Sql)
            Return TSql.Translate(Sql, AddressOf Insert_Columns, AddressOf Arg_Types)
        End Function

        ' Names as the program's own DDL spells them (the templates, then each CREATE or ALTER run on this
        ' database, kept in public.esh_spelling for later starts): a SELECT * gets its columns as its table or
        ' view was written, as on SQL Server.
        Private Shared Spelled As Dictionary(Of String, String)
        Private Function Learn(ByVal Sql As String) As Dictionary(Of String, String)
            Dim C As NpgsqlConnection = CType(Con, NpgsqlConnection)
            If Spelled Is Nothing Then
                Spelled = New Dictionary(Of String, String)
                Dim Dir As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Database")
                If Directory.Exists(Dir) Then
                    For Each F As String In Directory.GetFiles(Dir, "*.sql")
                        For Each P As KeyValuePair(Of String, String) In TSql.Spellings(File.ReadAllText(F)) : Spelled(P.Key) = P.Value : Next
                    Next
                End If
                Run_Pg(C, "CREATE TABLE IF NOT EXISTS public.esh_spelling (name text PRIMARY KEY, spelled text NOT NULL)")
                Using Cmd As New NpgsqlCommand("SELECT name, spelled FROM public.esh_spelling", C), R = Cmd.ExecuteReader()
                    While R.Read() : Spelled(R.GetString(0)) = R.GetString(1) : End While
                End Using
            End If
            ' Only what is new is kept (the templates' names are read from their files at each start).
            Dim D As Dictionary(Of String, String) = TSql.Spellings(Sql).Where(Function(P) Not Spelled.Contains(P)).ToDictionary(Function(P) P.Key, Function(P) P.Value)
            If D.Count = 0 Then Return Spelled
            For Each P As KeyValuePair(Of String, String) In D : Spelled(P.Key) = P.Value : Next
            Using Cmd As New NpgsqlCommand("INSERT INTO public.esh_spelling SELECT * FROM unnest(@n, @s) ON CONFLICT (name) DO UPDATE SET spelled = EXCLUDED.spelled", C)
                Cmd.Parameters.AddWithValue("n", D.Keys.ToArray) : Cmd.Parameters.AddWithValue("s", D.Values.ToArray)
                Cmd.ExecuteNonQuery()
            End Using
            Return Spelled
        End Function

        ' The parameter types of the one function Name of Schema (or of this database) that takes Count arguments.
        Private Function Arg_Types(ByVal Schema As String, ByVal Name As String, ByVal Count As Integer) As String()
            Using Cmd As New NpgsqlCommand("SELECT array_to_string(proargtypes::regtype[], '|') FROM pg_proc WHERE proname = lower(@n) AND pronargs = @k AND pronamespace = coalesce(to_regnamespace(nullif(@s, '')), current_schema()::regnamespace)", CType(Con, NpgsqlConnection))
                Cmd.Parameters.AddWithValue("n", Name) : Cmd.Parameters.AddWithValue("k", CShort(Count)) : Cmd.Parameters.AddWithValue("s", Schema)
                Using R = Cmd.ExecuteReader()
                    If Not R.Read() Then Return Nothing
                    Dim T As String() = R.GetString(0).Split("|"c).Select(Function(X) If(X = "character", "bpchar", X)).ToArray ' char(n) unbounded, not char(1)
                    Return If(R.Read(), Nothing, T)
                End Using
            End Using
        End Function

        ' Columns of a table that has an identity column, without it (a positional INSERT skips it, as SQL Server does).
        Private Function Insert_Columns(ByVal Table As String) As String
            Using Cmd As New NpgsqlCommand("SELECT string_agg(quote_ident(column_name), ',' ORDER BY ordinal_position) FILTER (WHERE is_identity = 'NO'), bool_or(is_identity = 'YES') FROM information_schema.columns WHERE table_name = @t AND table_schema IN (current_schema(), pg_my_temp_schema()::regnamespace::text)", CType(Con, NpgsqlConnection))
                Cmd.Parameters.AddWithValue("t", Table.Trim(""""c).ToLowerInvariant())
                Using R = Cmd.ExecuteReader()
                    If R.Read() AndAlso Not R.IsDBNull(1) AndAlso R.GetBoolean(1) Then Return R.GetString(0)
                End Using
            End Using
            Return ""
        End Function

        Private Function New_Command(ByVal Sql As String) As NpgsqlCommand
            Dim C As NpgsqlConnection = Con
            Dim Cmd As New NpgsqlCommand(Translate(Sql), C)
            Cmd.CommandTimeout = Math.Max(ConectionTimeOut, 30)
            Return Cmd
        End Function

        ' Inside a transaction each command runs under a savepoint ("", "RELEASE ", "ROLLBACK TO "): a failed
        ' one is undone alone and the transaction goes on, as on SQL Server (PostgreSQL refuses all after it).
        Private Function Savepoint(ByVal What As String) As Boolean
            If xTran Is Nothing OrElse xTran.Connection Is Nothing Then Return False
            Run_Pg(xCon, What & "SAVEPOINT esh_cmd")
            Return True
        End Function

        Private Sub Show_Error(ByVal Meform As Object, ByVal ex As Exception, ByVal Sql As String, ByVal IS_Msg As Boolean, ByVal Msg As String, ByVal Obj As Object)
            E_Error.Error_Box(New Exception(ex.Message & vbCrLf & Sql, ex), Meform, IS_Msg, Msg, Obj)
        End Sub

        '------------------------------------------------------------------ commands
        Public Function Sql_Command(ByVal Meform As Object, ByVal Sql As String, Optional ByVal IS_Msg As Boolean = True, Optional ByVal Msg As String = "", Optional ByVal Obj As Object = Nothing) As Boolean
            Return Run_Command(Meform, Sql, Nothing, IS_Msg, Msg, Obj, 0)
        End Function

        Public Function ExecuteNonquery(ByVal Meform As Object, ByVal Sql As String, Optional ByVal Noe As CommandType = CommandType.Text, Optional ByVal Params As List(Of Common.DbParameter) = Nothing, Optional ByVal IS_Msg As Boolean = True, Optional ByVal TimeOut As Integer = 0) As Boolean
            Return Run_Command(Meform, Sql, Params, IS_Msg, "", Nothing, TimeOut)
        End Function

        ' Runs Sql with those of Params that it names; a failure is told through Show_Error.
        Private Function Run_Command(ByVal Meform As Object, ByVal Sql As String, ByVal Params As List(Of Common.DbParameter), ByVal IS_Msg As Boolean, ByVal Msg As String, ByVal Obj As Object, ByVal TimeOut As Integer) As Boolean
            Dim Sp As Boolean = False
            Try
                Using Cmd As NpgsqlCommand = New_Command(Sql)
                    Sp = Savepoint("")
                    If TimeOut > 0 Then Cmd.CommandTimeout = TimeOut
                    If Params IsNot Nothing Then
                        For Each P As NpgsqlParameter In Params
                            If Cmd.CommandText.IndexOf("@" & P.ParameterName, StringComparison.OrdinalIgnoreCase) >= 0 Then Cmd.Parameters.Add(P.Clone())
                        Next
                    End If
                    If Cmd.CommandText <> "" Then Cmd.ExecuteNonQuery()
                End Using
                If Sp Then Savepoint("RELEASE ")
                Return True
            Catch ex As Exception
                If Sp Then Savepoint("ROLLBACK TO ")
                Show_Error(Meform, ex, Sql, IS_Msg, Msg, Obj)
                Return False
            End Try
        End Function

        ' The first column of the first row (Nothing when there is no row or the value is NULL).
        Public Function Find_Data(ByVal Meform As Object, ByVal Sql As String, Optional ByVal IS_Msg As Boolean = True) As Object
            Dim V2 As Object = Nothing
            Return Find_Dual_Data(Meform, Sql, V2)
        End Function

        ' Like Find_Data; the following columns of the row come back in V2..V7.
        Public Function Find_Dual_Data(ByVal Meform As Object, ByVal Sql As String, Optional ByRef V2 As Object = Nothing, Optional ByRef V3 As Object = Nothing, Optional ByRef V4 As Object = Nothing,
                                       Optional ByRef V5 As Object = Nothing, Optional ByRef V6 As Object = Nothing, Optional ByRef V7 As Object = Nothing) As Object
            Dim Sp As Boolean = False
            Try
                Using Cmd As NpgsqlCommand = New_Command(Sql)
                    Sp = Savepoint("")
                    Using R = Cmd.ExecuteReader()
                        If Not R.Read() Then Return Nothing
                        Dim V(5) As Object
                        For I As Integer = 1 To Math.Min(R.FieldCount - 1, 6)
                            V(I - 1) = NullToNothing(R.GetValue(I))
                        Next
                        If R.FieldCount > 1 Then V2 = V(0)
                        If R.FieldCount > 2 Then V3 = V(1)
                        If R.FieldCount > 3 Then V4 = V(2)
                        If R.FieldCount > 4 Then V5 = V(3)
                        If R.FieldCount > 5 Then V6 = V(4)
                        If R.FieldCount > 6 Then V7 = V(5)
                        Return NullToNothing(R.GetValue(0))
                    End Using
                End Using
            Catch ex As Exception
                If Sp Then Savepoint("ROLLBACK TO ") : Sp = False
                Show_Error(Meform, ex, Sql, True, "", Nothing)
                Return Nothing
            Finally
                If Sp Then Savepoint("RELEASE ")
            End Try
        End Function

        Private Shared Function NullToNothing(ByVal V As Object) As Object
            Return If(IsDBNull(V), Nothing, V)
        End Function

        ' Fills DS with the rows of Sql in table TableName ("DB").
        Public Function Open_Data(ByVal Meform As Object, ByVal DS As DataSet, ByVal Sql As String, Optional ByVal Adp As Object = Nothing, Optional ByVal TableName As String = "DB", Optional ByVal IS_Msg As Boolean = True) As Boolean
            Dim Sp As Boolean = False
            Try
                If DS.Tables.Contains(TableName) Then DS.Tables.Remove(TableName)
                Using Cmd As NpgsqlCommand = New_Command(Sql)
                    Sp = Savepoint("")
                    Using A As New NpgsqlDataAdapter(Cmd)
                        A.Fill(DS, TableName)
                    End Using
                End Using
                If Sp Then Savepoint("RELEASE ")
                ' PostgreSQL names a column in lower case unless quoted; SQL Server as the SQL spells it.
                Dim Names As Dictionary(Of String, String) = TSql.Spellings(Sql, True), N As String = Nothing
                If DS.Tables.Contains(TableName) Then
                    For Each C As DataColumn In DS.Tables(TableName).Columns
                        If Names.TryGetValue(C.ColumnName, N) OrElse Learn("").TryGetValue(C.ColumnName, N) Then C.ColumnName = N
                    Next
                End If
                Return True
            Catch ex As Exception
                If Sp Then Savepoint("ROLLBACK TO ")
                Show_Error(Meform, ex, Sql, IS_Msg, "", Nothing)
                Return False
            End Try
        End Function

        ' The same for callers that hand a DataTable; its rows are replaced.
        Public Function Open_Data(ByVal Meform As Object, ByVal DT As DataTable, ByVal Sql As String, Optional ByVal IS_Msg As Boolean = True) As Boolean
            Dim DS As New DataSet
            If Not Open_Data(Meform, DS, Sql, Nothing, "DB", IS_Msg) Then Return False
            DT.Clear()
            DT.Merge(DS.Tables("DB"))
            Return True
        End Function

        ' The next free code of Field in Table.
        Public Function Max_Data(ByVal Meform As Object, ByVal Table As String, ByVal Field As String, Optional ByVal Start As Long = 1) As Long
            Dim V As Object = Find_Data(Meform, "Select isnull(Max(" & Field & ")," & (Start - 1) & ") + 1 From " & Table)
            Return If(V Is Nothing, Start, CLng(V))
        End Function

        Public Function FillComboBox(ByVal Meform As Object, ByVal Cmb As ComboBox, ByVal Sql As String, Optional ByVal IS_Clear As Boolean = True, Optional ByVal Index As Integer = -1) As Boolean
            Dim DS As New DataSet
            If Not Open_Data(Meform, DS, Sql) Then Return False
            If IS_Clear Then Cmb.Items.Clear()
            For Each Row As DataRow In DS.Tables("DB").Rows
                Cmb.Items.Add(Row(0).ToString())
            Next
            If Index >= 0 AndAlso Index < Cmb.Items.Count Then Cmb.SelectedIndex = Index
            Return True
        End Function

        ' Shows the rows of Sql in the grid; the two columns given get the money format.
        Public Function SMA(ByVal Meform As Object, ByVal DGW As DataGridView, ByVal Sql As String, Optional ByVal Col_Price1 As Integer = -1, Optional ByVal Col_Price2 As Integer = -1) As Boolean
            Dim DS As New DataSet
            If Not Open_Data(Meform, DS, Sql) Then Return False
            DGW.DataSource = DS.Tables("DB")
            For Each C As Integer In {Col_Price1, Col_Price2}
                If C >= 0 AndAlso C < DGW.Columns.Count Then DGW.Columns(C).DefaultCellStyle.Format = "N0"
            Next
            Return True
        End Function

        ' Asks, then deletes the rows of Table whose Field equals Value (Value is put in the SQL as given).
        Public Function MsgBox_Delete(ByVal Meform As Object, ByVal Table As String, ByVal Field As String, ByVal Value As Object, Optional ByVal Where As String = "", Optional ByVal Msg As String = "",
                                      Optional ByVal IS_Msg As Boolean = True, Optional ByVal IS_Log As Boolean = False) As Boolean
            If Msg = "" Then Msg = "آيا مايل به حذف هستيد؟"
            If E_Error.MDL_MsgBox(Msg, ESH_Error.Noe_Msgbox.MsgBox_Yes_No) <> MsgBoxResult.Yes Then Return False
            Return Sql_Command(Meform, "Delete From " & Table & " Where " & Field & " = " & Convert.ToString(Value) & Where, IS_Msg)
        End Function

        ' Drops the temporary views (TMP_...) left in the database.
        ' The stand-in's own PostgreSQL, so it goes to the server untranslated.
        Public Function Delete_TMP_View() As Boolean
            Try
                Using Cmd As New NpgsqlCommand("DO $$ DECLARE r record; BEGIN FOR r IN SELECT viewname FROM pg_views WHERE schemaname = current_schema() AND viewname LIKE 'tmp\_%' LOOP EXECUTE 'DROP VIEW IF EXISTS ' || quote_ident(r.viewname) || ' CASCADE'; END LOOP; END $$", CType(Con, NpgsqlConnection))
                    Cmd.ExecuteNonQuery()
                End Using
                Return True
            Catch ex As Exception
                Show_Error(Nothing, ex, "Delete_TMP_View", True, "", Nothing)
                Return False
            End Try
        End Function

        '------------------------------------------------------------------ transactions (by name; an inner one nests in the open one)
        Public Function Begin_Transaction(ByVal Name As String) As Boolean
            If xTran IsNot Nothing AndAlso xTran.Connection IsNot Nothing Then xTran_Depth += 1 : Return True
            xTran_Depth = 0
            Try
                xTran = CType(Con, NpgsqlConnection).BeginTransaction()
                Return True
            Catch ex As Exception
                Show_Error(Nothing, ex, "BEGIN " & Name, True, "", Nothing)
                Return False
            End Try
        End Function

        Public Function Commit_Transaction(ByVal Name As String) As Boolean
            If xTran_Depth > 0 Then xTran_Depth -= 1 : Return True
            Return End_Transaction(Nothing, "COMMIT " & Name, Sub(T) T.Commit())
        End Function

        Public Function RollBack_Transaction(ByVal Meform As Object, ByVal Name As String) As Boolean
            xTran_Depth = 0
            Return End_Transaction(Meform, "ROLLBACK " & Name, Sub(T) T.Rollback())
        End Function

        ' Ends the open transaction with Finish (commit or rollback); the transaction is gone either way.
        Private Function End_Transaction(ByVal Meform As Object, ByVal What As String, ByVal Finish As Action(Of NpgsqlTransaction)) As Boolean
            Try
                If xTran IsNot Nothing Then Finish(xTran)
                xTran = Nothing
                Return True
            Catch ex As Exception
                xTran = Nothing
                Show_Error(Meform, ex, What, True, "", Nothing)
                Return False
            End Try
        End Function
    End Class
End Namespace
