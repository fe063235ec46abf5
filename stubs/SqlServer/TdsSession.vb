' Part of the SQL Server stand-in (see Program.vb): one client connection, speaking TDS 7.2 as
' SQL Server 2005 does, with every statement run on the connection's SQLite database.
Imports System.Globalization
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports Microsoft.Data.Sqlite

''' <summary>
''' Serves one client connection: Run reads TDS messages and dispatches pre-login, login, SQL
''' batches, RPC calls and attention signals, and each answer is built in a TokenWriter and sent
''' back in packets. Login picks the SQLite database that later requests run on. Batches and
''' procedures both go through WriteResults, which turns SQLite result sets into TDS rows.
''' </summary>
Friend Class TdsSession
    ' Message types.
    Private Const SQL_BATCH As Byte = 1
    Private Const RPC As Byte = 3
    Private Const TABULAR_RESULT As Byte = 4
    Private Const ATTENTION As Byte = 6
    Private Const LOGIN7 As Byte = 16
    Private Const PRELOGIN As Byte = 18
    ' Tokens and DONE status bits.
    Private Const DONE_TOKEN As Byte = &HFD
    Private Const DONEPROC As Byte = &HFE
    Private Const DONEINPROC As Byte = &HFF
    Private Const DONE_MORE As Integer = 1
    Private Const DONE_ERROR As Integer = 2
    Private Const DONE_COUNT As Integer = &H10
    Private Const DONE_ATTN As Integer = &H20
    ' SQL_Latin1_General_CP1_CI_AS: LCID 1033 with its flags, then the sort ID.
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Private ReadOnly moClient As TcpClient
    Private ReadOnly moStream As NetworkStream
    Private moDb As SqliteConnection
    Private msDbName As String = "master"

    Public Sub New(ByVal client As TcpClient)
        moClient = client
        ' Header and body go out as separate writes; without this each answer waits on a delayed ACK.
        client.NoDelay = True
        moStream = client.GetStream()
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type As Byte
                Dim payload As Byte() = ReadMessage(type)
                If payload Is Nothing Then Exit Do
                Select Case type
                    Case PRELOGIN
                        SendPreLoginAnswer()
                    Case LOGIN7
                        If Not Login(payload) Then Exit Do
                    Case SQL_BATCH
                        RunBatch(payload)
                    Case RPC
                        RunRpc(payload)
                    Case ATTENTION
                        Dim t As New TokenWriter
                        t.Done(DONE_TOKEN, DONE_ATTN, 0)
                        Send(t)
                    Case Else
                        Exit Do
                End Select
            Loop
        Catch ex As IOException
            ' The client went away.
        Catch ex As Exception
            Console.Error.WriteLine(ex)
        Finally
            If moDb IsNot Nothing Then moDb.Dispose()
            moClient.Close()
        End Try
    End Sub

