' Stand-in for SQL Server, which cannot be had on this machine. It listens on 127.0.0.1 (port from
' App.config), speaks the part of TDS, SQL Server's wire protocol, that SqlClient uses for the
' program's calls (pre-login without encryption, login, SQL batches, result sets, row counts,
' errors) and hands each batch on to MariaDB: every SQL Server database is a MariaDB database of the
' same name, master is a session with no database chosen, and sp_helpdb lists the databases in a
' column "name". Any login is taken; all data comes from MariaDB.
Imports System.Configuration
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports MySql.Data.MySqlClient

Module SqlServerStub
    Sub Main()
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(ConfigurationManager.AppSettings("Port")))
        listener.Start()
        Console.WriteLine("SQL Server stand-in listening on " & listener.LocalEndpoint.ToString())
        Do
            Dim client = listener.AcceptTcpClient()
            Dim session As New Thread(Sub() Call New TdsSession(client).Run())
            session.IsBackground = True
            session.Start()
        Loop
    End Sub
End Module

''' <summary>One client connection: its TDS messages in, MariaDB's answers out.</summary>
Class TdsSession
    Const PreLogin As Byte = &H12, Login7 As Byte = &H10, SqlBatch As Byte = &H1, Attention As Byte = &H6
    Const DoneMore As Short = &H1, DoneError As Short = &H2, DoneCount As Short = &H10, DoneAttention As Short = &H20
    ' SQL_Latin1_General_CP1_CI_AS, sent as the default collation and with each string column.
    Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Private ReadOnly stream As NetworkStream
    Private packetSize As Integer = 4096
    Private mariaDb As MySqlConnection

    Sub New(client As TcpClient)
        stream = client.GetStream()
    End Sub

    Sub Run()
        Try
            Do
                Dim type As Byte
                Dim message = ReadMessage(type)
                If message Is Nothing Then Exit Do
                Select Case type
                    Case PreLogin : Send(PreLoginResponse())
                    Case Login7 : Send(LoginResponse(message))
                    Case SqlBatch : Send(BatchResponse(Encoding.Unicode.GetString(message, BitConverter.ToInt32(message, 0), message.Length - BitConverter.ToInt32(message, 0))))
                    Case Attention : Send(Done(DoneAttention, 0))
                End Select
            Loop
        Catch ex As Exception
            Console.WriteLine("session ended: " & ex.Message)
        Finally
            stream.Close()
            If mariaDb IsNot Nothing Then mariaDb.Close()
        End Try
    End Sub

    ''' <summary>Reads packets up to the end of a message; Nothing when the client has gone.</summary>
    Private Function ReadMessage(ByRef type As Byte) As Byte()
        Dim message As New MemoryStream
        Dim header(7) As Byte
        Do
            If Not ReadExactly(header) Then Return Nothing
            type = header(0)
            Dim payload((header(2) * 256 + header(3)) - 9) As Byte
            If Not ReadExactly(payload) Then Return Nothing
            message.Write(payload, 0, payload.Length)
        Loop Until (header(1) And 1) = 1
        Return message.ToArray()
    End Function

    Private Function ReadExactly(buffer As Byte()) As Boolean
        Dim done = 0
        While done < buffer.Length
            Dim count = stream.Read(buffer, done, buffer.Length - done)
            If count = 0 Then Return False
            done += count
        End While
        Return True
    End Function

    ''' <summary>Sends a reply as tabular-result packets of the negotiated size.</summary>
    Private Sub Send(reply As Byte())
        Dim offset = 0, id = 1
        Do
            Dim size = Math.Min(packetSize - 8, reply.Length - offset)
            Dim last = offset + size = reply.Length
            Dim length = size + 8
            stream.Write({&H4, CByte(If(last, 1, 0)), CByte(length >> 8), CByte(length And &HFF), 0, 0, CByte(id And &HFF), 0}, 0, 8)
            stream.Write(reply, offset, size)
            offset += size
            id += 1
            If last Then Exit Do
        Loop
    End Sub

    Private Function PreLoginResponse() As Byte()
        ' Options: VERSION (15.0.2000), ENCRYPTION = not supported, INSTOPT, MARS off; then the terminator.
        Dim options As Byte()() = {New Byte() {15, 0, &H7, &HD0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {0}}
        Dim tokens As Byte() = {0, 1, 2, 4}
        Dim w As New BinaryWriter(New MemoryStream)
        Dim offset = tokens.Length * 5 + 1
        For i = 0 To tokens.Length - 1
            w.Write(tokens(i))
            WriteBigEndian(w, offset)
            WriteBigEndian(w, options(i).Length)
            offset += options(i).Length
        Next
        w.Write(CByte(&HFF))
        For Each value In options
            w.Write(value)
        Next
        Return DirectCast(w.BaseStream, MemoryStream).ToArray()
    End Function

    ''' <summary>
    ''' Takes any login: the user name and password in the LOGIN7 message are never read, whereas
    ''' SQL Server refuses bad credentials with error 18456.
    ''' </summary>
    Private Function LoginResponse(login As Byte()) As Byte()
        packetSize = BitConverter.ToInt32(login, 8)
        Dim database = Encoding.Unicode.GetString(login, BitConverter.ToUInt16(login, 68), BitConverter.ToUInt16(login, 70) * 2)
        Dim builder As New MySqlConnectionStringBuilder(ConfigurationManager.ConnectionStrings("MariaDB").ConnectionString)
        If database <> "" AndAlso Not database.Equals("master", StringComparison.OrdinalIgnoreCase) Then builder.Database = database
        Dim w As New BinaryWriter(New MemoryStream)
        Try
            mariaDb = New MySqlConnection(builder.ConnectionString)
            mariaDb.Open()
        Catch ex As MySqlException
            WriteError(w, 4060, 11, "Cannot open database """ & database & """ requested by the login. " & ex.Message)
            w.Write(Done(DoneError, 0))
            Return DirectCast(w.BaseStream, MemoryStream).ToArray()
        End Try
        WriteEnvChange(w, 1, If(database = "", "master", database))
        WriteEnvChange(w, 4, CStr(packetSize))
        ' ENVCHANGE 7: the default collation.
        w.Write(CByte(&HE3)) : w.Write(CShort(3 + Collation.Length)) : w.Write(CByte(7)) : w.Write(CByte(Collation.Length)) : w.Write(Collation) : w.Write(CByte(0))
        ' LOGINACK: SQL interface, TDS 7.4, program name and version.
        Dim name = "Microsoft SQL Server"
        w.Write(CByte(&HAD)) : w.Write(CShort(1 + 4 + 1 + name.Length * 2 + 4))
        w.Write(CByte(1)) : w.Write(New Byte() {&H74, 0, 0, &H4})
        WriteBVarChar(w, name)
        w.Write(New Byte() {15, 0, &H7, &HD0})
        w.Write(Done(0, 0))
        Return DirectCast(w.BaseStream, MemoryStream).ToArray()
    End Function

    Private Function BatchResponse(sql As String) As Byte()
        ' Only a batch that is exactly sp_helpdb, ignoring case and surrounding spaces, is
        ' rewritten, and it gives one column, name. SQL Server's sp_helpdb also returns db_size,
        ' owner, dbid, created, status and compatibility_level.
        If sql.Trim().Equals("sp_helpdb", StringComparison.OrdinalIgnoreCase) Then
            sql = "SELECT SCHEMA_NAME AS name FROM information_schema.SCHEMATA ORDER BY SCHEMA_NAME"
        End If
        Dim w As New BinaryWriter(New MemoryStream)
        Try
            Using reader = New MySqlCommand(sql, mariaDb).ExecuteReader()
                Do
                    If reader.FieldCount > 0 Then
                        WriteResultSet(w, reader)
                    End If
                Loop While reader.NextResult()
                w.Write(Done(DoneCount, Math.Max(reader.RecordsAffected, 0)))
            End Using
        Catch ex As Exception
            ' An error drops any result sets already written and always reports number 50000 at
            ' severity 16. SQL Server sends its own error number, together with the results that
            ' came before the error.
            w.Seek(0, SeekOrigin.Begin)
            w.BaseStream.SetLength(0)
            WriteError(w, 50000, 16, ex.Message)
            w.Write(Done(DoneError, 0))
        End Try
        Return DirectCast(w.BaseStream, MemoryStream).ToArray()
    End Function

    ''' <summary>COLMETADATA, a ROW for each row, then DONE with the row count.</summary>
    Private Sub WriteResultSet(w As BinaryWriter, reader As MySqlDataReader)
        Dim types(reader.FieldCount - 1) As Type
        w.Write(CByte(&H81)) : w.Write(CShort(reader.FieldCount))
        For i = 0 To reader.FieldCount - 1
            types(i) = reader.GetFieldType(i)
            w.Write(0) : w.Write(CShort(1))  ' user type; flags: nullable
            Select Case Type.GetTypeCode(types(i))
                Case TypeCode.Boolean : w.Write(New Byte() {&H68, 1})
                Case TypeCode.Byte : w.Write(New Byte() {&H26, 1})
                Case TypeCode.SByte, TypeCode.Int16 : w.Write(New Byte() {&H26, 2})
                Case TypeCode.UInt16, TypeCode.Int32 : w.Write(New Byte() {&H26, 4})
                Case TypeCode.UInt32, TypeCode.Int64, TypeCode.UInt64 : w.Write(New Byte() {&H26, 8})
                ' Decimal columns go out as 8-byte float, so readers get a Double and may lose
                ' digits, whereas SQL Server sends decimal columns as exact decimal values.
                Case TypeCode.Single, TypeCode.Double, TypeCode.Decimal : w.Write(New Byte() {&H6D, 8})
                Case TypeCode.DateTime : w.Write(New Byte() {&H6F, 8})
                Case Else : w.Write(New Byte() {&HE7, &HFF, &HFF}) : w.Write(Collation)  ' nvarchar(max)
            End Select
            WriteBVarChar(w, reader.GetName(i))
        Next
        Dim rows = 0
        While reader.Read()
            w.Write(CByte(&HD1))
            For i = 0 To reader.FieldCount - 1
                WriteValue(w, types(i), reader.GetValue(i))
            Next
            rows += 1
        End While
        w.Write(Done(DoneMore Or DoneCount, rows))
    End Sub

    Private Sub WriteValue(w As BinaryWriter, type As Type, value As Object)
        Dim code = Type.GetTypeCode(type)
        If IsDBNull(value) Then
            If code = TypeCode.String OrElse code = TypeCode.Object OrElse code = TypeCode.Char Then w.Write(ULong.MaxValue) Else w.Write(CByte(0))
            Return
        End If
        Select Case code
            Case TypeCode.Boolean : w.Write(CByte(1)) : w.Write(CBool(value))
            Case TypeCode.Byte : w.Write(CByte(1)) : w.Write(CByte(value))
            Case TypeCode.SByte, TypeCode.Int16 : w.Write(CByte(2)) : w.Write(Convert.ToInt16(value))
            Case TypeCode.UInt16, TypeCode.Int32 : w.Write(CByte(4)) : w.Write(Convert.ToInt32(value))
            Case TypeCode.UInt32, TypeCode.Int64, TypeCode.UInt64 : w.Write(CByte(8)) : w.Write(Convert.ToInt64(value))
            Case TypeCode.Single, TypeCode.Double, TypeCode.Decimal : w.Write(CByte(8)) : w.Write(Convert.ToDouble(value))
            Case TypeCode.DateTime
                ' Days since 1900-01-01, then three-hundredths of a second since midnight.
                Dim time = CDate(value)
                w.Write(CByte(8)) : w.Write(CInt((time.Date - New Date(1900, 1, 1)).TotalDays)) : w.Write(CUInt(time.TimeOfDay.TotalMilliseconds * 3 / 10))
            Case Else
                ' nvarchar(max) goes as one chunk of a partly length-prefixed value.
                Dim bytes = Encoding.Unicode.GetBytes(Convert.ToString(value, Globalization.CultureInfo.InvariantCulture))
                w.Write(CULng(bytes.Length))
                If bytes.Length > 0 Then w.Write(bytes.Length) : w.Write(bytes)
                w.Write(0)
        End Select
    End Sub

    Private Shared Function Done(status As Short, rows As Long) As Byte()
        Dim w As New BinaryWriter(New MemoryStream)
        w.Write(CByte(&HFD)) : w.Write(status) : w.Write(CShort(0)) : w.Write(rows)
        Return DirectCast(w.BaseStream, MemoryStream).ToArray()
    End Function

    Private Shared Sub WriteError(w As BinaryWriter, number As Integer, severity As Byte, message As String)
        Dim server = "localhost"
        w.Write(CByte(&HAA)) : w.Write(CShort(4 + 1 + 1 + 2 + message.Length * 2 + 1 + server.Length * 2 + 1 + 4))
        w.Write(number) : w.Write(CByte(1)) : w.Write(severity)
        w.Write(CShort(message.Length)) : w.Write(Encoding.Unicode.GetBytes(message))
        WriteBVarChar(w, server) : WriteBVarChar(w, "") : w.Write(1)
    End Sub

    Private Shared Sub WriteEnvChange(w As BinaryWriter, type As Byte, value As String)
        w.Write(CByte(&HE3)) : w.Write(CShort(1 + 1 + value.Length * 2 + 1)) : w.Write(type)
        WriteBVarChar(w, value) : WriteBVarChar(w, "")
    End Sub

    Private Shared Sub WriteBVarChar(w As BinaryWriter, value As String)
        w.Write(CByte(value.Length)) : w.Write(Encoding.Unicode.GetBytes(value))
    End Sub

    Private Shared Sub WriteBigEndian(w As BinaryWriter, value As Integer)
        w.Write(CByte(value >> 8)) : w.Write(CByte(value And &HFF))
    End Sub
End Class
