' Stand-in for ESH.Data (SQL Server access): turns the program's T-SQL into PostgreSQL, in one place.
Imports System.Text
Imports System.Text.RegularExpressions

Namespace ESH.Data
    Friend Class TSql
        Friend Enum TK
            Word
            QName
            Str
            Num
            Sym
        End Enum

        Friend Class Tok
            Public K As TK
            Public T As String
            Public Tmp As Boolean
            Public Udf As Boolean ' dbo.F( : a call of the program's own function
            Public Sub New(ByVal k As TK, ByVal t As String)
                Me.K = k : Me.T = t
            End Sub
            Public ReadOnly Property U As String
                Get
                    Return If(K = TK.Word, T.ToUpperInvariant(), "")
                End Get
            End Property
            Public Overrides Function ToString() As String
                Return T
            End Function
        End Class

        ' T-SQL type names and their PostgreSQL counterparts.
        Private Shared ReadOnly Types As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"tinyint", "smallint"}, {"bit", "smallint"}, {"money", "numeric(19,4)"}, {"smallmoney", "numeric(10,4)"},
            {"datetime", "timestamp"}, {"smalldatetime", "timestamp"}, {"datetime2", "timestamp"}, {"nvarchar", "varchar"},
            {"nchar", "char"}, {"ntext", "text"}, {"image", "bytea"}, {"varbinary", "bytea"}, {"uniqueidentifier", "uuid"},
            {"float", "double precision"}}
        Private Shared ReadOnly PlainTypes As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "int", "smallint", "bigint", "varchar", "char", "text", "real", "decimal", "numeric", "date"}
        Private Shared ReadOnly StmtStart As New HashSet(Of String) From {
            "INSERT", "UPDATE", "DELETE", "SELECT", "CREATE", "ALTER", "DROP", "DECLARE", "SET", "IF", "ELSE", "WHILE",
            "BEGIN", "END", "RETURN", "EXEC", "EXECUTE", "TRUNCATE", "PRINT", "COMMIT", "ROLLBACK", "BREAK", "CONTINUE"}

        '--------------------------------------------------------------------- tokens
        Friend Shared Function Tokenize(ByVal s As String) As List(Of Tok)
            Dim L As New List(Of Tok)
            Dim i As Integer = 0, n As Integer = s.Length
            While i < n
                Dim c As Char = s(i)
                If Char.IsWhiteSpace(c) Then
                    i += 1
                ElseIf c = "-"c AndAlso i + 1 < n AndAlso s(i + 1) = "-"c Then
                    While i < n AndAlso s(i) <> vbLf : i += 1 : End While
                ElseIf c = "/"c AndAlso i + 1 < n AndAlso s(i + 1) = "*"c Then
                    Dim e As Integer = s.IndexOf("*/", i + 2)
                    i = If(e < 0, n, e + 2)
                ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso s(i + 1) = "'"c AndAlso (L.Count = 0 OrElse Not IsIdentChar(s(i - 1)))) Then
                    If c <> "'"c Then i += 1
                    Dim sb As New StringBuilder("'")
                    i += 1
                    While i < n
                        If s(i) = "'"c Then
                            If i + 1 < n AndAlso s(i + 1) = "'"c Then sb.Append("''") : i += 2 : Continue While
                            Exit While
                        End If
                        sb.Append(s(i)) : i += 1
                    End While
                    i += 1
                    L.Add(New Tok(TK.Str, sb.Append("'").ToString()))
                ElseIf c = "["c Then
                    Dim e As Integer = s.IndexOf("]"c, i + 1)
                    While e >= 0 AndAlso e + 1 < n AndAlso s(e + 1) = "]"c : e = s.IndexOf("]"c, e + 2) : End While
                    If e < 0 Then e = n - 1
                    L.Add(New Tok(TK.QName, s.Substring(i + 1, e - i - 1).Replace("]]", "]")))
                    i = e + 1
                ElseIf c = """"c Then
                    Dim e As Integer = s.IndexOf(""""c, i + 1)
                    If e < 0 Then e = n - 1
                    L.Add(New Tok(TK.QName, s.Substring(i + 1, e - i - 1)))
                    i = e + 1
                ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(s(i + 1))) Then
                    Dim st As Integer = i
                    While i < n AndAlso (Char.IsDigit(s(i)) OrElse s(i) = "."c) : i += 1 : End While
                    L.Add(New Tok(TK.Num, s.Substring(st, i - st)))
                ElseIf IsIdentChar(c) OrElse c = "@"c OrElse c = "#"c Then
                    Dim st As Integer = i
                    i += 1
                    While i < n AndAlso (IsIdentChar(s(i)) OrElse s(i) = "@"c OrElse s(i) = "#"c OrElse s(i) = "$"c) : i += 1 : End While
                    L.Add(New Tok(TK.Word, s.Substring(st, i - st)))
                Else
                    Dim two As String = If(i + 1 < n, s.Substring(i, 2), "")
                    If two = "<>" OrElse two = "<=" OrElse two = ">=" OrElse two = "!=" OrElse two = "!<" OrElse two = "!>" Then
                        L.Add(New Tok(TK.Sym, two)) : i += 2
                    Else
                        L.Add(New Tok(TK.Sym, c.ToString())) : i += 1
                    End If
                End If
            End While
            Return L
        End Function

        Private Shared Function IsIdentChar(ByVal c As Char) As Boolean
            Return Char.IsLetterOrDigit(c) OrElse c = "_"c
        End Function

        Friend Shared Function Quote(ByVal name As String) As String
            Return """" & name.ToLowerInvariant().Replace("""", """""") & """"
        End Function

        '--------------------------------------------------------------------- names, types, clauses
        ' Context-free rewriting of one batch's tokens.
        Friend Shared Function Normalize(ByVal src As List(Of Tok)) As List(Of Tok)
            Dim L As New List(Of Tok)
            Dim i As Integer = 0
            Dim pkDepth As Integer = -1, depth As Integer = 0
            Dim hasUnion As Boolean = src.Exists(Function(x) x.U = "UNION")
            While i < src.Count
                Dim t As Tok = src(i)
                Dim nx As Tok = If(i + 1 < src.Count, src(i + 1), Nothing)
                Dim pv As Tok = If(L.Count > 0, L(L.Count - 1), Nothing)
                If t.K = TK.Sym AndAlso t.T = "(" Then depth += 1
                If t.K = TK.Sym AndAlso t.T = ")" Then
                    depth -= 1
                    If depth < pkDepth Then pkDepth = -1
                End If
                If t.K = TK.QName Then
                    Dim isType As Boolean = (Types.ContainsKey(t.T) OrElse PlainTypes.Contains(t.T)) AndAlso pv IsNot Nothing AndAlso
                        (pv.K = TK.QName OrElse (pv.K = TK.Word AndAlso (pv.U = "AS" OrElse Not StmtStart.Contains(pv.U))))
                    If isType Then
                        t = New Tok(TK.Word, t.T)
                    ElseIf t.T.StartsWith("#") Then
                        t = New Tok(TK.Word, t.T)
                    Else
                        ' [dbo]. is dropped like dbo.
                        If t.T.ToUpperInvariant() = "DBO" AndAlso nx IsNot Nothing AndAlso nx.T = "." Then Mark_Udf(src, i + 2) : i += 2 : Continue While
                        L.Add(New Tok(TK.QName, Quote(t.T)) With {.Udf = t.Udf}) : i += 1 : Continue While
                    End If
                End If
                If t.K = TK.Word Then
                    Dim u As String = t.U
                    If u = "DBO" AndAlso nx IsNot Nothing AndAlso nx.T = "." Then Mark_Udf(src, i + 2) : i += 2 : Continue While
                    If nx IsNot Nothing AndAlso nx.T = "." AndAlso i + 2 < src.Count AndAlso src(i + 2).T = "." Then
                        ' Other_DB..Table
                        L.Add(t) : L.Add(New Tok(TK.Sym, ".")) : i += 3 : Continue While
                    End If
                    If pv IsNot Nothing AndAlso pv.T = "." Then L.Add(t) : i += 1 : Continue While
                    If u.StartsWith("#") Then L.Add(New Tok(TK.Word, t.T.TrimStart("#"c)) With {.Tmp = True}) : i += 1 : Continue While
                    Select Case u
                        ' The collation name is dropped with the keyword, so the column or
                        ' expression keeps PostgreSQL's default collation rather than the one SQL
                        ' Server would apply.
                        Case "COLLATE" : i += 2 : Continue While
                        Case "CLUSTERED", "NONCLUSTERED" : i += 1 : Continue While
                        Case "TEXTIMAGE_ON" : i += 2 : Continue While
                        Case "ON"
                            If nx IsNot Nothing AndAlso nx.T.ToUpperInvariant() = "PRIMARY" AndAlso (i + 2 >= src.Count OrElse src(i + 2).U <> "KEY") Then i += 2 : Continue While
                        Case "WITH"
                            If nx IsNot Nothing AndAlso (nx.U = "CHECK" OrElse nx.U = "NOCHECK") Then i += 2 : Continue While
                            ' Table hints such as NOLOCK and index options such as FILLFACTOR are
                            ' dropped, so a read sees only committed rows, where SQL Server's
                            ' NOLOCK also reads uncommitted ones.
                            If nx IsNot Nothing AndAlso nx.T = "(" AndAlso i + 2 < src.Count AndAlso (src(i + 2).U Like "*_*" OrElse src(i + 2).U = "FILLFACTOR" OrElse src(i + 2).U = "NOLOCK") Then
                                i = SkipParens(src, i + 1) : Continue While
                            End If
                        Case "ISNULL"
                            If nx IsNot Nothing AndAlso nx.T = "(" Then t = New Tok(TK.Word, "coalesce")
                        Case "OBJECT_ID"
                            ' OBJECT_ID('tempdb..#x') asks for a temp table, which PostgreSQL keeps in pg_temp.
                            If nx IsNot Nothing AndAlso nx.T = "(" AndAlso i + 2 < src.Count AndAlso src(i + 2).T.StartsWith("'tempdb..#", StringComparison.OrdinalIgnoreCase) Then
                                L.AddRange({New Tok(TK.Word, "to_regclass"), nx, New Tok(TK.Str, "'pg_temp." & src(i + 2).T.Substring(10))}) : i += 3 : Continue While
                            End If
                        Case "PRIMARY", "UNIQUE"
                            pkDepth = depth + 1
                        Case "CONSTRAINT"
                            ' SQL Server takes a table constraint without the comma before it
                            If depth = 1 AndAlso pv IsNot Nothing AndAlso pv.T <> "," AndAlso pv.T <> "(" AndAlso i + 2 < src.Count AndAlso
                                (src(i + 2).U = "PRIMARY" OrElse src(i + 2).U = "FOREIGN" OrElse src(i + 2).U = "UNIQUE") Then L.Add(New Tok(TK.Sym, ","))
                        Case "ASC", "DESC"
                            ' Column order inside a PRIMARY KEY or UNIQUE constraint is dropped,
                            ' so the index behind the constraint is always ascending, unlike SQL
                            ' Server, which keeps DESC.
                            If pkDepth > 0 AndAlso depth >= pkDepth Then i += 1 : Continue While
                        Case "IDENTITY"
                            ' IDENTITY(seed, increment) loses both numbers, so the column counts
                            ' from 1 in steps of 1, unlike SQL Server, which starts at the seed
                            ' and steps by the increment.
                            L.Add(New Tok(TK.Word, "GENERATED BY DEFAULT AS IDENTITY"))
                            i = If(nx IsNot Nothing AndAlso nx.T = "(", SkipParens(src, i + 1), i + 1)
                            Continue While
                        Case "VARCHAR", "NVARCHAR", "VARBINARY"
                            If nx IsNot Nothing AndAlso nx.T = "(" AndAlso i + 2 < src.Count AndAlso src(i + 2).U = "MAX" Then
                                L.Add(New Tok(TK.Word, If(u = "VARBINARY", "bytea", "text"))) : i += 4 : Continue While
                            End If
                            If u = "VARBINARY" AndAlso nx IsNot Nothing AndAlso nx.T = "(" Then L.Add(New Tok(TK.Word, "bytea")) : i = SkipParens(src, i + 1) : Continue While
                        Case "NOT"
                            If nx IsNot Nothing AndAlso nx.U = "FOR" Then i += 3 : Continue While
                        Case "BIT"
                            ' CAST(x AS bit) is read as a Boolean from T-SQL (a bit column stays smallint).
                            Dim o As Integer = L.Count - 1, d2 As Integer = 0
                            While o >= 0 AndAlso Not (L(o).T = "(" AndAlso d2 = 0)
                                If L(o).T = ")" Then d2 += 1 Else If L(o).T = "(" Then d2 -= 1
                                o -= 1
                            End While
                            If pv IsNot Nothing AndAlso pv.U = "AS" AndAlso o > 0 AndAlso L(o - 1).U = "CAST" Then L.Add(New Tok(TK.Word, "boolean")) : i += 1 : Continue While
                        Case "NULL"
                            ' A bare NULL in a UNION's select list is an int in T-SQL (PostgreSQL would make it text).
                            If hasUnion AndAlso depth = 0 AndAlso pv IsNot Nothing AndAlso (pv.T = "," OrElse pv.U = "SELECT") AndAlso
                                (nx Is Nothing OrElse nx.T = "," OrElse nx.U = "AS" OrElse nx.U = "FROM" OrElse nx.U = "WHERE" OrElse nx.U = "UNION") Then t = New Tok(TK.Word, "cast(NULL as int)")
                    End Select
                    ' bit becomes smallint, so such a column keeps any small integer, where SQL
                    ' Server's bit holds only 0, 1 or NULL and turns any other number into 1.
                    If Types.ContainsKey(t.T) AndAlso (nx Is Nothing OrElse nx.T <> ".") AndAlso (pv Is Nothing OrElse pv.T <> ".") Then
                        L.Add(New Tok(TK.Word, Types(t.T))) : i += 1 : Continue While
                    End If
                End If
                If t.K = TK.Str AndAlso pv IsNot Nothing AndAlso pv.U = "AS" AndAlso (depth = 0 OrElse src(0).U = "WITH") Then
                    t = New Tok(TK.QName, Quote(t.T.Substring(1, t.T.Length - 2)))
                End If
                L.Add(t) : i += 1
            End While
            Return ConvertCalls(L)
        End Function

        ' T-SQL calls the program's scalar functions by schema (dbo.F(...)); a name that is defined or
        ' takes a column list here is none.
        Private Shared Sub Mark_Udf(ByVal src As List(Of Tok), ByVal i As Integer)
            If i >= 3 AndAlso {"FUNCTION", "PROCEDURE", "PROC", "TABLE", "INTO", "REFERENCES", "VIEW", "ON"}.Contains(src(i - 3).U) Then Exit Sub
            If i + 1 < src.Count AndAlso src(i + 1).T = "(" Then src(i).Udf = True
        End Sub

        ' SQL Server converts each argument of dbo.F(...) to the parameter's type; PostgreSQL only
        ' widens, so each argument is cast to the type that argTypes gives (schema, name, count).
        Private Shared Sub Cast_Args(ByVal L As List(Of Tok), ByVal argTypes As Func(Of String, String, Integer, String()))
            For i As Integer = L.Count - 2 To 0 Step -1
                If Not L(i).Udf OrElse L(i + 1).T <> "(" Then Continue For
                Dim e As Integer = SkipParens(L, i + 1) - 1
                Dim args As List(Of List(Of Tok)) = SplitArgs(L, i + 2, e)
                If args(0).Count = 0 Then Continue For
                Dim ty As String() = argTypes(If(i > 1 AndAlso L(i - 1).T = ".", L(i - 2).T.Trim(""""c), ""), L(i).T.Trim(""""c), args.Count)
                If ty Is Nothing Then Continue For
                Dim R As New List(Of Tok)
                For k As Integer = 0 To args.Count - 1
                    If k > 0 Then R.Add(New Tok(TK.Sym, ","))
                    R.Add(New Tok(TK.Word, "cast")) : R.Add(New Tok(TK.Sym, "(")) : R.AddRange(args(k))
                    R.Add(New Tok(TK.Word, "as")) : R.Add(New Tok(TK.Word, ty(k))) : R.Add(New Tok(TK.Sym, ")"))
                Next
                L.RemoveRange(i + 2, e - i - 2)
                L.InsertRange(i + 2, R)
            Next
        End Sub

        ' SQL Server casts a blank string to a number as 0 (PostgreSQL refuses it): the value goes
        ' through str_num first (Helpers).
        Private Shared Sub Blank_Zero(ByVal L As List(Of Tok))
            For i As Integer = L.Count - 2 To 0 Step -1
                If L(i).U <> "CAST" OrElse L(i + 1).T <> "(" Then Continue For
                Dim e As Integer = SkipParens(L, i + 1) - 1, a As Integer = -1, d As Integer = 0
                For k As Integer = i + 2 To e - 1
                    If L(k).K = TK.Sym AndAlso L(k).T = "(" Then d += 1
                    If L(k).K = TK.Sym AndAlso L(k).T = ")" Then d -= 1
                    If d = 0 AndAlso L(k).U = "AS" Then a = k
                Next
                ' numeric and decimal are in this list, so CAST('' AS decimal) gives 0 here, while
                ' SQL Server gives 0 for a blank string only for the integer and float types and
                ' raises a conversion error for decimal.
                If a < 0 OrElse Not Regex.IsMatch(Join(L.GetRange(a + 1, e - a - 1)), "^(int|integer|bigint|smallint|real|double precision|numeric|decimal)\b", RegexOptions.IgnoreCase) Then Continue For
                L.Insert(a, New Tok(TK.Sym, ")"))
                L.InsertRange(i + 2, {New Tok(TK.Word, "str_num"), New Tok(TK.Sym, "(")})
            Next
        End Sub

        ' Each name as the SQL spells it, by its lower-case form (the first spelling wins); with
        ' Select_List, the names before the first FROM of the statement only.
        Friend Shared Function Spellings(ByVal sql As String, Optional ByVal Select_List As Boolean = False) As Dictionary(Of String, String)
            Dim D As New Dictionary(Of String, String), depth As Integer = 0
            For Each t As Tok In Tokenize(sql)
                If t.K = TK.Sym Then depth += If(t.T = "(", 1, If(t.T = ")", -1, 0))
                If Select_List AndAlso depth = 0 AndAlso t.U = "FROM" Then Exit For
                Dim N As String = If(t.K = TK.Str, t.T.Trim("'"c), t.T)
                If t.K <> TK.Num AndAlso t.K <> TK.Sym AndAlso Not D.ContainsKey(N.ToLowerInvariant()) Then D.Add(N.ToLowerInvariant(), N)
            Next
            Return D
        End Function

        Private Shared Function SkipParens(ByVal L As List(Of Tok), ByVal i As Integer) As Integer
            Dim d As Integer = 0
            While i < L.Count
                If L(i).T = "(" AndAlso L(i).K = TK.Sym Then d += 1
                If L(i).T = ")" AndAlso L(i).K = TK.Sym Then d -= 1 : If d = 0 Then Return i + 1
                i += 1
            End While
            Return i
        End Function

        ' CONVERT(type, expr [, style]) becomes cast or to_char.
        Private Shared Function ConvertCalls(ByVal L As List(Of Tok)) As List(Of Tok)
            For i As Integer = L.Count - 2 To 0 Step -1
                ' ISNULL(x, 'text') takes x's type in T-SQL and is then read as text: x is cast to text.
                If L(i).T = "coalesce" AndAlso L(i + 1).T = "(" Then
                    Dim args As List(Of List(Of Tok)) = SplitArgs(L, i + 2, SkipParens(L, i + 1) - 1)
                    If args.Count = 2 AndAlso args(1).Exists(Function(x) x.K = TK.Str) AndAlso Not args(0).Exists(Function(x) x.K = TK.Str) Then
                        L.InsertRange(i + 2 + args(0).Count, {New Tok(TK.Word, "as"), New Tok(TK.Word, "text"), New Tok(TK.Sym, ")")})
                        L.InsertRange(i + 2, {New Tok(TK.Word, "cast"), New Tok(TK.Sym, "(")})
                    End If
                End If
                ' ROUND(x, n) also takes a float in T-SQL: x is rounded as a numeric.
                If L(i).U = "ROUND" AndAlso L(i + 1).T = "(" Then
                    Dim args As List(Of List(Of Tok)) = SplitArgs(L, i + 2, SkipParens(L, i + 1) - 1)
                    If args.Count = 2 Then
                        L.InsertRange(i + 2 + args(0).Count, {New Tok(TK.Word, "as"), New Tok(TK.Word, "numeric"), New Tok(TK.Sym, ")")})
                        L.InsertRange(i + 2, {New Tok(TK.Word, "cast"), New Tok(TK.Sym, "(")})
                    End If
                End If
                If L(i).U = "CONVERT" AndAlso L(i + 1).T = "(" Then
                    Dim e As Integer = SkipParens(L, i + 1) - 1
                    Dim args As List(Of List(Of Tok)) = SplitArgs(L, i + 2, e)
                    If args.Count < 2 Then Continue For
                    Dim R As New List(Of Tok)
                    If args.Count = 3 Then
                        ' A style missing from the list below, such as 104 (dd.mm.yyyy), falls
                        ' back to YYYY/MM/DD. Styles 14 and 114, which give hh:mi:ss:mmm on SQL
                        ' Server, are given the HH24:MI:SS of 108 here, without milliseconds.
                        Dim fmt As String = "YYYY/MM/DD"
                        Select Case Join(args(2))
                            Case "108", "8", "14", "114" : fmt = "HH24:MI:SS"
                            Case "101" : fmt = "MM/DD/YYYY"
                            Case "103" : fmt = "DD/MM/YYYY"
                            Case "112" : fmt = "YYYYMMDD"
                            Case "120", "20" : fmt = "YYYY-MM-DD HH24:MI:SS"
                        End Select
                        R.Add(New Tok(TK.Word, "cast")) : R.Add(New Tok(TK.Sym, "(")) : R.Add(New Tok(TK.Word, "to_char"))
                        R.Add(New Tok(TK.Sym, "(")) : R.AddRange(args(1)) : R.Add(New Tok(TK.Sym, ","))
                        R.Add(New Tok(TK.Str, "'" & fmt & "'")) : R.Add(New Tok(TK.Sym, ")"))
                    Else
                        R.Add(New Tok(TK.Word, "cast")) : R.Add(New Tok(TK.Sym, "(")) : R.AddRange(args(1))
                    End If
                    R.Add(New Tok(TK.Word, "as")) : R.AddRange(args(0)) : R.Add(New Tok(TK.Sym, ")"))
                    L.RemoveRange(i, e - i + 1)
                    L.InsertRange(i, R)
                End If
            Next
            Return L
        End Function

        Private Shared Function SplitArgs(ByVal L As List(Of Tok), ByVal s As Integer, ByVal e As Integer) As List(Of List(Of Tok))
            Dim R As New List(Of List(Of Tok)) From {New List(Of Tok)}
            Dim d As Integer = 0
            For i As Integer = s To e - 1
                If L(i).K = TK.Sym Then
                    If L(i).T = "(" Then d += 1
                    If L(i).T = ")" Then d -= 1
                    If L(i).T = "," AndAlso d = 0 Then R.Add(New List(Of Tok)) : Continue For
                End If
                R(R.Count - 1).Add(L(i))
            Next
            Return R
        End Function

        Friend Shared Function Join(ByVal L As IEnumerable(Of Tok)) As String
            Dim sb As New StringBuilder
            Dim pv As Tok = Nothing
            For Each t As Tok In L
                If pv IsNot Nothing AndAlso Not (t.T = "." OrElse pv.T = "." OrElse t.T = "," OrElse t.T = ")" OrElse pv.T = "(" OrElse (t.T = "(" AndAlso pv.K = TK.Word AndAlso Not StmtStart.Contains(pv.U) AndAlso pv.U <> "AS" AndAlso pv.U <> "IN" AndAlso pv.U <> "AND" AndAlso pv.U <> "OR")) Then sb.Append(" ")
                sb.Append(t.T)
                pv = t
            Next
            Return sb.ToString()
        End Function

        '--------------------------------------------------------------------- statements
        ' Splits a T-SQL batch into statements where a new one begins.
        Friend Shared Function SplitStatements(ByVal L As List(Of Tok)) As List(Of List(Of Tok))
            Dim R As New List(Of List(Of Tok))
            Dim cur As New List(Of Tok)
            Dim d As Integer = 0, caseD As Integer = 0
            For i As Integer = 0 To L.Count - 1
                Dim t As Tok = L(i)
                If t.K = TK.Sym AndAlso t.T = "(" Then d += 1
                If t.K = TK.Sym AndAlso t.T = ")" Then d -= 1
                If t.K = TK.Sym AndAlso t.T = ";" AndAlso d = 0 Then
                    If cur.Count > 0 Then R.Add(cur)
                    cur = New List(Of Tok) : Continue For
                End If
                Dim u As String = t.U
                If u = "CASE" Then caseD += 1
                If d = 0 AndAlso cur.Count > 0 AndAlso StmtStart.Contains(u) AndAlso Not ((u = "END" OrElse u = "ELSE") AndAlso caseD > 0) Then
                    Dim pv As Tok = cur(cur.Count - 1)
                    Dim first As String = cur(0).U
                    Dim split As Boolean = True
                    Select Case u
                        Case "SELECT"
                            split = Not (pv.U = "UNION" OrElse pv.U = "ALL" OrElse pv.U = "EXCEPT" OrElse pv.U = "INTERSECT" OrElse pv.U = "AS" OrElse pv.T = "(" OrElse
                                (first = "INSERT" AndAlso Not cur.Exists(Function(x) x.U = "VALUES" OrElse x.U = "SELECT")) OrElse
                                pv.U = "DISTINCT" OrElse (first = "IF" AndAlso Not cur.Exists(Function(x) x.U = "BEGIN")) AndAlso False)
                        Case "SET"
                            split = Not (first = "UPDATE" AndAlso Not cur.Exists(Function(x) x.U = "SET")) AndAlso pv.U <> "ALTER" AndAlso Not (first = "ALTER" AndAlso pv.T = ")")
                            If pv.U = "DROP" OrElse pv.U = "ON" OrElse pv.U = "DELETE" OrElse pv.U = "UPDATE" Then split = False
                            If first = "ALTER" AndAlso pv.U = "DEFAULT" Then split = False
                        Case "UPDATE", "DELETE"
                            split = pv.U <> "ON" AndAlso pv.U <> "FOR"
                        Case "DROP"
                            split = first <> "ALTER" AndAlso pv.U <> "ON"
                        Case "ALTER"
                            split = Not (i + 1 < L.Count AndAlso L(i + 1).U = "COLUMN") AndAlso pv.U <> "ON"
                        Case "CREATE"
                            split = pv.U <> "OR"
                        Case "IF"
                            split = pv.U <> "ELSE" AndAlso pv.U <> "ON" AndAlso first <> "DROP" AndAlso first <> "CREATE" AndAlso first <> "ALTER"
                        Case "END"
                            split = True
                        Case "BEGIN"
                            split = True
                        Case "ELSE"
                            split = True
                        Case "EXECUTE", "EXEC"
                            split = pv.U <> "FOR"
                    End Select
                    ' WITH x AS (...) SELECT ... is one statement
                    If first = "WITH" AndAlso pv.T = ")" AndAlso (u = "SELECT" OrElse u = "INSERT" OrElse u = "UPDATE" OrElse u = "DELETE") Then split = False
                    ' Control keywords stay with their condition (IF x BEGIN / WHILE x BEGIN are split at BEGIN).
                    If split Then R.Add(cur) : cur = New List(Of Tok)
                End If
                If u = "END" AndAlso caseD > 0 AndAlso d >= 0 Then caseD -= 1
                cur.Add(t)
            Next
            If cur.Count > 0 Then R.Add(cur)
            Return R
        End Function

        Friend Shared Function IsProcedural(ByVal S As List(Of List(Of Tok))) As Boolean
            For Each st In S
                Select Case st(0).U
                    Case "DECLARE", "IF", "WHILE", "RETURN", "BEGIN"
                        If st(0).U = "BEGIN" AndAlso st.Count > 1 AndAlso (st(1).U = "TRAN" OrElse st(1).U = "TRANSACTION") Then Continue For
                        Return True
                    Case "SET"
                        If st.Count > 1 AndAlso st(1).T.StartsWith("@") Then Return True
                End Select
            Next
            Return False
        End Function

        ' One plain statement to PostgreSQL text ("" drops it).
        Friend Shared Function PlainStmt(ByVal st As List(Of Tok), ByVal tableInfo As Func(Of String, String)) As String
            If st.Count = 0 Then Return ""
            Dim u As String = st(0).U
            Dim u1 As String = If(st.Count > 1, st(1).U, "")
            Select Case u
                Case "SET"
                    ' SET options such as NOCOUNT or DATEFORMAT give no statement, so later
                    ' statements run exactly as they would without them, unlike SQL Server.
                    If Not u1.StartsWith("@") Then Return ""
                Case "BEGIN"
                    If u1 = "TRAN" OrElse u1 = "TRANSACTION" Then Return "BEGIN"
                Case "COMMIT" : Return "COMMIT"
                Case "ROLLBACK" : Return "ROLLBACK"
                ' PRINT gives no statement here, so no message is sent, unlike SQL Server.
                Case "PRINT" : Return ""
                Case "EXEC", "EXECUTE"
                    Return ExecStmt(st.GetRange(1, st.Count - 1))
                Case "INSERT"
                    If u1 <> "INTO" Then st.Insert(1, New Tok(TK.Word, "INTO"))
                    If tableInfo IsNot Nothing AndAlso st.Count > 3 AndAlso (st(3).U = "VALUES" OrElse st(3).U = "SELECT") Then
                        Dim cols As String = tableInfo(st(2).T)
                        If cols <> "" Then st.Insert(3, New Tok(TK.Word, "(" & cols & ")"))
                    End If
                Case "DELETE"
                    If u1 <> "FROM" Then st.Insert(1, New Tok(TK.Word, "FROM"))
                Case "CREATE"
                    If u1 = "TABLE" AndAlso st.Count > 2 AndAlso st(2).Tmp Then st.Insert(1, New Tok(TK.Word, "TEMP"))
                    If u1 = "VIEW" Then Return "CREATE OR REPLACE " & Join(TopLimit(st.GetRange(1, st.Count - 1)))
                    If u1 = "UNIQUE" OrElse u1 = "INDEX" Then Return Join(st)
                Case "ALTER"
                    ' The views that read it stay, as SQL Server keeps them (its columns stay the same).
                    If u1 = "VIEW" Then Return "CREATE OR REPLACE VIEW " & Join(TopLimit(st.GetRange(2, st.Count - 2)))
                    If u1 = "TABLE" Then Return AlterTable(st)
                Case "DROP"
                    If u1 = "INDEX" Then
                        Dim k As Integer = st.FindIndex(Function(x) x.U = "ON")
                        If k > 0 Then st.RemoveRange(k, st.Count - k)
                    End If
                    ' DROP FUNCTION or PROCEDURE goes through del_filde (Helpers), which drops
                    ' every routine of that name with CASCADE, so objects that depend on it go
                    ' too, where SQL Server drops only the routine itself.
                    If u1 = "FUNCTION" OrElse u1 = "PROCEDURE" OrElse u1 = "PROC" Then Return "CALL del_filde('" & st(2).T.Trim(""""c) & "')"
                Case Else
                    If st(0).K = TK.Word AndAlso Not StmtStart.Contains(u) AndAlso u <> "WITH" AndAlso u <> "TRUNCATE" Then
                        Return ExecStmt(st)
                    End If
            End Select
            ' SELECT ... INTO #x FROM
            Dim ii As Integer = st.FindIndex(Function(x) x.U = "INTO")
            If u = "SELECT" AndAlso ii > 0 AndAlso ii + 1 < st.Count AndAlso st(ii + 1).Tmp Then
                st.Insert(ii + 1, New Tok(TK.Word, "TEMP"))
            End If
            If u = "SELECT" AndAlso ii < 0 Then Union_Order(st)
            Return Join(TopLimit(st))
        End Function

        ' SQL Server removes a UNION's duplicates by sorting on its columns, so a UNION without ORDER BY
        ' comes back in that order; PostgreSQL may hash it instead. The same order is asked for here.
        Private Shared Sub Union_Order(ByVal st As List(Of Tok))
            Dim d As Integer = 0, Cols As Integer = 1, In_List As Boolean = True, Is_Union As Boolean = False
            For i As Integer = 1 To st.Count - 1
                If st(i).K = TK.Sym AndAlso st(i).T = "(" Then d += 1
                If st(i).K = TK.Sym AndAlso st(i).T = ")" Then d -= 1
                If d <> 0 Then Continue For
                If st(i).U = "ORDER" Then Return
                If st(i).U = "FROM" OrElse st(i).U = "UNION" Then In_List = False
                If In_List AndAlso st(i).K = TK.Sym AndAlso st(i).T = "," Then Cols += 1
                If st(i).U = "UNION" AndAlso (i + 1 = st.Count OrElse st(i + 1).U <> "ALL") Then Is_Union = True
            Next
            If Is_Union Then st.Add(New Tok(TK.Word, "ORDER BY " & String.Join(",", Enumerable.Range(1, Cols))))
        End Sub

        ' EXEC proc args / proc args  ->  CALL proc(args)
        Private Shared Function ExecStmt(ByVal st As List(Of Tok)) As String
            If st.Count > 0 AndAlso st(0).T = "(" Then
                Return "EXECUTE " & Join(st)
            End If
            Dim name As String = st(0).T
            Dim k As Integer = 1
            While k + 1 < st.Count AndAlso st(k).T = "." : name &= "." & st(k + 1).T : k += 2 : End While
            Dim args As New List(Of String)
            For Each a In SplitArgs(st, k, st.Count)
                If a.Count = 0 Then Continue For
                If a.Count = 1 AndAlso (a(0).K = TK.Word OrElse a(0).K = TK.QName) AndAlso Not a(0).T.StartsWith("@") Then
                    args.Add("'" & a(0).T.Trim(""""c).Replace("'", "''") & "'")
                Else
                    args.Add(Join(a))
                End If
            Next
            Return "CALL " & name & "(" & String.Join(",", args) & ")"
        End Function

        ' SELECT [DISTINCT] TOP n ... -> SELECT ... LIMIT n (at the same depth).
        Friend Shared Function TopLimit(ByVal L As List(Of Tok)) As List(Of Tok)
            For i As Integer = L.Count - 1 To 1 Step -1
                If L(i).U = "TOP" AndAlso (L(i - 1).U = "SELECT" OrElse L(i - 1).U = "DISTINCT") Then
                    Dim cnt As String, e As Integer
                    If L(i + 1).T = "(" Then
                        e = SkipParens(L, i + 1)
                        cnt = Join(L.GetRange(i + 2, e - i - 3))
                    Else
                        cnt = L(i + 1).T : e = i + 2
                    End If
                    ' TOP n PERCENT is removed and no LIMIT takes its place, so every row comes
                    ' back, unlike SQL Server, which returns that share of the rows.
                    Dim pct As Boolean = e < L.Count AndAlso L(e).U = "PERCENT"
                    If pct Then e += 1
                    L.RemoveRange(i, e - i)
                    If pct Then Continue For
                    ' end: first ")" closing below this depth, or the end
                    Dim d As Integer = 0, j As Integer = i
                    While j < L.Count
                        If L(j).K = TK.Sym AndAlso L(j).T = "(" Then d += 1
                        If L(j).K = TK.Sym AndAlso L(j).T = ")" Then
                            d -= 1
                            If d < 0 Then Exit While
                        End If
                        j += 1
                    End While
                    L.Insert(j, New Tok(TK.Word, "LIMIT " & cnt))
                End If
            Next
            Return L
        End Function

        ' ALTER TABLE t ADD a ..., b ... / ALTER COLUMN / DROP COLUMN / ADD CONSTRAINT DF DEFAULT (x) FOR c / CHECK CONSTRAINT
        Private Shared Function AlterTable(ByVal st As List(Of Tok)) As String
            Dim head As String = "ALTER TABLE " & st(2).T
            Dim k As Integer = 3
            If k >= st.Count Then Return ""
            Dim verb As String = st(k).U
            Dim rest As List(Of Tok) = st.GetRange(k + 1, st.Count - k - 1)
            Select Case verb
                ' NOCHECK or CHECK CONSTRAINT, ENABLE or DISABLE TRIGGER and SET (...) give no
                ' statement, so constraints and triggers stay as they were, where SQL Server
                ' switches them off or on.
                Case "CHECK", "NOCHECK", "SET", "ENABLE", "DISABLE"
                    Return ""
                Case "ADD"
                    Dim parts As New List(Of String)
                    For Each a In SplitArgs(rest, 0, rest.Count)
                        If a.Count = 0 Then Continue For
                        Dim f As Integer = a.FindIndex(Function(x) x.U = "FOR")
                        If a(0).U = "CONSTRAINT" AndAlso a.Count > 2 AndAlso a(2).U = "DEFAULT" AndAlso f > 0 Then
                            parts.Add("ALTER COLUMN " & a(f + 1).T & " SET DEFAULT " & Join(a.GetRange(3, f - 3)))
                        ElseIf a(0).U = "DEFAULT" AndAlso f > 0 Then
                            parts.Add("ALTER COLUMN " & a(f + 1).T & " SET DEFAULT " & Join(a.GetRange(1, f - 1)))
                        Else
                            parts.Add("ADD " & Join(a))
                        End If
                    Next
                    Return head & " " & String.Join(", ", parts)
                Case "ALTER"
                    ' ALTER COLUMN c type [NULL|NOT NULL]
                    Dim c As String = rest(1).T
                    Dim tl As List(Of Tok) = rest.GetRange(2, rest.Count - 2)
                    Dim nn As String = ""
                    If tl.Count >= 2 AndAlso tl(tl.Count - 2).U = "NOT" AndAlso tl(tl.Count - 1).U = "NULL" Then
                        nn = ", ALTER COLUMN " & c & " SET NOT NULL" : tl.RemoveRange(tl.Count - 2, 2)
                    ElseIf tl.Count >= 1 AndAlso tl(tl.Count - 1).U = "NULL" Then
                        nn = ", ALTER COLUMN " & c & " DROP NOT NULL" : tl.RemoveAt(tl.Count - 1)
                    Else
                        nn = ", ALTER COLUMN " & c & " DROP NOT NULL"
                    End If
                    Dim ty As String = Join(tl)
                    Return WithViews(st(2).T, head & " ALTER COLUMN " & c & " TYPE " & ty & " USING " & c & "::" & ty & nn)
                Case "DROP"
                    If rest.Count > 0 AndAlso rest(0).U = "COLUMN" Then
                        Dim parts As New List(Of String)
                        For Each a In SplitArgs(rest, 1, rest.Count)
                            parts.Add("DROP COLUMN " & Join(a))
                        Next
                        Return WithViews(st(2).T, head & " " & String.Join(", ", parts))
                    End If
                    ' a default is no constraint here, and does not stand in the way of a column change
                    If rest.Count > 1 AndAlso rest(0).U = "CONSTRAINT" AndAlso rest(1).T.Trim(""""c).ToUpperInvariant().StartsWith("DF_") Then Return ""
                    Return head & " DROP " & Join(rest)
            End Select
            Return Join(st)
        End Function

        ' The views over a table are set aside while its columns change, as SQL Server allows.
        Private Shared Function WithViews(ByVal Table As String, ByVal Stmt As String) As String
            ' alter_with_views (Helpers) recreates each dropped view inside a handler that ignores
            ' any error, so a view that no longer compiles after the change is simply gone,
            ' whereas SQL Server leaves it in place.
            Return "CALL alter_with_views('" & Table.Trim(""""c).ToLowerInvariant() & "', $q$" & Stmt & "$q$)"
        End Function

        '--------------------------------------------------------------------- procedural
        ' Body statements of a function, procedure or batch to PL/pgSQL.
        Friend Shared Function PlBody(ByVal S As List(Of List(Of Tok)), ByVal decl As List(Of String)) As String
            Dim sb As New StringBuilder
            Dim stack As New Stack(Of String)   ' what closes each open BEGIN: "END IF;", "END LOOP;", "END;"
            Dim pendingIf As Boolean = False    ' an IF/ELSE/WHILE waits for its single statement or BEGIN
            Dim closeAfterOne As New Stack(Of String)
            For idx As Integer = 0 To S.Count - 1
                Dim st As List(Of Tok) = S(idx)
                For Each t In st
                    If t.K = TK.Word AndAlso t.T.StartsWith("@") AndAlso Not t.T.StartsWith("@@") Then t.T = "v_" & t.T.Substring(1).ToLowerInvariant()
                Next
                Dim u As String = st(0).U
                Dim nextU As String = If(idx + 1 < S.Count, S(idx + 1)(0).U, "")
                Select Case u
                    Case "IF", "WHILE"
                        Dim cond As String = Join(st.GetRange(1, st.Count - 1))
                        sb.Append(If(u = "IF", "IF " & cond & " THEN ", "WHILE " & cond & " LOOP ")).Append(vbLf)
                        Dim closer As String = If(u = "IF", "END IF;", "END LOOP;")
                        If nextU = "BEGIN" Then
                            stack.Push("#" & closer) ' BEGIN will take it
                        Else
                            closeAfterOne.Push(closer & "|" & stack.Count)
                            Continue For
                        End If
                        Continue For
                    Case "ELSE"
                        ' reopen the IF just closed
                        Dim prev As String = sb.ToString().TrimEnd()
                        If prev.EndsWith("END IF;") Then sb.Length = prev.Length - "END IF;".Length
                        sb.Append("ELSE ").Append(vbLf)
                        If st.Count > 1 Then
                            ' ELSE IF ... / ELSE stmt
                            Dim inner As New List(Of List(Of Tok)) From {st.GetRange(1, st.Count - 1)}
                            S.Insert(idx + 1, inner(0))
                        End If
                        If idx + 1 < S.Count AndAlso S(idx + 1)(0).U = "BEGIN" Then
                            stack.Push("#END IF;")
                        Else
                            closeAfterOne.Push("END IF;|" & stack.Count)
                        End If
                        Continue For
                    Case "BEGIN"
                        If stack.Count > 0 AndAlso stack.Peek().StartsWith("#") Then
                            stack.Push(stack.Pop().Substring(1))
                        Else
                            sb.Append("BEGIN ").Append(vbLf)
                            stack.Push("END;")
                        End If
                        If st.Count > 1 Then S.Insert(idx + 1, st.GetRange(1, st.Count - 1))
                        Continue For
                    Case "END"
                        Dim closer As String = If(stack.Count > 0, stack.Pop(), "END;")
                        sb.Append(closer).Append(vbLf)
                        If st.Count > 1 Then S.Insert(idx + 1, st.GetRange(1, st.Count - 1))
                        CloseSingles(sb, closeAfterOne, stack, S, idx)
                        Continue For
                    Case "DECLARE"
                        For Each a In SplitArgs(st, 1, st.Count)
                            If a.Count = 0 Then Continue For
                            If a.Count > 1 AndAlso a(1).U = "AS" Then a.RemoveAt(1)
                            Dim eq As Integer = a.FindIndex(Function(x) x.T = "=")
                            If eq > 0 Then
                                decl.Add(Join(a.GetRange(0, eq)) & ";")
                                sb.Append(a(0).T & " := " & Join(a.GetRange(eq + 1, a.Count - eq - 1)) & ";").Append(vbLf)
                            Else
                                decl.Add(Join(a) & ";")
                            End If
                        Next
                    Case "SET"
                        Dim eq As Integer = st.FindIndex(Function(x) x.T = "=")
                        If st.Count > 1 AndAlso st(1).T.StartsWith("v_") AndAlso eq > 0 Then
                            sb.Append(Join(st.GetRange(1, eq - 1)) & " := " & Join(st.GetRange(eq + 1, st.Count - eq - 1)) & ";").Append(vbLf)
                        End If
                    Case "SELECT"
                        sb.Append(PlSelect(st)).Append(vbLf)
                    Case "RETURN", "RETURN QUERY"
                        sb.Append(Join(TopLimit(st))).Append(";").Append(vbLf)
                    Case "EXECUTE", "EXEC"
                        If st.Count > 1 AndAlso st(1).T = "(" Then
                            sb.Append("EXECUTE " & Join(st.GetRange(1, st.Count - 1)) & ";").Append(vbLf)
                        Else
                            sb.Append(PlainStmt(st, Nothing)).Append(";").Append(vbLf)
                        End If
                    Case "BREAK" : sb.Append("EXIT;").Append(vbLf)
                    Case "CONTINUE" : sb.Append("CONTINUE;").Append(vbLf)
                    Case Else
                        Dim p As String = PlainStmt(st, Nothing)
                        ' Here COMMIT becomes the statement NULL, so nothing is committed at that
                        ' point inside a procedural batch or routine, unlike SQL Server; ROLLBACK
                        ' is passed on as it is.
                        If p <> "" Then sb.Append(If(p.StartsWith("CALL ") OrElse p = "BEGIN" OrElse p = "COMMIT", If(p.StartsWith("CALL "), p, "NULL"), p)).Append(";").Append(vbLf)
                End Select
                CloseSingles(sb, closeAfterOne, stack, S, idx)
            Next
            While stack.Count > 0 : sb.Append(stack.Pop().TrimStart("#"c)).Append(vbLf) : End While
            Return sb.ToString()
        End Function

        Private Shared Sub CloseSingles(ByVal sb As StringBuilder, ByVal one As Stack(Of String), ByVal stack As Stack(Of String), ByVal S As List(Of List(Of Tok)), ByVal idx As Integer)
            ' single-statement IF/WHILE bodies of this block end after one complete statement; an ELSE that follows belongs to the innermost IF
            While one.Count > 0 AndAlso one.Peek().EndsWith("|" & stack.Count)
                Dim closer As String = one.Pop().Split("|"c)(0)
                sb.Append(closer).Append(vbLf)
                If closer = "END IF;" AndAlso idx + 1 < S.Count AndAlso S(idx + 1)(0).U = "ELSE" Then Exit While
            End While
        End Sub

        ' SELECT @a = x, @b = y FROM ...  ->  SELECT x, y INTO v_a, v_b FROM ...
        Private Shared Function PlSelect(ByVal st As List(Of Tok)) As String
            Dim fromI As Integer = st.FindIndex(Function(x) x.U = "FROM")
            Dim lastSel As Integer = If(fromI < 0, st.Count, fromI)
            Dim items = SplitArgs(st, 1, lastSel)
            Dim vars As New List(Of String), exprs As New List(Of String)
            For Each a In items
                If a.Count > 2 AndAlso a(0).T.StartsWith("v_") AndAlso a(1).T = "=" Then
                    vars.Add(a(0).T) : exprs.Add(Join(a.GetRange(2, a.Count - 2)))
                Else
                    exprs.Add(Join(a))
                End If
            Next
            Dim tail As String = If(fromI < 0, "", " " & Join(TopLimit(st.GetRange(fromI, st.Count - fromI))))
            If vars.Count = 0 Then Return "PERFORM " & String.Join(", ", exprs) & tail & ";"
            Return "SELECT " & String.Join(", ", exprs) & " INTO " & String.Join(", ", vars) & tail & ";"
        End Function

        ' CREATE/ALTER FUNCTION|PROCEDURE|PROC name (params) [RETURNS type] AS body
        Friend Shared Function RoutineDef(ByVal L As List(Of Tok)) As String
            Dim isAlter As Boolean = L(0).U = "ALTER"
            Dim isFunc As Boolean = L(1).U = "FUNCTION"
            Dim name As String = L(2).T
            Dim k As Integer = 3
            While k + 1 < L.Count AndAlso L(k).T = "." : name &= "." & L(k + 1).T : k += 2 : End While
            Dim asI As Integer
            Dim pStart As Integer = k, pEnd As Integer
            Dim ret As String = ""
            Dim tvf As String = ""
            If isFunc Then
                Dim ri As Integer = L.FindIndex(k, Function(x) x.U = "RETURNS")
                pEnd = ri
                asI = L.FindIndex(ri, Function(x) x.U = "AS" OrElse x.U = "BEGIN")
                Dim rl As List(Of Tok) = L.GetRange(ri + 1, asI - ri - 1)
                ' RETURNS @t TABLE (...): rows inserted into @t are returned
                If rl.Count > 1 AndAlso rl(0).T.StartsWith("@") AndAlso rl(1).U = "TABLE" Then
                    tvf = rl(0).T.ToLowerInvariant()
                    rl.RemoveAt(0)
                End If
                ret = Join(rl)
            Else
                asI = L.FindIndex(k, Function(x) x.U = "AS")
                pEnd = asI
            End If
            Dim pl As List(Of Tok) = L.GetRange(pStart, pEnd - pStart)
            If pl.Count > 0 AndAlso pl(0).T = "(" AndAlso SkipParens(pl, 0) = pl.Count Then pl = pl.GetRange(1, pl.Count - 2)
            Dim ps As New List(Of String)
            For Each a In SplitArgs(pl, 0, pl.Count)
                If a.Count = 0 Then Continue For
                If a.Count > 1 AndAlso a(1).U = "AS" Then a.RemoveAt(1)
                Dim eq As Integer = a.FindIndex(Function(x) x.T = "=")
                Dim def As String = ""
                If eq > 0 Then def = " DEFAULT " & Join(a.GetRange(eq + 1, a.Count - eq - 1)) : a = a.GetRange(0, eq)
                ' integer parameters are bigint, so that callers' int literals and columns fit as on SQL Server
                Dim ty As String = Join(a.GetRange(1, a.Count - 1))
                ' An int or smallint parameter becomes bigint, so a value outside int's range is
                ' taken whole, where SQL Server raises an overflow error when converting it to the
                ' int parameter; a bigint parameter likewise becomes numeric.
                If ty = "smallint" OrElse ty.ToLowerInvariant() = "int" OrElse ty.ToLowerInvariant() = "integer" Then ty = "bigint" Else If ty.ToLowerInvariant() = "bigint" Then ty = "numeric" ' a SUM of bigint is numeric here
                ps.Add("v_" & a(0).T.Substring(1).ToLowerInvariant() & " " & ty & def)
            Next
            Dim body As List(Of Tok) = L.GetRange(asI + If(L(asI).U = "AS", 1, 0), L.Count - asI - If(L(asI).U = "AS", 1, 0))
            Dim decl As New List(Of String)
            Dim S As List(Of List(Of Tok)) = SplitStatements(body)
            If tvf <> "" Then
                For Each st In S
                    ' INSERT INTO @t (cols) SELECT ...  ->  RETURN QUERY SELECT ...
                    If st.Count > 3 AndAlso st(0).U = "INSERT" AndAlso st(1).U = "INTO" AndAlso st(2).T.ToLowerInvariant() = tvf Then
                        Dim k2 As Integer = st.FindIndex(Function(x) x.U = "SELECT")
                        st.RemoveRange(0, k2)
                        st.Insert(0, New Tok(TK.Word, "RETURN QUERY"))
                    End If
                Next
            End If
            ' an outer BEGIN ... END is the routine's own block
            If S.Count >= 2 AndAlso S(0)(0).U = "BEGIN" AndAlso S(S.Count - 1)(0).U = "END" AndAlso S(S.Count - 1).Count = 1 AndAlso S(0).Count = 1 Then
                S.RemoveAt(S.Count - 1) : S.RemoveAt(0)
            ElseIf S.Count >= 1 AndAlso S(0)(0).U = "BEGIN" AndAlso S(0).Count > 1 AndAlso S(S.Count - 1)(0).U = "END" AndAlso S(S.Count - 1).Count = 1 Then
                S(0) = S(0).GetRange(1, S(0).Count - 1) : S.RemoveAt(S.Count - 1)
            End If
            Dim code As String = PlBody(S, decl)
            Dim sb As New StringBuilder
            sb.Append(If(isAlter, "CREATE OR REPLACE ", "CREATE ") & If(isFunc, "FUNCTION ", "PROCEDURE ") & name & "(" & String.Join(", ", ps) & ")")
            If isFunc Then sb.Append(" RETURNS " & ret)
            ' the routine reads its own database's tables also when called from another (Other_DB.dbo.F)
            sb.Append(" LANGUAGE plpgsql SET search_path FROM CURRENT AS $body$").Append(vbLf).Append("#variable_conflict use_column").Append(vbLf)
            If decl.Count > 0 Then sb.Append("DECLARE ").Append(String.Join(vbLf, decl)).Append(vbLf)
            sb.Append("BEGIN").Append(vbLf).Append(code).Append("END $body$")
            If isAlter Then
                ' a changed return type needs the old routine dropped first
                Return "DO $x$ BEGIN EXECUTE $q$" & sb.ToString() & "$q$; EXCEPTION WHEN invalid_function_definition THEN CALL del_filde('" & name.Trim(""""c) & "'); EXECUTE $q$" & sb.ToString() & "$q$; END $x$"
            End If
            Return sb.ToString()
        End Function

        ' WITH n AS (SELECT ... FROM T) UPDATE n SET c = x: PostgreSQL updates no CTE, so T is updated FROM n,
        ' row for row (ctid). PostgreSQL checks a key at each row, SQL Server at the statement's end: the rows
        ' are first moved past c's range, in the same order, so that their new numbers meet no old ones.
        Private Shared Function CteUpdate(ByVal L As List(Of Tok)) As String
            If L.Count < 8 OrElse L(0).U <> "WITH" OrElse L(2).U <> "AS" OrElse L(3).T <> "(" OrElse L(4).U <> "SELECT" Then Return Nothing
            Dim e As Integer = SkipParens(L, 3)
            If e + 6 <> L.Count OrElse L(e).U <> "UPDATE" OrElse L(e + 1).U <> L(1).U OrElse L(e + 2).U <> "SET" OrElse L(e + 4).T <> "=" Then Return Nothing
            Dim f As Integer = e - 3
            If L(f).U <> "FROM" Then Return Nothing
            Dim T As String = L(f + 1).T, C As String = L(e + 3).T, N As String = L(1).T
            Dim Cte As List(Of Tok) = L.GetRange(0, e)
            Cte.InsertRange(5, {New Tok(TK.Word, "ctid"), New Tok(TK.Word, "AS"), New Tok(TK.Word, "ctid_"), New Tok(TK.Sym, ",")})
            Return "UPDATE " & T & " SET " & C & " = " & C & " + (SELECT max(" & C & ") - min(" & C & ") + 1 FROM " & T & ");" & vbLf &
                Join(Cte) & " UPDATE " & T & " SET " & C & " = " & N & "." & L(e + 5).T & " FROM " & N & " WHERE " & T & ".ctid = " & N & ".ctid_"
        End Function

        '--------------------------------------------------------------------- entry
        ' Translates one T-SQL batch. tableInfo gives the non-identity column list of a table (for positional INSERTs).
        Friend Shared Function Translate(ByVal sql As String, Optional ByVal tableInfo As Func(Of String, String) = Nothing, Optional ByVal argTypes As Func(Of String, String, Integer, String()) = Nothing) As String
            If sql Is Nothing OrElse sql.Trim() = "" Then Return ""
            Dim L As List(Of Tok) = Normalize(Tokenize(sql))
            If L.Count = 0 Then Return ""
            If argTypes IsNot Nothing Then Cast_Args(L, argTypes)
            Blank_Zero(L)
            If (L(0).U = "CREATE" OrElse L(0).U = "ALTER") AndAlso L.Count > 2 AndAlso (L(1).U = "FUNCTION" OrElse L(1).U = "PROCEDURE" OrElse L(1).U = "PROC") Then
                Return RoutineDef(L)
            End If
            If (L(0).U = "CREATE" OrElse L(0).U = "ALTER") AndAlso L.Count > 2 AndAlso L(1).U = "VIEW" Then
                Return PlainStmt(L, Nothing)
            End If
            Dim cu As String = CteUpdate(L)
            If cu IsNot Nothing Then Return cu
            Dim S As List(Of List(Of Tok)) = SplitStatements(L)
            If IsProcedural(S) Then
                Dim decl As New List(Of String)
                Dim code As String = PlBody(S, decl)
                Return "DO $body$ " & If(decl.Count > 0, "DECLARE " & String.Join(" ", decl), "") & vbLf & "BEGIN " & vbLf & code & "END $body$"
            End If
            Dim out As New List(Of String)
            For Each st In S
                Dim p As String = PlainStmt(st, tableInfo)
                If p <> "" Then out.Add(p)
            Next
            Return String.Join(";" & vbLf, out)
        End Function
    End Class
End Namespace
