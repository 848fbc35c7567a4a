' Part of the SQL Server stand-in (see Program.vb): one client connection, TDS 7.4, served by one PostgreSQL session.
Imports System.Data
Imports System.Globalization
Imports System.IO
Imports System.Net.Sockets
Imports System.Numerics
Imports System.Text
Imports System.Text.RegularExpressions
Imports Npgsql
Imports NpgsqlTypes

''' <summary>
''' Serves one client connection. Run reads whole TDS messages and answers prelogin, login, SQL
''' batches, RPCs and attention. Login keeps a reopen delegate so Execute can rebuild a dropped
''' PostgreSQL session. Every reply is first built as tokens in buf through w, then Send splits it
''' into packets. Unlike SQL Server, it offers no encryption in prelogin. It also reports every
''' result column as one of int, float, bit, datetime, decimal or nvarchar.
''' </summary>
Public Class TdsSession
    Const ServerName As String = "SqlServer stand-in"
    Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    ReadOnly client As TcpClient, net As NetworkStream
    ReadOnly buf As New MemoryStream(), w As New BinaryWriter(buf, Encoding.Unicode) ' the reply being built
    Dim packetSize As Integer = 4096
    Dim pg As NpgsqlConnection, reopen As Func(Of NpgsqlConnection)

    Sub New(c As TcpClient)
        client = c : client.NoDelay = True : net = c.GetStream()
    End Sub

    Sub Run()
        Try
            Do
                Dim type, status As Byte
                Dim d = ReadMessage(type, status)
                Select Case type
                    Case &H12 : PreLogin()
                    Case &H10 : If Not Login(d) Then Exit Do
                    Case &H1, &H3
                        Dim reset = (status And &H8) <> 0
                        If type = 1 Then Execute(Encoding.Unicode.GetString(d, BitConverter.ToInt32(d, 0), d.Length - BitConverter.ToInt32(d, 0)), Nothing, reset) Else Rpc(d, reset)
                    Case &H6 : Done(&H20, 0) : Send()
                End Select
            Loop
        Catch ex As EndOfStreamException
        Catch ex As Exception
            Console.Error.WriteLine("session: " & ex.ToString())
        Finally
            pg?.Dispose()
            client.Dispose()
        End Try
    End Sub

    ' ---- packets ----
    Function ReadMessage(ByRef type As Byte, ByRef status As Byte) As Byte()
        Dim ms As New MemoryStream(), head(7) As Byte
        Do
            net.ReadExactly(head)
            If ms.Length = 0 Then type = head(0) : status = head(1)
            Dim body((CInt(head(2)) << 8 Or head(3)) - 9) As Byte
            net.ReadExactly(body)
            ms.Write(body)
            If (head(1) And 1) <> 0 Then Return ms.ToArray()
        Loop
    End Function

    ' Sends the built reply as packets of the given type, the last one marked end of message.
    Sub Send(Optional type As Byte = 4)
        Dim data = buf.ToArray(), pos = 0, id = 1
        buf.SetLength(0)
        Do
            Dim n = Math.Min(packetSize - 8, data.Length - pos), len = n + 8
            Dim head = New Byte() {type, If(pos + n >= data.Length, 1, 0), len >> 8, len And 255, 0, 0, id And 255, 0}
            net.Write(head.Concat(New ArraySegment(Of Byte)(data, pos, n)).ToArray())
            pos += n : id += 1
        Loop While pos < data.Length
    End Sub

    ' ---- tokens ----
    Sub BVarChar(s As String)
        If s.Length > 255 Then s = s.Substring(0, 255)
        w.Write(CByte(s.Length)) : w.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Sub Done(status As Integer, count As Long)
        w.Write(CByte(&HFD)) : w.Write(CUShort(status)) : w.Write(CUShort(0)) : w.Write(count)
    End Sub

    Sub EnvChange(type As Byte, newValue As String, oldValue As String)
        w.Write(CByte(&HE3)) : w.Write(CUShort(3 + 2 * (newValue.Length + oldValue.Length))) : w.Write(type)
        BVarChar(newValue) : BVarChar(oldValue)
    End Sub

    Sub ErrorToken(number As Integer, severity As Byte, message As String)
        If message.Length > 4000 Then message = message.Substring(0, 4000)
        w.Write(CByte(&HAA)) : w.Write(CUShort(4 + 1 + 1 + 2 + 2 * message.Length + 1 + 2 * ServerName.Length + 1 + 4))
        w.Write(number) : w.Write(CByte(1)) : w.Write(severity)
        w.Write(CUShort(message.Length)) : w.Write(Encoding.Unicode.GetBytes(message))
        BVarChar(ServerName) : BVarChar("") : w.Write(1)
    End Sub

    ' ---- login ----
    Sub PreLogin()
        ' VERSION 16.0.2000, ENCRYPTION = NOT_SUP (no TLS), INSTOPT, MARS off
        w.Write(New Byte() {0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF, 16, 0, 7, &HD0, 0, 0, 2, 0, 0})
        Send()
    End Sub

    Function Login(d As Byte()) As Boolean
        Dim field = Function(off As Integer) Encoding.Unicode.GetString(d, BitConverter.ToUInt16(d, off), 2 * BitConverter.ToUInt16(d, off + 2))
        Dim user = field(40), database = field(68)
        packetSize = If(BitConverter.ToInt32(d, 8) = 0, 4096, BitConverter.ToInt32(d, 8))
        Dim pw = d.Skip(BitConverter.ToUInt16(d, 44)).Take(2 * BitConverter.ToUInt16(d, 46)).Select(Function(b) CByte((((b Xor &HA5) << 4) Or ((b Xor &HA5) >> 4)) And 255)).ToArray()
        Dim password = Encoding.Unicode.GetString(pw)
        reopen = Function() OpenPg(database, user, password)
        Try
            pg = reopen()
        Catch ex As Exception
            Console.Error.WriteLine("login " & user & ": " & ex.Message)
            If TypeOf ex Is PostgresException AndAlso CType(ex, PostgresException).SqlState = "3D000" Then
                ErrorToken(4060, 11, "Cannot open database """ & database & """ requested by the login. The login failed.")
            Else
                ErrorToken(18456, 14, "Login failed for user '" & user & "'.")
            End If
            Done(2, 0) : Send()
            Return False
        End Try
        EnvChange(1, If(database = "", "master", database), "master")
        w.Write(New Byte() {&HE3, 8, 0, 7, 5}) : w.Write(Collation) : w.Write(CByte(0))
        EnvChange(2, "us_english", "")
        EnvChange(4, CStr(packetSize), "4096")
        w.Write(CByte(&HAD)) : w.Write(CUShort(10 + 2 * ServerName.Length)) : w.Write(CByte(1))
        w.Write(New Byte() {&H74, 0, 0, 4}) : BVarChar(ServerName) : w.Write(New Byte() {16, 0, 7, &HD0})
        Done(0, 0) : Send()
        Return True
    End Function

    ' ---- requests ----
    ' RPC: sp_executesql (ProcID 10): statement, declarations, then the named values (NVARCHAR, or the int, bit,
    ' float, decimal, money and datetime values SqlClient sends for numbers and dates, passed on as their text).
    Sub Rpc(d As Byte(), reset As Boolean)
        Dim p = BitConverter.ToInt32(d, 0), proc As String
        Dim nameLen = BitConverter.ToUInt16(d, p)
        If nameLen = &HFFFF Then proc = CStr(BitConverter.ToUInt16(d, p + 2)) : p += 4 Else proc = Encoding.Unicode.GetString(d, p + 2, 2 * nameLen) : p += 2 + 2 * nameLen
        p += 2
        Dim params As New List(Of (Name As String, Value As String))
        While p < d.Length
            Dim name = Encoding.Unicode.GetString(d, p + 1, 2 * d(p))
            p += 1 + 2 * d(p) + 1
            Dim type = d(p), value As String = Nothing
            If proc <> "10" AndAlso proc.ToLower() <> "sp_executesql" OrElse Array.IndexOf(New Byte() {&HE7, &H26, &H68, &H6D, &H6A, &H6C, &H6E, &H6F}, type) < 0 Then
                ' Any procedure other than sp_executesql ends the whole request with this one
                ' error. So does any parameter type outside nvarchar, int, bit, float, decimal,
                ' numeric, money and datetime. SQL Server would run other procedures and accept
                ' other parameter types.
                ErrorToken(50000, 16, "The SQL Server stand-in runs only sp_executesql with text, number and datetime parameters.") : Done(2, 0) : Send()
                Return
            End If
            If type <> &HE7 Then
                p += If(type = &H6A OrElse type = &H6C, 4, 2)
                Dim n = d(p), scale = d(p - 1), v = New Byte(15) {}
                p += 1
                Array.Copy(d, p, v, 0, Math.Min(n, 16))
                If n > 0 Then
                    Select Case type
                        Case &H26 : value = If(n = 1, v(0), If(n = 2, BitConverter.ToInt16(v, 0), If(n = 4, BitConverter.ToInt32(v, 0), BitConverter.ToInt64(v, 0)))).ToString()
                        Case &H68 : value = If(v(0) <> 0, "1", "0")
                        Case &H6D : value = If(n = 4, BitConverter.ToSingle(v, 0), BitConverter.ToDouble(v, 0)).ToString("R", CultureInfo.InvariantCulture)
                        Case &H6E : value = (If(n = 4, BitConverter.ToInt32(v, 0), (CLng(BitConverter.ToInt32(v, 0)) << 32) Or BitConverter.ToUInt32(v, 4)) / 10000D).ToString(CultureInfo.InvariantCulture)
                        Case &H6F : value = New DateTime(1900, 1, 1).AddDays(If(n = 4, BitConverter.ToUInt16(v, 0), BitConverter.ToInt32(v, 0))).AddMilliseconds(If(n = 4, BitConverter.ToUInt16(v, 2) * 60000.0, Math.Round(BitConverter.ToUInt32(v, 4) * 10 / 3.0))).ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
                        Case Else
                            Dim digits = New Numerics.BigInteger(v.Skip(1).Take(n - 1).Concat({CByte(0)}).ToArray())
                            value = If(v(0) = 0, "-", "") & (CDec(digits.ToString()) / CDec(Math.Pow(10, scale))).ToString(CultureInfo.InvariantCulture)
                    End Select
                End If
                params.Add((name, value)) : p += n
                Continue While
            End If
            Dim maxLen = BitConverter.ToUInt16(d, p + 1)
            p += 8
            If maxLen = &HFFFF Then
                Dim total = BitConverter.ToUInt64(d, p), parts As New MemoryStream()
                p += 8
                Do While total <> ULong.MaxValue
                    Dim n = BitConverter.ToInt32(d, p)
                    p += 4
                    If n = 0 Then value = Encoding.Unicode.GetString(parts.ToArray()) : Exit Do
                    parts.Write(d, p, n) : p += n
                Loop
            Else
                Dim n = BitConverter.ToUInt16(d, p)
                p += 2
                If n <> &HFFFF Then value = Encoding.Unicode.GetString(d, p, n) : p += n
            End If
            params.Add((name, value))
        End While
        ' The second RPC parameter, the declarations, is skipped entirely. The values are bound
        ' untyped and PostgreSQL infers their types, whereas SQL Server types each value from
        ' those declarations.
        Execute(params(0).Value, params.Skip(2).ToList(), reset)
    End Sub

    ' Runs a request; a request flagged RESETCONNECTION (a connection reused from the client's pool) resets the session first.
    Sub Execute(tsql As String, params As List(Of (Name As String, Value As String)), reset As Boolean)
        For attempt = 1 To 2
            Try
                If pg.FullState <> ConnectionState.Open Then
                    pg.Dispose() : pg = reopen()
                ElseIf reset Then
                    Exec(pg, "DISCARD ALL") : InitSession(pg)
                End If
                Dim result = BackupRestore(tsql)
                If result Is Nothing Then
                    RunPg(tsql, params)
                ElseIf result = "" Then
                    Done(0, 0)
                Else
                    ErrorToken(50000, 16, result) : Done(2, 0)
                End If
                Exit For
            Catch ex As Exception When attempt = 1 AndAlso pg.FullState <> ConnectionState.Open
                buf.SetLength(0) ' the session was ended under us (e.g. by RESTORE): reconnect and try again
            Catch ex As Exception
                Dim message = If(TypeOf ex Is PostgresException, CType(ex, PostgresException).MessageText, ex.Message)
                Console.Error.WriteLine(message & " | " & tsql)
                ' Every failure from PostgreSQL or the translation goes out as error number 50000,
                ' severity 16, state 1. A client that tests SqlException.Number for a specific SQL
                ' Server error, such as 2627 for a duplicate key, will never see that number here.
                ErrorToken(50000, 16, message) : Done(2, 0)
                Exit For
            End Try
        Next
        Send()
    End Sub

    Sub RunPg(tsql As String, params As List(Of (Name As String, Value As String)))
        Using cmd As New NpgsqlCommand(Translator.Translate(tsql), pg)
            If params IsNot Nothing Then cmd.CommandText = Bind(cmd, params)
            Using rd = cmd.ExecuteReader()
                Dim more = True, final = False
                Do
                    If rd.FieldCount > 0 Then
                        Dim n = SendResult(rd)
                        more = rd.NextResult()
                        Done(&H10 Or If(more, 1, 0), n)
                        final = Not more
                    Else
                        more = rd.NextResult()
                    End If
                Loop While more
                If Not final Then Done(If(rd.RecordsAffected >= 0, &H10, 0), Math.Max(rd.RecordsAffected, 0))
            End Using
        End Using
    End Sub

    ' @name -> $n for each named parameter the statement uses (outside quotes); values go untyped, as literals would.
    Shared Function Bind(cmd As NpgsqlCommand, params As List(Of (Name As String, Value As String))) As String
        Dim index As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Return Regex.Replace(cmd.CommandText, "'(?:[^']|'')*'|""(?:[^""]|"""")*""|@\w+",
            Function(m)
                Dim i = params.FindIndex(Function(x) String.Equals(x.Name, m.Value, StringComparison.OrdinalIgnoreCase))
                If i < 0 Then Return m.Value
                If Not index.ContainsKey(m.Value) Then
                    cmd.Parameters.Add(New NpgsqlParameter With {.Value = If(params(i).Value, DBNull.Value), .NpgsqlDbType = NpgsqlDbType.Unknown})
                    index(m.Value) = "$" & cmd.Parameters.Count
                End If
                Return index(m.Value)
            End Function)
    End Function

    ' COLMETADATA and ROW tokens for the current result; returns the row count.
    Function SendResult(rd As NpgsqlDataReader) As Long
        Dim n = rd.FieldCount, schema = rd.GetColumnSchema(), rows As New List(Of Object())
        While rd.Read()
            Dim r(n - 1) As Object
            rd.GetValues(r)
            rows.Add(r)
        End While
        ' kind: i int, d decimal, f float, t datetime, b bit, s nvarchar (plp = nvarchar(max))
        Dim kind(n - 1) As Char, size(n - 1) As Byte, prec(n - 1) As Byte, scale(n - 1) As Byte, plp(n - 1) As Boolean
        For i = 0 To n - 1
            Dim c = i, t = rd.GetFieldType(i)
            Select Case Type.GetTypeCode(t)
                Case TypeCode.Byte, TypeCode.Int16, TypeCode.Int32, TypeCode.Int64 : kind(i) = "i"c : size(i) = Runtime.InteropServices.Marshal.SizeOf(t)
                Case TypeCode.Double, TypeCode.Single : kind(i) = "f"c : size(i) = Runtime.InteropServices.Marshal.SizeOf(t)
                Case TypeCode.Boolean : kind(i) = "b"c
                Case TypeCode.DateTime : kind(i) = "t"c
                Case TypeCode.Decimal
                    kind(i) = "d"c
                    prec(i) = If(schema(i).NumericPrecision, 38)
                    scale(i) = If(schema(i).NumericScale, rows.Select(Function(r) If(TypeOf r(c) Is Decimal, (Decimal.GetBits(r(c))(3) >> 16) And 255, 0)).DefaultIfEmpty(0).Max())
                ' A PostgreSQL date is sent as datetime at midnight rather than as date. Every
                ' type not matched above is sent as nvarchar text of its invariant-culture string.
                Case Else : kind(i) = If(t Is GetType(DateOnly), "t"c, "s"c)
            End Select
            If kind(i) = "s"c Then plp(i) = rows.Any(Function(r) Text(r(c)).Length > 4000)
        Next
        w.Write(CByte(&H81)) : w.Write(CUShort(n))
        For i = 0 To n - 1
            ' Every column is marked nullable with user type 0, whatever the PostgreSQL column
            ' allows. SQL Server reports each column's real nullability.
            w.Write(0I) : w.Write(CUShort(1))
            Select Case kind(i)
                Case "i"c : w.Write(New Byte() {&H26, size(i)})
                Case "f"c : w.Write(New Byte() {&H6D, size(i)})
                Case "b"c : w.Write(New Byte() {&H68, 1})
                Case "t"c : w.Write(New Byte() {&H6F, 8})
                Case "d"c : w.Write(New Byte() {&H6A, DecimalLength(prec(i)), prec(i), scale(i)})
                ' A text column is declared nvarchar of 8000 bytes (4000 characters). If any value
                ' in this result is longer than 4000 characters, it becomes nvarchar(max) instead.
                ' The declared type therefore depends on the rows, not on the column definition as
                ' it would in SQL Server.
                Case Else : w.Write(CByte(&HE7)) : w.Write(CUShort(If(plp(i), &HFFFF, 8000))) : w.Write(Collation)
            End Select
            BVarChar(rd.GetName(i))
        Next
        For Each r In rows
            w.Write(CByte(&HD1))
            For i = 0 To n - 1
                Dim v = r(i)
                If v Is DBNull.Value Then
                    If kind(i) <> "s"c Then
                        w.Write(CByte(0))
                    ElseIf plp(i) Then
                        w.Write(ULong.MaxValue)
                    Else
                        w.Write(CUShort(&HFFFF))
                    End If
                    Continue For
                End If
                Select Case kind(i)
                    Case "i"c : w.Write(size(i)) : w.Write(BitConverter.GetBytes(Convert.ToInt64(v)), 0, size(i))
                    Case "f"c : w.Write(size(i)) : If size(i) = 8 Then w.Write(Convert.ToDouble(v)) Else w.Write(Convert.ToSingle(v))
                    Case "b"c : w.Write(CByte(1)) : w.Write(CBool(v))
                    Case "t"c : WriteDateTime(If(TypeOf v Is DateOnly, CType(v, DateOnly).ToDateTime(TimeOnly.MinValue), CDate(v)))
                    Case "d"c : WriteDecimal(v, prec(i), scale(i))
                    Case Else
                        Dim bytes = Encoding.Unicode.GetBytes(Text(v))
                        If plp(i) Then
                            w.Write(CULng(bytes.Length))
                            If bytes.Length > 0 Then w.Write(bytes.Length) : w.Write(bytes)
                            w.Write(0I)
                        Else
                            w.Write(CUShort(bytes.Length)) : w.Write(bytes)
                        End If
                End Select
            Next
        Next
        Return rows.Count
    End Function

    Shared Function Text(v As Object) As String
        Return If(v Is DBNull.Value, "", Convert.ToString(v, CultureInfo.InvariantCulture))
    End Function

    Shared Function DecimalLength(precision As Byte) As Byte
        Return If(precision <= 9, 5, If(precision <= 19, 9, If(precision <= 28, 13, 17)))
    End Function

    Sub WriteDecimal(v As Decimal, precision As Byte, scale As Byte)
        Dim len = DecimalLength(precision)
        Dim digits = BigInteger.Parse(Math.Abs(Decimal.Round(v, scale)).ToString("F" & scale, CultureInfo.InvariantCulture).Replace(".", "")).ToByteArray()
        Array.Resize(digits, len - 1)
        w.Write(len) : w.Write(CByte(If(v < 0, 0, 1))) : w.Write(digits)
    End Sub

    ' DATETIME: days since 1900-01-01 and 1/300 seconds since midnight.
    Sub WriteDateTime(t As Date)
        Dim days = (t.Date - New Date(1900, 1, 1)).Days, ticks = CLng(Math.Round(t.TimeOfDay.Ticks * 3 / 100000.0))
        If ticks >= 25920000 Then days += 1 : ticks = 0
        w.Write(CByte(8)) : w.Write(days) : w.Write(CInt(ticks))
    End Sub
End Class
