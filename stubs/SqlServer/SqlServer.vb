' Stands in for Microsoft SQL Server. It speaks enough TDS 7.4 on 127.0.0.1 for System.Data.SqlClient
' (pre-login, login, SQL batches and sp_executesql) and runs every statement on PostgreSQL through
' Npgsql, bridging only the T-SQL that the program's own queries use.
' Command line: <port> <Npgsql connection string without Database> <path to schema.sql>
Module SqlServer
    Private PostgresConnectionString, SchemaPath As String
    ''' <summary>Databases whose bridges and schema this process has already run.</summary>
    Private ReadOnly Prepared As New HashSet(Of String)
    ''' <summary>Latin1_General_CI_AS, sent with every string column.</summary>
    Private ReadOnly Collation As Byte() = {9, 4, &HD0, 0, &H34}
    ''' <summary>What PostgreSQL can bridge by itself: the datetime type, + between strings, getdate()
    ''' and datepart(part, date) numbering dw from Sunday = 1.</summary>
    Private Const Bridges As String = "do $$ begin " &
        "if to_regtype('datetime') is null then create domain datetime as timestamp; end if; " &
        "if not exists (select from pg_operator where oprname = '+' and oprleft = 'text'::regtype and oprright = 'text'::regtype) " &
        "then create operator + (leftarg = text, rightarg = text, function = textcat); end if; end $$; " &
        "create or replace function getdate() returns timestamp language sql stable as 'select localtimestamp'; " &
        "create or replace function datepart(part text, value timestamp) returns int language sql immutable as " &
        "'select case when lower(part) in (''dw'', ''weekday'') then extract(dow from value)::int + 1 else date_part(part, value)::int end'"

    Sub Main(args As String())
        PostgresConnectionString = args(1)
        SchemaPath = args(2)
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" & args(0))
        Do
            Dim client = listener.AcceptTcpClient()
            Dim worker As New Thread(Sub() Serve(client))
            worker.Start()
        Loop
    End Sub

    Private Sub Serve(client As TcpClient)
        Dim pg As NpgsqlConnection = Nothing
        Dim packetSize = 4096
        Try
            Using client
                Dim stream = client.GetStream()
                Do
                    Dim type As Byte
                    Dim data = ReadMessage(stream, type)
                    Dim answer As New MemoryStream
                    Dim w As New BinaryWriter(answer)
                    ' Message types other than these five get a reply packet with no tokens in it,
                    ' where SQL Server answers each request it accepts, such as a transaction
                    ' manager request, with its own tokens and a DONE.
                    Select Case type
                        Case &H12 ' pre-login: version 16.0, encryption not supported, no instance, no MARS
                            w.Write(New Byte() {0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF, 16, 0, 0, 0, 0, 0, 2, 0, 0})
                        Case &H10
                            pg = Login(data, w, packetSize)
                        Case 1 ' SQL batch, after its ALL_HEADERS
                            ' The ALL_HEADERS block, with any transaction descriptor in it, is
                            ' skipped whole, where SQL Server runs the batch in the transaction
                            ' that the descriptor names.
                            Dim headers = BitConverter.ToInt32(data, 0)
                            Execute(pg, Encoding.Unicode.GetString(data, headers, data.Length - headers), New List(Of NpgsqlParameter), w, False)
                        Case 3
                            Rpc(pg, data, w)
                        Case 6 ' attention: everything was already answered
                            Done(w, &HFD, &H20, 0, 0)
                    End Select
                    Send(stream, answer.ToArray(), packetSize)
                Loop
            End Using
        Catch ex As IOException
        Catch ex As Exception
            Console.WriteLine(ex)
        Finally
            If pg IsNot Nothing Then pg.Dispose()
        End Try
    End Sub

    ''' <summary>Reads the packets of one message and returns their joined payload.</summary>
    Private Function ReadMessage(stream As Stream, ByRef type As Byte) As Byte()
        Dim payload As New MemoryStream
        Dim header(7) As Byte
        Do
            stream.ReadExactly(header)
            type = header(0)
            Dim body(header(2) * 256 + header(3) - 9) As Byte
            stream.ReadExactly(body)
            payload.Write(body)
        Loop Until (header(1) And 1) = 1
        Return payload.ToArray()
    End Function

    ''' <summary>Sends a tabular response, split into packets of the negotiated size.</summary>
    Private Sub Send(stream As Stream, data As Byte(), packetSize As Integer)
        Dim position = 0
        Dim id = 1
        Dim last As Boolean
        Do
            Dim length = Math.Min(packetSize - 8, data.Length - position)
            last = position + length = data.Length
            stream.Write(New Byte() {4, CByte(If(last, 1, 0)), CByte((length + 8) >> 8), CByte((length + 8) And 255), 0, 0, CByte(id And 255), 0})
            stream.Write(data, position, length)
            position += length
            id += 1
        Loop Until last
    End Sub

    ''' <summary>Accepts any user, opens the login's database on PostgreSQL and answers LOGINACK.</summary>
    Private Function Login(data As Byte(), w As BinaryWriter, ByRef packetSize As Integer) As NpgsqlConnection
        packetSize = BitConverter.ToInt32(data, 8)
        Dim database = Encoding.Unicode.GetString(data, BitConverter.ToUInt16(data, 68), BitConverter.ToUInt16(data, 70) * 2)
        ' A login that names no database is sent to practice, where SQL Server opens the default
        ' database set for that login.
        If database = "" Then database = "practice"
        Dim pg As NpgsqlConnection
        Try
            pg = Open(database)
        Catch ex As Exception
            Fail(w, ex, &HFD)
            Return Nothing
        End Try
        EnvChange(w, 1, database, "master")
        Dim start = Begin(w, &HE3)
        w.Write(New Byte() {7, 5})
        w.Write(Collation)
        w.Write(CByte(0))
        Finish(w, start)
        start = Begin(w, &HAD)
        w.Write(New Byte() {1, &H74, 0, 0, 4})
        Text(w, "Microsoft SQL Server", False)
        w.Write(New Byte() {16, 0, 0, 0})
        Finish(w, start)
        EnvChange(w, 4, packetSize.ToString(), "4096")
        Done(w, &HFD, 0, 0, 0)
        Return pg
    End Function

    ''' <summary>Connects to the database, creating it first if needed, and runs the bridges and the
    ''' schema once per database in this process. Dates typed MM/dd/yyyy read month first.</summary>
    Private Function Open(database As String) As NpgsqlConnection
        SyncLock Prepared
            Dim first = Not Prepared.Contains(database)
            Dim builder As New NpgsqlConnectionStringBuilder(PostgresConnectionString)
            ' A database that does not exist yet is created here and given the schema, where SQL
            ' Server refuses a login to a missing database with an error.
            If first Then
                builder.Database = "postgres"
                Using admin As New NpgsqlConnection(builder.ToString())
                    admin.Open()
                    Dim check As New NpgsqlCommand("select count(*) from pg_database where datname = @name", admin)
                    check.Parameters.AddWithValue("name", database)
                    If CLng(check.ExecuteScalar()) = 0 Then
                        Call New NpgsqlCommand("create database """ & database.Replace("""", """""") & """", admin).ExecuteNonQuery()
                    End If
                End Using
            End If
            builder.Database = database
            Dim pg As New NpgsqlConnection(builder.ToString())
            pg.Open()
            Dim setup = "set datestyle to ISO, MDY"
            If first Then setup &= ";" & Bridges & ";" & File.ReadAllText(SchemaPath)
            Call New NpgsqlCommand(setup, pg).ExecuteNonQuery()
            Prepared.Add(database)
            Return pg
        End SyncLock
    End Function

    ''' <summary>Runs sp_executesql: its first parameter is the statement, its second the declarations,
    ''' and the rest are the values, passed on as Npgsql parameters of the same names.</summary>
    Private Sub Rpc(pg As NpgsqlConnection, data As Byte(), w As BinaryWriter)
        Dim values As New List(Of NpgsqlParameter)
        Try
            Dim r As New BinaryReader(New MemoryStream(data))
            r.BaseStream.Position = r.ReadUInt32()
            Dim nameLength = r.ReadUInt16()
            Dim name = If(nameLength = &HFFFF, r.ReadUInt16().ToString(), Encoding.Unicode.GetString(r.ReadBytes(nameLength * 2)))
            If name <> "10" AndAlso Not name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                Throw New NotSupportedException("Only sp_executesql is supported, not " & name & ".")
            End If
            r.ReadUInt16()
            Do While r.BaseStream.Position < data.Length
                Dim parameterName = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2))
                ' The parameter's status flags are skipped, so an output parameter gets no
                ' RETURNVALUE token back, where SQL Server sends one for each output parameter.
                r.ReadByte()
                Dim parameter As New NpgsqlParameter(parameterName, ReadValue(r))
                ' Strings go as untyped literals, so PostgreSQL converts them as SQL Server would.
                If TypeOf parameter.Value Is String Then parameter.NpgsqlDbType = NpgsqlTypes.NpgsqlDbType.Unknown
                values.Add(parameter)
            Loop
        Catch ex As Exception
            Fail(w, ex, &HFE)
            Return
        End Try
        ' The declarations in the second value are never checked against the values after it,
        ' where SQL Server rejects a parameter that the declarations do not list.
        Execute(pg, CStr(values(0).Value), values.Skip(2).ToList(), w, True)
    End Sub

    ''' <summary>Reads one parameter's TYPE_INFO and value.</summary>
    Private Function ReadValue(r As BinaryReader) As Object
        Dim type = r.ReadByte()
        Select Case type
            Case &H26, &H68, &H6D, &H6F ' INTN, BITN, FLTN, DATETIMN
                r.ReadByte()
                Dim length = r.ReadByte()
                If length = 0 Then Return DBNull.Value
                Dim b = r.ReadBytes(length)
                If type = &H68 Then Return b(0) <> 0
                If type = &H6D Then Return If(length = 4, CDbl(BitConverter.ToSingle(b)), BitConverter.ToDouble(b))
                If type = &H6F Then Return New Date(1900, 1, 1).AddDays(BitConverter.ToInt32(b)).AddTicks(CLng(BitConverter.ToUInt32(b, 4) * 100000L / 3))
                If length = 1 Then Return CInt(b(0))
                If length = 2 Then Return CInt(BitConverter.ToInt16(b))
                If length = 4 Then Return BitConverter.ToInt32(b)
                Return BitConverter.ToInt64(b)
            Case &H6A, &H6C ' DECIMALN, NUMERICN
                r.ReadBytes(2)
                Dim scale = r.ReadByte()
                Dim length = r.ReadByte()
                If length = 0 Then Return DBNull.Value
                Dim negative = r.ReadByte() = 0
                Dim b = r.ReadBytes(length - 1)
                ReDim Preserve b(15)
                Return New Decimal(BitConverter.ToInt32(b, 0), BitConverter.ToInt32(b, 4), BitConverter.ToInt32(b, 8), negative, scale)
            Case &HE7, &HEF, &HA7, &HAF ' NVARCHAR, NCHAR, VARCHAR, CHAR
                Dim maximum = r.ReadUInt16()
                r.ReadBytes(5)
                Dim b As Byte()
                If maximum = &HFFFF Then ' (max): sent in chunks
                    If r.ReadUInt64() = ULong.MaxValue Then Return DBNull.Value
                    Dim chunks As New MemoryStream
                    Dim length = r.ReadInt32()
                    Do While length > 0
                        chunks.Write(r.ReadBytes(length))
                        length = r.ReadInt32()
                    Loop
                    b = chunks.ToArray()
                Else
                    Dim length = r.ReadUInt16()
                    If length = &HFFFF Then Return DBNull.Value
                    b = r.ReadBytes(length)
                End If
                Return If(type = &HE7 Or type = &HEF, Encoding.Unicode, Encoding.Latin1).GetString(b)
            Case &H63 ' NTEXT
                r.ReadBytes(9)
                Dim length = r.ReadInt32()
                If length = -1 Then Return DBNull.Value
                Return Encoding.Unicode.GetString(r.ReadBytes(length))
        End Select
        Throw New NotSupportedException("TDS parameter type " & type & " is not supported.")
    End Function

    ''' <summary>Runs a batch on PostgreSQL and writes each result set, then the final DONE (DONEPROC
    ''' after RETURNSTATUS for an RPC). An error becomes an ERROR token of class 16.</summary>
    Private Sub Execute(pg As NpgsqlConnection, sql As String, values As List(Of NpgsqlParameter), w As BinaryWriter, rpc As Boolean)
        Dim last As Byte = If(rpc, &HFE, &HFD)
        Try
            sql = Rewrite(sql)
            ' if exists (query) statement else statement: the stand-in asks PostgreSQL and runs one branch.
            Dim masked = Mask(sql)
            ' Only a batch that starts with if exists is branched here, and only at that first if.
            ' Any other T-SQL control flow, such as an if without exists, begin and end blocks or
            ' declare, goes to PostgreSQL as it stands, where SQL Server runs it itself.
            Dim test = Regex.Match(masked, "^\s*if\s+exists\s*\(", RegexOptions.IgnoreCase)
            If test.Success Then
                Dim open = test.Index + test.Length - 1
                Dim close = open
                Dim depth = 0
                Do
                    If masked(close) = "("c Then depth += 1
                    If masked(close) = ")"c Then depth -= 1
                    close += 1
                Loop Until depth = 0
                Dim other = Regex.Match(masked.Substring(close), "\belse\b", RegexOptions.IgnoreCase)
                If CBool(Command(pg, "select exists " & sql.Substring(open, close - open), values).ExecuteScalar()) Then
                    sql = If(other.Success, sql.Substring(close, other.Index), sql.Substring(close))
                Else
                    sql = If(other.Success, sql.Substring(close + other.Index + other.Length), "")
                End If
            End If
            Dim affected = -1
            If sql.Trim() <> "" Then
                Using reader = Command(pg, sql, values).ExecuteReader()
                    Do
                        If reader.FieldCount > 0 Then SendRows(reader, w, If(rpc, &HFF, &HFD))
                    Loop While reader.NextResult()
                    affected = reader.RecordsAffected
                End Using
            End If
            If rpc Then w.Write(CByte(&H79)) : w.Write(0)
            Done(w, last, If(affected >= 0, &H10, 0), 0, Math.Max(affected, 0))
        Catch ex As Exception
            Fail(w, ex, last)
        End Try
    End Sub

    Private Function Command(pg As NpgsqlConnection, sql As String, values As List(Of NpgsqlParameter)) As NpgsqlCommand
        Dim result As New NpgsqlCommand(sql, pg)
        For Each value In values
            result.Parameters.Add(value.Clone())
        Next
        Return result
    End Function

    ''' <summary>Rewrites what PostgreSQL cannot bridge itself: the bare word in datepart(dw, x), and
    ''' the old outer join a.x *= b.y, which becomes a left join of b's entry in the from list.</summary>
    Private Function Rewrite(sql As String) As String
        For Each part In Regex.Matches(Mask(sql), "\bdatepart\s*\(\s*(\w+)\s*,", RegexOptions.IgnoreCase).Reverse()
            sql = sql.Remove(part.Index, part.Length).Insert(part.Index, "datepart('" & part.Groups(1).Value & "',")
        Next
        Const OuterJoin = "(\w+\.\w+)\s*\*=\s*(\w+)\.(\w+)"
        Dim join = Regex.Match(Mask(sql), OuterJoin)
        Do While join.Success
            Dim list = Regex.Match(Mask(sql).Substring(0, join.Index), ".*\bfrom\b(.*?)\bwhere\b", RegexOptions.IgnoreCase Or RegexOptions.Singleline).Groups(1)
            Dim item = Regex.Match(list.Value, ",\s*(\w+)\s+" & join.Groups(2).Value & "\b", RegexOptions.IgnoreCase)
            If Not item.Success Then Exit Do
            sql = sql.Remove(join.Index, join.Length).Insert(join.Index, "true")
            sql = sql.Insert(list.Index + list.Length, " left join " & item.Groups(1).Value & " " & join.Groups(2).Value & " on " &
                join.Groups(1).Value & " = " & join.Groups(2).Value & "." & join.Groups(3).Value & " ")
            sql = sql.Remove(list.Index + item.Index, item.Length)
            join = Regex.Match(Mask(sql), OuterJoin)
        Loop
        Return sql
    End Function

    ''' <summary>Blanks the inside of quoted strings, so the rewrites never look into them.</summary>
    Private Function Mask(sql As String) As String
        Dim chars = sql.ToCharArray()
        Dim quoted = False
        For i = 0 To chars.Length - 1
            If chars(i) = "'"c Then quoted = Not quoted Else If quoted Then chars(i) = ChrW(1)
        Next
        Return New String(chars)
    End Function

    ''' <summary>The TDS type a column goes as: 4 and 8 INTN, d DECIMALN, f FLTN, b BITN, t DATETIMN,
    ''' s NVARCHAR(4000).</summary>
    Private Function Kind(type As Type) As Char
        Select Case Type.GetTypeCode(type)
            ' A smallint column goes out as a four-byte INTN, where SQL Server sends it with
            ' length 2.
            Case TypeCode.Int16, TypeCode.Int32 : Return "4"c
            Case TypeCode.Int64 : Return "8"c
            Case TypeCode.Decimal : Return "d"c
            Case TypeCode.Double, TypeCode.Single : Return "f"c
            Case TypeCode.Boolean : Return "b"c
            Case TypeCode.DateTime : Return "t"c
        End Select
        Return "s"c
    End Function

    ''' <summary>Writes one result set. Its rows are read first, because a decimal column's scale is
    ''' the largest scale among its values.</summary>
    Private Sub SendRows(reader As NpgsqlDataReader, w As BinaryWriter, token As Byte)
        Dim count = reader.FieldCount
        Dim kinds(count - 1) As Char
        Dim scales(count - 1) As Integer
        Dim rows As New List(Of Object())
        Do While reader.Read()
            Dim row(count - 1) As Object
            reader.GetValues(row)
            rows.Add(row)
        Loop
        w.Write(CByte(&H81))
        w.Write(CUShort(count))
        For i = 0 To count - 1
            kinds(i) = Kind(reader.GetFieldType(i))
            For Each row In rows
                If TypeOf row(i) Is Decimal Then scales(i) = Math.Max(scales(i), Decimal.GetBits(CDec(row(i)))(3) >> 16 And &HFF)
            Next
            w.Write(0)
            w.Write(CUShort(1))
            Select Case kinds(i)
                Case "4"c : w.Write(New Byte() {&H26, 4})
                Case "8"c : w.Write(New Byte() {&H26, 8})
                ' The precision is always 38, where SQL Server sends the precision and scale that
                ' the column was declared with.
                Case "d"c : w.Write(New Byte() {&H6A, 17, 38, CByte(scales(i))})
                Case "f"c : w.Write(New Byte() {&H6D, 8})
                Case "b"c : w.Write(New Byte() {&H68, 1})
                Case "t"c : w.Write(New Byte() {&H6F, 8})
                ' Every column not matched above, varchar and char included, goes out as nvarchar
                ' of 8000 bytes, where SQL Server sends the column's declared type and length.
                Case Else : w.Write(CByte(&HE7)) : w.Write(CUShort(8000)) : w.Write(Collation)
            End Select
            Text(w, reader.GetName(i), False)
        Next
        For Each row In rows
            w.Write(CByte(&HD1))
            For i = 0 To count - 1
                Dim value = row(i)
                If value Is DBNull.Value Then
                    If kinds(i) = "s"c Then w.Write(UShort.MaxValue) Else w.Write(CByte(0))
                    Continue For
                End If
                Select Case kinds(i)
                    Case "4"c : w.Write(CByte(4)) : w.Write(Convert.ToInt32(value))
                    Case "8"c : w.Write(CByte(8)) : w.Write(CLng(value))
                    Case "f"c : w.Write(CByte(8)) : w.Write(Convert.ToDouble(value))
                    Case "b"c : w.Write(CByte(1)) : w.Write(CBool(value))
                    Case "t"c
                        Dim time = CDate(value)
                        w.Write(CByte(8))
                        w.Write(CInt((time.Date - New Date(1900, 1, 1)).TotalDays))
                        w.Write(CInt(Math.Round(time.TimeOfDay.TotalSeconds * 300)))
                    Case "d"c
                        Dim bits = Decimal.GetBits(CDec(value))
                        Dim digits = New BigInteger(New Decimal(bits(0), bits(1), bits(2), False, 0)) * BigInteger.Pow(10, scales(i) - (bits(3) >> 16 And &HFF))
                        Dim bytes = digits.ToByteArray()
                        ReDim Preserve bytes(15)
                        w.Write(CByte(17))
                        w.Write(CByte(If(bits(3) < 0, 0, 1)))
                        w.Write(bytes)
                    Case Else
                        Dim text = Encoding.Unicode.GetBytes(Convert.ToString(value, CultureInfo.InvariantCulture))
                        w.Write(CUShort(text.Length))
                        w.Write(text)
                End Select
            Next
        Next
        Done(w, token, &H11, &HC1, rows.Count)
    End Sub

    ''' <summary>Writes PostgreSQL's message as an error of class 16 and ends the request with it.</summary>
    Private Sub Fail(w As BinaryWriter, ex As Exception, token As Byte)
        Dim start = Begin(w, &HAA)
        w.Write(50000)
        w.Write(New Byte() {1, 16})
        Text(w, If(TypeOf ex Is PostgresException, CType(ex, PostgresException).MessageText, ex.Message), True)
        Text(w, "", False)
        Text(w, "", False)
        w.Write(1)
        Finish(w, start)
        Done(w, token, 2, 0, 0)
    End Sub

    Private Sub Done(w As BinaryWriter, token As Byte, status As Integer, command As Integer, count As Long)
        w.Write(token)
        w.Write(CUShort(status))
        w.Write(CUShort(command))
        w.Write(count)
    End Sub

    Private Sub EnvChange(w As BinaryWriter, type As Byte, value As String, previous As String)
        Dim start = Begin(w, &HE3)
        w.Write(type)
        Text(w, value, False)
        Text(w, previous, False)
        Finish(w, start)
    End Sub

    ''' <summary>Writes a token type and room for its length; Finish fills the length in.</summary>
    Private Function Begin(w As BinaryWriter, token As Byte) As Long
        w.Write(token)
        w.Write(CUShort(0))
        Return w.BaseStream.Position
    End Function

    Private Sub Finish(w As BinaryWriter, start As Long)
        Dim position = w.BaseStream.Position
        w.BaseStream.Position = start - 2
        w.Write(CUShort(position - start))
        w.BaseStream.Position = position
    End Sub

    ''' <summary>Writes UTF-16 text after its length in characters, as a byte or, when wide, a short.</summary>
    Private Sub Text(w As BinaryWriter, value As String, wide As Boolean)
        If wide Then w.Write(CUShort(value.Length)) Else w.Write(CByte(value.Length))
        w.Write(Encoding.Unicode.GetBytes(value))
    End Sub
End Module