#Region "Packets"
    Private Function ReadMessage(ByRef type As Byte) As Byte()
        Dim message As New MemoryStream
        Dim header(7) As Byte
        Try
            Do
                moStream.ReadExactly(header)
                type = header(0)
                Dim body((CInt(header(2)) << 8 Or header(3)) - 9) As Byte
                moStream.ReadExactly(body)
                message.Write(body)
            Loop Until (header(1) And 1) = 1
        Catch ex As EndOfStreamException
            Return Nothing
        End Try
        Return message.ToArray()
    End Function

    Private Sub Send(ByVal t As TokenWriter)
        Send(t.ToArray())
    End Sub

    ''' <summary>
    ''' Sends a tabular result in packets of at most 4,096 bytes, below any packet size a client asks.
    ''' </summary>
    Private Sub Send(ByVal data As Byte())
        Dim offset As Integer = 0
        Dim packetId As Integer = 1
        Do
            Dim size As Integer = Math.Min(4088, data.Length - offset)
            Dim last As Boolean = offset + size = data.Length
            moStream.Write({TABULAR_RESULT, CByte(If(last, 1, 0)), CByte((size + 8) >> 8), CByte((size + 8) And 255), 0, 0, CByte(packetId And 255), 0})
            moStream.Write(data, offset, size)
            offset += size
            packetId += 1
        Loop Until offset = data.Length
    End Sub
#End Region

#Region "Login"
    Private Sub SendPreLoginAnswer()
        ' Option table (token, offset, length): VERSION, ENCRYPTION, INSTOPT, THREADID, MARS; then
        ' the data: version 9.0.1399, encryption NOT_SUP, instance matched, thread 0, no MARS.
        Send(New Byte() {0, 0, 26, 0, 6, 1, 0, 32, 0, 1, 2, 0, 33, 0, 1, 3, 0, 34, 0, 4, 4, 0, 38, 0, 1, &HFF,
                         9, 0, 5, &H77, 0, 0, 2, 0, 0, 0, 0, 0, 0})
    End Sub

    Private Function Login(ByVal p As Byte()) As Boolean
        Dim bIntegrated As Boolean = (p(25) And &H80) <> 0
        Dim sUser As String = LoginText(p, 40)
        Dim sDatabase As String = LoginText(p, 68)
        Dim sAttachFile As String = LoginText(p, 82)
        Dim t As New TokenWriter
        Try
            ' SQL logins are accepted only for sa with the password given at start-up, and an
            ' integrated login is let in without any SSPI exchange, where SQL Server checks the
            ' Windows identity or its own login list.
            If Not bIntegrated AndAlso (sUser <> "sa" OrElse LoginPassword(p) <> SaPassword) Then
                Throw New TdsException(18456, "Login failed for user '" & sUser & "'.")
            End If
            If sAttachFile <> String.Empty Then sDatabase = Catalog.Attach(sDatabase, sAttachFile)
            UseDatabase(If(sDatabase = String.Empty, "master", sDatabase))
        Catch ex As TdsException
            t.ErrorToken(ex.Number, 14, ex.Message)
            t.Done(DONE_TOKEN, DONE_ERROR, 0)
            Send(t)
            Return False
        End Try
        t.EnvChange(1, Encoding.Unicode.GetBytes(msDbName), Encoding.Unicode.GetBytes("master"), True)
        t.EnvChange(7, Collation, New Byte() {}, False)
        Dim name As Byte() = Encoding.Unicode.GetBytes("Microsoft SQL Server")
        t.U8(&HAD)
        t.U16(10 + name.Length)
        t.Bytes({1, &H72, &H9, 0, 2, CByte(name.Length \ 2)})
        t.Bytes(name)
        t.Bytes({9, 0, 5, &H77})
        Dim size As Byte() = Encoding.Unicode.GetBytes(BitConverter.ToInt32(p, 8).ToString(CultureInfo.InvariantCulture))
        t.EnvChange(4, size, size, True)
        t.Done(DONE_TOKEN, 0, 0)
        Send(t)
        Return True
    End Function

    Private Shared Function LoginText(ByVal p As Byte(), ByVal offset As Integer) As String
        Return Encoding.Unicode.GetString(p, BitConverter.ToUInt16(p, offset), 2 * BitConverter.ToUInt16(p, offset + 2))
    End Function

    ''' <summary>
    ''' LOGIN7 sends each password byte with its nibbles swapped and XORed with 0xA5.
    ''' </summary>
    Private Shared Function LoginPassword(ByVal p As Byte()) As String
        Dim bytes As Byte() = New Byte(2 * BitConverter.ToUInt16(p, 46) - 1) {}
        Array.Copy(p, BitConverter.ToUInt16(p, 44), bytes, 0, bytes.Length)
        For i As Integer = 0 To bytes.Length - 1
            Dim b As Integer = bytes(i) Xor &HA5
            bytes(i) = CByte(((b And &HF) << 4) Or (b >> 4))
        Next
        Return Encoding.Unicode.GetString(bytes)
    End Function

    Private Sub UseDatabase(ByVal sName As String)
        ' Here master is a fresh, empty in-memory SQLite database for each connection, without the
        ' system catalog that SQL Server's master holds.
        Dim sFile As String = If(sName.Equals("master", StringComparison.OrdinalIgnoreCase), ":memory:", Catalog.Find(sName))
        If sFile Is Nothing Then
            Throw New TdsException(4060, "Cannot open database """ & sName & """ requested by the login. The login failed.")
        End If
        Dim db As New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = sFile, .Mode = If(sFile = ":memory:", SqliteOpenMode.Memory, SqliteOpenMode.ReadWrite)}.ToString())
        db.Open()
        If moDb IsNot Nothing Then moDb.Dispose()
        moDb = db
        msDbName = sName
    End Sub
#End Region

#Region "Requests"
    Private Sub RunBatch(ByVal p As Byte())
        ' ALL_HEADERS comes first; its first four bytes hold its own length.
        Dim iStart As Integer = BitConverter.ToInt32(p, 0)
        Dim t As New TokenWriter
        Try
            Using cmd As SqliteCommand = moDb.CreateCommand()
                cmd.CommandText = Encoding.Unicode.GetString(p, iStart, p.Length - iStart)
                Dim iAffected As Integer = WriteResults(cmd, t, DONE_TOKEN)
                t.Done(DONE_TOKEN, If(iAffected >= 0, DONE_COUNT, 0), Math.Max(iAffected, 0))
            End Using
        Catch ex As Exception
            t = Failure(ex, DONE_TOKEN)
        End Try
        Send(t)
    End Sub

    Private Sub RunRpc(ByVal p As Byte())
        Dim r As New PayloadReader(p, BitConverter.ToInt32(p, 0))
        Dim iNameLength As Integer = r.U16()
        ' A well-known procedure may come as a number instead of a name; none is served here.
        Dim sName As String = If(iNameLength = &HFFFF, "#" & r.U16(), r.Text(iNameLength, True))
        r.U16()
        Dim params As New List(Of SqliteParameter)
        While r.Remaining > 0
            Dim sParam As String = r.Text(r.U8(), True)
            r.U8()
            params.Add(New SqliteParameter(sParam, If(r.Value(), DBNull.Value)))
        End While
        If sName.StartsWith("dbo.", StringComparison.OrdinalIgnoreCase) Then sName = sName.Substring(4)
        Dim t As New TokenWriter
        Try
            If sName.Equals("sp_attach_db", StringComparison.OrdinalIgnoreCase) Then
                ' Only @filename1 is attached, and any further @filenameN that SQL Server's
                ' sp_attach_db would also take is ignored; a name that is already attached is
                ' replaced, where SQL Server refuses to attach it.
                Catalog.Attach(CStr(params.Find(Function(x) x.ParameterName = "@dbname").Value), CStr(params.Find(Function(x) x.ParameterName = "@filename1").Value))
            Else
                Using cmd As SqliteCommand = moDb.CreateCommand()
                    cmd.CommandText = ProcedureText(sName)
                    cmd.Parameters.AddRange(params)
                    WriteResults(cmd, t, DONEINPROC)
                End Using
            End If
            ' The return status sent is always 0, whatever the procedure does; SQL Server sends
            ' the procedure's own RETURN value.
            t.U8(&H79)
            t.I32(0)
            t.Done(DONEPROC, 0, 0)
        Catch ex As Exception
            t = Failure(ex, DONEPROC)
        End Try
        Send(t)
    End Sub

    Private Function ProcedureText(ByVal sName As String) As String
        Using cmd As SqliteCommand = moDb.CreateCommand()
            cmd.CommandText = "SELECT Body FROM Procedures WHERE Name = @name COLLATE NOCASE"
            cmd.Parameters.AddWithValue("@name", sName)
            Dim body As Object = Nothing
            Try
                body = cmd.ExecuteScalar()
            Catch ex As SqliteException
                ' A database with no Procedures table holds no procedure.
            End Try
            If body Is Nothing Then Throw New TdsException(2812, "Could not find stored procedure '" & sName & "'.")
            Return CStr(body)
        End Using
    End Function

    Private Shared Function Failure(ByVal ex As Exception, ByVal doneToken As Byte) As TokenWriter
        Dim t As New TokenWriter
        ' Errors not raised as TdsException, such as SQLite's, all go back as number 50000, not
        ' the number SQL Server would give for the same fault.
        t.ErrorToken(If(TypeOf ex Is TdsException, DirectCast(ex, TdsException).Number, 50000), 16, ex.Message)
        t.Done(doneToken, DONE_ERROR, 0)
        Return t
    End Function
#End Region

#Region "Results"
    Private Enum ColumnKind
        Int
        Bit
        Money
        DateTime
        Float
        Text
    End Enum

    ''' <summary>
    ''' Writes every result set of the command, each with its metadata even when it has no rows.
    ''' </summary>
    ''' <returns>The rows the statements changed, or -1 when none changes any.</returns>
    Private Shared Function WriteResults(ByVal cmd As SqliteCommand, ByVal t As TokenWriter, ByVal doneToken As Byte) As Integer
        Using reader As SqliteDataReader = cmd.ExecuteReader()
            Do
                If reader.FieldCount > 0 Then
                    Dim kinds(reader.FieldCount - 1) As ColumnKind
                    t.U8(&H81)
                    t.U16(reader.FieldCount)
                    For i As Integer = 0 To reader.FieldCount - 1
                        kinds(i) = KindOf(reader.GetDataTypeName(i))
                        t.I32(0)
                        t.U16(1)
                        Select Case kinds(i)
                            Case ColumnKind.Int : t.Bytes({&H26, 4})
                            Case ColumnKind.Bit : t.Bytes({&H68, 1})
                            Case ColumnKind.Money : t.Bytes({&H6E, 8})
                            Case ColumnKind.DateTime : t.Bytes({&H6F, 8})
                            Case ColumnKind.Float : t.Bytes({&H6D, 8})
                            Case Else
                                ' Every other column is described as nvarchar of 8,000 bytes with
                                ' the fixed collation, whatever its declared length or type.
                                t.U8(&HE7)
                                t.U16(8000)
                                t.Bytes(Collation)
                        End Select
                        t.BVarChar(reader.GetName(i))
                    Next
                    Dim iRows As Integer = 0
                    While reader.Read()
                        t.U8(&HD1)
                        For i As Integer = 0 To reader.FieldCount - 1
                            WriteValue(t, kinds(i), If(reader.IsDBNull(i), Nothing, reader.GetValue(i)))
                        Next
                        iRows += 1
                    End While
                    t.Done(doneToken, DONE_MORE Or DONE_COUNT, iRows)
                End If
            Loop While reader.NextResult()
            Return reader.RecordsAffected
        End Using
    End Function

    Private Shared Function KindOf(ByVal sDeclared As String) As ColumnKind
        Dim s As String = sDeclared.ToUpperInvariant()
        If s.Contains("INT") Then Return ColumnKind.Int
        If s = "BIT" Then Return ColumnKind.Bit
        ' DECIMAL and NUMERIC columns go out as money, with four decimal places, where SQL Server
        ' describes them as decimal with their own precision and scale; likewise every declared
        ' type containing INT, BIGINT and SMALLINT included, is sent as a four-byte int.
        If s.Contains("MONEY") OrElse s.Contains("DECIMAL") OrElse s.Contains("NUMERIC") Then Return ColumnKind.Money
        If s.Contains("DATE") Then Return ColumnKind.DateTime
        If s = "REAL" OrElse s.Contains("FLOAT") OrElse s.Contains("DOUBLE") Then Return ColumnKind.Float
        Return ColumnKind.Text
    End Function

    Private Shared Sub WriteValue(ByVal t As TokenWriter, ByVal kind As ColumnKind, ByVal value As Object)
        Dim inv As CultureInfo = CultureInfo.InvariantCulture
        If value Is Nothing Then
            If kind = ColumnKind.Text Then t.U16(&HFFFF) Else t.U8(0)
            Return
        End If
        Select Case kind
            Case ColumnKind.Int
                t.U8(4)
                t.I32(Convert.ToInt32(value, inv))
            Case ColumnKind.Bit
                t.U8(1)
                t.U8(If(Convert.ToBoolean(value, inv), 1, 0))
            Case ColumnKind.Money
                ' Money is a count of ten-thousandths, sent high half first.
                Dim units As Long = CLng(Decimal.Round(Convert.ToDecimal(value, inv) * 10000D))
                t.U8(8)
                t.I32(CInt(units >> 32))
                t.Bytes(BitConverter.GetBytes(CUInt(units And &HFFFFFFFFL)))
            Case ColumnKind.DateTime
                ' Days since 1900-01-01, then the time of day in 1/300 seconds.
                Dim d As Date = If(TypeOf value Is String, Date.Parse(CStr(value), inv), Convert.ToDateTime(value, inv))
                t.U8(8)
                t.I32((d.Date - New Date(1900, 1, 1)).Days)
                t.I32(CInt(Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3)))
            Case ColumnKind.Float
                t.U8(8)
                t.Bytes(BitConverter.GetBytes(Convert.ToDouble(value, inv)))
            Case Else
                Dim bytes As Byte() = Encoding.Unicode.GetBytes(Convert.ToString(value, inv))
                t.U16(bytes.Length)
                t.Bytes(bytes)
        End Select
    End Sub
#End Region
End Class

''' <summary>
''' Builds the tokens of a tabular result, little-endian as TDS sends them.
''' </summary>
Friend Class TokenWriter
    Private ReadOnly moData As New MemoryStream

    Public Sub Bytes(ByVal b As Byte())
        moData.Write(b, 0, b.Length)
    End Sub

    Public Sub U8(ByVal v As Integer)
        moData.WriteByte(CByte(v))
    End Sub

    Public Sub U16(ByVal v As Integer)
        Bytes(BitConverter.GetBytes(CUShort(v)))
    End Sub

    Public Sub I32(ByVal v As Integer)
        Bytes(BitConverter.GetBytes(v))
    End Sub

    Public Sub BVarChar(ByVal s As String)
        U8(s.Length)
        Bytes(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub Done(ByVal token As Byte, ByVal status As Integer, ByVal count As Long)
        U8(token)
        U16(status)
        U16(0)
        Bytes(BitConverter.GetBytes(count))
    End Sub

    ''' <summary>
    ''' An ENVCHANGE; text values are counted in characters, others in bytes.
    ''' </summary>
    Public Sub EnvChange(ByVal type As Integer, ByVal newValue As Byte(), ByVal oldValue As Byte(), ByVal isText As Boolean)
        Dim unit As Integer = If(isText, 2, 1)
        U8(&HE3)
        U16(3 + newValue.Length + oldValue.Length)
        U8(type)
        U8(newValue.Length \ unit)
        Bytes(newValue)
        U8(oldValue.Length \ unit)
        Bytes(oldValue)
    End Sub

    Public Sub ErrorToken(ByVal number As Integer, ByVal severity As Integer, ByVal message As String)
        U8(&HAA)
        U16(4 + 1 + 1 + 2 + 2 * message.Length + 1 + 2 * ServerName.Length + 1 + 4)
        I32(number)
        U8(1)
        U8(severity)
        U16(message.Length)
        Bytes(Encoding.Unicode.GetBytes(message))
        BVarChar(ServerName)
        U8(0)
        I32(1)
    End Sub

    Public Function ToArray() As Byte()
        Return moData.ToArray()
    End Function
End Class

''' <summary>
''' Reads the parameters of an RPC request.
''' </summary>
Friend Class PayloadReader
    Private ReadOnly mp As Byte()
    Private miPos As Integer

    Public Sub New(ByVal p As Byte(), ByVal iStart As Integer)
        mp = p
        miPos = iStart
    End Sub

    Public ReadOnly Property Remaining() As Integer
        Get
            Return mp.Length - miPos
        End Get
    End Property

    Public Function U8() As Integer
        miPos += 1
        Return mp(miPos - 1)
    End Function

    Public Function U16() As Integer
        miPos += 2
        Return BitConverter.ToUInt16(mp, miPos - 2)
    End Function

    Public Function Text(ByVal iCount As Integer, ByVal bUnicode As Boolean) As String
        Dim iBytes As Integer = If(bUnicode, 2 * iCount, iCount)
        miPos += iBytes
        Return If(bUnicode, Encoding.Unicode, Encoding.Latin1).GetString(mp, miPos - iBytes, iBytes)
    End Function

    ''' <summary>
    ''' A parameter's TYPE_INFO and value, as the SQLite value that compares right with what the
    ''' data files store: int and bit as integers, datetime as "yyyy-MM-dd HH:mm:ss" text.
    ''' </summary>
    Public Function Value() As Object
        Dim type As Integer = U8()
        Select Case type
            Case &H26, &H68, &H6F ' INTN, BITN, DATETIMN
                U8()
                Dim iLength As Integer = U8()
                miPos += iLength
                If iLength = 0 Then Return Nothing
                Dim at As Integer = miPos - iLength
                If type = &H6F Then
                    Dim d As Date = New Date(1900, 1, 1).AddDays(BitConverter.ToInt32(mp, at)).AddMilliseconds(BitConverter.ToUInt32(mp, at + 4) / 0.3)
                    Return d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
                End If
                Select Case iLength
                    Case 1 : Return CLng(mp(at))
                    Case 2 : Return CLng(BitConverter.ToInt16(mp, at))
                    Case 4 : Return CLng(BitConverter.ToInt32(mp, at))
                    Case Else : Return BitConverter.ToInt64(mp, at)
                End Select
            Case &HE7, &HA7 ' NVARCHAR, VARCHAR
                U16()
                miPos += 5
                Dim iLength As Integer = U16()
                If iLength = &HFFFF Then Return Nothing
                Return Text(If(type = &HE7, iLength \ 2, iLength), type = &HE7)
            Case Else
                Throw New NotSupportedException("Parameter type 0x" & type.ToString("X2") & " is not served.")
        End Select
    End Function
End Class
