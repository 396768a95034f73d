' Stand-in for Microsoft SQL Server for this project: runs T-SQL statements.
' A batch is parsed with ScriptDom; control flow (DECLARE/SET/IF/WHILE/BEGIN..END/EXEC/RETURN),
' DDL, transactions and SET options are carried out here, and every query or data change is
' rewritten into SQLite (Render.vb) and run on the database's shared SQLite connection.
Imports System.IO
Imports Microsoft.SqlServer.TransactSql.ScriptDom

''' <summary>One database: its SQLite connection and the gate that serialises its sessions.</summary>
Friend Class Database
    Public ReadOnly Db As SqliteDb
    Public ReadOnly Name As String
    Public ReadOnly Gate As New Object

    Public Sub New(file As String, name As String)
        Me.Name = name
        Db = New SqliteDb(file, name)
        Db.Exec("CREATE TABLE IF NOT EXISTS __objects(name TEXT COLLATE NOCASE PRIMARY KEY, xtype TEXT, crdate datetime, definition TEXT)")
        Db.Exec("CREATE TABLE IF NOT EXISTS __ident(tbl TEXT COLLATE NOCASE PRIMARY KEY, col TEXT, last INTEGER, inc INTEGER, seed INTEGER)")
    End Sub

    Public Sub AddObject(name As String, xtype As String, Optional definition As String = Nothing)
        Dim v As New Dictionary(Of String, Object) From {{"@n", name}, {"@x", xtype}, {"@c", Funcs.DtText(DateTime.Now)}, {"@d", definition}}
        Db.Run("INSERT INTO __objects(name, xtype, crdate, definition) VALUES (@n, @x, @c, @d) ON CONFLICT(name) DO UPDATE SET definition = excluded.definition, xtype = excluded.xtype", v)
    End Sub
    Public Sub DropObject(name As String)
        Dim v As New Dictionary(Of String, Object) From {{"@n", name}}
        Db.Run("DELETE FROM __objects WHERE name = @n", v)
        Db.Run("DELETE FROM __ident WHERE tbl = @n", v)
    End Sub
    Public Function ObjectType(name As String) As String
        Return Db.Scalar("SELECT xtype FROM __objects WHERE name = @n", New Dictionary(Of String, Object) From {{"@n", name}})
    End Function
End Class

''' <summary>Execution scope of a batch or a procedure.</summary>
Friend Class Ctx
    Public Vars As Dictionary(Of String, Object)
    Public InProc As Boolean
    Public Returned, Broke, Continued As Boolean
    Public ReturnValue As Object
    Public Depth As Integer
End Class

