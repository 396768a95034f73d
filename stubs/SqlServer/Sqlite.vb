' Stand-in for Microsoft SQL Server for this project: storage layer.
' Each database is one SQLite file, reached through Debian's libsqlite3 by P/Invoke. One shared
' connection per database serialises every session of that database (see Database.Gate).
' Also registers the T-SQL helper functions (tsql_*) and the TSQL collation (case-insensitive,
' blind to trailing spaces, dates compared by value) that the rewritten statements use.
Imports System.Runtime.InteropServices
Imports System.Globalization

Friend Module Native
    Const L As String = "libsqlite3.so.0"
    <UnmanagedFunctionPointer(CallingConvention.Cdecl)> Public Delegate Sub FuncCb(ctx As IntPtr, n As Integer, args As IntPtr)
    <UnmanagedFunctionPointer(CallingConvention.Cdecl)> Public Delegate Function CollCb(p As IntPtr, n1 As Integer, s1 As IntPtr, n2 As Integer, s2 As IntPtr) As Integer
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_open_v2(f As Byte(), ByRef db As IntPtr, flags As Integer, vfs As IntPtr) As Integer
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_close_v2(db As IntPtr) As Integer
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_prepare_v2(db As IntPtr, sql As Byte(), n As Integer, ByRef st As IntPtr, ByRef tail As IntPtr) As Integer
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_step(st As IntPtr) As Integer
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_finalize(st As IntPtr) As Integer
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_errmsg(db As IntPtr) As IntPtr
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_changes(db As IntPtr) As Integer
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_busy_timeout(db As IntPtr, ms As Integer) As Integer
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_bind_parameter_count(st As IntPtr) As Integer
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_bind_parameter_name(st As IntPtr, i As Integer) As IntPtr
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_bind_int64(st As IntPtr, i As Integer, v As Long) As Integer
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_bind_double(st As IntPtr, i As Integer, v As Double) As Integer
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_bind_text(st As IntPtr, i As Integer, v As Byte(), n As Integer, d As IntPtr) As Integer
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_bind_blob(st As IntPtr, i As Integer, v As Byte(), n As Integer, d As IntPtr) As Integer
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_column_count(st As IntPtr) As Integer
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_column_name(st As IntPtr, i As Integer) As IntPtr
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_column_decltype(st As IntPtr, i As Integer) As IntPtr
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_column_table_name(st As IntPtr, i As Integer) As IntPtr
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_column_origin_name(st As IntPtr, i As Integer) As IntPtr
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_column_type(st As IntPtr, i As Integer) As Integer
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_column_int64(st As IntPtr, i As Integer) As Long
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_column_double(st As IntPtr, i As Integer) As Double
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_column_blob(st As IntPtr, i As Integer) As IntPtr
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_column_text(st As IntPtr, i As Integer) As IntPtr
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_column_bytes(st As IntPtr, i As Integer) As Integer
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_create_function_v2(db As IntPtr, name As Byte(), n As Integer, rep As Integer, app As IntPtr, f As FuncCb, s As IntPtr, fin As IntPtr, d As IntPtr) As Integer
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_create_collation_v2(db As IntPtr, name As Byte(), rep As Integer, app As IntPtr, f As CollCb, d As IntPtr) As Integer
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_value_type(v As IntPtr) As Integer
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_value_int64(v As IntPtr) As Long
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_value_double(v As IntPtr) As Double
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_value_text(v As IntPtr) As IntPtr
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_value_blob(v As IntPtr) As IntPtr
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Function sqlite3_value_bytes(v As IntPtr) As Integer
    End Function
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Sub sqlite3_result_int64(c As IntPtr, v As Long)
    End Sub
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Sub sqlite3_result_double(c As IntPtr, v As Double)
    End Sub
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Sub sqlite3_result_null(c As IntPtr)
    End Sub
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Sub sqlite3_result_text(c As IntPtr, v As Byte(), n As Integer, d As IntPtr)
    End Sub
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Sub sqlite3_result_blob(c As IntPtr, v As Byte(), n As Integer, d As IntPtr)
    End Sub
    <DllImport(L, CallingConvention:=CallingConvention.Cdecl)> Public Sub sqlite3_result_error(c As IntPtr, v As Byte(), n As Integer)
    End Sub

    Public ReadOnly Transient As New IntPtr(-1)
    Public Function U8(s As String) As Byte()
        Return Encoding.UTF8.GetBytes(s & ChrW(0))
    End Function
    Public Function Str(p As IntPtr, Optional n As Integer = -1) As String
        If p = IntPtr.Zero Then Return Nothing
        If n < 0 Then
            n = 0
            While Marshal.ReadByte(p, n) <> 0 : n += 1 : End While
        End If
        Dim b(n - 1) As Byte
        Marshal.Copy(p, b, 0, n)
        Return Encoding.UTF8.GetString(b)
    End Function
