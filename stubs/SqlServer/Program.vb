' Stand-in for Microsoft SQL Server for this project: the server and its TDS 7.4 protocol.
' Usage: mono SqlServer.exe [PORT] [DATADIR]   (port 1433 and ./data when left out)
' Listens on 127.0.0.1; every database is the SQLite file DATADIR/NAME.db (master too).
' Speaks what the program's own System.Data.SqlClient sends: PRELOGIN (no encryption), LOGIN7,
' SQL batches, RPC (sp_executesql and stored procedures), transaction manager requests, attention.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' Imitates a SQL Server instance over TDS for local use. Main accepts each loopback connection and
''' runs a Session on its own thread. The Session rebuilds client packets into messages and
''' dispatches them by type. It buffers the answer tokens in a memory stream, which Flush then
''' splits into response packets. Each database is opened once and kept in a shared dictionary under
''' a lock. Unlike SQL Server, it checks no credentials and handles only the message types,
''' parameter types and column kinds coded here.
''' </summary>
Module Program
    Public DataDir As String
    Private ReadOnly Dbs As New Dictionary(Of String, Database)(StringComparer.OrdinalIgnoreCase)
    Private NextSpid As Integer = 51

    Sub Main(args As String())
        Dim port = If(args.Length > 0, CInt(args(0)), 1433)
        DataDir = Path.GetFullPath(If(args.Length > 1, args(1), "data"))
        Directory.CreateDirectory(DataDir)
        GetDb("master")
        Dim l As New TcpListener(IPAddress.Loopback, port)
        l.Start()
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" & port & ", data in " & DataDir)
        Do
            Dim c = l.AcceptTcpClient()
            c.NoDelay = True
            Dim s As New Session(c, Interlocked.Increment(NextSpid))
            Dim t As New Thread(AddressOf s.Run) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub

    ''' <summary>Names of the databases (files in the data folder), master first.</summary>
    Public Function DbNames() As List(Of String)
        Dim r As New List(Of String) From {"master"}
        For Each f In Directory.GetFiles(DataDir, "*.db").OrderBy(Function(x) x, StringComparer.OrdinalIgnoreCase)
            Dim n = Path.GetFileNameWithoutExtension(f)
            If Not n.Equals("master", StringComparison.OrdinalIgnoreCase) Then r.Add(n)
        Next
        Return r
    End Function

    Public Function DbExists(name As String) As Boolean
        Return DbNames().Any(Function(n) n.Equals(name, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>The open database of that name (created when create is set or it is master).</summary>
    Public Function GetDb(name As String, Optional create As Boolean = False) As Database
        SyncLock Dbs
            Dim d As Database = Nothing
            If Dbs.TryGetValue(name, d) Then Return d
            Dim real = DbNames().FirstOrDefault(Function(n) n.Equals(name, StringComparison.OrdinalIgnoreCase))
            If real Is Nothing AndAlso Not create AndAlso Not name.Equals("master", StringComparison.OrdinalIgnoreCase) Then
                Throw New SqlError("Database '" & name & "' does not exist. Make sure that the name is entered correctly.", 911)
            End If
            If real Is Nothing Then real = name
            d = New Database(Path.Combine(DataDir, real & ".db"), real)
            Dbs(name) = d
            Return d
        End SyncLock
    End Function
End Module

''' <summary>One client connection: reads TDS messages and writes the answers.</summary>
Partial Friend Class Session
    Private ReadOnly Cli As TcpClient
    Private ReadOnly Net As Stream
    Public ReadOnly Spid As Integer
    Private Out As New MemoryStream
    Private W As New BinaryWriter(Out)
    Private LastDoneEnd As Long = -1
    Private LoginDb As String = "master"
    ''' <summary>
    ''' The packet size is fixed here, and the size the client asks for in LOGIN7 is never read. SQL
    ''' Server adopts the requested size and reports it in an ENVCHANGE token.
    ''' </summary>
    Private Const PacketSize As Integer = 4096

    Public Sub New(c As TcpClient, spid As Integer)
        Cli = c : Net = c.GetStream() : Me.Spid = spid
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type As Byte, status As Byte
                Dim msg = ReadMessage(type, status)
                If msg Is Nothing Then Exit Do
                If (status And &H8) <> 0 Then ResetSession()
                Select Case type
                    Case &H12 : PreLogin()
                    Case &H10 : Login(msg)
                    Case 1 : Request(Sub() ExecBatch(Encoding.Unicode.GetString(msg, HeadersLen(msg), msg.Length - HeadersLen(msg)), New Dictionary(Of String, Object), False), False)
                    Case 3 : Request(Sub() Rpc(msg), True)
                    Case 14 : Request(Sub() TranManager(msg), False)
                    ' Messages are handled one after another on this thread, so an attention
                    ' message is read only after the previous request has finished. It is
                    ' acknowledged but cancels nothing, whereas SQL Server stops the batch that is
                    ' running.
                    Case 6 : Done(&HFD, &H20, 0, 0)
                    Case Else : ErrorToken("Unsupported TDS packet type " & type, 16) : Done(&HFD, 2, 0, 0)
                End Select
                Flush()
            Loop
        Catch ex As IOException
        Catch ex As ObjectDisposedException
        Catch ex As Exception
            Console.Error.WriteLine("session " & Spid & ": " & ex.ToString())
        Finally
            Try : EndSession() : Catch : End Try
            Cli.Close()
        End Try
    End Sub

    Private Function ReadExact(n As Integer) As Byte()
        Dim b(n - 1) As Byte, got = 0
        While got < n
            Dim k = Net.Read(b, got, n - got)
            If k <= 0 Then Return Nothing
            got += k
        End While
        Return b
    End Function

    Private Function ReadMessage(ByRef type As Byte, ByRef status As Byte) As Byte()
        Dim body As New MemoryStream, first = True
        Do
            Dim h = ReadExact(8)
            If h Is Nothing Then Return Nothing
            If first Then type = h(0) : status = h(1) : first = False
            Dim len = h(2) * 256 + h(3)
            Dim d = ReadExact(len - 8)
            If d Is Nothing Then Return Nothing
            body.Write(d, 0, d.Length)
            If (h(1) And 1) <> 0 Then Exit Do
        Loop
        Return body.ToArray()
    End Function

    Private Sub Flush()
        Dim data = Out.ToArray()
        Out = New MemoryStream : W = New BinaryWriter(Out) : LastDoneEnd = -1
        Dim pos = 0, id As Byte = 1
        Do
            Dim n = Math.Min(PacketSize - 8, data.Length - pos)
            Dim last = pos + n >= data.Length
            Dim h As Byte() = {4, If(last, 1, 0), CByte((n + 8) >> 8), CByte((n + 8) And 255), CByte(Spid >> 8), CByte(Spid And 255), id, 0}
            Net.Write(h, 0, 8)
            Net.Write(data, pos, n)
            pos += n : id = CByte((id + 1) And 255)
            If last Then Exit Do
        Loop
        Net.Flush()
    End Sub

    ''' <summary>
    ''' The ALL_HEADERS block is only skipped, so its transaction descriptor and request count are
    ''' ignored, unlike SQL Server. A length of 1000 or more, or one that does not fit, is taken as
    ''' having no headers at all.
    ''' </summary>
    Private Shared Function HeadersLen(m As Byte()) As Integer
        If m.Length < 4 Then Return 0
        Dim n = BitConverter.ToInt32(m, 0)
        Return If(n >= 4 AndAlso n <= m.Length AndAlso n < 1000, n, 0)
    End Function

    ' ---- login ----
    Private Sub PreLogin()
        Dim data As Byte() = {0, 0, 26, 0, 6, 1, 0, 32, 0, 1, 2, 0, 33, 0, 1, 3, 0, 34, 0, 0, 4, 0, 34, 0, 1, &HFF,
                              15, 0, 7, &HD0, 0, 0, 2, 0, 0}
        W.Write(data)
    End Sub

    Private Sub Login(m As Byte())
        ' Only the database name is read from LOGIN7. User name and password are never checked, so
        ' every login succeeds whenever its database opens, unlike SQL Server, which rejects bad
        ' credentials.
        Dim off = BitConverter.ToUInt16(m, 68), len = BitConverter.ToUInt16(m, 70)
        Dim db = If(len > 0, Encoding.Unicode.GetString(m, off, len * 2), "master")
        Try
            Cur = GetDb(db)
        Catch ex As SqlError
            ErrorToken("Cannot open database """ & db & """ requested by the login. The login failed.", 11, 4060)
            Done(&HFD, 2, 0, 0)
            Return
        End Try
        LoginDb = Cur.Name
        Dim t = TokStart(&HAD)
        W.Write(CByte(1)) : W.Write(New Byte() {&H74, 0, 0, 4})
        ' The product name and version sent back are fixed and do not depend on anything the
        ' client sent.
        BVar("Microsoft SQL Server")
        W.Write(New Byte() {15, 0, 7, &HD0})
        TokEnd(t)
        EnvDb(Cur.Name, "master")
        t = TokStart(&HE3)
        W.Write(New Byte() {7, 5, 9, 4, &HD0, 0, &H34, 0})
        TokEnd(t)
        Done(&HFD, 0, 0, 0)
    End Sub

    Private Sub EnvDb(newDb As String, oldDb As String)
        Dim t = TokStart(&HE3)
        W.Write(CByte(1)) : BVar(newDb) : BVar(oldDb)
        TokEnd(t)
    End Sub

    ''' <summary>Runs a request under its database's gate; errors become ERROR + DONE(error).</summary>
    Private Sub Request(work As Action, isRpc As Boolean)
        Dim db = Cur
        SyncLock db.Gate
            Try
                work()
            Catch ex As Exception
                Dim msg = ex.Message, num = 50000
                ' Any failure that is not a SqlError is reported as number 50000 with class 16,
                ' whatever its cause. In SQL Server, each error carries its own number and
                ' severity.
                If TypeOf ex Is SqlError Then num = CType(ex, SqlError).Number Else If Not TypeOf ex Is ApplicationException Then Console.Error.WriteLine(ex.ToString())
                ErrorToken(msg, 16, num)
                If isRpc Then Done(&HFE, 2, 0, 0) Else Done(&HFD, 2, 0, 0)
                LastDoneEnd = -1
                Return
            End Try
        End SyncLock
        If Out.Length > 0 AndAlso LastDoneEnd = Out.Length Then
            Out.Position = LastDoneEnd - 12
            Dim st = Out.ReadByte()
            Out.Position = LastDoneEnd - 12
            Out.WriteByte(CByte(st And &HFE))
            Out.Position = Out.Length
        ElseIf Not isRpc Then
            Done(&HFD, 0, 0, 0)
        End If
    End Sub

    Private Sub TranManager(m As Byte())
        Dim p = HeadersLen(m), kind = BitConverter.ToUInt16(m, p)
        Select Case kind
            Case 5 : BeginTran()
            Case 7 : CommitTran()
            Case 8 : RollbackTran()
            ' Only begin, commit and rollback requests are served. Other requests, such as save
            ' points, which SQL Server supports, fail here.
            Case Else : Throw New SqlError("Unsupported transaction manager request " & kind)
        End Select
        Done(&HFD, 0, 0, 0)
    End Sub

    ' ---- RPC ----
    Private Sub Rpc(m As Byte())
        Dim r As New BinaryReader(New MemoryStream(m))
        r.BaseStream.Position = HeadersLen(m)
        Dim nl = r.ReadUInt16(), name As String
        If nl = &HFFFF Then
            Dim id = r.ReadUInt16()
            name = If(id = 10, "sp_executesql", "#" & id)
        Else
            name = Encoding.Unicode.GetString(r.ReadBytes(nl * 2))
        End If
        r.ReadUInt16()
        Dim ps As New List(Of KeyValuePair(Of String, Object)), outs As New List(Of String)
        While r.BaseStream.Position < m.Length
            Dim pn = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2))
            Dim st = r.ReadByte()
            Dim v = ReadValue(r)
            ps.Add(New KeyValuePair(Of String, Object)(pn.ToLowerInvariant(), v))
            ' The names of output parameters are collected, but no RETURNVALUE tokens are ever
            ' written. Callers therefore get no output values back, unlike with SQL Server.
            If (st And 1) <> 0 Then outs.Add(pn)
        End While
        Dim ret As Object = 0L
        Dim bare = name.Split("."c).Last().Trim("["c, "]"c)
        If bare.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
            Dim vars As New Dictionary(Of String, Object)
            For i = 2 To ps.Count - 1
                vars(If(ps(i).Key = "", "@p" & (i - 1), ps(i).Key)) = ps(i).Value
            Next
            If ps.Count > 1 AndAlso ps(1).Value IsNot Nothing Then DeclareTypes(CStr(ps(1).Value), vars)
            ExecBatch(CStr(ps(0).Value), vars, True)
        ElseIf name.StartsWith("#") Then
            ' Of the procedure ids, only sp_executesql is mapped. Other system procedures that SQL
            ' Server accepts by id, such as the prepare and cursor procedures, get an error here.
            Throw New SqlError("Unsupported system procedure id " & name.Substring(1))
        Else
            ret = RunProcedure(name, ps, True)
        End If
        Dim t = TokStart(&H79, False)
        W.Write(CInt(If(ret, 0L)))
        Done(&HFE, 0, 0, 0)
    End Sub

    ''' <summary>Reads TYPE_INFO and the value of an RPC parameter, as a SQLite value.</summary>
    Private Function ReadValue(r As BinaryReader) As Object
        Dim t = r.ReadByte()
        Select Case t
            Case &H30 : Return CLng(r.ReadByte())
            Case &H32 : Return CLng(r.ReadByte())
            Case &H34 : Return CLng(r.ReadInt16())
            Case &H38 : Return CLng(r.ReadInt32())
            Case &H7F : Return r.ReadInt64()
            Case &H3B : Return CDbl(r.ReadSingle())
            Case &H3E : Return r.ReadDouble()
            Case &H3A : Return DecodeFixed(&H6F, 4, r.ReadBytes(4))
            Case &H3D : Return DecodeFixed(&H6F, 8, r.ReadBytes(8))
            Case &H3C : Return DecodeFixed(&H6E, 8, r.ReadBytes(8))
            Case &H7A : Return DecodeFixed(&H6E, 4, r.ReadBytes(4))
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24
                r.ReadByte()
                Dim n = r.ReadByte()
                If n = 0 Then Return Nothing
                Return DecodeFixed(t, n, r.ReadBytes(n))
            Case &H6A, &H6C
                r.ReadByte() : r.ReadByte()
                Dim sc = r.ReadByte(), n = r.ReadByte()
                If n = 0 Then Return Nothing
                Dim sign = r.ReadByte(), mag = r.ReadBytes(n - 1)
                Dim v As Decimal = 0
                For i = mag.Length - 1 To 0 Step -1
                    v = v * 256D + mag(i)
                Next
                ' Decimal and numeric parameters are turned into a double. Values with more than
                ' about 15 significant digits therefore lose precision, whereas SQL Server keeps
                ' them exact.
                Return CDbl(If(sign = 0, -1, 1) * v / CDec(Math.Pow(10, sc)))
            Case &H28
                Dim n = r.ReadByte()
                If n = 0 Then Return Nothing
                Dim b = r.ReadBytes(3)
                Return Funcs.DtText(New DateTime(1, 1, 1).AddDays(b(0) + b(1) * 256 + b(2) * 65536))
            Case &H29, &H2A, &H2B
                Dim sc = r.ReadByte(), n = r.ReadByte()
                If n = 0 Then Return Nothing
                Dim b = r.ReadBytes(n)
                Dim tl = If(sc <= 2, 3, If(sc <= 4, 4, 5)), tv As Long = 0
                For i = tl - 1 To 0 Step -1
                    tv = tv * 256 + b(i)
                Next
                Dim d = New DateTime(1900, 1, 1).AddTicks(CLng(tv * Math.Pow(10, 7 - sc)))
                If t <> &H29 Then d = New DateTime(1, 1, 1).AddDays(b(tl) + b(tl + 1) * 256 + b(tl + 2) * 65536).Add(d.TimeOfDay)
                Return Funcs.DtText(d)
            Case &HA5, &HAD, &HA7, &HAF, &HE7, &HEF
                Dim max = r.ReadUInt16()
                If t = &HA7 OrElse t = &HAF OrElse t = &HE7 OrElse t = &HEF Then r.ReadBytes(5)
                Dim b As Byte()
                If max = &HFFFF Then
                    b = ReadPlp(r)
                Else
                    Dim n = r.ReadUInt16()
                    b = If(n = &HFFFF, Nothing, r.ReadBytes(n))
                End If
                If b Is Nothing Then Return Nothing
                If t = &HA5 OrElse t = &HAD Then Return b
                If t = &HE7 OrElse t = &HEF Then Return Encoding.Unicode.GetString(b)
                Return Latin.GetString(b)
            Case &H22, &H23, &H63
                r.ReadInt32()
                If t <> &H22 Then r.ReadBytes(5)
                Dim n = r.ReadInt32()
                If n < 0 Then Return Nothing
                Dim b = r.ReadBytes(n)
                Return If(t = &H22, CObj(b), If(t = &H63, Encoding.Unicode.GetString(b), Latin.GetString(b)))
            Case &HF1
                If r.ReadByte() <> 0 Then Throw New SqlError("XML schema collections are not supported")
                Dim b = ReadPlp(r)
                Return If(b Is Nothing, Nothing, Encoding.Unicode.GetString(b).TrimStart(ChrW(&HFEFF)))
        End Select
        Throw New SqlError("Parameter type 0x" & Hex(t) & " is not supported by the SQL Server stand-in")
    End Function

    Private Shared ReadOnly Latin As Encoding = GetLatin()
    Private Shared Function GetLatin() As Encoding
        Try : Return Encoding.GetEncoding(1252) : Catch : Return Encoding.GetEncoding(28591) : End Try
    End Function

    Private Shared Function ReadPlp(r As BinaryReader) As Byte()
        Dim total = r.ReadUInt64()
        If total = &HFFFFFFFFFFFFFFFFUL Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim n = r.ReadUInt32()
            If n = 0 Then Exit Do
            ms.Write(r.ReadBytes(CInt(n)), 0, CInt(n))
        Loop
        Return ms.ToArray()
    End Function

    Private Shared Function DecodeFixed(t As Byte, n As Integer, b As Byte()) As Object
        Select Case t
            Case &H26
                Select Case n
                    Case 1 : Return CLng(b(0))
                    Case 2 : Return CLng(BitConverter.ToInt16(b, 0))
                    Case 4 : Return CLng(BitConverter.ToInt32(b, 0))
                    Case Else : Return BitConverter.ToInt64(b, 0)
                End Select
            Case &H68 : Return If(b(0) <> 0, 1L, 0L)
            Case &H6D : Return If(n = 4, CDbl(BitConverter.ToSingle(b, 0)), BitConverter.ToDouble(b, 0))
            Case &H6E
                If n = 4 Then Return BitConverter.ToInt32(b, 0) / 10000.0
                Return (CLng(BitConverter.ToInt32(b, 0)) << 32 Or BitConverter.ToUInt32(b, 4)) / 10000.0
            Case &H6F
                If n = 4 Then Return Funcs.DtText(New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(b, 0)).AddMinutes(BitConverter.ToUInt16(b, 2)))
                Return Funcs.DtText(New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(b, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(b, 4) * 10 / 3.0)))
            Case &H24 : Return New Guid(b).ToString().ToUpperInvariant()
        End Select
        Return Nothing
    End Function

    ' ---- tokens ----
    Private Function TokStart(tok As Byte, Optional withLen As Boolean = True) As Long
        W.Write(tok)
        If withLen Then W.Write(CUShort(0))
        Return Out.Position
    End Function
    Private Sub TokEnd(start As Long)
        Dim e = Out.Position
        Out.Position = start - 2
        W.Write(CUShort(e - start))
        Out.Position = e
    End Sub
    Private Sub BVar(s As String)
        s = If(s, "")
        W.Write(CByte(s.Length)) : W.Write(Encoding.Unicode.GetBytes(s))
    End Sub
    Private Sub USVar(s As String)
        s = If(s, "")
        W.Write(CUShort(s.Length)) : W.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    ''' <summary>DONE (FD), DONEPROC (FE) or DONEINPROC (FF).</summary>
    Public Sub Done(tok As Byte, status As Integer, cmd As Integer, count As Long)
        W.Write(tok) : W.Write(CUShort(status)) : W.Write(CUShort(cmd)) : W.Write(count)
        LastDoneEnd = Out.Position
    End Sub

    Public Sub ErrorToken(msg As String, cls As Byte, Optional number As Integer = 50000)
        Dim t = TokStart(&HAA)
        W.Write(number) : W.Write(CByte(1)) : W.Write(cls)
        ' The server name is the machine name. The procedure name is always empty and the line
        ' number is always 1, unlike SQL Server, which reports the real procedure and the real
        ' line within the batch.
        USVar(msg) : BVar(Environment.MachineName) : BVar("") : W.Write(1)
        TokEnd(t)
    End Sub

    ''' <summary>COLMETADATA (+ TABNAME/COLINFO when browse info is asked) and the rows.</summary>
    Public Sub SendResult(cols As List(Of OutCol), rows As List(Of Object()), browse As Boolean)
        W.Write(CByte(&H81)) : W.Write(CUShort(cols.Count))
        For Each c In cols
            W.Write(0)
            W.Write(CUShort(c.Flags))
            Select Case c.Kind
                Case ColKind.Int : W.Write(CByte(&H26)) : W.Write(CByte(c.Size))
                Case ColKind.Bit : W.Write(CByte(&H68)) : W.Write(CByte(1))
                Case ColKind.Float : W.Write(CByte(&H6D)) : W.Write(CByte(8))
                Case ColKind.DateTime : W.Write(CByte(&H6F)) : W.Write(CByte(8))
                Case ColKind.Text
                    W.Write(CByte(&HE7)) : W.Write(CUShort(If(c.Size < 0, &HFFFF, c.Size * 2)))
                    W.Write(New Byte() {9, 4, &HD0, 0, &H34})
                Case ColKind.Binary : W.Write(CByte(&HA5)) : W.Write(CUShort(If(c.Size < 0, &HFFFF, c.Size)))
            End Select
            BVar(c.Name)
        Next
        If browse Then
            Dim tables = cols.Where(Function(c) c.BaseTable IsNot Nothing).Select(Function(c) c.BaseTable.ToLowerInvariant()).Distinct().ToList()
            Dim t = TokStart(&HA4)
            For Each tb In tables
                W.Write(CByte(2)) : USVar("dbo") : USVar(cols.First(Function(c) c.BaseTable IsNot Nothing AndAlso c.BaseTable.ToLowerInvariant() = tb).BaseTable)
            Next
            TokEnd(t)
            t = TokStart(&HA5)
            For i = 0 To cols.Count - 1
                Dim c = cols(i)
                W.Write(CByte(i + 1))
                If c.BaseTable Is Nothing Then
                    W.Write(CByte(0)) : W.Write(CByte(4))
                Else
                    W.Write(CByte(tables.IndexOf(c.BaseTable.ToLowerInvariant()) + 1))
                    Dim diff = c.BaseName IsNot Nothing AndAlso Not c.BaseName.Equals(c.Name, StringComparison.Ordinal)
                    W.Write(CByte(If(c.IsKey, 8, 0) Or If(diff, &H20, 0)))
                    If diff Then BVar(c.BaseName)
                End If
            Next
            TokEnd(t)
        End If
        For Each r In rows
            W.Write(CByte(&HD1))
            For i = 0 To cols.Count - 1
                WriteValue(cols(i), r(i))
            Next
        Next
    End Sub

    Private Sub WriteValue(c As OutCol, v As Object)
        Select Case c.Kind
            Case ColKind.Int, ColKind.Bit, ColKind.Float, ColKind.DateTime
                If v Is Nothing Then W.Write(CByte(0)) : Return
                Select Case c.Kind
                    Case ColKind.Int
                        W.Write(CByte(c.Size))
                        Dim l = CLng(v)
                        Select Case c.Size
                            Case 1 : W.Write(CByte(l And 255))
                            Case 2 : W.Write(CShort(l))
                            Case 4 : W.Write(CInt(l))
                            Case Else : W.Write(l)
                        End Select
                    Case ColKind.Bit : W.Write(CByte(1)) : W.Write(CByte(If(CBool(v), 1, 0)))
                    Case ColKind.Float : W.Write(CByte(8)) : W.Write(CDbl(v))
                    Case ColKind.DateTime
                        Dim d As DateTime = v
                        W.Write(CByte(8))
                        W.Write(CInt((d.Date - New DateTime(1900, 1, 1)).TotalDays))
                        W.Write(CUInt(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3)))
                End Select
            Case Else
                Dim b As Byte() = Nothing
                If v IsNot Nothing Then b = If(c.Kind = ColKind.Text, Encoding.Unicode.GetBytes(CStr(v)), CType(v, Byte()))
                If c.Size >= 0 Then
                    If b Is Nothing Then W.Write(CUShort(&HFFFF)) Else W.Write(CUShort(b.Length)) : W.Write(b)
                ElseIf b Is Nothing Then
                    W.Write(&HFFFFFFFFFFFFFFFFUL)
                Else
                    W.Write(CULng(b.Length))
                    If b.Length > 0 Then W.Write(CUInt(b.Length)) : W.Write(b)
                    W.Write(0UI)
                End If
        End Select
    End Sub
End Class

Friend Enum ColKind
    Int
    Bit
    Float
    DateTime
    Text
    Binary
End Enum

''' <summary>A result column as it goes out in COLMETADATA.</summary>
Friend Class OutCol
    Public Name As String
    Public Kind As ColKind
    Public Size As Integer   ' bytes of an int; characters/bytes of text/binary, -1 = max
    Public Flags As Integer = 1
    Public BaseTable, BaseName As String
    Public IsKey As Boolean
End Class