Partial Friend Class Session
    Public Cur As Database
    Private NoCount, FmtOnly, Browse As Boolean
    Private ReadOnly MyTran As New List(Of KeyValuePair(Of Database, String))
    Private ReadOnly Temps As New List(Of KeyValuePair(Of Database, String))
    Private TranSeq As Integer
    Private LastIdentity As Object
    Private LastRowCount As Long

    ' ---- session state ----
    Private Sub ResetSession()
        EndSession()
        NoCount = False : FmtOnly = False : Browse = False
        If LoginDb IsNot Nothing Then Cur = GetDb(LoginDb)
    End Sub

    Private Sub EndSession()
        If MyTran.Count > 0 Then
            SyncLock MyTran(0).Key.Gate
                RollbackTran()
            End SyncLock
        End If
        For Each t In Temps
            SyncLock t.Key.Gate
                Try : t.Key.Db.Exec("DROP TABLE IF EXISTS temp." & Q(t.Value)) : Catch : End Try
            End SyncLock
        Next
        Temps.Clear()
    End Sub

    Public Sub BeginTran()
        TranSeq += 1
        Dim name = "s" & Spid & "_" & TranSeq
        Cur.Db.Exec("SAVEPOINT " & name)
        MyTran.Add(New KeyValuePair(Of Database, String)(Cur, name))
    End Sub

    Public Sub CommitTran()
        If MyTran.Count = 0 Then Throw New SqlError("The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.", 3902)
        Dim t = MyTran(MyTran.Count - 1)
        MyTran.RemoveAt(MyTran.Count - 1)
        Try : t.Key.Db.Exec("RELEASE " & t.Value) : Catch : End Try
    End Sub

    Public Sub RollbackTran()
        If MyTran.Count = 0 Then Throw New SqlError("The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.", 3903)
        Dim t = MyTran(0)
        MyTran.Clear()
        Try
            t.Key.Db.Exec("ROLLBACK TO " & t.Value)
            t.Key.Db.Exec("RELEASE " & t.Value)
        Catch
        End Try
    End Sub

    ' ---- batches ----
    Private Shared Function Parse(text As String) As TSqlFragment
        Dim p As New TSql150Parser(True)
        Dim errs As IList(Of ParseError) = Nothing
        Dim f = p.Parse(New StringReader(text), errs)
        If errs.Count > 0 Then Throw New SqlError(errs(0).Message, 102)
        Return f
    End Function

    Public Sub ExecBatch(text As String, vars As Dictionary(Of String, Object), inProc As Boolean)
        Dim script = CType(Parse(text), TSqlScript)
        Dim ctx As New Ctx With {.Vars = vars, .InProc = inProc}
        Dim mark = Temps.Count
        Try
            For Each b In script.Batches
                ExecList(b.Statements, ctx)
                If ctx.Returned Then Exit For
            Next
        Finally
            If inProc Then DropTemps(mark)
        End Try
    End Sub

    ''' <summary>Temp tables made inside a procedure or dynamic SQL end with it.</summary>
    Private Sub DropTemps(mark As Integer)
        While Temps.Count > mark
            Dim t = Temps(Temps.Count - 1)
            Temps.RemoveAt(Temps.Count - 1)
            Try : t.Key.Db.Exec("DROP TABLE IF EXISTS temp." & Q(t.Value)) : Catch : End Try
        End While
    End Sub

    Private Sub DeclareTypes(decl As String, vars As Dictionary(Of String, Object))
        For Each m As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(decl, "@[\w@#$]+")
            Dim n = m.Value.ToLowerInvariant()
            If Not vars.ContainsKey(n) Then vars(n) = Nothing
        Next
    End Sub

    Private Sub ExecList(list As IEnumerable(Of TSqlStatement), ctx As Ctx)
        For Each s In list
            Exec(s, ctx)
            If ctx.Returned OrElse ctx.Broke OrElse ctx.Continued Then Exit For
        Next
    End Sub

    Private Function DoneTok(ctx As Ctx) As Byte
        Return If(ctx.InProc, CByte(&HFF), CByte(&HFD))
    End Function

    Private Sub DoneCount(ctx As Ctx, cmd As Integer, n As Long)
        LastRowCount = n
        Done(DoneTok(ctx), If(NoCount, 1, &H11), cmd, n)
    End Sub

    ''' <summary>Value of an expression (SELECT expr), Nothing for NULL.</summary>
    Private Function Eval(e As ScalarExpression, ctx As Ctx) As Object
        If e Is Nothing Then Return Nothing
        Return Cur.Db.Scalar("SELECT " & Sq(e), ctx.Vars)
    End Function

    Private Function Truth(b As BooleanExpression, ctx As Ctx) As Boolean
        Return CLng(If(Cur.Db.Scalar("SELECT CASE WHEN " & Sq(b) & " THEN 1 ELSE 0 END", ctx.Vars), 0L)) = 1
    End Function

    Private Function Coerce(t As DataTypeReference, v As Object) As Object
        If t Is Nothing OrElse v Is Nothing Then Return v
        Dim tt = TypeText(t), b = Funcs.TypeBase(tt)
        ' Character types keep the whole string here, so DECLARE @v varchar(3) = 'abcdef' holds
        ' all six letters, where SQL Server cuts the value to the declared length and keeps 'abc'.
        If b.Contains("char") OrElse b.Contains("text") OrElse b = "sysname" Then
            If TypeOf v Is Double Then Return Funcs.FmtDbl(v)
            If TypeOf v Is String Then Return v
            If TypeOf v Is Byte() Then Return Encoding.UTF8.GetString(v)
            Return v.ToString()
        End If
        If tt = "" Then Return v
        Return Funcs.Convert(tt, v, Nothing)
    End Function

    Private Sub Exec(s As TSqlStatement, ctx As Ctx)
        Select Case True
            Case TypeOf s Is SelectStatement : ExecSelect(s, ctx)
            Case TypeOf s Is InsertStatement, TypeOf s Is UpdateStatement, TypeOf s Is DeleteStatement
                If FmtOnly Then Return
                Dim cmd = If(TypeOf s Is InsertStatement, &HC3, If(TypeOf s Is UpdateStatement, &HC5, &HC4))
                Dim n = Cur.Db.Run(RenderDml(s), ctx.Vars)
                If TypeOf s Is InsertStatement Then NoteIdentity(CType(s, InsertStatement))
                DoneCount(ctx, cmd, n)
            Case TypeOf s Is PredicateSetStatement
                Dim p = CType(s, PredicateSetStatement)
                If (p.Options And SetOptions.NoCount) <> 0 Then NoCount = p.IsOn
                If (p.Options And SetOptions.FmtOnly) <> 0 Then FmtOnly = p.IsOn
                If (p.Options And SetOptions.NoBrowsetable) <> 0 Then Browse = p.IsOn
            Case TypeOf s Is SetVariableStatement
                Dim sv = CType(s, SetVariableStatement)
                Dim n = "@" & sv.Variable.Name.TrimStart("@"c).ToLowerInvariant()
                Dim v = Eval(sv.Expression, ctx)
                ' Only += is carried out; any other compound assignment such as -= or *= just
                ' stores the right-hand value here, so SET @n -= 1 leaves @n at 1, where SQL
                ' Server subtracts.
                If sv.AssignmentKind = AssignmentKind.AddEquals Then v = Funcs.Invoke("tsql_add", {If(ctx.Vars.ContainsKey(n), ctx.Vars(n), Nothing), v})
                ctx.Vars(n) = v
            Case TypeOf s Is DeclareVariableStatement
                For Each d In CType(s, DeclareVariableStatement).Declarations
                    ctx.Vars("@" & d.VariableName.Value.TrimStart("@"c).ToLowerInvariant()) = Coerce(d.DataType, Eval(d.Value, ctx))
                Next
            Case TypeOf s Is IfStatement
                Dim i = CType(s, IfStatement)
                If Truth(i.Predicate, ctx) Then
                    Exec(i.ThenStatement, ctx)
                ElseIf i.ElseStatement IsNot Nothing Then
                    Exec(i.ElseStatement, ctx)
                End If
            Case TypeOf s Is WhileStatement
                Dim w = CType(s, WhileStatement), guard = 0
                While Truth(w.Predicate, ctx)
                    guard += 1
                    ' A loop that passes its test more than 1,000,000 times is stopped here with
                    ' an error; SQL Server sets no such limit on WHILE.
                    If guard > 1000000 Then Throw New SqlError("WHILE loop runs too long")
                    Exec(w.Statement, ctx)
                    ctx.Continued = False
                    If ctx.Broke Then ctx.Broke = False : Exit While
                    If ctx.Returned Then Exit While
                End While
            Case TypeOf s Is BreakStatement : ctx.Broke = True
            Case TypeOf s Is ContinueStatement : ctx.Continued = True
            Case TypeOf s Is BeginEndBlockStatement : ExecList(CType(s, BeginEndBlockStatement).StatementList.Statements, ctx)
            Case TypeOf s Is ReturnStatement
                ctx.ReturnValue = Eval(CType(s, ReturnStatement).Expression, ctx)
                ctx.Returned = True
            Case TypeOf s Is TryCatchStatement
                Dim tc = CType(s, TryCatchStatement)
                Try
                    ExecList(tc.TryStatements.Statements, ctx)
                Catch ex As SqlError
                    ctx.Vars("@__error_message") = ex.Message
                    ExecList(tc.CatchStatements.Statements, ctx)
                End Try
            Case TypeOf s Is ExecuteStatement : ExecExecute(CType(s, ExecuteStatement), ctx)
            Case TypeOf s Is BeginTransactionStatement : BeginTran()
            Case TypeOf s Is CommitTransactionStatement : CommitTran()
            Case TypeOf s Is RollbackTransactionStatement : RollbackTran()
            ' SAVE TRANSACTION sets no savepoint here, and ROLLBACK TRANSACTION with a savepoint
            ' name still undoes the whole transaction; in SQL Server the pair rolls back only to
            ' that savepoint and leaves the transaction open.
            Case TypeOf s Is SaveTransactionStatement
            Case TypeOf s Is PrintStatement
            Case TypeOf s Is RaiseErrorStatement
                Dim re = CType(s, RaiseErrorStatement)
                Dim sev = Eval(re.SecondParameter, ctx)
                ' Severity below 11 is dropped here, where SQL Server sends it as an informational
                ' message; the first argument is used as the text as it stands, without the
                ' substitution arguments SQL Server applies.
                If sev Is Nothing OrElse CLng(sev) >= 11 Then Throw New SqlError(CStr(Eval(re.FirstParameter, ctx)))
            Case TypeOf s Is ThrowStatement
                Dim th = CType(s, ThrowStatement)
                ' The error number and state given to THROW are not used here, and a bare THROW in
                ' CATCH raises only the saved message, where SQL Server rethrows the original
                ' error with its number.
                Throw New SqlError(If(th.Message Is Nothing, CStr(If(ctx.Vars.ContainsKey("@__error_message"), ctx.Vars("@__error_message"), "Error")), CStr(Eval(th.Message, ctx))))
            Case TypeOf s Is UseStatement
                Dim old = Cur.Name
                Cur = GetDb(CType(s, UseStatement).DatabaseName.Value)
                EnvDb(Cur.Name, old)
            Case TypeOf s Is CreateDatabaseStatement
                Dim n = CType(s, CreateDatabaseStatement).DatabaseName.Value
                If DbExists(n) Then Throw New SqlError("Database '" & n & "' already exists. Choose a different database name.", 1801)
                GetDb(n, True)
            Case TypeOf s Is CreateTableStatement : CreateTable(CType(s, CreateTableStatement))
            Case TypeOf s Is CreateViewStatement, TypeOf s Is AlterViewStatement, TypeOf s Is CreateOrAlterViewStatement
                Dim v = CType(s, ViewStatementBody), n = v.SchemaObjectName.BaseIdentifier.Value
                Dim exists = Cur.ObjectType(n) IsNot Nothing
                ' Only CREATE VIEW checks for an existing object; ALTER VIEW on a name that does
                ' not exist creates the view here, where SQL Server raises an error.
                If TypeOf s Is CreateViewStatement AndAlso exists Then Throw New SqlError("There is already an object named '" & n & "' in the database.", 2714)
                Cur.Db.Exec("DROP VIEW IF EXISTS " & Q(n))
                Dim cols = If(v.Columns.Count > 0, "(" & String.Join(", ", v.Columns.Select(Function(c) Q(c.Value))) & ")", "")
                Cur.Db.Exec("CREATE VIEW " & Q(n) & cols & " AS " & Sq(v.SelectStatement))
                Cur.AddObject(n, "V")
            Case TypeOf s Is ProcedureStatementBody
                Dim p = CType(s, ProcedureStatementBody), n = p.ProcedureReference.Name.BaseIdentifier.Value
                If TypeOf s Is CreateProcedureStatement AndAlso Cur.ObjectType(n) IsNot Nothing Then Throw New SqlError("There is already an object named '" & n & "' in the database.", 2714)
                Cur.AddObject(n, "P", SourceText(s))
            Case TypeOf s Is DropObjectsStatement
                Dim d = CType(s, DropObjectsStatement)
                Dim kind = If(TypeOf s Is DropTableStatement, "TABLE", If(TypeOf s Is DropViewStatement, "VIEW", If(TypeOf s Is DropProcedureStatement, "PROC", Nothing)))
                If kind Is Nothing Then Throw New SqlError("DROP of this kind is not supported by the SQL Server stand-in")
                For Each o In d.Objects
                    Dim n = o.BaseIdentifier.Value
                    If n.StartsWith("#") Then
                        Cur.Db.Exec("DROP TABLE " & If(d.IsIfExists, "IF EXISTS ", "") & TableName(o))
                        Continue For
                    End If
                    If Cur.ObjectType(n) Is Nothing Then
                        If d.IsIfExists Then Continue For
                        Throw New SqlError("Cannot drop the " & LCase(If(kind = "PROC", "procedure", kind)) & " '" & n & "', because it does not exist or you do not have permission.", 3701)
                    End If
                    If kind <> "PROC" Then Cur.Db.Exec("DROP " & kind & " IF EXISTS " & Q(n))
                    Cur.DropObject(n)
                Next
            Case TypeOf s Is TruncateTableStatement
                Dim n = CType(s, TruncateTableStatement).TableName
                Cur.Db.Exec("DELETE FROM " & TableName(n))
                Cur.Db.Run("UPDATE __ident SET last = seed - inc WHERE tbl = @n", New Dictionary(Of String, Object) From {{"@n", n.BaseIdentifier.Value}})
            Case TypeOf s Is AlterTableAlterColumnStatement : AlterColumn(CType(s, AlterTableAlterColumnStatement))
            Case TypeOf s Is AlterTableAddTableElementStatement
                Dim a = CType(s, AlterTableAddTableElementStatement)
                For Each cd In a.Definition.ColumnDefinitions
                    Cur.Db.Exec("ALTER TABLE " & TableName(a.SchemaObjectName) & " ADD COLUMN " & ColDef(cd, New List(Of String), Nothing))
                Next
                ' Of the added constraints only column defaults are applied; PRIMARY KEY, UNIQUE,
                ' CHECK and FOREIGN KEY added by ALTER TABLE ... ADD have no effect here, unlike
                ' SQL Server.
                For Each dc In a.Definition.TableConstraints.OfType(Of DefaultConstraintDefinition)()
                    If dc.Column IsNot Nothing Then PatchColumn(a.SchemaObjectName.BaseIdentifier.Value, dc.Column.Value, Nothing, Sq(dc.Expression))
                Next
            Case TypeOf s Is AlterTableDropTableElementStatement
                Dim a = CType(s, AlterTableDropTableElementStatement)
                For Each el In a.AlterTableDropTableElements
                    If el.TableElementType = TableElementType.Column Then Cur.Db.Exec("ALTER TABLE " & TableName(a.SchemaObjectName) & " DROP COLUMN " & Q(el.Name.Value))
                Next
            Case TypeOf s Is CreateIndexStatement
                Dim ci = CType(s, CreateIndexStatement), t = ci.OnName.BaseIdentifier.Value
                ' IF NOT EXISTS makes a second index of the same name on the table a silent no-op,
                ' where SQL Server raises an error; INCLUDE columns, filters and sort directions
                ' are not carried over.
                Cur.Db.Exec("CREATE " & If(ci.Unique, "UNIQUE ", "") & "INDEX IF NOT EXISTS " & Q(t & "__" & ci.Name.Value) & " ON " & TableName(ci.OnName) &
                            " (" & String.Join(", ", ci.Columns.Select(Function(c) Q(c.Column.MultiPartIdentifier.Identifiers.Last().Value))) & ")")
            ' SET IDENTITY_INSERT has no effect, so explicit identity values are always accepted
            ' here, where SQL Server refuses them unless it is ON; SET ROWCOUNT does not limit
            ' results.
            Case TypeOf s Is SetIdentityInsertStatement, TypeOf s Is SetTransactionIsolationLevelStatement, TypeOf s Is SetCommandStatement,
                 TypeOf s Is SetTextSizeStatement, TypeOf s Is SetRowCountStatement, TypeOf s Is AlterTableConstraintModificationStatement,
                 TypeOf s Is GrantStatement, TypeOf s Is DenyStatement, TypeOf s Is RevokeStatement, TypeOf s Is SetErrorLevelStatement,
                 TypeOf s Is AlterDatabaseStatement, TypeOf s Is CreateSchemaStatement, TypeOf s Is GoToStatement, TypeOf s Is LabelStatement
                ' accepted, nothing to do in the stand-in
            Case Else
                Throw New SqlError("The SQL Server stand-in does not support the statement " & s.GetType().Name.Replace("Statement", "").ToUpperInvariant() & ".")
        End Select
    End Sub

    ''' <summary>The original text of a fragment.</summary>
    Private Shared Function SourceText(f As TSqlFragment) As String
        Dim sb As New StringBuilder
        For i = f.FirstTokenIndex To f.LastTokenIndex
            sb.Append(f.ScriptTokenStream(i).Text)
        Next
        Return sb.ToString()
    End Function

    Private Sub NoteIdentity(s As InsertStatement)
        Dim t = TryCast(s.InsertSpecification.Target, NamedTableReference)
        If t Is Nothing Then Return
        Dim v = Cur.Db.Scalar("SELECT last FROM __ident WHERE tbl = @n", New Dictionary(Of String, Object) From {{"@n", t.SchemaObject.BaseIdentifier.Value}})
        If v IsNot Nothing Then LastIdentity = v
    End Sub

    ' ---- SELECT ----
    Private Sub ExecSelect(s As SelectStatement, ctx As Ctx)
        Skip.Clear()
        If s.Into IsNot Nothing Then
            Dim k = s.Into.FirstTokenIndex - 1
            While k > 0 AndAlso s.ScriptTokenStream(k).TokenType = TSqlTokenType.WhiteSpace : k -= 1 : End While
            For i = k To s.Into.LastTokenIndex : Skip.Add(i) : Next
        End If
        Dim sql As String
        Try
            sql = Sq(s).TrimEnd().TrimEnd(";"c)
        Finally
            Skip.Clear()
        End Try
        If s.Into IsNot Nothing Then
            If FmtOnly Then Return
            SelectInto(s.Into, sql, ctx)
            Return
        End If
        Dim qs = TryCast(s.QueryExpression, QuerySpecification)
        If qs IsNot Nothing AndAlso qs.SelectElements.Any(Function(e) TypeOf e Is SelectSetVariable) Then
            Dim rows As New List(Of Object())
            Cur.Db.Run(sql, ctx.Vars, Nothing, rows)
            If rows.Count > 0 Then
                Dim last = rows(rows.Count - 1)
                For i = 0 To qs.SelectElements.Count - 1
                    Dim sv = TryCast(qs.SelectElements(i), SelectSetVariable)
                    If sv IsNot Nothing Then ctx.Vars("@" & sv.Variable.Name.TrimStart("@"c).ToLowerInvariant()) = last(i)
                Next
            End If
            LastRowCount = rows.Count
            Return
        End If
        Dim cols As New List(Of ColInfo), data As New List(Of Object())
        Cur.Db.Run(sql, ctx.Vars, cols, data)
        Dim outs = MakeCols(cols, data)
        If FmtOnly Then data.Clear()
        SendResult(outs, data, Browse)
        Done(DoneTok(ctx), If(NoCount OrElse FmtOnly, 1, &H11), &HC1, data.Count)
        LastRowCount = data.Count
    End Sub

    Private Sub SelectInto(target As SchemaObjectName, sql As String, ctx As Ctx)
        Dim cols As New List(Of ColInfo)
        Cur.Db.Run("SELECT * FROM (" & sql & ") LIMIT 0", ctx.Vars, cols)
        Dim n = target.BaseIdentifier.Value
        Dim defs = cols.Select(Function(c) Q(c.Name) & " " & If(c.DeclType, "") & If(IsTextType(c.DeclType), " COLLATE TSQL", ""))
        Cur.Db.Exec("CREATE TABLE " & TableName(target) & " (" & String.Join(", ", defs) & ")")
        If n.StartsWith("#") Then
            Temps.Add(New KeyValuePair(Of Database, String)(Cur, TempName(n)))
        Else
            Cur.AddObject(n, "U")
        End If
        DoneCount(ctx, &HC1, Cur.Db.Run("INSERT INTO " & TableName(target) & " " & sql, ctx.Vars))
    End Sub

    Private Shared Function IsTextType(decl As String) As Boolean
        Dim b = Funcs.TypeBase(decl)
        Return b.Contains("char") OrElse b.Contains("text") OrElse b.Contains("date") OrElse b = "sysname" OrElse b = "time"
    End Function

    ''' <summary>COLMETADATA columns from SQLite's description: declared types, or types read off the values.</summary>
    Private Function MakeCols(cols As List(Of ColInfo), rows As List(Of Object())) As List(Of OutCol)
        Dim outs As New List(Of OutCol)
        Dim keys As New Dictionary(Of String, HashSet(Of String))(StringComparer.OrdinalIgnoreCase)
        For i = 0 To cols.Count - 1
            Dim c = cols(i), o As New OutCol With {.Name = c.Name}
            Dim b = Funcs.TypeBase(c.DeclType), n = Funcs.TypeLen(c.DeclType)
            Select Case b
                Case "int", "integer" : o.Kind = ColKind.Int : o.Size = 4
                Case "bigint" : o.Kind = ColKind.Int : o.Size = 8
                Case "smallint" : o.Kind = ColKind.Int : o.Size = 2
                Case "tinyint" : o.Kind = ColKind.Int : o.Size = 1
                Case "bit" : o.Kind = ColKind.Bit
                Case "float", "real", "decimal", "numeric", "money", "smallmoney", "double" : o.Kind = ColKind.Float
                Case "datetime", "smalldatetime", "date", "datetime2", "datetimeoffset", "time" : o.Kind = ColKind.DateTime
                Case "char", "varchar", "nchar", "nvarchar", "text", "ntext", "sysname", "uniqueidentifier", "xml"
                    o.Kind = ColKind.Text
                    ' A declared length above 4000 goes out as max here, so varchar(5000) is
                    ' reported as varchar(max), where SQL Server reports varchar columns up to
                    ' 8000 with their length.
                    o.Size = If(b = "text" OrElse b = "ntext" OrElse b = "xml" OrElse n < 0 OrElse n > 4000, -1, If(n = 0, If(b = "sysname", 128, If(b = "uniqueidentifier", 36, 1)), n))
                Case "binary", "varbinary", "image", "timestamp", "rowversion"
                    o.Kind = ColKind.Binary
                    o.Size = If(b = "image" OrElse n < 0 OrElse n > 8000, -1, If(n = 0, 8, n))
                Case Else : Infer(o, rows, i)
            End Select
            If c.DeclType IsNot Nothing AndAlso c.DeclType.ToLowerInvariant().Contains("_identity") Then o.Flags = &H11
            If c.Table IsNot Nothing AndAlso c.Origin IsNot Nothing AndAlso Not c.Table.StartsWith("__") Then
                o.BaseTable = c.Table : o.BaseName = c.Origin
                If o.Flags = 1 Then o.Flags = 9
                If Browse Then
                    If Not keys.ContainsKey(c.Table) Then
                        Dim kr As New List(Of Object())
                        Cur.Db.Run("SELECT name FROM pragma_table_info(@t) WHERE pk > 0", New Dictionary(Of String, Object) From {{"@t", c.Table}}, Nothing, kr)
                        keys(c.Table) = New HashSet(Of String)(kr.Select(Function(r) CStr(r(0))), StringComparer.OrdinalIgnoreCase)
                    End If
                    o.IsKey = keys(c.Table).Contains(c.Origin)
                End If
            End If
            ' values to the wire type
            For Each r In rows
                r(i) = ToKind(o.Kind, r(i))
                ' SQLite stores strings longer than the declared length, which SQL Server refuses
                ' on insert; the reported size is widened to the longest value so it still fits.
                If o.Kind = ColKind.Text AndAlso o.Size >= 0 AndAlso r(i) IsNot Nothing AndAlso CStr(r(i)).Length > o.Size Then
                    o.Size = If(CStr(r(i)).Length > 4000, -1, CStr(r(i)).Length)
                ElseIf o.Kind = ColKind.Binary AndAlso o.Size >= 0 AndAlso r(i) IsNot Nothing AndAlso CType(r(i), Byte()).Length > o.Size Then
                    o.Size = If(CType(r(i), Byte()).Length > 8000, -1, CType(r(i), Byte()).Length)
                End If
            Next
            outs.Add(o)
        Next
        Return outs
    End Function

    Private Shared Sub Infer(o As OutCol, rows As List(Of Object()), i As Integer)
        Dim hasL = False, hasD = False, hasS = False, hasB = False, allDt = True, big = False
        For Each r In rows
            Dim v = r(i)
            If v Is Nothing Then Continue For
            If TypeOf v Is Long Then
                hasL = True
                If CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue Then big = True
            ElseIf TypeOf v Is Double Then
                hasD = True
            ElseIf TypeOf v Is String Then
                hasS = True
                If Not Funcs.IsDtText(v) Then allDt = False
            Else
                hasB = True
            End If
        Next
        If hasB Then
            o.Kind = ColKind.Binary : o.Size = 8000
        ElseIf hasS Then
            If allDt AndAlso Not hasL AndAlso Not hasD Then o.Kind = ColKind.DateTime Else o.Kind = ColKind.Text : o.Size = 4000
        ElseIf hasD Then
            o.Kind = ColKind.Float
        Else
            o.Kind = ColKind.Int : o.Size = If(big, 8, 4)
        End If
    End Sub

    Private Shared Function ToKind(k As ColKind, v As Object) As Object
        If v Is Nothing Then Return Nothing
        Select Case k
            Case ColKind.Int
                If TypeOf v Is Long Then Return v
                If TypeOf v Is Double Then Return CLng(Fix(CDbl(v)))
                Dim d As Double
                If Double.TryParse(CStr(v), Globalization.NumberStyles.Float, Funcs.Inv, d) Then Return CLng(Fix(d))
                Return Nothing
            Case ColKind.Bit
                If TypeOf v Is Long OrElse TypeOf v Is Double Then Return CDbl(v) <> 0
                Dim s = CStr(v).Trim().ToLowerInvariant()
                Return s = "true" OrElse (s <> "false" AndAlso Val(s) <> 0)
            Case ColKind.Float
                If TypeOf v Is Long OrElse TypeOf v Is Double Then Return CDbl(v)
                Dim d As Double
                If Double.TryParse(CStr(v), Globalization.NumberStyles.Float, Funcs.Inv, d) Then Return d
                Return Nothing
            Case ColKind.DateTime
                Try
                    Return Funcs.RoundDt(Funcs.ToDt(v).Value)
                Catch ex As SqlError
                    Return Nothing
                End Try
            Case ColKind.Text
                If TypeOf v Is String Then Return v
                If TypeOf v Is Double Then Return Funcs.FmtDbl(v)
                If TypeOf v Is Byte() Then Return Encoding.UTF8.GetString(v)
                Return v.ToString()
            Case Else
                If TypeOf v Is Byte() Then Return v
                Return Encoding.UTF8.GetBytes(CStr(v))
        End Select
    End Function

    ' ---- EXEC and procedures ----
    Private Sub ExecExecute(s As ExecuteStatement, ctx As Ctx)
        Dim ent = s.ExecuteSpecification.ExecutableEntity
        If TypeOf ent Is ExecutableStringList Then
            Dim sb As New StringBuilder
            For Each x In CType(ent, ExecutableStringList).Strings
                sb.Append(CStr(If(Eval(x, ctx), "")))
            Next
            ' Outside a procedure, temp tables created by EXEC of a string outlive it here,
            ' because ExecBatch drops them only when inProc is set; SQL Server drops them when the
            ' dynamic batch ends.
            ExecBatch(sb.ToString(), New Dictionary(Of String, Object), ctx.InProc)
            Return
        End If
        Dim pr = CType(ent, ExecutableProcedureReference)
        Dim name As String
        If pr.ProcedureReference.ProcedureVariable IsNot Nothing Then
            name = CStr(ctx.Vars("@" & pr.ProcedureReference.ProcedureVariable.Name.TrimStart("@"c).ToLowerInvariant()))
        Else
            name = pr.ProcedureReference.ProcedureReference.Name.BaseIdentifier.Value
        End If
        Dim args As New List(Of KeyValuePair(Of String, Object))
        For Each p In pr.Parameters
            Dim v As Object
            If TypeOf p.ParameterValue Is IdentifierLiteral Then v = CType(p.ParameterValue, IdentifierLiteral).Value Else v = Eval(p.ParameterValue, ctx)
            args.Add(New KeyValuePair(Of String, Object)(If(p.Variable Is Nothing, "", "@" & p.Variable.Name.TrimStart("@"c).ToLowerInvariant()), v))
        Next
        Dim bare = name.Split("."c).Last().Trim("["c, "]"c)
        Dim ret As Object
        If bare.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
            Dim vars As New Dictionary(Of String, Object)
            For i = 2 To args.Count - 1
                vars(args(i).Key) = args(i).Value
            Next
            ' The parameter-definition string in the second argument is not read, values are bound
            ' by the names given at the call, and nothing is copied back, so OUTPUT parameters
            ' stay unchanged, unlike SQL Server.
            ExecBatch(CStr(args(0).Value), vars, True)
            ret = 0L
        Else
            ret = RunProcedure(name, args, False)
        End If
        ' Only the return value reaches the caller; parameters passed as OUTPUT are not written
        ' back to the caller's variables, where SQL Server writes them back.
        If s.ExecuteSpecification.Variable IsNot Nothing Then ctx.Vars("@" & s.ExecuteSpecification.Variable.Name.TrimStart("@"c).ToLowerInvariant()) = ret
    End Sub

    Private Function RunProcedure(name As String, args As List(Of KeyValuePair(Of String, Object)), fromRpc As Boolean) As Object
        Dim bare = name.Split("."c).Last().Trim("["c, "]"c)
        Dim def = Cur.Db.Scalar("SELECT definition FROM __objects WHERE name = @n AND xtype = 'P'", New Dictionary(Of String, Object) From {{"@n", bare}})
        If def Is Nothing Then Throw New SqlError("Could not find stored procedure '" & bare & "'.", 2812)
        Dim script = CType(Parse(CStr(def)), TSqlScript)
        Dim p = CType(script.Batches(0).Statements(0), ProcedureStatementBody)
        Dim ctx As New Ctx With {.Vars = New Dictionary(Of String, Object), .InProc = True}
        Dim positional = args.Where(Function(a) a.Key = "").ToList()
        For i = 0 To p.Parameters.Count - 1
            Dim pp = p.Parameters(i), pn = "@" & pp.VariableName.Value.TrimStart("@"c).ToLowerInvariant()
            Dim v As Object = Nothing, found = False
            For Each a In args
                If a.Key = pn Then v = a.Value : found = True
            Next
            ' Named arguments that match no parameter and positional arguments beyond the list are
            ' ignored here, where SQL Server raises an error for either.
            If Not found AndAlso i < positional.Count Then v = positional(i).Value : found = True
            If Not found Then
                If pp.Value Is Nothing Then Throw New SqlError("Procedure or function '" & bare & "' expects parameter '" & pp.VariableName.Value & "', which was not supplied.", 201)
                v = Eval(pp.Value, ctx)
            End If
            ctx.Vars(pn) = Coerce(pp.DataType, v)
        Next
        Dim saveNoCount = NoCount, mark = Temps.Count
        Try
            ExecList(p.StatementList.Statements, ctx)
        Finally
            ' Only NOCOUNT is put back here; SQL Server restores every SET option a procedure
            ' changes, so a SET FMTONLY inside a procedure stays in effect after it here.
            NoCount = saveNoCount
            DropTemps(mark)
        End Try
        Return If(ctx.ReturnValue, 0L)
    End Function

    ' ---- DDL ----
    Private Sub CreateTable(s As CreateTableStatement)
        Dim n = s.SchemaObjectName.BaseIdentifier.Value
        If Not n.StartsWith("#") AndAlso Cur.ObjectType(n) IsNot Nothing Then Throw New SqlError("There is already an object named '" & n & "' in the database.", 2714)
        Dim pk As New List(Of String), defs As New List(Of String)
        Dim ident As IdentityOptions = Nothing, identCol As String = Nothing
        For Each cd In s.Definition.ColumnDefinitions
            Dim io As IdentityOptions = Nothing
            defs.Add(ColDef(cd, pk, io))
            If cd.IdentityOptions IsNot Nothing Then ident = cd.IdentityOptions : identCol = cd.ColumnIdentifier.Value
        Next
        ' Table-level CHECK and FOREIGN KEY constraints are skipped here, and ColDef handles no
        ' column-level ones either, so neither is enforced, unlike SQL Server.
        For Each tc In s.Definition.TableConstraints
            Dim u = TryCast(tc, UniqueConstraintDefinition)
            If u Is Nothing Then Continue For
            Dim cols = u.Columns.Select(Function(c) c.Column.MultiPartIdentifier.Identifiers.Last().Value).ToList()
            If u.IsPrimaryKey Then pk = cols Else defs.Add("UNIQUE (" & String.Join(", ", cols.Select(Function(c) Q(c))) & ")")
        Next
        If pk.Count > 0 Then defs.Add("PRIMARY KEY (" & String.Join(", ", pk.Select(Function(c) Q(c))) & ")")
        Cur.Db.Exec("CREATE TABLE " & TableName(s.SchemaObjectName) & " (" & String.Join(", ", defs) & ")")
        If n.StartsWith("#") Then
            Temps.Add(New KeyValuePair(Of Database, String)(Cur, TempName(n)))
            Return
        End If
        Cur.AddObject(n, "U")
        If ident IsNot Nothing Then
            Dim seed = If(ident.IdentitySeed Is Nothing, 1L, CLng(Eval(ident.IdentitySeed, New Ctx)))
            Dim inc = If(ident.IdentityIncrement Is Nothing, 1L, CLng(Eval(ident.IdentityIncrement, New Ctx)))
            Cur.Db.Run("INSERT OR REPLACE INTO __ident(tbl, col, last, inc, seed) VALUES (@t, @c, @l, @i, @s)",
                       New Dictionary(Of String, Object) From {{"@t", n}, {"@c", identCol}, {"@l", seed - inc}, {"@i", inc}, {"@s", seed}})
            Dim lit = "'" & n.Replace("'", "''") & "'"
            Cur.Db.Exec("CREATE TRIGGER " & Q(n & "__identity") & " AFTER INSERT ON " & Q(n) & " FOR EACH ROW WHEN NEW." & Q(identCol) & " IS NULL BEGIN " &
                        "UPDATE __ident SET last = last + inc WHERE tbl = " & lit & "; " &
                        "UPDATE " & Q(n) & " SET " & Q(identCol) & " = (SELECT last FROM __ident WHERE tbl = " & lit & ") WHERE rowid = NEW.rowid; END")
            Cur.Db.Exec("CREATE TRIGGER " & Q(n & "__identity2") & " AFTER INSERT ON " & Q(n) & " FOR EACH ROW WHEN NEW." & Q(identCol) & " IS NOT NULL BEGIN " &
                        "UPDATE __ident SET last = NEW." & Q(identCol) & " WHERE tbl = " & lit & " AND (inc > 0 AND NEW." & Q(identCol) & " > last OR inc < 0 AND NEW." & Q(identCol) & " < last); END")
        End If
    End Sub

    ''' <summary>A SQLite column definition; the declared T-SQL type is kept as SQLite's declared type.</summary>
    Private Function ColDef(cd As ColumnDefinition, pk As List(Of String), ByRef ident As IdentityOptions) As String
        Dim n = cd.ColumnIdentifier.Value
        If cd.ComputedColumnExpression IsNot Nothing Then Return Q(n) & " AS (" & Sq(cd.ComputedColumnExpression) & ")"
        Dim t = TypeText(cd.DataType)
        If cd.IdentityOptions IsNot Nothing Then
            ident = cd.IdentityOptions
            Dim i = t.IndexOf("("c)
            t = If(i < 0, t & "_identity", t.Substring(0, i) & "_identity" & t.Substring(i))
        End If
        Dim sb As New StringBuilder(Q(n) & " " & t)
        If IsTextType(t) Then sb.Append(" COLLATE TSQL")
        For Each c In cd.Constraints
            If TypeOf c Is NullableConstraintDefinition AndAlso Not CType(c, NullableConstraintDefinition).Nullable AndAlso cd.IdentityOptions Is Nothing Then sb.Append(" NOT NULL")
            If TypeOf c Is UniqueConstraintDefinition Then
                If CType(c, UniqueConstraintDefinition).IsPrimaryKey Then pk.Clear() : pk.Add(n) Else sb.Append(" UNIQUE")
            End If
        Next
        If cd.DefaultConstraint IsNot Nothing Then sb.Append(" DEFAULT (" & Sq(cd.DefaultConstraint.Expression) & ")")
        Return sb.ToString()
    End Function

    ''' <summary>The T-SQL type as kept in SQLite: lower-case name, (n) or (p,s), max as -1.</summary>
    Private Shared Function TypeText(t As DataTypeReference) As String
        If t Is Nothing Then Return ""
        Dim name = t.Name.BaseIdentifier.Value.ToLowerInvariant()
        Dim p = TryCast(t, ParameterizedDataTypeReference)
        If p Is Nothing OrElse p.Parameters.Count = 0 Then Return name
        Return name & "(" & String.Join(",", p.Parameters.Select(Function(x) If(TypeOf x Is MaxLiteral, "-1", x.Value))) & ")"
    End Function

    Private Sub AlterColumn(s As AlterTableAlterColumnStatement)
        ' Only the declared type changes: existing values are not converted or checked, and a new
        ' NULL or NOT NULL is ignored; SQL Server converts the stored data and fails if a value
        ' does not fit.
        If s.DataType IsNot Nothing Then PatchColumn(s.SchemaObjectName.BaseIdentifier.Value, s.ColumnIdentifier.Value, TypeText(s.DataType), Nothing)
    End Sub

    ''' <summary>Changes a column's declared type or default in the stored table definition (data stay as they are).</summary>
    Private Sub PatchColumn(tn As String, col As String, newType As String, newDefault As String)
        Dim v As New Dictionary(Of String, Object) From {{"@t", tn}}
        Dim sql = CStr(Cur.Db.Scalar("SELECT sql FROM sqlite_master WHERE type = 'table' AND name = @t COLLATE NOCASE", v))
        If sql Is Nothing Then Throw New SqlError("Cannot find the object """ & tn & """ because it does not exist or you do not have permissions.", 4902)
        Dim rx As New Text.RegularExpressions.Regex("(""" & Text.RegularExpressions.Regex.Escape(col.Replace("""", """""")) & """ )([a-z0-9_]+(\(-?\d+(,\d+)?\))?)( COLLATE TSQL)?( NOT NULL)?", Text.RegularExpressions.RegexOptions.IgnoreCase)
        Dim m = rx.Match(sql)
        If Not m.Success Then Throw New SqlError("Invalid column name '" & col & "'.", 207)
        Dim nt = m.Groups(2).Value, rest = m.Groups(6).Value
        If newType IsNot Nothing Then
            nt = newType
            If m.Groups(2).Value.ToLowerInvariant().Contains("_identity") Then nt = Funcs.TypeBase(nt) & "_identity" & If(nt.Contains("("), nt.Substring(nt.IndexOf("("c)), "")
        End If
        If newDefault IsNot Nothing Then rest &= " DEFAULT (" & newDefault & ")"
        sql = sql.Substring(0, m.Index) & m.Groups(1).Value & nt & If(IsTextType(nt), " COLLATE TSQL", "") & rest & sql.Substring(m.Index + m.Length)
        v("@s") = sql
        Dim ver = CLng(Cur.Db.Scalar("PRAGMA schema_version"))
        Cur.Db.Exec("PRAGMA writable_schema = ON")
        Try
            Cur.Db.Run("UPDATE sqlite_master SET sql = @s WHERE type = 'table' AND name = @t COLLATE NOCASE", v)
            Cur.Db.Exec("PRAGMA schema_version = " & (ver + 1))
        Finally
            Cur.Db.Exec("PRAGMA writable_schema = OFF")
        End Try
    End Sub
End Class