End Module

''' <summary>A result column as SQLite describes it.</summary>
Friend Class ColInfo
    Public Name, DeclType, Table, Origin As String
End Class

''' <summary>One SQLite connection (one database file), with the T-SQL helper functions.</summary>
Friend Class SqliteDb
    Public H As IntPtr
    Public Name As String
    Private Shared Keep As New List(Of Object)
    Public Shared ReadOnly Debug As Boolean = Environment.GetEnvironmentVariable("SQLSERVER_STANDIN_DEBUG") = "1"

    Public Sub New(path As String, name As String)
        Me.Name = name
        If sqlite3_open_v2(U8(path), H, 6, IntPtr.Zero) <> 0 Then Throw New Exception("Cannot open database file " & path)
        sqlite3_busy_timeout(H, 10000)
        Dim cc As CollCb = AddressOf Collate
        Keep.Add(cc)
        sqlite3_create_collation_v2(H, U8("TSQL"), 1, IntPtr.Zero, cc, IntPtr.Zero)
        For Each f In Funcs.Names
            Dim fname = f
            Dim cb As FuncCb = Sub(ctx, n, args) CallFunc(fname, ctx, n, args)
            Keep.Add(cb)
            Dim flags = If(fname = "tsql_getdate" OrElse fname = "getutcdate" OrElse fname = "newid", 1, &H801)
            sqlite3_create_function_v2(H, U8(fname), -1, flags, IntPtr.Zero, cb, IntPtr.Zero, IntPtr.Zero, IntPtr.Zero)
        Next
    End Sub

    Private Shared Function Collate(p As IntPtr, n1 As Integer, s1 As IntPtr, n2 As Integer, s2 As IntPtr) As Integer
        Return Funcs.CompareText(Str(s1, n1), Str(s2, n2))
    End Function

    Private Shared Sub CallFunc(name As String, ctx As IntPtr, n As Integer, args As IntPtr)
        Try
            Dim a(n - 1) As Object
            For i = 0 To n - 1
                Dim v = Marshal.ReadIntPtr(args, i * IntPtr.Size)
                Select Case sqlite3_value_type(v)
                    Case 1 : a(i) = sqlite3_value_int64(v)
                    Case 2 : a(i) = sqlite3_value_double(v)
                    Case 3 : Dim p = sqlite3_value_text(v) : a(i) = Str(p, sqlite3_value_bytes(v))
                    Case 4
                        Dim p = sqlite3_value_blob(v), len = sqlite3_value_bytes(v)
                        Dim b(len - 1) As Byte
                        If len > 0 Then Marshal.Copy(p, b, 0, len)
                        a(i) = b
                    Case Else : a(i) = Nothing
                End Select
            Next
            Dim r = Funcs.Invoke(name, a)
            If r Is Nothing Then
                sqlite3_result_null(ctx)
            ElseIf TypeOf r Is Long OrElse TypeOf r Is Integer OrElse TypeOf r Is Boolean Then
                sqlite3_result_int64(ctx, CLng(r))
            ElseIf TypeOf r Is Double Then
                sqlite3_result_double(ctx, r)
            ElseIf TypeOf r Is Byte() Then
                Dim b As Byte() = r
                sqlite3_result_blob(ctx, b, b.Length, Transient)
            Else
                Dim b = Encoding.UTF8.GetBytes(CStr(r))
                sqlite3_result_text(ctx, b, b.Length, Transient)
            End If
        Catch ex As Exception
            Dim b = Encoding.UTF8.GetBytes(ex.Message)
            sqlite3_result_error(ctx, b, b.Length)
        End Try
    End Sub

    ''' <summary>SQLite's last error, worded as SQL Server words it where the program may show it.</summary>
    Public Function ErrMsg() As String
        Dim m = Str(sqlite3_errmsg(H)), i = m.IndexOf(": ")
        Dim arg = If(i > 0, m.Substring(i + 2), "")
        If m.StartsWith("table ") AndAlso m.EndsWith(" already exists") Then Return "There is already an object named '" & m.Substring(6, m.Length - 21).Trim(Chr(34)) & "' in the database."
        If m.StartsWith("no such table") Then Return "Invalid object name '" & arg.Replace("main.", "") & "'."
        If m.StartsWith("no such column") Then Return "Invalid column name '" & arg.Split("."c).Last() & "'."
        ' Every UNIQUE failure is reported as a PRIMARY KEY violation named PK_ plus the table.
        ' SQL Server names the constraint that actually failed, and words a unique-key failure as
        ' "Violation of UNIQUE KEY constraint".
        If m.StartsWith("UNIQUE constraint failed") Then
            Dim t = arg.Split("."c)(0)
            Return "Violation of PRIMARY KEY constraint 'PK_" & t & "'. Cannot insert duplicate key in object 'dbo." & t & "'."
        End If
        If m.StartsWith("NOT NULL constraint failed") Then
            Dim p = arg.Split("."c)
            Return "Cannot insert the value NULL into column '" & p.Last() & "', table '" & Name & ".dbo." & p(0) & "'; column does not allow nulls. INSERT fails."
        End If
        Return m
    End Function

    ''' <summary>Runs one statement. Rows go to onRow (may be Nothing); returns the changes count.</summary>
    Public Function Run(sql As String, vars As Dictionary(Of String, Object), Optional cols As List(Of ColInfo) = Nothing, Optional rows As List(Of Object()) = Nothing) As Integer
        Dim st As IntPtr, tail As IntPtr
        Dim b = U8(sql)
        If Debug Then Console.Error.WriteLine("[" & Name & "] " & sql)
        If sqlite3_prepare_v2(H, b, b.Length, st, tail) <> 0 Then Throw New SqlError(ErrMsg())
        If st = IntPtr.Zero Then Return 0
        Try
            For i = 1 To sqlite3_bind_parameter_count(st)
                Dim pn = Str(sqlite3_bind_parameter_name(st, i))
                Dim v As Object = Nothing
                If pn IsNot Nothing AndAlso vars IsNot Nothing Then vars.TryGetValue(pn.ToLowerInvariant(), v)
                Bind(st, i, v)
            Next
            Dim nc = sqlite3_column_count(st)
            If cols IsNot Nothing Then
                For i = 0 To nc - 1
                    cols.Add(New ColInfo With {.Name = Str(sqlite3_column_name(st, i)), .DeclType = Str(sqlite3_column_decltype(st, i)),
                             .Table = Str(sqlite3_column_table_name(st, i)), .Origin = Str(sqlite3_column_origin_name(st, i))})
                Next
            End If
            Do
                Dim rc = sqlite3_step(st)
                If rc = 101 Then Exit Do
                If rc <> 100 Then Throw New SqlError(ErrMsg())
                If rows Is Nothing Then Continue Do
                Dim r(nc - 1) As Object
                For i = 0 To nc - 1
                    Select Case sqlite3_column_type(st, i)
                        Case 1 : r(i) = sqlite3_column_int64(st, i)
                        Case 2 : r(i) = sqlite3_column_double(st, i)
                        Case 3 : Dim p = sqlite3_column_text(st, i) : r(i) = Str(p, sqlite3_column_bytes(st, i))
                        Case 4
                            Dim p = sqlite3_column_blob(st, i), len = sqlite3_column_bytes(st, i)
                            Dim bb(len - 1) As Byte
                            If len > 0 Then Marshal.Copy(p, bb, 0, len)
                            r(i) = bb
                    End Select
                Next
                rows.Add(r)
            Loop
            Return sqlite3_changes(H)
        Finally
            sqlite3_finalize(st)
        End Try
    End Function

    Private Shared Sub Bind(st As IntPtr, i As Integer, v As Object)
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return
        If TypeOf v Is Boolean Then v = If(CBool(v), 1L, 0L)
        If TypeOf v Is DateTime Then v = Funcs.DtText(v)
        Select Case Type.GetTypeCode(v.GetType())
            Case TypeCode.Int16, TypeCode.Int32, TypeCode.Int64, TypeCode.Byte, TypeCode.SByte, TypeCode.UInt16, TypeCode.UInt32
                sqlite3_bind_int64(st, i, CLng(v))
            Case TypeCode.Double, TypeCode.Single, TypeCode.Decimal, TypeCode.UInt64
                sqlite3_bind_double(st, i, CDbl(v))
            Case Else
                If TypeOf v Is Byte() Then
                    Dim b As Byte() = v
                    sqlite3_bind_blob(st, i, b, b.Length, Transient)
                Else
                    Dim b = Encoding.UTF8.GetBytes(v.ToString())
                    sqlite3_bind_text(st, i, b, b.Length, Transient)
                End If
        End Select
    End Sub

    ''' <summary>First column of the first row, or Nothing.</summary>
    Public Function Scalar(sql As String, Optional vars As Dictionary(Of String, Object) = Nothing) As Object
        Dim rows As New List(Of Object())
        Run(sql, vars, Nothing, rows)
        If rows.Count = 0 OrElse rows(0).Length = 0 Then Return Nothing
        Return rows(0)(0)
    End Function

    Public Sub Exec(sql As String)
        Run(sql, Nothing)
    End Sub
End Class

''' <summary>An error that goes back to the client as an ERROR token.</summary>
Friend Class SqlError
    Inherits Exception
    Public Number As Integer
    Public Sub New(msg As String, Optional number As Integer = 50000)
        MyBase.New(msg)
        Me.Number = number
    End Sub
