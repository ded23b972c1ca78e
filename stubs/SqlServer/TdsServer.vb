' Stands in for Microsoft SQL Server: a small TDS 7.4 server ([MS-TDS]) for System.Data.SqlClient.
' It accepts any login, answers SQL batches and sp_executesql calls, and runs the SQL on SQLite
' (Mono.Data.Sqlite) in the database file it is given, made from a T-SQL schema file when missing.
Imports System.Globalization

''' <summary>
''' Serves SqlClient over TDS on the loopback address. Start builds the SQLite file from the schema
''' when it is absent, then starts an accept thread. Each client gets a thread that reads one whole
''' message at a time, dispatches on the packet type to PreLogin, Login, Run for SQL batches or Rpc,
''' and sends the buffered reply as tabular-result packets. Every client shares the one SQLite
''' connection, locked per statement. A transaction begun by one client therefore spans the
''' statements of all clients, unlike SQL Server's per-session transactions.
''' </summary>
Public Class TdsServer
    ' SQL_Latin1_General_CP1_CI_AS
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Private ReadOnly dbFile As String
    Private ReadOnly schemaFile As String
    Private ReadOnly clients As New List(Of TcpClient)
    Private listener As TcpListener
    Private db As SqliteConnection

    ' The port listened on (a free one is picked when 0 is given).
    Public Property Port As Integer

    Public Sub New(port As Integer, databaseFile As String, schemaFile As String)
        Me.Port = port
        dbFile = databaseFile
        Me.schemaFile = schemaFile
    End Sub

    ' Opens the database (made from the schema when the file is missing) and returns once listening.
    Public Sub Start()
        Dim isNew As Boolean = Not File.Exists(dbFile)
        db = New SqliteConnection("Data Source=" & dbFile)
        db.Open()
        If isNew Then
            For Each batch As String In Regex.Split(File.ReadAllText(schemaFile), "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                If batch.Trim() <> "" Then
                    Using cmd As New SqliteCommand(SchemaToSqlite(batch), db)
                        cmd.ExecuteNonQuery()
                    End Using
                End If
            Next
        End If
        listener = New TcpListener(IPAddress.Loopback, Port)
        listener.Start()
        Port = CType(listener.LocalEndpoint, IPEndPoint).Port
        Dim t As New Thread(AddressOf AcceptLoop) With {.IsBackground = True}
        t.Start()
    End Sub

    Public Sub [Stop]()
        listener.Stop()
        SyncLock clients
            For Each c As TcpClient In clients
                c.Close()
            Next
            clients.Clear()
        End SyncLock
        SyncLock db
            db.Close()
        End SyncLock
    End Sub

    ' T-SQL table definitions to SQLite: no dbo., IDENTITY keys to AUTOINCREMENT, no (max), and
    ' text columns compared ignoring case as SQL Server's default collation does.
    Private Shared Function SchemaToSqlite(sql As String) As String
        sql = Regex.Replace(sql, "\[?\bdbo\]?\.", "", RegexOptions.IgnoreCase)
        sql = Regex.Replace(sql, "\bint\s+IDENTITY\s*(\([^)]*\))?\s+PRIMARY\s+KEY", "INTEGER PRIMARY KEY AUTOINCREMENT", RegexOptions.IgnoreCase)
        sql = Regex.Replace(sql, "\(\s*max\s*\)", "", RegexOptions.IgnoreCase)
        ' IDENTITY's seed and increment are dropped, so keys start at 1 and step by 1. NOCASE
        ' folds only ASCII letters, where SQL_Latin1_General_CP1_CI_AS also ignores the case of
        ' accented letters.
        Return Regex.Replace(sql, "\b(n?varchar|n?char|n?text)\b(\s*\(\s*\d+\s*\))?", "$0 COLLATE NOCASE", RegexOptions.IgnoreCase)
    End Function

    Private Sub AcceptLoop()
        Try
            Do
                Dim c As TcpClient = listener.AcceptTcpClient()
                c.NoDelay = True
                SyncLock clients
                    clients.Add(c)
                End SyncLock
                Dim t As New Thread(Sub() Serve(c)) With {.IsBackground = True}
                t.Start()
            Loop
        Catch ex As Exception
            ' the listener was stopped
        End Try
    End Sub

    Private Sub Serve(c As TcpClient)
        Try
            Dim s As NetworkStream = c.GetStream()
            Do
                Dim head(7) As Byte
                Dim msg As Byte() = ReadMessage(s, head)
                If msg Is Nothing Then Exit Do
                Dim w As New BinaryWriter(New MemoryStream())
                ' RESETCONNECTION(SKIPTRAN) from SqlClient's pool: nothing to reset here but the acknowledgement.
                If (head(1) And &H18) <> 0 Then EnvChange(w, 18, New Byte() {0, 0})
                Select Case head(0)
                    Case 18 : PreLogin(w)
                    Case 16 : Login(msg, w)
                    Case 1 : Run(Encoding.Unicode.GetString(msg, BitConverter.ToInt32(msg, 0), msg.Length - BitConverter.ToInt32(msg, 0)), New List(Of SqliteParameter), w, False)
                    Case 3 : Rpc(msg, w)
                    Case 6 : Done(w, &HFD, &H20, 0, 0) ' ATTENTION: the answer was already sent whole
                    ' Other requests are answered with a bare DONE and do nothing. These include
                    ' the transaction-manager requests from SqlConnection.BeginTransaction, which
                    ' SQL Server would act on.
                    Case Else : Done(w, &HFD, 0, 0, 0)
                End Select
                Send(s, CType(w.BaseStream, MemoryStream).ToArray())
            Loop
        Catch ex As Exception
            ' the client went away or the server stopped
        End Try
        c.Close()
        SyncLock clients
            clients.Remove(c)
        End SyncLock
    End Sub

    ' One message: the packets up to the one with the EOM status bit; head gets the first header.
    Private Shared Function ReadMessage(s As Stream, head As Byte()) As Byte()
        Dim body As New MemoryStream()
        Dim h(7) As Byte
        Dim first As Boolean = True
        Do
            If Not ReadFull(s, h, 8) Then Return Nothing
            If first Then Array.Copy(h, head, 8) : first = False
            Dim b((CInt(h(2)) << 8 Or h(3)) - 9) As Byte
            If Not ReadFull(s, b, b.Length) Then Return Nothing
            body.Write(b, 0, b.Length)
        Loop Until (h(1) And 1) <> 0
        Return body.ToArray()
    End Function

    Private Shared Function ReadFull(s As Stream, b As Byte(), n As Integer) As Boolean
        Dim got As Integer = 0
        While got < n
            Dim k As Integer = s.Read(b, got, n - got)
            If k <= 0 Then Return False
            got += k
        End While
        Return True
    End Function

    ' A tabular result message in packets of at most 4096 bytes.
    Private Shared Sub Send(s As Stream, data As Byte())
        Dim o As New MemoryStream()
        Dim pos As Integer = 0, id As Integer = 1
        Do
            Dim n As Integer = Math.Min(4088, data.Length - pos)
            o.Write(New Byte() {4, CByte(If(pos + n >= data.Length, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And &HFF), 0, 0, CByte(id And &HFF), 0}, 0, 8)
            o.Write(data, pos, n)
            pos += n
            id += 1
        Loop While pos < data.Length
        o.WriteTo(s)
    End Sub

    Private Shared Sub PreLogin(w As BinaryWriter)
        ' VERSION, ENCRYPTION (2: not supported), INSTOPT (0: ok), MARS (0: off); data after the 0xFF at 21
        w.Write(New Byte() {0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF,
                            15, 0, 7, &HD0, 0, 0, 2, 0, 0})
    End Sub

    ''' <summary>
    ''' Any user name and password are accepted, and any database name is echoed back, though every
    ''' connection works on the same SQLite file. SQL Server checks both.
    ''' </summary>
    Private Shared Sub Login(m As Byte(), w As BinaryWriter)
        Dim size As Integer = BitConverter.ToInt32(m, 8)
        If size < 512 OrElse size > 32767 Then size = 4096
        Dim dbName As String = Encoding.Unicode.GetString(m, BitConverter.ToUInt16(m, 68), 2 * BitConverter.ToUInt16(m, 70))
        If dbName = "" Then dbName = "master"
        EnvChange(w, 1, Cat(BVar(dbName), BVar("master")))
        EnvChange(w, 7, Cat({5}, Collation, {0}))
        EnvChange(w, 2, Cat(BVar("us_english"), BVar("")))
        ' LOGINACK: interface T-SQL, TDS 7.4, server name and version 15.0.2000
        Dim name As Byte() = BVar("Microsoft SQL Server")
        w.Write(CByte(&HAD))
        w.Write(CUShort(1 + 4 + name.Length + 4))
        w.Write(Cat({1, &H74, 0, 0, 4}, name, {15, 0, 7, &HD0}))
        EnvChange(w, 4, Cat(BVar(size.ToString()), BVar("4096")))
        Done(w, &HFD, 0, 0, 0)
    End Sub

    ' An RPC request: sp_executesql (ProcID 10 or by name) with the statement, the parameter list and the values.
    Private Sub Rpc(m As Byte(), w As BinaryWriter)
        Dim r As New BinaryReader(New MemoryStream(m))
        r.ReadBytes(r.ReadInt32() - 4) ' ALL_HEADERS
        Dim n As Integer = r.ReadUInt16()
        Dim proc As String = If(n = &HFFFF, "#" & r.ReadUInt16(), Encoding.Unicode.GetString(r.ReadBytes(2 * n)))
        r.ReadUInt16() ' option flags
        Dim sql As String = ""
        Dim ps As New List(Of SqliteParameter)
        Dim i As Integer = 0
        While r.BaseStream.Position < m.Length
            Dim name As String = Encoding.Unicode.GetString(r.ReadBytes(2 * r.ReadByte()))
            r.ReadByte() ' status flags
            Dim v As Object = ReadValue(r)
            If i = 0 Then sql = CStr(v)
            If i > 1 Then ps.Add(New SqliteParameter(name, v))
            i += 1
        End While
        ' Only sp_executesql is run. Any other procedure name is reported as missing, where SQL
        ' Server would run it.
        If proc <> "#10" AndAlso Not proc.EndsWith("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
            WriteError(w, "Could not find stored procedure '" & proc & "'.")
            w.Write(CByte(&H79)) : w.Write(0I)
            Done(w, &HFE, 2, 0, 0)
        Else
            Run(sql, ps, w, True)
        End If
    End Sub

    ' One parameter value after its TYPE_INFO, as the value SQLite is to bind.
    Private Shared Function ReadValue(r As BinaryReader) As Object
        Dim t As Byte = r.ReadByte()
        Dim b As Byte()
        Select Case t
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24 ' INTN, BITN, FLTN, MONEYN, DATETIMN, GUID
                r.ReadByte()
                b = r.ReadBytes(r.ReadByte())
                If b.Length = 0 Then Return DBNull.Value
                Select Case t
                    Case &H26 : Return If(b.Length = 1, b(0), If(b.Length = 2, BitConverter.ToInt16(b, 0), If(b.Length = 4, CLng(BitConverter.ToInt32(b, 0)), BitConverter.ToInt64(b, 0))))
                    Case &H68 : Return b(0) <> 0
                    Case &H6D : Return If(b.Length = 4, CDbl(BitConverter.ToSingle(b, 0)), BitConverter.ToDouble(b, 0))
                    Case &H6E : Return If(b.Length = 4, BitConverter.ToInt32(b, 0), (CLng(BitConverter.ToInt32(b, 0)) << 32) Or BitConverter.ToUInt32(b, 4)) / 10000.0
                    Case &H6F
                        If b.Length = 4 Then Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(b, 0)).AddMinutes(BitConverter.ToUInt16(b, 2))
                        Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(b, 0)).AddTicks(CLng(BitConverter.ToUInt32(b, 4) * (TimeSpan.TicksPerSecond / 300.0)))
                    Case Else : Return New Guid(b).ToString()
                End Select
            Case &H6A, &H6C ' DECIMALN, NUMERICN
                r.ReadBytes(2)
                Dim scale As Byte = r.ReadByte()
                b = r.ReadBytes(r.ReadByte())
                If b.Length = 0 Then Return DBNull.Value
                Dim m(12) As Byte
                Array.Copy(b, 1, m, 0, Math.Min(12, b.Length - 1))
                ' DECIMAL and NUMERIC values are bound as Double, so digits beyond double
                ' precision are lost. SQL Server keeps the exact decimal.
                Return CDbl(New Decimal(BitConverter.ToInt32(m, 0), BitConverter.ToInt32(m, 4), BitConverter.ToInt32(m, 8), b(0) = 0, scale))
            Case &H28, &H29, &H2A, &H2B ' DATEN, TIMEN, DATETIME2N, DATETIMEOFFSETN
                Dim scale As Integer = If(t = &H28, 0, r.ReadByte())
                b = r.ReadBytes(r.ReadByte())
                If b.Length = 0 Then Return DBNull.Value
                Dim tl As Integer = If(t = &H28, 0, If(scale <= 2, 3, If(scale <= 4, 4, 5)))
                Dim x(7) As Byte
                Array.Copy(b, x, tl)
                Dim ticks As Long = BitConverter.ToInt64(x, 0) * CLng(10 ^ (7 - scale))
                If t = &H29 Then Return New TimeSpan(ticks).ToString()
                Dim d As DateTime = New DateTime(0).AddDays(b(tl) Or CInt(b(tl + 1)) << 8 Or CInt(b(tl + 2)) << 16).AddTicks(ticks)
                Return If(t = &H2B, d.AddMinutes(BitConverter.ToInt16(b, tl + 3)), d)
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD ' NVARCHAR, NCHAR, VARCHAR, CHAR, VARBINARY, BINARY
                Dim max As Integer = r.ReadUInt16()
                If t <> &HA5 AndAlso t <> &HAD Then r.ReadBytes(5) ' collation
                If max = &HFFFF Then
                    b = ReadPlp(r)
                Else
                    Dim n As Integer = r.ReadUInt16()
                    b = If(n = &HFFFF, Nothing, r.ReadBytes(n))
                End If
                Return Decode(t, b)
            Case &H22, &H23, &H63 ' IMAGE, TEXT, NTEXT
                r.ReadInt32()
                If t <> &H22 Then r.ReadBytes(5)
                Dim n As Integer = r.ReadInt32()
                Return Decode(t, If(n = -1, Nothing, r.ReadBytes(n)))
            Case Else
                Throw New NotSupportedException("TDS type 0x" & t.ToString("X2") & " is not supported.")
        End Select
    End Function

    Private Shared Function Decode(t As Byte, b As Byte()) As Object
        If b Is Nothing Then Return DBNull.Value
        If t = &HE7 OrElse t = &HEF OrElse t = &H63 Then Return Encoding.Unicode.GetString(b)
        If t = &HA7 OrElse t = &HAF OrElse t = &H23 Then Return Encoding.UTF8.GetString(b)
        Return b
    End Function

    Private Shared Function ReadPlp(r As BinaryReader) As Byte()
        If r.ReadUInt64() = ULong.MaxValue Then Return Nothing
        Dim o As New MemoryStream()
        Do
            Dim n As Integer = r.ReadInt32()
            If n = 0 Then Return o.ToArray()
            o.Write(r.ReadBytes(n), 0, n)
        Loop
    End Function

    ' Runs the SQL and writes its results, row counts or error, then the final DONE (DONEPROC for an RPC).
    Private Sub Run(sql As String, ps As List(Of SqliteParameter), w As BinaryWriter, rpc As Boolean)
        Dim token As Byte = If(rpc, CByte(&HFF), CByte(&HFD))
        Dim status As Integer = 0
        Try
            Dim o As New BinaryWriter(New MemoryStream())
            SyncLock db
                ' Statements run as SQLite SQL with only dbo. removed. T-SQL that SQLite lacks,
                ' such as TOP or GETDATE(), fails with SQLite's message.
                Using cmd As New SqliteCommand(Regex.Replace(sql, "\[?\bdbo\]?\.", "", RegexOptions.IgnoreCase), db)
                    For Each p As SqliteParameter In ps
                        cmd.Parameters.Add(p)
                    Next
                    Using r As SqliteDataReader = cmd.ExecuteReader()
                        Dim results As Integer = 0
                        Do
                            If r.FieldCount > 0 Then
                                WriteResult(r, o, token)
                                results += 1
                            End If
                        Loop While r.NextResult()
                        If results = 0 Then Done(o, token, &H11, &HC3, Math.Max(0, r.RecordsAffected))
                    End Using
                End Using
            End SyncLock
            w.Write(CType(o.BaseStream, MemoryStream).ToArray())
        Catch ex As Exception
            WriteError(w, ex.Message.Replace(vbLf, " "))
            status = 2
        End Try
        If rpc Then
            ' The return status is always 0 and no RETURNVALUE tokens follow, so output parameters
            ' get no values back, unlike SQL Server.
            w.Write(CByte(&H79)) : w.Write(0I) ' RETURNSTATUS
            Done(w, &HFE, status, 0, 0)
        Else
            Done(w, &HFD, status, 0, 0)
        End If
    End Sub

    ' COLMETADATA, ROWs and DONE of one result set. Column types come from the declared column type,
    ' else from the values: int, bigint, float, bit, datetime, nvarchar(max) or varbinary(max).
    Private Shared Sub WriteResult(r As SqliteDataReader, w As BinaryWriter, token As Byte)
        Dim n As Integer = r.FieldCount
        Dim decl(n - 1) As String, names(n - 1) As String
        For i As Integer = 0 To n - 1
            decl(i) = If(r.GetDataTypeName(i), "").ToLowerInvariant()
            names(i) = r.GetName(i)
        Next
        Dim rows As New List(Of Object())
        While r.Read()
            Dim row(n - 1) As Object
            r.GetValues(row)
            rows.Add(row)
        End While
        Dim kinds(n - 1) As Char
        w.Write(CByte(&H81))
        w.Write(CUShort(n))
        For i As Integer = 0 To n - 1
            kinds(i) = Kind(decl(i), rows, i)
            w.Write(0I)
            w.Write(CUShort(1)) ' nullable
            ' Only these seven wire types are sent. Decimal, money and every date or time column
            ' come back as float and datetime, rounded to 1/300 second, and char columns as
            ' nvarchar(max), where SQL Server sends the declared type.
            Select Case kinds(i)
                Case "I"c : w.Write(New Byte() {&H26, 4})
                Case "L"c : w.Write(New Byte() {&H26, 8})
                Case "f"c : w.Write(New Byte() {&H6D, 8})
                Case "b"c : w.Write(New Byte() {&H68, 1})
                Case "d"c : w.Write(New Byte() {&H6F, 8})
                Case "x"c : w.Write(New Byte() {&HA5, &HFF, &HFF})
                Case Else : w.Write(Cat({&HE7, &HFF, &HFF}, Collation))
            End Select
            w.Write(BVar(names(i)))
        Next
        For Each row As Object() In rows
            w.Write(CByte(&HD1))
            For i As Integer = 0 To n - 1
                WriteValue(w, kinds(i), row(i))
            Next
        Next
        Done(w, token, &H11, &HC1, rows.Count)
    End Sub

    Private Shared Function Kind(decl As String, rows As List(Of Object()), i As Integer) As Char
        If decl.Contains("int") Then Return If(decl.StartsWith("big"), "L"c, "I"c)
        If Regex.IsMatch(decl, "float|real|doub|dec|num|money") Then Return "f"c
        If decl.StartsWith("bit") Then Return "b"c
        If decl.Contains("date") OrElse decl.Contains("time") Then Return "d"c
        If Regex.IsMatch(decl, "image|binary|blob") Then Return "x"c
        If decl <> "" Then Return "s"c
        Dim k As Char = "s"c
        For Each row As Object() In rows
            Dim v As Object = row(i)
            If TypeOf v Is Long Then
                If CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue Then Return "L"c
                k = "I"c
            ElseIf TypeOf v Is Double Then
                Return "f"c
            ElseIf TypeOf v Is Byte() Then
                Return "x"c
            ElseIf v IsNot Nothing AndAlso Not IsDBNull(v) Then
                Return "s"c
            End If
        Next
        Return k
    End Function

    Private Shared Sub WriteValue(w As BinaryWriter, k As Char, v As Object)
        If v Is Nothing OrElse IsDBNull(v) Then
            If k = "s"c OrElse k = "x"c Then w.Write(ULong.MaxValue) Else w.Write(CByte(0)) ' PLP or zero-length NULL
            Return
        End If
        Select Case k
            Case "I"c : w.Write(CByte(4)) : w.Write(Convert.ToInt32(v))
            Case "L"c : w.Write(CByte(8)) : w.Write(Convert.ToInt64(v))
            Case "f"c : w.Write(CByte(8)) : w.Write(Convert.ToDouble(v, CultureInfo.InvariantCulture))
            Case "b"c : w.Write(CByte(1)) : w.Write(CByte(If(Convert.ToBoolean(v), 1, 0)))
            Case "d"c
                ' days since 1900-01-01 and 1/300 seconds since midnight
                Dim d As DateTime = Convert.ToDateTime(v, CultureInfo.InvariantCulture)
                w.Write(CByte(8))
                w.Write(CInt((d.Date - New DateTime(1900, 1, 1)).TotalDays))
                w.Write(CUInt(Math.Min(25919999, Math.Round(d.TimeOfDay.Ticks * 300.0 / TimeSpan.TicksPerSecond))))
            Case Else
                Dim b As Byte()
                If k = "x"c Then
                    b = If(TypeOf v Is Byte(), DirectCast(v, Byte()), Encoding.UTF8.GetBytes(Convert.ToString(v, CultureInfo.InvariantCulture)))
                Else
                    b = Encoding.Unicode.GetBytes(If(TypeOf v Is Byte(), Encoding.UTF8.GetString(DirectCast(v, Byte())), Convert.ToString(v, CultureInfo.InvariantCulture)))
                End If
                w.Write(CULng(b.Length))
                If b.Length > 0 Then w.Write(b.Length) : w.Write(b)
                w.Write(0I) ' PLP terminator
        End Select
    End Sub

    Private Shared Sub Done(w As BinaryWriter, token As Byte, status As Integer, curCmd As Integer, count As Long)
        w.Write(token)
        w.Write(CUShort(status))
        w.Write(CUShort(curCmd))
        w.Write(count)
    End Sub

    Private Shared Sub WriteError(w As BinaryWriter, msg As String)
        Dim text As Byte() = Encoding.Unicode.GetBytes(msg)
        Dim srv As Byte() = BVar("SqlServer")
        w.Write(CByte(&HAA))
        w.Write(CUShort(4 + 1 + 1 + 2 + text.Length + srv.Length + 1 + 4))
        ' Every error carries number 50000, class 16 and state 1 with SQLite's text, not SQL
        ' Server's own error number and message.
        w.Write(50000I)
        w.Write(Cat({1, 16}, BitConverter.GetBytes(CUShort(msg.Length)), text, srv, {0}, BitConverter.GetBytes(1I)))
    End Sub

    Private Shared Sub EnvChange(w As BinaryWriter, type As Byte, values As Byte())
        w.Write(CByte(&HE3))
        w.Write(CUShort(1 + values.Length))
        w.Write(type)
        w.Write(values)
    End Sub

    Private Shared Function BVar(s As String) As Byte()
        Return Cat({CByte(s.Length)}, Encoding.Unicode.GetBytes(s))
    End Function

    Private Shared Function Cat(ParamArray parts As Byte()()) As Byte()
        Return parts.SelectMany(Function(p) p).ToArray()
    End Function
End Class
