' Stand-in for Microsoft SQL Server for this project: rewrites T-SQL fragments into SQLite.
' General rules only: every fragment is copied token by token, and the node kinds SQLite lacks
' are rewritten (TOP -> LIMIT, "alias = expr", [names], '+' on strings, T-SQL functions, CONVERT/
' CAST, comparisons under the TSQL collation, delete-join, temp tables, system views).
Imports System.Reflection
Imports Microsoft.SqlServer.TransactSql.ScriptDom

Partial Friend Class Session
    Private ReadOnly Skip As New HashSet(Of Integer)
    Private Shared ReadOnly KidProps As New Dictionary(Of Type, PropertyInfo())

    Public Shared Function Q(s As String) As String
        Return """" & s.Replace("""", """""") & """"
    End Function
    Private Function TempName(n As String) As String
        Return n & "_" & Spid
    End Function
    Private Shared Function Lit(s As String) As String
        Return "'" & s.Replace("'", "''") & "'"
    End Function

    ''' <summary>Child fragments of a node, in text order.</summary>
    Private Shared Function Kids(f As TSqlFragment) As List(Of TSqlFragment)
        Dim t = f.GetType(), props As PropertyInfo() = Nothing
        SyncLock KidProps
            If Not KidProps.TryGetValue(t, props) Then
                props = t.GetProperties().Where(Function(p) p.GetIndexParameters().Length = 0 AndAlso p.Name <> "ScriptTokenStream" AndAlso
                    (GetType(TSqlFragment).IsAssignableFrom(p.PropertyType) OrElse (p.PropertyType.IsGenericType AndAlso
                     p.PropertyType.GetGenericArguments().Length = 1 AndAlso GetType(TSqlFragment).IsAssignableFrom(p.PropertyType.GetGenericArguments()(0))))).ToArray()
                KidProps(t) = props
            End If
        End SyncLock
        Dim r As New List(Of TSqlFragment)
        For Each p In props
            Dim v = p.GetValue(f, Nothing)
            If TypeOf v Is TSqlFragment Then
                r.Add(v)
            ElseIf TypeOf v Is IEnumerable Then
                For Each x In CType(v, IEnumerable)
                    If TypeOf x Is TSqlFragment Then r.Add(x)
                Next
            End If
        Next
        Return r.Where(Function(k) k.FirstTokenIndex >= 0).OrderBy(Function(k) k.FirstTokenIndex).ThenByDescending(Function(k) k.LastTokenIndex).ToList()
    End Function

    ''' <summary>Copies a node's tokens, rendering its children with R.</summary>
    Private Function Gen(f As TSqlFragment, Optional omit As TSqlFragment = Nothing) As String
        Dim sb As New StringBuilder, i = f.FirstTokenIndex
        For Each k In Kids(f)
            If k.FirstTokenIndex < i OrElse k.LastTokenIndex > f.LastTokenIndex OrElse Skip.Contains(k.FirstTokenIndex) Then Continue For
            Toks(sb, f, i, k.FirstTokenIndex - 1)
            If k IsNot omit Then sb.Append(Sq(k))
            i = k.LastTokenIndex + 1
        Next
        Toks(sb, f, i, f.LastTokenIndex)
        Return sb.ToString()
    End Function

    Private Sub Toks(sb As StringBuilder, f As TSqlFragment, a As Integer, b As Integer)
        Dim ts = f.ScriptTokenStream
        For i = a To b
            If Skip.Contains(i) Then Continue For
            Dim t = ts(i)
            Select Case t.TokenType
                Case TSqlTokenType.SingleLineComment, TSqlTokenType.MultilineComment : sb.Append(" ")
                Case TSqlTokenType.Exists : sb.Append(" ") ' ExistsPredicate starts after its keyword and writes it itself
                Case TSqlTokenType.QuotedIdentifier : sb.Append(Q(t.Text.Substring(1, t.Text.Length - 2).Replace("]]", "]")))
                Case TSqlTokenType.UnicodeStringLiteral : sb.Append(t.Text.Substring(1))
                Case TSqlTokenType.Variable : sb.Append(t.Text.ToLowerInvariant())
                Case TSqlTokenType.HexLiteral : sb.Append("X'" & t.Text.Substring(2) & "'")
                Case Else : sb.Append(t.Text)
            End Select
        Next
    End Sub

    ''' <summary>SQLite text of a fragment.</summary>
    Private Function Sq(f As TSqlFragment) As String
        If f Is Nothing Then Return ""
        Select Case True
            Case TypeOf f Is Identifier : Return Q(CType(f, Identifier).Value)
            Case TypeOf f Is SchemaObjectName : Return TableName(f)
            Case TypeOf f Is NamedTableReference : Return TableRef(f)
            Case TypeOf f Is ColumnReferenceExpression
                Dim c = CType(f, ColumnReferenceExpression)
                If c.MultiPartIdentifier Is Nothing Then Return Gen(f)
                Dim ids = c.MultiPartIdentifier.Identifiers.Skip(Math.Max(0, c.MultiPartIdentifier.Identifiers.Count - 2)).Select(Function(x) x.Value).ToList()
                If ids.Count = 2 AndAlso ids(0).StartsWith("#") Then ids(0) = TempName(ids(0))
                Return String.Join(".", ids.Select(Function(x) Q(x))) & If(c.ColumnType = ColumnType.Wildcard, ".*", "")
            Case TypeOf f Is VariableReference : Return CType(f, VariableReference).Name.ToLowerInvariant()
            Case TypeOf f Is GlobalVariableExpression
                Select Case CType(f, GlobalVariableExpression).Name.ToUpperInvariant()
                    Case "@@SERVERNAME" : Return Lit(Environment.MachineName)
                    ' @@VERSION gives one fixed string in this stub, unlike SQL Server, where it
                    ' reports the edition, build and operating system of the running server.
                    Case "@@VERSION" : Return Lit("Microsoft SQL Server 2019 (stand-in on SQLite)")
                    Case "@@ROWCOUNT" : Return LastRowCount.ToString()
                    Case "@@IDENTITY" : Return If(LastIdentity Is Nothing, "NULL", CStr(LastIdentity))
                    Case "@@TRANCOUNT" : Return MyTran.Count.ToString()
                    ' @@ERROR and @@FETCH_STATUS always give 0 in this stub, unlike SQL Server,
                    ' where @@ERROR holds the error number of the last statement and
                    ' @@FETCH_STATUS becomes -1 or -2 after a failed or missing cursor fetch.
                    Case "@@ERROR", "@@FETCH_STATUS" : Return "0"
                    Case "@@SPID" : Return Spid.ToString()
                    Case Else : Return "NULL"
                End Select
            Case TypeOf f Is FunctionCall : Return Func(f)
            Case TypeOf f Is LeftFunctionCall : Return "tsql_left(" & String.Join(", ", CType(f, LeftFunctionCall).Parameters.Select(Function(p) Sq(p))) & ")"
            Case TypeOf f Is RightFunctionCall : Return "tsql_right(" & String.Join(", ", CType(f, RightFunctionCall).Parameters.Select(Function(p) Sq(p))) & ")"
            Case TypeOf f Is ConvertCall
                Dim c = CType(f, ConvertCall)
                Return "tsql_convert(" & Lit(TypeText(c.DataType)) & ", " & Sq(c.Parameter) & If(c.Style Is Nothing, "", ", " & Sq(c.Style)) & ")"
            Case TypeOf f Is TryConvertCall
                Dim c = CType(f, TryConvertCall)
                Return "tsql_convert(" & Lit(TypeText(c.DataType)) & ", " & Sq(c.Parameter) & If(c.Style Is Nothing, "", ", " & Sq(c.Style)) & ")"
            Case TypeOf f Is CastCall
                Dim c = CType(f, CastCall)
                Return "tsql_convert(" & Lit(TypeText(c.DataType)) & ", " & Sq(c.Parameter) & ")"
            Case TypeOf f Is TryCastCall
                Dim c = CType(f, TryCastCall)
                Return "tsql_convert(" & Lit(TypeText(c.DataType)) & ", " & Sq(c.Parameter) & ")"
            Case TypeOf f Is IIfCall
                Dim c = CType(f, IIfCall)
                Return "(CASE WHEN " & Sq(c.Predicate) & " THEN " & Sq(c.ThenExpression) & " ELSE " & Sq(c.ElseExpression) & " END)"
            Case TypeOf f Is ParameterlessCall
                Select Case CType(f, ParameterlessCall).ParameterlessCallType
                    Case ParameterlessCallType.CurrentTimestamp : Return "tsql_getdate()"
                    ' Every parameterless call except CURRENT_TIMESTAMP gives 'dbo' here, while in
                    ' SQL Server SYSTEM_USER returns the login name and CURRENT_USER, SESSION_USER
                    ' and USER return the database user of the session.
                    Case Else : Return "'dbo'"
                End Select
            Case TypeOf f Is BinaryExpression
                Dim b = CType(f, BinaryExpression)
                If b.BinaryExpressionType = BinaryExpressionType.Add Then Return "tsql_add(" & Sq(b.FirstExpression) & ", " & Sq(b.SecondExpression) & ")"
                Return Gen(f)
            Case TypeOf f Is BooleanComparisonExpression
                Dim b = CType(f, BooleanComparisonExpression), op As String
                Select Case b.ComparisonType
                    Case BooleanComparisonType.Equals : op = "="
                    Case BooleanComparisonType.GreaterThan : op = ">"
                    Case BooleanComparisonType.LessThan : op = "<"
                    Case BooleanComparisonType.GreaterThanOrEqualTo, BooleanComparisonType.NotLessThan : op = ">="
                    Case BooleanComparisonType.LessThanOrEqualTo, BooleanComparisonType.NotGreaterThan : op = "<="
                    Case Else : op = "<>"
                End Select
                Return Sq(b.FirstExpression) & " " & op & " (" & Sq(b.SecondExpression) & ") COLLATE TSQL"
            Case TypeOf f Is BooleanTernaryExpression
                Dim b = CType(f, BooleanTernaryExpression)
                Return "(" & Sq(b.FirstExpression) & ") COLLATE TSQL " & If(b.TernaryExpressionType = BooleanTernaryExpressionType.NotBetween, "NOT ", "") &
                       "BETWEEN " & Sq(b.SecondExpression) & " AND " & Sq(b.ThirdExpression)
            Case TypeOf f Is InPredicate
                Dim p = CType(f, InPredicate)
                Return "(" & Sq(p.Expression) & ") COLLATE TSQL " & If(p.NotDefined, "NOT ", "") & "IN " &
                       If(p.Subquery IsNot Nothing, Sq(p.Subquery), "(" & String.Join(", ", p.Values.Select(Function(v) Sq(v))) & ")")
            Case TypeOf f Is SelectScalarExpression
                Dim e = CType(f, SelectScalarExpression)
                If e.ColumnName IsNot Nothing Then Return Sq(e.Expression) & " AS " & Q(e.ColumnName.Value)
                If TypeOf e.Expression Is ColumnReferenceExpression Then Return Sq(e.Expression)
                Return Sq(e.Expression) & " AS """""
            Case TypeOf f Is SelectSetVariable
                Dim e = CType(f, SelectSetVariable)
                Return Sq(e.Expression) & " AS " & Q(e.Variable.Name)
            Case TypeOf f Is QuerySpecification
                Dim qs = CType(f, QuerySpecification)
                If qs.TopRowFilter Is Nothing Then Return Gen(f)
                ' Only the TOP expression is kept, so TOP (10) PERCENT becomes LIMIT 10 and WITH
                ' TIES is dropped, unlike SQL Server, which returns ten percent of the rows or
                ' adds the tied rows.
                Return Gen(f, qs.TopRowFilter) & " LIMIT " & Sq(qs.TopRowFilter.Expression)
            Case TypeOf f Is TopRowFilter : Return ""
            Case TypeOf f Is ExistsPredicate : Return "EXISTS " & Sq(CType(f, ExistsPredicate).Subquery)
            Case TypeOf f Is ExpressionWithSortOrder
                Dim e = CType(f, ExpressionWithSortOrder)
                Return Sq(e.Expression) & " COLLATE TSQL" & If(e.SortOrder = SortOrder.Descending, " DESC", "")
            Case TypeOf f Is StringLiteral : Return Lit(CType(f, StringLiteral).Value)
            Case TypeOf f Is IdentifierLiteral : Return Lit(CType(f, IdentifierLiteral).Value)
            Case TypeOf f Is MoneyLiteral : Return CType(f, MoneyLiteral).Value.TrimStart("$"c)
            Case TypeOf f Is BinaryLiteral
                Dim v = CType(f, BinaryLiteral).Value
                Return "X'" & If(v.StartsWith("0x", StringComparison.OrdinalIgnoreCase), v.Substring(2), v) & "'"
        End Select
        Return Gen(f)
    End Function

    Private Function Func(f As FunctionCall) As String
        Dim name = f.FunctionName.Value.ToLowerInvariant()
        Dim ps = f.Parameters.Select(Function(p) Sq(p)).ToList()
        Dim args = String.Join(", ", ps)
        Select Case name
            Case "isnull" : Return "ifnull(" & args & ")"
            Case "getdate", "sysdatetime", "current_timestamp" : Return "tsql_getdate()"
            Case "datediff", "dateadd", "datepart", "datename"
                Dim first = f.Parameters(0)
                ps(0) = Lit(If(TypeOf first Is ColumnReferenceExpression, CType(first, ColumnReferenceExpression).MultiPartIdentifier.Identifiers(0).Value, If(TypeOf first Is Literal, CType(first, Literal).Value, ps(0))))
                ' DATENAME is rendered as the same call as DATEPART, while SQL Server's DATENAME
                ' returns a string such as the month name rather than the part's number.
                Return "tsql_" & If(name = "datename", "datepart", name) & "(" & String.Join(", ", ps) & ")"
            Case "len" : Return "tsql_len(" & args & ")"
            Case "substring" : Return "substr(" & args & ")"
            ' SQLite's length counts characters for text, so DATALENGTH(N'ab') gives 2 here, where
            ' SQL Server counts bytes and gives 4.
            Case "datalength" : Return "length(" & args & ")"
            Case "ascii" : Return "unicode(" & args & ")"
            Case "count_big" : name = "count"
            ' IDENT_CURRENT's table argument is ignored and both names give the session's last
            ' identity, unlike SQL Server, where IDENT_CURRENT returns the last identity made for
            ' the named table by any session or scope.
            Case "scope_identity", "ident_current" : Return If(LastIdentity Is Nothing, "NULL", CStr(LastIdentity))
            Case "db_name" : Return Lit(Cur.Name)
            Case "object_id"
                ' Only the first argument is used, so the object-type argument of OBJECT_ID, which
                ' SQL Server uses to filter the match, has no effect here.
                Return "(SELECT rowid FROM __objects WHERE name = replace(replace(replace(" & ps(0) & ", '[', ''), ']', ''), 'dbo.', ''))"
            Case "error_message" : Return "@__error_message"
            Case "user_name", "suser_sname", "suser_name", "host_name", "app_name"
                ' APP_NAME, USER_NAME and the login functions give 'dbo' here, while SQL Server
                ' returns the session's application name, database user or login.
                Return If(name = "host_name", Lit(Environment.MachineName), "'dbo'")
        End Select
        Dim distinct = If(f.UniqueRowFilter = UniqueRowFilter.Distinct, "DISTINCT ", "")
        If f.Parameters.Count = 0 AndAlso name = "count" Then Return "count(*)"
        Return name & "(" & distinct & args & ")"
    End Function

    ' ---- tables ----
    Private Function TableName(o As SchemaObjectName) As String
        Dim n = o.BaseIdentifier.Value
        If n.StartsWith("#") Then Return "temp." & Q(TempName(n))
        Dim db = o.DatabaseIdentifier?.Value
        If Not String.IsNullOrEmpty(db) AndAlso Not db.Equals(Cur.Name, StringComparison.OrdinalIgnoreCase) Then
            ' Three-part names naming another database are rejected here, while SQL Server reads
            ' such tables across databases.
            Throw New SqlError("The SQL Server stand-in does not join across databases ('" & db & "." & n & "').")
        End If
        Return Q(n)
    End Function

    Private Function TableRef(t As NamedTableReference) As String
        Dim al = If(t.Alias Is Nothing, Nothing, Q(t.Alias.Value))
        Dim sys = SysView(t.SchemaObject)
        If sys IsNot Nothing Then Return "(" & sys & ") AS " & If(al, Q(t.SchemaObject.BaseIdentifier.Value))
        Return TableName(t.SchemaObject) & If(al Is Nothing, "", " AS " & al)
    End Function

    ''' <summary>System catalog views, built from SQLite's own catalog and the stand-in's object list.</summary>
    Private Function SysView(o As SchemaObjectName) As String
        Dim n = o.BaseIdentifier.Value.ToLowerInvariant(), sch = If(o.SchemaIdentifier?.Value, "").ToLowerInvariant()
        Dim db = o.DatabaseIdentifier?.Value
        If sch = "information_schema" Then
            Dim cat = Lit(Cur.Name)
            Select Case n
                Case "tables"
                    Return "SELECT " & cat & " AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, name AS TABLE_NAME, CASE type WHEN 'table' THEN 'BASE TABLE' ELSE 'VIEW' END AS TABLE_TYPE " &
                           "FROM sqlite_master WHERE type IN ('table', 'view') AND name NOT LIKE 'sqlite\_%' ESCAPE '\' AND name NOT LIKE '\_\_%' ESCAPE '\'"
                Case "columns"
                    Return "SELECT " & cat & " AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, m.name AS TABLE_NAME, p.name AS COLUMN_NAME, p.cid + 1 AS ORDINAL_POSITION, " &
                           "p.dflt_value AS COLUMN_DEFAULT, CASE WHEN p.""notnull"" THEN 'NO' ELSE 'YES' END AS IS_NULLABLE, tsql_typename(p.type) AS DATA_TYPE, " &
                           "tsql_typelen(p.type) AS CHARACTER_MAXIMUM_LENGTH FROM sqlite_master m, pragma_table_info(m.name) p " &
                           "WHERE m.type IN ('table', 'view') AND m.name NOT LIKE 'sqlite\_%' ESCAPE '\' AND m.name NOT LIKE '\_\_%' ESCAPE '\'"
                Case "key_column_usage"
                    ' Only primary-key columns are listed, while SQL Server's KEY_COLUMN_USAGE
                    ' also lists the columns of unique and foreign-key constraints.
                    Return "SELECT " & cat & " AS CONSTRAINT_CATALOG, 'dbo' AS CONSTRAINT_SCHEMA, 'PK_' || m.name AS CONSTRAINT_NAME, " & cat & " AS TABLE_CATALOG, " &
                           "'dbo' AS TABLE_SCHEMA, m.name AS TABLE_NAME, p.name AS COLUMN_NAME, p.pk AS ORDINAL_POSITION FROM sqlite_master m, pragma_table_info(m.name) p " &
                           "WHERE m.type = 'table' AND p.pk > 0 AND m.name NOT LIKE 'sqlite\_%' ESCAPE '\' AND m.name NOT LIKE '\_\_%' ESCAPE '\'"
                Case "views" : Return "SELECT " & cat & " AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, name AS TABLE_NAME, sql AS VIEW_DEFINITION FROM sqlite_master WHERE type = 'view'"
                ' Only objects of type 'P' are listed, each as PROCEDURE, while SQL Server's
                ' ROUTINES view also lists user-defined functions.
                Case "routines" : Return "SELECT " & cat & " AS ROUTINE_CATALOG, 'dbo' AS ROUTINE_SCHEMA, name AS ROUTINE_NAME, 'PROCEDURE' AS ROUTINE_TYPE, definition AS ROUTINE_DEFINITION FROM __objects WHERE xtype = 'P'"
            End Select
            Return Nothing
        End If
        If n = "sysdatabases" OrElse (sch = "sys" AndAlso n = "databases") Then
            Dim names = DbNames()
            Return String.Join(" UNION ALL ", names.Select(Function(x, i) "SELECT " & Lit(x) & " AS name, " & (i + 1) & " AS dbid, " & (i + 1) & " AS database_id"))
        End If
        If Not String.IsNullOrEmpty(db) AndAlso Not db.Equals(Cur.Name, StringComparison.OrdinalIgnoreCase) Then Return Nothing
        If n = "sysobjects" OrElse (sch = "sys" AndAlso n = "objects") Then
            Return "SELECT rowid AS id, rowid AS object_id, name, xtype, xtype AS type, CASE xtype WHEN 'U' THEN 'USER_TABLE' WHEN 'V' THEN 'VIEW' ELSE 'SQL_STORED_PROCEDURE' END AS type_desc, " &
                   "crdate, crdate AS refdate, crdate AS create_date, crdate AS modify_date, 1 AS uid, 0 AS parent_obj FROM __objects"
        End If
        If sch = "sys" AndAlso (n = "tables" OrElse n = "views" OrElse n = "procedures") Then
            Return "SELECT name, rowid AS object_id, crdate AS create_date, crdate AS modify_date FROM __objects WHERE xtype = '" & If(n = "tables", "U", If(n = "views", "V", "P")) & "'"
        End If
        Return Nothing
    End Function

    ''' <summary>Finds the table reference a DELETE/UPDATE target names (by alias or name) in a FROM clause.</summary>
    Private Shared Function FindRef(f As TSqlFragment, name As String) As NamedTableReference
        Dim t = TryCast(f, NamedTableReference)
        If t IsNot Nothing Then
            If t.Alias IsNot Nothing Then
                If t.Alias.Value.Equals(name, StringComparison.OrdinalIgnoreCase) Then Return t
            ElseIf t.SchemaObject.BaseIdentifier.Value.Equals(name, StringComparison.OrdinalIgnoreCase) Then
                Return t
            End If
            Return Nothing
        End If
        For Each k In Kids(f)
            Dim r = FindRef(k, name)
            If r IsNot Nothing Then Return r
        Next
        Return Nothing
    End Function

    ''' <summary>Column names and declared types of a table.</summary>
    Private Function ColumnTypes(table As String) As Dictionary(Of String, String)
        Dim rows As New List(Of Object())
        Cur.Db.Run("SELECT name, type FROM pragma_table_info(@t)", New Dictionary(Of String, Object) From {{"@t", table}}, Nothing, rows)
        Dim d As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each r In rows : d(CStr(r(0))) = CStr(If(r(1), "")) : Next
        Return d
    End Function

    Private Shared Function IsDateType(decl As String) As Boolean
        Dim b = Funcs.TypeBase(decl)
        Return b.Contains("date") OrElse b = "time"
    End Function

    ''' <summary>INSERT / UPDATE / DELETE in SQLite form; values for date columns are stored in one form.</summary>
    Private Function RenderDml(s As TSqlStatement) As String
        If TypeOf s Is InsertStatement Then
            Dim sp = CType(s, InsertStatement).InsertSpecification
            Dim tgt = CType(sp.Target, NamedTableReference).SchemaObject
            Dim colNames = sp.Columns.Select(Function(c) c.MultiPartIdentifier.Identifiers.Last().Value).ToList()
            Dim sb As New StringBuilder("INSERT INTO " & TableName(tgt))
            If colNames.Count > 0 Then sb.Append(" (" & String.Join(", ", colNames.Select(Function(c) Q(c))) & ")")
            Dim src = sp.InsertSource
            If TypeOf src Is ValuesInsertSource Then
                Dim vs = CType(src, ValuesInsertSource)
                If vs.IsDefaultValues Then Return sb.Append(" DEFAULT VALUES").ToString()
                Dim types = ColumnTypes(If(tgt.BaseIdentifier.Value.StartsWith("#"), "", tgt.BaseIdentifier.Value))
                If colNames.Count = 0 Then colNames = types.Keys.ToList()
                sb.Append(" VALUES ")
                sb.Append(String.Join(", ", vs.RowValues.Select(Function(rv) "(" & String.Join(", ", rv.ColumnValues.Select(Function(v, i)
                    Dim t As String = Nothing
                    If i < colNames.Count AndAlso types.TryGetValue(colNames(i), t) AndAlso IsDateType(t) Then Return "tsql_dt(" & Sq(v) & ")"
                    Return Sq(v)
                End Function)) & ")")))
            ElseIf TypeOf src Is SelectInsertSource Then
                sb.Append(" " & Sq(CType(src, SelectInsertSource).Select))
            Else
                ' INSERT ... EXEC is supported by SQL Server but rejected by this stub.
                Throw New SqlError("INSERT ... EXEC is not supported by the SQL Server stand-in.")
            End If
            Return sb.ToString()
        End If
        If TypeOf s Is UpdateStatement Then
            Dim sp = CType(s, UpdateStatement).UpdateSpecification
            Dim tgt = CType(sp.Target, NamedTableReference)
            Dim real = If(sp.FromClause Is Nothing, Nothing, FindRef(sp.FromClause, tgt.SchemaObject.BaseIdentifier.Value))
            Dim tname = If(real, tgt).SchemaObject
            Dim types = ColumnTypes(tname.BaseIdentifier.Value)
            Dim sets As New List(Of String)
            For Each c In sp.SetClauses
                Dim a = TryCast(c, AssignmentSetClause)
                ' SQL Server also accepts SET forms such as "@var = expr" or a column .WRITE call,
                ' which this stub rejects.
                If a Is Nothing OrElse a.Column Is Nothing Then Throw New SqlError("This SET form of UPDATE is not supported by the SQL Server stand-in.")
                Dim cn = a.Column.MultiPartIdentifier.Identifiers.Last().Value, t As String = Nothing
                Dim v = Sq(a.NewValue)
                If types.TryGetValue(cn, t) AndAlso IsDateType(t) Then v = "tsql_dt(" & v & ")"
                If real IsNot Nothing Then v = "(SELECT " & v & " " & Sq(sp.FromClause) & " WHERE " & RowIdOf(real) & " = __upd.rowid" & If(sp.WhereClause Is Nothing, "", " AND (" & Sq(sp.WhereClause.SearchCondition) & ")") & ")"
                sets.Add(Q(cn) & " = " & v)
            Next
            ' When the FROM clause does not name the UPDATE target, it is dropped here, while SQL
            ' Server joins the target with the FROM tables.
            If real Is Nothing Then Return "UPDATE " & TableName(tname) & " SET " & String.Join(", ", sets) & " " & Sq(sp.WhereClause)
            Return "UPDATE " & TableName(tname) & " AS __upd SET " & String.Join(", ", sets) & " WHERE rowid IN (SELECT " & RowIdOf(real) & " " & Sq(sp.FromClause) & " " & Sq(sp.WhereClause) & ")"
        End If
        Dim ds = CType(s, DeleteStatement).DeleteSpecification
        Dim dt = CType(ds.Target, NamedTableReference)
        If ds.FromClause IsNot Nothing Then
            Dim real = FindRef(ds.FromClause, dt.SchemaObject.BaseIdentifier.Value)
            If real Is Nothing Then Throw New SqlError("The object '" & dt.SchemaObject.BaseIdentifier.Value & "' is not in the FROM clause.")
            Return "DELETE FROM " & TableName(real.SchemaObject) & " WHERE rowid IN (SELECT " & RowIdOf(real) & " " & Sq(ds.FromClause) & " " & Sq(ds.WhereClause) & ")"
        End If
        Return "DELETE FROM " & TableName(dt.SchemaObject) & " " & Sq(ds.WhereClause)
    End Function

    Private Function RowIdOf(t As NamedTableReference) As String
        If t.Alias IsNot Nothing Then Return Q(t.Alias.Value) & ".rowid"
        Dim n = t.SchemaObject.BaseIdentifier.Value
        Return Q(If(n.StartsWith("#"), TempName(n), n)) & ".rowid"
    End Function
End Class