End Class

''' <summary>The T-SQL built-in functions that SQLite lacks, and the value conversions.</summary>
Friend Module Funcs
    Public ReadOnly Names As String() = {"tsql_add", "tsql_getdate", "tsql_datediff", "tsql_dateadd", "tsql_datepart", "tsql_convert", "tsql_len",
        "tsql_typename", "tsql_typelen", "tsql_dt", "quotename", "charindex", "tsql_left", "tsql_right", "floor", "ceiling", "power", "sqrt", "year", "month", "day", "space", "replicate",
        "str", "isnumeric", "newid", "getutcdate", "reverse", "stuff", "patindex", "ltrim", "rtrim", "eomonth", "difference"}
    Public ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private ReadOnly DtFormats As String() = {"yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd", "yyyy/MM/dd", "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "yyyy/MM/dd HH:mm:ss.FFFFFFF",
        "yyyyMMdd", "yyyy-MM-dd HH:mm", "yyyy/MM/dd HH:mm", "yyyyMMdd HH:mm:ss.FFFFFFF", "MM/dd/yyyy", "MM/dd/yyyy HH:mm:ss.FFFFFFF", "M/d/yyyy", "M/d/yyyy h:mm:ss tt",
        "yyyy-M-d", "yyyy-M-d H:mm:ss.FFFFFFF", "dd MMM yyyy", "MMM dd yyyy", "MMM d yyyy h:mmtt", "MMM dd yyyy hh:mmtt", "HH:mm:ss", "HH:mm"}

    ''' <summary>A DateTime rounded to 1/300 s, as stored: yyyy-MM-dd HH:mm:ss.fff.</summary>
    Public Function DtText(d As DateTime) As String
        Return RoundDt(d).ToString("yyyy-MM-dd HH:mm:ss.fff", Inv)
    End Function
    Public Function RoundDt(d As DateTime) As DateTime
        Dim ticks = Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3)
        Return d.Date.AddMilliseconds(Math.Round(ticks * 10 / 3))
    End Function
    Public Function TryDt(s As String, ByRef d As DateTime) As Boolean
        If s Is Nothing OrElse s.Length < 5 OrElse s.Length > 30 OrElse Not (Char.IsDigit(s(0)) OrElse Char.IsLetter(s(0))) Then Return False
        Return DateTime.TryParseExact(s.Trim(), DtFormats, Inv, DateTimeStyles.AllowWhiteSpaces, d)
    End Function
    Public Function ToDt(v As Object) As DateTime?
        If v Is Nothing Then Return Nothing
        If TypeOf v Is DateTime Then Return v
        If TypeOf v Is Long OrElse TypeOf v Is Double Then Return New DateTime(1900, 1, 1).AddDays(CDbl(v))
        Dim d As DateTime
        If TryDt(CStr(v), d) Then Return d
        Throw New SqlError("Conversion failed when converting date and/or time from character string.", 241)
    End Function
    Public Function IsDtText(s As String) As Boolean
        Return s.Length = 23 AndAlso s(4) = "-"c AndAlso s(10) = " "c AndAlso s(19) = "."c AndAlso Char.IsDigit(s(0))
    End Function

    ''' <summary>The TSQL collation: case-insensitive, trailing spaces ignored, dates by value.</summary>
    Public Function CompareText(a As String, b As String) As Integer
        a = a.TrimEnd(" "c) : b = b.TrimEnd(" "c)
        Dim da, db As DateTime
        If a.Length > 0 AndAlso b.Length > 0 AndAlso Char.IsDigit(a(0)) AndAlso Char.IsDigit(b(0)) AndAlso (a.Length <> b.Length OrElse a.Length >= 8) Then
            If TryDt(a, da) AndAlso TryDt(b, db) Then Return da.CompareTo(db)
        End If
        Return String.Compare(a, b, StringComparison.OrdinalIgnoreCase)
    End Function

    Private Function Num(v As Object) As Object
        If v Is Nothing OrElse TypeOf v Is Long OrElse TypeOf v Is Double Then Return v
        If TypeOf v Is Byte() Then Return 0L
        Dim s = CStr(v).Trim(), l As Long, d As Double
        If Long.TryParse(s, NumberStyles.AllowLeadingSign, Inv, l) Then Return l
        If Double.TryParse(s, NumberStyles.Float, Inv, d) Then Return d
        If s = "" Then Return 0L
        Throw New SqlError("Conversion failed when converting the varchar value '" & s & "' to data type int.", 245)
    End Function
    Private Function S(v As Object) As String
        If v Is Nothing Then Return Nothing
        If TypeOf v Is Double Then Return FmtDbl(v)
        If TypeOf v Is Byte() Then Return Encoding.UTF8.GetString(v)
        Return CStr(v)
    End Function
    Public Function FmtDbl(d As Double) As String
        Return d.ToString("R", Inv)
    End Function
    Private Function Part(p As Object) As String
        Select Case LCase(CStr(p))
            Case "yy", "yyyy", "year" : Return "y"
            Case "qq", "q", "quarter" : Return "q"
            Case "mm", "m", "month" : Return "m"
            Case "dd", "d", "day", "dy", "y", "dayofyear" : Return "d"
            Case "wk", "ww", "week" : Return "w"
            Case "dw", "weekday" : Return "dw"
            Case "hh", "hour" : Return "h"
            Case "mi", "n", "minute" : Return "n"
            Case "ss", "s", "second" : Return "s"
            Case "ms", "millisecond" : Return "ms"
        End Select
        Throw New SqlError("'" & p & "' is not a recognized datepart option.", 155)
    End Function

    Public Function Invoke(name As String, a As Object()) As Object
        Select Case name
            Case "tsql_add"
                If a(0) Is Nothing OrElse a(1) Is Nothing Then Return Nothing
                Dim x = a(0), y = a(1)
                If TypeOf x Is String AndAlso TypeOf y Is String Then Return CStr(x) & CStr(y)
                If TypeOf x Is String AndAlso IsDtText(x) Then Return DtText(ToDt(x).Value.AddDays(CDbl(Num(y))))
                If TypeOf x Is Byte() AndAlso TypeOf y Is Byte() Then Return CType(x, Byte()).Concat(CType(y, Byte())).ToArray()
                x = Num(x) : y = Num(y)
                If TypeOf x Is Long AndAlso TypeOf y Is Long Then Return CLng(x) + CLng(y)
                Return CDbl(x) + CDbl(y)
            Case "tsql_getdate" : Return DtText(DateTime.Now)
            Case "getutcdate" : Return DtText(DateTime.UtcNow)
            Case "tsql_dt"
                If a(0) Is Nothing Then Return Nothing
                Return DtText(ToDt(a(0)).Value)
            Case "tsql_datediff"
                If a(1) Is Nothing OrElse a(2) Is Nothing Then Return Nothing
                Dim d1 = ToDt(a(1)).Value, d2 = ToDt(a(2)).Value
                Select Case Part(a(0))
                    Case "y" : Return CLng(d2.Year - d1.Year)
                    Case "q" : Return CLng((d2.Year * 4 + (d2.Month - 1) \ 3) - (d1.Year * 4 + (d1.Month - 1) \ 3))
                    Case "m" : Return CLng(d2.Year * 12 + d2.Month - d1.Year * 12 - d1.Month)
                    Case "d" : Return CLng((d2.Date - d1.Date).TotalDays)
                    Case "w" : Return CLng(Math.Floor((d2.Date.AddDays(-d2.DayOfWeek) - d1.Date.AddDays(-d1.DayOfWeek)).TotalDays / 7))
                    Case "h" : Return CLng(Math.Floor((d2 - d1.Date).TotalHours) - Math.Floor((d1 - d1.Date).TotalHours))
                    Case "n" : Return CLng((New DateTime(d2.Ticks - d2.Ticks Mod 600000000L) - New DateTime(d1.Ticks - d1.Ticks Mod 600000000L)).TotalMinutes)
                    Case "s" : Return CLng((New DateTime(d2.Ticks - d2.Ticks Mod 10000000L) - New DateTime(d1.Ticks - d1.Ticks Mod 10000000L)).TotalSeconds)
                    ' A "dw" part lands here and yields milliseconds, whereas SQL Server's
                    ' DATEDIFF with weekday counts day boundaries, as with day.
                    Case Else : Return CLng((d2 - d1).TotalMilliseconds)
                End Select
            Case "tsql_dateadd"
                If a(1) Is Nothing OrElse a(2) Is Nothing Then Return Nothing
                Dim n = CDbl(Num(a(1))), d = ToDt(a(2)).Value
                Select Case Part(a(0))
                    Case "y" : d = d.AddYears(CInt(Fix(n)))
                    Case "q" : d = d.AddMonths(CInt(Fix(n)) * 3)
                    Case "m" : d = d.AddMonths(CInt(Fix(n)))
                    Case "d", "dw" : d = d.AddDays(Fix(n))
                    Case "w" : d = d.AddDays(Fix(n) * 7)
                    Case "h" : d = d.AddHours(Fix(n))
                    Case "n" : d = d.AddMinutes(Fix(n))
                    Case "s" : d = d.AddSeconds(Fix(n))
                    Case Else : d = d.AddMilliseconds(Fix(n))
                End Select
                Return DtText(d)
            Case "tsql_datepart", "year", "month", "day"
                Dim p As Object = If(name = "tsql_datepart", a(0), name)
                Dim v = If(name = "tsql_datepart", a(1), a(0))
                If v Is Nothing Then Return Nothing
                Dim d = ToDt(v).Value
                Select Case Part(p)
                    Case "y" : Return CLng(d.Year)
                    Case "q" : Return CLng((d.Month - 1) \ 3 + 1)
                    Case "m" : Return CLng(d.Month)
                    Case "d" : Return CLng(If(LCase(p) = "dy" OrElse LCase(p) = "y" OrElse LCase(p) = "dayofyear", d.DayOfYear, d.Day))
                    Case "w" : Return CLng(Inv.Calendar.GetWeekOfYear(d, CalendarWeekRule.FirstDay, DayOfWeek.Sunday))
                    Case "dw" : Return CLng(d.DayOfWeek) + 1
                    Case "h" : Return CLng(d.Hour)
                    Case "n" : Return CLng(d.Minute)
                    Case "s" : Return CLng(d.Second)
                    Case Else : Return CLng(d.Millisecond)
                End Select
            Case "tsql_convert" : Return Convert(CStr(a(0)), a(1), If(a.Length > 2, a(2), Nothing))
            Case "tsql_len"
                If a(0) Is Nothing Then Return Nothing
                Return CLng(S(a(0)).TrimEnd(" "c).Length)
            Case "tsql_typename" : Return TypeBase(a(0))
            Case "tsql_typelen"
                Dim t = TypeBase(a(0)), n = TypeLen(a(0))
                If Not t.Contains("char") AndAlso Not t.Contains("binary") AndAlso t <> "text" AndAlso t <> "ntext" Then Return Nothing
                Return If(n = 0, If(t.Contains("char") OrElse t.Contains("binary"), 1L, 2147483647L), CLng(n))
            ' The optional quote-character argument is ignored, and input of any length is quoted.
            ' SQL Server returns NULL for input longer than 128 characters.
            Case "quotename"
                If a(0) Is Nothing Then Return Nothing
                Return "[" & S(a(0)).Replace("]", "]]") & "]"
            Case "charindex"
                If a(0) Is Nothing OrElse a(1) Is Nothing Then Return Nothing
                Dim start = If(a.Length > 2 AndAlso a(2) IsNot Nothing, Math.Max(CInt(Num(a(2))) - 1, 0), 0)
                Dim s1 = S(a(1))
                If start > s1.Length Then Return 0L
                Return CLng(s1.IndexOf(S(a(0)), start, StringComparison.OrdinalIgnoreCase) + 1)
            ' A negative length clamps to an empty result here, while SQL Server raises "Invalid
            ' length parameter passed to the left function".
            Case "tsql_left", "tsql_right"
                If a(0) Is Nothing OrElse a(1) Is Nothing Then Return Nothing
                Dim s1 = S(a(0)), n = Math.Max(0, Math.Min(CInt(Num(a(1))), s1.Length))
                Return If(name = "tsql_left", s1.Substring(0, n), s1.Substring(s1.Length - n))
            ' The result is always a double. SQL Server returns the type of the first argument, so
            ' POWER(2, -1) gives 0 there and 0.5 here.
            Case "power", "sqrt"
                If a(0) Is Nothing OrElse (name = "power" AndAlso a(1) Is Nothing) Then Return Nothing
                Return If(name = "power", Math.Pow(CDbl(Num(a(0))), CDbl(Num(a(1)))), Math.Sqrt(CDbl(Num(a(0)))))
            Case "floor", "ceiling"
                If a(0) Is Nothing Then Return Nothing
                Dim x = Num(a(0))
                If TypeOf x Is Long Then Return x
                Return If(name = "floor", Math.Floor(CDbl(x)), Math.Ceiling(CDbl(x)))
            Case "ltrim" : Return If(a(0) Is Nothing, Nothing, S(a(0)).TrimStart(" "c))
            Case "rtrim" : Return If(a(0) Is Nothing, Nothing, S(a(0)).TrimEnd(" "c))
            ' A negative count gives an empty string here and in replicate below; SQL Server's
            ' SPACE and REPLICATE return NULL for it.
            Case "space" : Return If(a(0) Is Nothing, Nothing, New String(" "c, Math.Max(0, CInt(Num(a(0))))))
            Case "replicate"
                If a(0) Is Nothing OrElse a(1) Is Nothing Then Return Nothing
                Return String.Concat(Enumerable.Repeat(S(a(0)), Math.Max(0, CInt(Num(a(1))))))
            Case "reverse" : Return If(a(0) Is Nothing, Nothing, StrReverse(S(a(0))))
            Case "stuff"
                If a(0) Is Nothing Then Return Nothing
                Dim s1 = S(a(0)), st = CInt(Num(a(1))) - 1, ln = CInt(Num(a(2)))
                If st < 0 OrElse st > s1.Length Then Return Nothing
                Return s1.Substring(0, st) & S(a(3)) & s1.Substring(Math.Min(s1.Length, st + ln))
            ' Only surrounding % signs are stripped and the rest is searched literally, so _ and
            ' [...] are not wildcards. A pattern without a leading % still matches anywhere,
            ' unlike SQL Server, where it must match at the start.
            Case "patindex"
                If a(0) Is Nothing OrElse a(1) Is Nothing Then Return Nothing
                Dim pat = S(a(0)).Trim("%"c)
                Return CLng(S(a(1)).IndexOf(pat, StringComparison.OrdinalIgnoreCase) + 1)
            ' A number wider than the length comes back longer than requested, while SQL Server's
            ' STR returns asterisks of that length.
            Case "str"
                If a(0) Is Nothing Then Return Nothing
                Dim ln = If(a.Length > 1, CInt(Num(a(1))), 10), dec = If(a.Length > 2, CInt(Num(a(2))), 0)
                Return CDbl(Num(a(0))).ToString("F" & dec, Inv).PadLeft(ln)
            ' Only invariant float syntax counts, so "$" gives 0 here but 1 in SQL Server, which
            ' accepts currency symbols.
            Case "isnumeric"
                If a(0) Is Nothing Then Return 0L
                Dim d As Double
                Return If(TypeOf a(0) Is Long OrElse TypeOf a(0) Is Double OrElse Double.TryParse(S(a(0)), NumberStyles.Float, Inv, d), 1L, 0L)
            Case "newid" : Return Guid.NewGuid().ToString().ToUpperInvariant()
            ' The optional month offset is ignored, and the result keeps a midnight time, where
            ' SQL Server returns a date. A NULL input fails on .Value here instead of giving NULL.
            Case "eomonth"
                Dim d = ToDt(a(0)).Value
                Return DtText(New DateTime(d.Year, d.Month, 1).AddMonths(1).AddDays(-1))
            ' Always 0 in this stub; SQL Server's DIFFERENCE returns 0 to 4 from comparing SOUNDEX
            ' codes.
            Case "difference" : Return 0L
        End Select
        Throw New SqlError("'" & name & "' is not a recognized built-in function name.", 195)
    End Function

    Public Function TypeBase(decl As Object) As String
        Dim t = LCase(CStr(If(decl, ""))).Trim()
        Dim i = t.IndexOfAny({"("c, " "c})
        If i >= 0 Then t = t.Substring(0, i)
        Return t.Replace("_identity", "")
    End Function
    Public Function TypeLen(decl As Object) As Integer
        Dim t = CStr(If(decl, "")), i = t.IndexOf("("c)
        If i < 0 Then Return 0
        Dim n = Val(t.Substring(i + 1))
        Return If(n < 0, -1, CInt(n))
    End Function

    ''' <summary>CONVERT / CAST to a T-SQL type (with a date style for character targets).</summary>
    Public Function Convert(type As String, v As Object, style As Object) As Object
        If v Is Nothing Then Return Nothing
        Dim t = TypeBase(type), n = TypeLen(type)
        Select Case t
            Case "int", "bigint", "smallint", "tinyint", "bit"
                ' A string such as '1.5' parses as a Double and is truncated to 1, while SQL
                ' Server rejects a varchar with a decimal point with error 245.
                Dim x = Num(If(TypeOf v Is String AndAlso IsDtText(v), (ToDt(v).Value - New DateTime(1900, 1, 1)).TotalDays, v))
                If t = "bit" Then Return If(CDbl(x) <> 0, 1L, 0L)
                Return If(TypeOf x Is Double, CLng(Fix(CDbl(x))), x)
            ' Money and smallmoney stay unrounded doubles, whereas SQL Server keeps four decimal
            ' places, so 1.23456 becomes 1.2346 there.
            Case "float", "real", "money", "smallmoney"
                Return CDbl(Num(v))
            Case "decimal", "numeric"
                Dim sc = 0, i = type.IndexOf(","c)
                If i > 0 Then sc = CInt(Val(type.Substring(i + 1)))
                Return Math.Round(CDbl(Num(v)), sc, MidpointRounding.AwayFromZero)
            Case "datetime", "smalldatetime", "date", "datetime2", "time"
                Dim d = ToDt(v).Value
                If t = "date" Then d = d.Date
                If t = "smalldatetime" Then d = New DateTime(d.Ticks - d.Ticks Mod 600000000L)
                Return DtText(d)
            Case "varbinary", "binary", "image"
                If TypeOf v Is Byte() Then Return v
                Return Encoding.UTF8.GetBytes(S(v))
            Case Else
                Dim s1 As String
                If TypeOf v Is String AndAlso IsDtText(v) AndAlso style IsNot Nothing Then
                    Dim d = ToDt(v).Value
                    Select Case CInt(Num(style))
                        Case 1 : s1 = d.ToString("MM/dd/yy", Inv)
                        Case 101 : s1 = d.ToString("MM/dd/yyyy", Inv)
                        Case 3 : s1 = d.ToString("dd/MM/yy", Inv)
                        Case 103 : s1 = d.ToString("dd/MM/yyyy", Inv)
                        Case 104 : s1 = d.ToString("dd.MM.yyyy", Inv)
                        Case 105 : s1 = d.ToString("dd-MM-yyyy", Inv)
                        Case 106 : s1 = d.ToString("dd MMM yyyy", Inv)
                        Case 108 : s1 = d.ToString("HH:mm:ss", Inv)
                        Case 11 : s1 = d.ToString("yy/MM/dd", Inv)
                        Case 111 : s1 = d.ToString("yyyy/MM/dd", Inv)
                        Case 112 : s1 = d.ToString("yyyyMMdd", Inv)
                        Case 120, 20 : s1 = d.ToString("yyyy-MM-dd HH:mm:ss", Inv)
                        Case 121, 21, 25 : s1 = d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv)
                        Case 23 : s1 = d.ToString("yyyy-MM-dd", Inv)
                        Case 126 : s1 = d.ToString("yyyy-MM-ddTHH:mm:ss.fff", Inv)
                        ' SQL Server's default style pads a one-digit day and hour with a space,
                        ' as in "Jan  1 2000  9:05AM". This format gives single spaces, as does
                        ' the no-style branch below.
                        Case Else : s1 = d.ToString("MMM d yyyy h:mmtt", Inv)
                    End Select
                ElseIf TypeOf v Is String AndAlso IsDtText(v) Then
                    s1 = ToDt(v).Value.ToString("MMM d yyyy h:mmtt", Inv)
                Else
                    s1 = S(v)
                End If
                ' With no length given, n is 0 and nothing is cut. SQL Server uses a length of 30
                ' for CAST and CONVERT to a character type without one.
                If n > 0 AndAlso s1.Length > n Then s1 = s1.Substring(0, n)
                Return s1
        End Select
    End Function
End Module
