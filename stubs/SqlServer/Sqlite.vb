' Stands in for Microsoft SQL Server (TDS over SQLite): the calls into SQLite. They go straight to the
' system's libsqlite3 (the library Mono.Data.Sqlite wraps), because Mono.Data.Sqlite converts each value
' by the column's declared type (decimals through Double, text in an int column to 0), while the TDS side
' needs each value as SQLite stored it.
Imports System.Runtime.InteropServices
Imports System.Text

Friend Class SqliteDb
    Implements IDisposable

    <UnmanagedFunctionPointer(CallingConvention.Cdecl)>
    Private Delegate Sub NativeFunction(ctx As IntPtr, argc As Integer, argv As IntPtr)

    <UnmanagedFunctionPointer(CallingConvention.Cdecl)>
    Private Delegate Function NativeCompare(app As IntPtr, length1 As Integer, text1 As IntPtr, length2 As Integer, text2 As IntPtr) As Integer

    Private Const SqliteLibrary As String = "sqlite3"
    Private Shared ReadOnly Transient As New IntPtr(-1)
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_open_v2(name As Byte(), ByRef db As IntPtr, flags As Integer, vfs As IntPtr) As Integer
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_close_v2(db As IntPtr) As Integer
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_busy_timeout(db As IntPtr, ms As Integer) As Integer
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_errmsg16(db As IntPtr) As IntPtr
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_changes(db As IntPtr) As Integer
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_libversion() As IntPtr
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_prepare16_v2(db As IntPtr, <MarshalAs(UnmanagedType.LPWStr)> sql As String, bytes As Integer, ByRef stmt As IntPtr, ByRef tail As IntPtr) As Integer
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_finalize(stmt As IntPtr) As Integer
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_step(stmt As IntPtr) As Integer
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_bind_parameter_count(stmt As IntPtr) As Integer
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_bind_parameter_name(stmt As IntPtr, i As Integer) As IntPtr
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_bind_null(stmt As IntPtr, i As Integer) As Integer
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_bind_int64(stmt As IntPtr, i As Integer, v As Long) As Integer
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_bind_double(stmt As IntPtr, i As Integer, v As Double) As Integer
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_bind_text16(stmt As IntPtr, i As Integer, <MarshalAs(UnmanagedType.LPWStr)> v As String, bytes As Integer, free As IntPtr) As Integer
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_bind_blob(stmt As IntPtr, i As Integer, v As Byte(), bytes As Integer, free As IntPtr) As Integer
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_column_count(stmt As IntPtr) As Integer
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_column_name16(stmt As IntPtr, i As Integer) As IntPtr
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_column_decltype16(stmt As IntPtr, i As Integer) As IntPtr
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_column_value(stmt As IntPtr, i As Integer) As IntPtr
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_value_type(v As IntPtr) As Integer
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_value_int64(v As IntPtr) As Long
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_value_double(v As IntPtr) As Double
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_value_text16(v As IntPtr) As IntPtr
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_value_bytes16(v As IntPtr) As Integer
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_value_blob(v As IntPtr) As IntPtr
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_value_bytes(v As IntPtr) As Integer
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_create_function16(db As IntPtr, <MarshalAs(UnmanagedType.LPWStr)> name As String, args As Integer, textRep As Integer, app As IntPtr, f As NativeFunction, [step] As IntPtr, final As IntPtr) As Integer
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Function sqlite3_create_collation16(db As IntPtr, <MarshalAs(UnmanagedType.LPWStr)> name As String, textRep As Integer, app As IntPtr, f As NativeCompare) As Integer
    End Function
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Sub sqlite3_result_null(ctx As IntPtr)
    End Sub
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Sub sqlite3_result_int64(ctx As IntPtr, v As Long)
    End Sub
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Sub sqlite3_result_text16(ctx As IntPtr, <MarshalAs(UnmanagedType.LPWStr)> v As String, bytes As Integer, free As IntPtr)
    End Sub
    <DllImport(SqliteLibrary, CallingConvention:=CallingConvention.Cdecl)> Private Shared Sub sqlite3_result_error16(ctx As IntPtr, <MarshalAs(UnmanagedType.LPWStr)> v As String, bytes As Integer)
    End Sub

    ''' <summary>One statement's outcome: the columns (name, declared type) and rows it gave, or the rows it changed.</summary>
    Friend Class Result
        Public Names As New List(Of String), Types As New List(Of String), Rows As New List(Of Object()), Changes As Integer
    End Class

    ''' <summary>NOCASE as SQL Server compares strings: any letter's case and trailing spaces do not count.</summary>
    Private Shared ReadOnly NoCase As NativeCompare =
        Function(app, length1, text1, length2, text2) String.Compare(Utf8(text1, length1).TrimEnd(" "c), Utf8(text2, length2).TrimEnd(" "c), StringComparison.OrdinalIgnoreCase)

    Private Shared Function Utf8(p As IntPtr, length As Integer) As String
        Dim b(length - 1) As Byte
        Marshal.Copy(p, b, 0, length)
        Return Encoding.UTF8.GetString(b)
    End Function

    Private Handle As IntPtr
    Private ReadOnly Functions As New List(Of NativeFunction)
    Public ReadOnly Path As String

    Public Shared ReadOnly Property Version As String
        Get
            Return Marshal.PtrToStringAnsi(sqlite3_libversion())
        End Get
    End Property

    ''' <summary>Opens the file (read-write; created only when create is set).</summary>
    Public Sub New(file As String, create As Boolean)
        Path = file
        Dim rc = sqlite3_open_v2(Encoding.UTF8.GetBytes(file & Chr(0)), Handle, If(create, 6, 2), IntPtr.Zero)
        If rc <> 0 Then
            Dim msg = LastError()
            sqlite3_close_v2(Handle)
            Throw New IO.IOException(msg)
        End If
        ' A statement blocked by another connection's lock fails after 30 seconds, reaching the
        ' client as error 50000 with SQLite's message, while SQL Server by default waits without
        ' limit (LOCK_TIMEOUT -1).
        sqlite3_busy_timeout(Handle, 30000)
        sqlite3_create_collation16(Handle, "NOCASE", 1, IntPtr.Zero, NoCase)
    End Sub

    Private Function LastError() As String
        Return Marshal.PtrToStringUni(sqlite3_errmsg16(Handle))
    End Function

    ''' <summary>Runs one statement with the named parameters it refers to and returns what it gave.</summary>
    Public Function Execute(sql As String, Optional params As IDictionary(Of String, Object) = Nothing) As Result
        Dim st As IntPtr, tail As IntPtr
        If sqlite3_prepare16_v2(Handle, sql, -1, st, tail) <> 0 Then Throw Session.FromSqlite(LastError())
        Try
            For i = 1 To sqlite3_bind_parameter_count(st)
                Dim name = Marshal.PtrToStringAnsi(sqlite3_bind_parameter_name(st, i))
                Dim v As Object = Nothing
                If params Is Nothing OrElse name Is Nothing OrElse Not params.TryGetValue(name, v) Then
                    Throw New SqlError(137, "Must declare the scalar variable """ & name & """.")
                End If
                Bind(st, i, v)
            Next
            Dim r As New Result
            Dim n = sqlite3_column_count(st)
            For c = 0 To n - 1
                r.Names.Add(Marshal.PtrToStringUni(sqlite3_column_name16(st, c)))
                r.Types.Add(If(Marshal.PtrToStringUni(sqlite3_column_decltype16(st, c)), ""))
            Next
            Do
                Dim rc = sqlite3_step(st)
                If rc = 101 Then Exit Do
                If rc <> 100 Then Throw Session.FromSqlite(LastError())
                Dim row(n - 1) As Object
                For c = 0 To n - 1
                    row(c) = ValueOf(sqlite3_column_value(st, c))
                Next
                r.Rows.Add(row)
            Loop
            r.Changes = sqlite3_changes(Handle)
            Return r
        Finally
            sqlite3_finalize(st)
        End Try
    End Function

    Public Function Scalar(sql As String, Optional params As IDictionary(Of String, Object) = Nothing) As Object
        Dim r = Execute(sql, params)
        Return If(r.Rows.Count > 0 AndAlso r.Names.Count > 0, r.Rows(0)(0), DBNull.Value)
    End Function

    Private Shared Sub Bind(st As IntPtr, i As Integer, v As Object)
        If v Is Nothing OrElse IsDBNull(v) Then
            sqlite3_bind_null(st, i)
        ElseIf TypeOf v Is String Then
            Dim s = CStr(v)
            sqlite3_bind_text16(st, i, s, s.Length * 2, Transient)
        ElseIf TypeOf v Is Byte() Then
            Dim b = CType(v, Byte())
            sqlite3_bind_blob(st, i, b, b.Length, Transient)
        ElseIf TypeOf v Is Double OrElse TypeOf v Is Single Then
            sqlite3_bind_double(st, i, CDbl(v))
        ElseIf TypeOf v Is Boolean Then
            sqlite3_bind_int64(st, i, If(CBool(v), 1, 0))
        ElseIf TypeOf v Is DateTime Then
            ' In the program's own form of dates (yyyy/MM/dd text), so that comparisons with stored dates hold.
            Dim s = CDate(v).ToString(If(CDate(v).TimeOfDay.Ticks = 0, "yyyy/MM/dd", "yyyy/MM/dd HH:mm:ss"), Globalization.CultureInfo.InvariantCulture)
            ' Fractions of a second are dropped, so a time of 12:00:00.750 binds as 12:00:00 text,
            ' while SQL Server's datetime keeps them to about 3 ms.
            sqlite3_bind_text16(st, i, s, s.Length * 2, Transient)
        ElseIf TypeOf v Is Decimal Then
            Dim s = CDec(v).ToString(Globalization.CultureInfo.InvariantCulture)
            sqlite3_bind_text16(st, i, s, s.Length * 2, Transient)
        Else
            sqlite3_bind_int64(st, i, Convert.ToInt64(v))
        End If
    End Sub

    ''' <summary>A value as SQLite holds it: Long, Double, String, Byte() or DBNull.</summary>
    Private Shared Function ValueOf(v As IntPtr) As Object
        Select Case sqlite3_value_type(v)
            Case 1
                Return sqlite3_value_int64(v)
            Case 2
                Return sqlite3_value_double(v)
            Case 3
                Dim p = sqlite3_value_text16(v)
                Return Marshal.PtrToStringUni(p, sqlite3_value_bytes16(v) \ 2)
            Case 4
                Dim b(sqlite3_value_bytes(v) - 1) As Byte
                If b.Length > 0 Then Marshal.Copy(sqlite3_value_blob(v), b, 0, b.Length)
                Return b
            Case Else
                Return DBNull.Value
        End Select
    End Function

    ''' <summary>Adds a scalar SQL function with a fixed number of arguments, written in .NET.</summary>
    Public Sub AddFunction(name As String, args As Integer, f As Func(Of Object(), Object))
        Dim native As NativeFunction =
            Sub(ctx, argc, argv)
                Try
                    Dim a(argc - 1) As Object
                    For k = 0 To argc - 1
                        a(k) = ValueOf(Marshal.ReadIntPtr(argv, k * IntPtr.Size))
                    Next
                    Dim r = f(a)
                    If r Is Nothing OrElse IsDBNull(r) Then
                        sqlite3_result_null(ctx)
                    ElseIf TypeOf r Is String Then
                        sqlite3_result_text16(ctx, CStr(r), CStr(r).Length * 2, Transient)
                    Else
                        sqlite3_result_int64(ctx, Convert.ToInt64(r))
                    End If
                Catch ex As Exception
                    sqlite3_result_error16(ctx, ex.Message, -1)
                End Try
            End Sub
        Functions.Add(native)
        sqlite3_create_function16(Handle, name, args, 4, IntPtr.Zero, native, IntPtr.Zero, IntPtr.Zero)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Handle <> IntPtr.Zero Then sqlite3_close_v2(Handle)
        Handle = IntPtr.Zero
    End Sub
End Class
