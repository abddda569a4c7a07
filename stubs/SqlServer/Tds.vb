' Stands in for Microsoft SQL Server (TDS over SQLite): one client connection speaking TDS 7.4 as
' System.Data.SqlClient uses it (pre-login without encryption, login, SQL batches, sp_executesql calls,
' transaction requests, attention), answering with tokens built from what SQLite gives.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text

Partial Friend Class Session
    ' Arabic_CI_AS (LCID 0x0401, case-insensitive, accent-sensitive); varchar parameters come in its code page 1256.
    Private Shared ReadOnly Collation As Byte() = {&H1, &H4, &HD0, &H0, &H0}
    Private Shared ReadOnly CodePage As Encoding = Encoding.GetEncoding(1256)
    Private Const ServerName As String = "SqlServerStandIn"

    Private Enum Kind
        NVarChar
        Int
        BigInt
        Float
        [Decimal]
        VarBinary
    End Enum

    Private ReadOnly Client As TcpClient
    Private ReadOnly Net As Stream
    Private ReadOnly Buf As New MemoryStream
    Private ReadOnly W As New BinaryWriter(Buf)
    Private PacketSize As Integer = 4096
    Private InProc As Boolean
    Private InTran As Boolean
    Private TranId As Long

    Public Sub New(client As TcpClient)
        Me.Client = client
        client.NoDelay = True
        Net = client.GetStream()
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type, status As Integer
                Dim data = ReadMessage(type, status)
                If data Is Nothing Then Exit Do
                If (status And &H18) <> 0 Then ResetSession()
                Refresh()
                Select Case type
                    Case &H12
                        ' VERSION 12.0.2000, ENCRYPTION not supported, INSTOPT, MARS off
                        W.Write(New Byte() {0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF, 12, 0, 7, &HD0, 0, 0, 2, 0, 0})
                    Case &H10
                        Login(data)
                    Case 1
                        Dim skip = BitConverter.ToInt32(data, 0)
                        InProc = False
                        Done(&HFD, If(RunBatch(Encoding.Unicode.GetString(data, skip, data.Length - skip), NewVars()), 0, 2), 0, 0)
                    Case 3
                        Rpc(data)
                    Case &HE
                        TransactionRequest(data)
                    Case 6
                        Done(&HFD, &H20, 0, 0)
                    Case Else
                        Exit Do
                End Select
                Flush()
            Loop
        Catch ex As IOException
        Catch ex As Exception
            Console.Error.WriteLine(ex)
        Finally
            CloseDb()
            Client.Close()
        End Try
    End Sub

    ''' <summary>Reads the packets of one message up to the end-of-message status; Nothing when the client has gone.</summary>
    Private Function ReadMessage(ByRef type As Integer, ByRef status As Integer) As Byte()
        Dim ms As New MemoryStream, head(7) As Byte, first = True
        Do
            If Not ReadFull(head) Then Return Nothing
            If first Then type = head(0) : status = head(1) : first = False
            Dim body(head(2) * 256 + head(3) - 9) As Byte
            If Not ReadFull(body) Then Return Nothing
            ms.Write(body, 0, body.Length)
            If (head(1) And 1) <> 0 Then Return ms.ToArray()
        Loop
    End Function

    Private Function ReadFull(b As Byte()) As Boolean
        Dim n = 0
        While n < b.Length
            Dim k = Net.Read(b, n, b.Length - n)
            If k <= 0 Then Return False
            n += k
        End While
        Return True
    End Function

    ''' <summary>Sends the tokens written so far as tabular-result packets of the agreed size.</summary>
    Private Sub Flush()
        If Buf.Length = 0 Then Return
        Dim data = Buf.ToArray(), pos = 0, id = 1
        Buf.SetLength(0)
        Do
            Dim n = Math.Min(PacketSize - 8, data.Length - pos)
            Dim last = pos + n >= data.Length
            Dim packet(n + 7) As Byte
            packet(0) = 4
            packet(1) = CByte(If(last, 1, 0))
            packet(2) = CByte((n + 8) >> 8)
            packet(3) = CByte((n + 8) And 255)
            packet(6) = CByte(id And 255)
            Buffer.BlockCopy(data, pos, packet, 8, n)
            Net.Write(packet, 0, packet.Length)
            pos += n
            id += 1
        Loop Until pos >= data.Length
        Net.Flush()
    End Sub

    ''' <summary>LOGIN7: the SSPI token and password are not checked; the database must exist.</summary>
    Private Sub Login(data As Byte())
        Dim db = Encoding.Unicode.GetString(data, BitConverter.ToUInt16(data, 68), BitConverter.ToUInt16(data, 70) * 2)
        If db = "" Then db = "master"
        Try
            UseDatabase(db)
        Catch ex As SqlError
            ErrorToken(4060, 11, "Cannot open database """ & db & """ requested by the login. The login failed.")
            ' The second error names the account running this process, whereas SQL Server names
            ' the login sent in the LOGIN7 record.
            ErrorToken(18456, 14, "Login failed for user '" & Environment.UserName & "'.")
            Done(&HFD, 2, 0, 0)
            Return
        End Try
        LoginDb = CurrentDb
        EnvChange(1, CurrentDb, "master")
        EnvChange(2, "us_english", "")
        EnvBytes(7, Collation, {})
        W.Write(CByte(&HAD))
        W.Write(CUShort(10 + ServerName.Length * 2))
        W.Write(New Byte() {1, &H74, 0, 0, 4})
        BVarChar(ServerName)
        W.Write(New Byte() {12, 0, 7, &HD0})
        Dim size = Math.Max(512, Math.Min(32767, BitConverter.ToInt32(data, 8)))
        EnvChange(4, size.ToString(), PacketSize.ToString())
        Done(&HFD, 0, 0, 0)
        Flush()
        PacketSize = size
    End Sub

    ''' <summary>An RPC call; SqlClient sends commands with parameters as sp_executesql (@stmt, @params, values).</summary>
    Private Sub Rpc(data As Byte())
        Dim r As New BinaryReader(New MemoryStream(data))
        r.BaseStream.Position = BitConverter.ToInt32(data, 0)
        Dim nameLen = r.ReadUInt16()
        Dim proc = If(nameLen = &HFFFF, "#" & r.ReadUInt16(), Encoding.Unicode.GetString(r.ReadBytes(nameLen * 2)))
        r.ReadUInt16()
        InProc = True
        Dim ok = False
        Try
            ' Only sp_executesql, by name or by its procedure ID 10, is run. Every other procedure
            ' gets error 2812, whereas SQL Server would execute any procedure that exists.
            If proc <> "#10" AndAlso Not proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                Throw New SqlError(2812, "Could not find stored procedure '" & proc & "'.")
            End If
            Dim sql = "", vars = NewVars(), index = 0
            While r.BaseStream.Position < data.Length
                Dim name = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2))
                r.ReadByte()
                Dim v = ReadValue(r)
                If index = 0 Then sql = CStr(v)
                ' The @params declaration at index 1 is read but never parsed, so values bind by
                ' name with the types they arrived in. SQL Server checks and converts each value
                ' against that declaration and rejects undeclared names.
                If index > 1 Then vars(name) = v
                index += 1
            End While
            ok = RunBatch(sql, vars)
        Catch ex As SqlError
            ErrorToken(ex.Number, ex.Class, ex.Message)
        End Try
        W.Write(CByte(&H79))
        W.Write(0)
        Done(&HFE, If(ok, 0, 2), 0, 0)
    End Sub

    Private Shared Function ReadValue(r As BinaryReader) As Object
        Dim type = r.ReadByte()
        Select Case type
            Case &H26, &H68, &H6D, &H6F, &H6E ' INTN, BITN, FLTN, DATETIMN, MONEYN
                r.ReadByte()
                Dim n = r.ReadByte()
                If n = 0 Then Return DBNull.Value
                Dim b = r.ReadBytes(n)
                If type = &H68 Then Return b(0) <> 0
                If type = &H6D Then Return If(n = 4, BitConverter.ToSingle(b, 0), BitConverter.ToDouble(b, 0))
                If type = &H6F AndAlso n = 4 Then Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(b, 0)).AddMinutes(BitConverter.ToUInt16(b, 2))
                If type = &H6F Then Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(b, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(b, 4) * 10 / 3.0))
                If type = &H6E AndAlso n = 4 Then Return BitConverter.ToInt32(b, 0) / 10000D
                If type = &H6E Then Return ((CLng(BitConverter.ToInt32(b, 0)) << 32) Or BitConverter.ToUInt32(b, 4)) / 10000D
                If n = 1 Then Return CLng(b(0))
                If n = 2 Then Return CLng(BitConverter.ToInt16(b, 0))
                If n = 4 Then Return CLng(BitConverter.ToInt32(b, 0))
                Return BitConverter.ToInt64(b, 0)
            Case &H6A, &H6C ' DECIMALN, NUMERICN
                r.ReadBytes(2)
                Dim scale = r.ReadByte(), n = r.ReadByte()
                If n = 0 Then Return DBNull.Value
                Dim positive = r.ReadByte() = 1, m(15) As Byte
                r.ReadBytes(n - 1).CopyTo(m, 0)
                Return New Decimal(BitConverter.ToInt32(m, 0), BitConverter.ToInt32(m, 4), BitConverter.ToInt32(m, 8), Not positive, scale)
            Case &HA5, &HAD, &HA7, &HAF, &HE7, &HEF ' varbinary, binary, varchar, char, nvarchar, nchar
                Dim max = r.ReadUInt16()
                If type <> &HA5 AndAlso type <> &HAD Then r.ReadBytes(5)
                Dim b As Byte() = Nothing
                If max = &HFFFF Then
                    Dim total = r.ReadUInt64()
                    If total = ULong.MaxValue Then Return DBNull.Value
                    Dim ms As New MemoryStream
                    Do
                        Dim n = r.ReadInt32()
                        If n = 0 Then Exit Do
                        ms.Write(r.ReadBytes(n), 0, n)
                    Loop
                    b = ms.ToArray()
                Else
                    Dim n = r.ReadUInt16()
                    If n = &HFFFF Then Return DBNull.Value
                    b = r.ReadBytes(n)
                End If
                Return Decode(type, b)
            Case &H22, &H23, &H63 ' image, text, ntext
                r.ReadInt32()
                If type <> &H22 Then r.ReadBytes(5)
                Dim n = r.ReadInt32()
                If n = -1 Then Return DBNull.Value
                Return Decode(type, r.ReadBytes(n))
            Case Else
                ' Parameter types not listed above, such as uniqueidentifier, date, time,
                ' datetime2, datetimeoffset and xml, end the call with error 8016, while SQL
                ' Server accepts them.
                Throw New SqlError(8016, "The parameter type 0x" & Hex(type) & " is not supported by the stand-in.")
        End Select
    End Function

    Private Shared Function Decode(type As Byte, b As Byte()) As Object
        If type = &HE7 OrElse type = &HEF OrElse type = &H63 Then Return Encoding.Unicode.GetString(b)
        If type = &HA7 OrElse type = &HAF OrElse type = &H23 Then Return CodePage.GetString(b)
        Return b
    End Function

    ''' <summary>Transaction manager request: begin, commit or roll back on the session's SQLite file.</summary>
    Private Sub TransactionRequest(data As Byte())
        Try
            ' Only begin (5), commit (7) and rollback (8) act. Any other request, such as a
            ' savepoint, still gets a successful DONE with nothing done. The isolation level and
            ' transaction name fields are not read, so a rollback always undoes the whole SQLite
            ' transaction rather than going back to a savepoint.
            Select Case BitConverter.ToUInt16(data, BitConverter.ToInt32(data, 0))
                Case 5
                    Db.Execute("BEGIN")
                    InTran = True
                    TranId += 1
                    ' The transaction descriptor is a per-connection counter rather than a value
                    ' issued by SQL Server. It is sent as 8 bytes and echoed as the old value on
                    ' commit or rollback.
                    EnvBytes(8, BitConverter.GetBytes(TranId), {})
                Case 7, 8
                    Dim commit = BitConverter.ToUInt16(data, BitConverter.ToInt32(data, 0)) = 7
                    If InTran Then Db.Execute(If(commit, "COMMIT", "ROLLBACK"))
                    InTran = False
                    EnvBytes(If(commit, 9, 10), {}, BitConverter.GetBytes(TranId))
            End Select
            Done(&HFD, 0, 0, 0)
        Catch ex As SqlError
            ErrorToken(ex.Number, ex.Class, ex.Message)
            Done(&HFD, 2, 0, 0)
        End Try
    End Sub

    Private Sub BVarChar(s As String)
        W.Write(CByte(s.Length))
        W.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Private Sub EnvChange(type As Byte, newValue As String, oldValue As String)
        W.Write(CByte(&HE3))
        W.Write(CUShort(3 + 2 * (newValue.Length + oldValue.Length)))
        W.Write(type)
        BVarChar(newValue)
        BVarChar(oldValue)
    End Sub

    Private Sub EnvBytes(type As Byte, newValue As Byte(), oldValue As Byte())
        W.Write(CByte(&HE3))
        W.Write(CUShort(3 + newValue.Length + oldValue.Length))
        W.Write(type)
        W.Write(CByte(newValue.Length))
        W.Write(newValue)
        W.Write(CByte(oldValue.Length))
        W.Write(oldValue)
    End Sub

    Private Sub Done(token As Byte, status As Integer, command As Integer, count As Long)
        W.Write(token)
        W.Write(CUShort(status))
        W.Write(CUShort(command))
        W.Write(count)
    End Sub

    ''' <summary>The end of one statement: DONE (or DONEINPROC inside sp_executesql), with a row count when command is set.</summary>
    Private Sub StatementDone(command As Integer, count As Long)
        Done(CByte(If(InProc, &HFF, &HFD)), If(command = 0, 1, &H11), command, count)
    End Sub

    Private Sub ErrorToken(number As Integer, level As Byte, message As String)
        W.Write(CByte(&HAA))
        W.Write(CUShort(14 + 2 * (message.Length + ServerName.Length)))
        W.Write(number)
        W.Write(CByte(1))
        W.Write(level)
        W.Write(CUShort(message.Length))
        W.Write(Encoding.Unicode.GetBytes(message))
        BVarChar(ServerName)
        BVarChar("")
        W.Write(1)
    End Sub

    ''' <summary>A result set: COLMETADATA, one ROW per row, DONE with the row count. Each column's TDS type
    ''' follows its declared SQLite type when every value fits it, else the values it holds.</summary>
    Private Sub SendRows(r As SqliteDb.Result)
        Dim n = r.Names.Count, kinds(n - 1) As Kind, scales(n - 1) As Integer
        For c = 0 To n - 1
            kinds(c) = KindOf(r, c, scales(c))
        Next
        W.Write(CByte(&H81))
        W.Write(CUShort(n))
        For c = 0 To n - 1
            ' Every column is reported as nullable with user type 0. Text and binary columns are
            ' reported as nvarchar(max) and varbinary(max) whatever their declared length, while
            ' SQL Server reports each column's real type, length and nullability.
            W.Write(0)
            W.Write(CUShort(1))
            Select Case kinds(c)
                Case Kind.NVarChar : W.Write(New Byte() {&HE7, &HFF, &HFF}) : W.Write(Collation)
                Case Kind.VarBinary : W.Write(New Byte() {&HA5, &HFF, &HFF})
                Case Kind.Int : W.Write(New Byte() {&H26, 4})
                Case Kind.BigInt : W.Write(New Byte() {&H26, 8})
                Case Kind.Float : W.Write(New Byte() {&H6D, 8})
                Case Kind.Decimal : W.Write(New Byte() {&H6A, 17, 38, CByte(scales(c))})
            End Select
            BVarChar(Left(r.Names(c), 128))
        Next
        For Each row In r.Rows
            W.Write(CByte(&HD1))
            For c = 0 To n - 1
                WriteValue(kinds(c), scales(c), row(c))
            Next
        Next
        StatementDone(&HC1, r.Rows.Count)
    End Sub

    Private Shared Function KindOf(r As SqliteDb.Result, c As Integer, ByRef scale As Integer) As Kind
        Dim decl = r.Types(c).ToLowerInvariant(), values = r.Rows.Select(Function(x) x(c)).Where(Function(v) Not IsDBNull(v)).ToList()
        Dim want As Kind
        If decl.Contains("char") OrElse decl.Contains("text") Then
            Return Kind.NVarChar
        ElseIf decl.Contains("int") Then
            want = If(decl.Contains("bigint"), Kind.BigInt, Kind.Int)
        ElseIf decl.StartsWith("decimal") OrElse decl.StartsWith("numeric") Then
            want = Kind.Decimal
            Dim m = RegularExpressions.Regex.Match(decl, ",\s*(\d+)")
            scale = If(m.Success, CInt(m.Groups(1).Value), 0)
        ElseIf decl.Contains("float") OrElse decl.Contains("real") OrElse decl.Contains("double") Then
            want = Kind.Float
        ElseIf decl.Contains("image") OrElse decl.Contains("binary") OrElse decl.Contains("blob") Then
            want = Kind.VarBinary
        ElseIf decl <> "" OrElse values.Count = 0 OrElse values.Any(Function(v) TypeOf v Is String) Then
            Return Kind.NVarChar
        ElseIf values.All(Function(v) TypeOf v Is Byte()) Then
            Return Kind.VarBinary
        Else
            want = If(values.All(Function(v) TypeOf v Is Long), Kind.Int, Kind.Float)
        End If
        Try
            For Each v In values
                If want = Kind.Int AndAlso (ToLong(v) > Integer.MaxValue OrElse ToLong(v) < Integer.MinValue) Then want = Kind.BigInt
                If want = Kind.VarBinary AndAlso Not TypeOf v Is Byte() Then Return Kind.NVarChar
                If want = Kind.Decimal Then ScaledDecimal(v, scale)
                If want = Kind.Float Then Convert.ToDouble(v, Globalization.CultureInfo.InvariantCulture)
            Next
            Return want
        Catch ex As Exception
            Return Kind.NVarChar
        End Try
    End Function

    Private Shared Function ToLong(v As Object) As Long
        If TypeOf v Is String Then Return Long.Parse(CStr(v).Trim(), Globalization.CultureInfo.InvariantCulture)
        Return CLng(Math.Truncate(Convert.ToDouble(v)))
    End Function

    ''' <summary>The value rounded to the scale and multiplied by 10^scale, with scale 0.</summary>
    Private Shared Function ScaledDecimal(v As Object, scale As Integer) As Decimal
        Dim d = If(TypeOf v Is String, Decimal.Parse(CStr(v).Trim(), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture), Convert.ToDecimal(v))
        d = Decimal.Round(d, scale, MidpointRounding.AwayFromZero)
        For k = 1 To scale
            d *= 10D
        Next
        Return Decimal.Truncate(d)
    End Function

    Private Sub WriteValue(k As Kind, scale As Integer, v As Object)
        If IsDBNull(v) Then
            If k = Kind.NVarChar OrElse k = Kind.VarBinary Then W.Write(ULong.MaxValue) Else W.Write(CByte(0))
            Return
        End If
        Select Case k
            Case Kind.NVarChar, Kind.VarBinary
                Dim b = If(TypeOf v Is Byte(), CType(v, Byte()), Encoding.Unicode.GetBytes(Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))
                W.Write(CULng(b.Length))
                If b.Length > 0 Then W.Write(b.Length) : W.Write(b)
                W.Write(0)
            Case Kind.Int
                W.Write(CByte(4))
                W.Write(CInt(ToLong(v)))
            Case Kind.BigInt
                W.Write(CByte(8))
                W.Write(ToLong(v))
            Case Kind.Float
                W.Write(CByte(8))
                W.Write(Convert.ToDouble(v, Globalization.CultureInfo.InvariantCulture))
            Case Kind.Decimal
                Dim d = ScaledDecimal(v, scale), bits = Decimal.GetBits(d)
                W.Write(CByte(17))
                W.Write(CByte(If(d < 0, 0, 1)))
                W.Write(bits(0))
                W.Write(bits(1))
                W.Write(bits(2))
                W.Write(0)
        End Select
    End Sub
End Class
