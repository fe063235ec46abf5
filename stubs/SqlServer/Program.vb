' Stand-in for SQL Server 2005 Express, instance SQLEXPRESS, on this machine. It answers the SQL
' Server Resolution Protocol on UDP 127.0.0.1:1434, speaks TDS to System.Data.SqlClient on a
' loopback TCP port and hands the SQL on to SQLite, so an attached .mdf is a SQLite file. A stored
' procedure is the SQL text kept under its name in the attached database's Procedures table.
' Started by stubs/run as: SqlServer <tcp port> <sa password> <state folder>.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Module Program
    Friend Const InstanceName As String = "SQLEXPRESS"
    Friend Const ProductVersion As String = "9.00.1399.06"
    ' The name the instance is reached by. Mono resolves this machine's own name to its network
    ' interface addresses, never to loopback, where alone the stand-in listens; so it answers
    ' with the loopback name.
    Friend Const ServerName As String = "LOCALHOST"
    Friend Port As Integer
    Friend SaPassword As String
    Friend Catalog As Databases

    Sub Main(ByVal args As String())
        Port = CInt(args(0))
        SaPassword = args(1)
        Catalog = New Databases(Path.Combine(args(2), "databases.txt"))
        Dim listener As New TcpListener(IPAddress.Loopback, Port)
        listener.Start()
        Dim resolution As New Thread(AddressOf ServeResolution) With {.IsBackground = True}
        resolution.Start()
        Console.WriteLine("SQL Server stand-in " & ServerName & "\" & InstanceName & " on port " & Port)
        Do
            Dim session As New TdsSession(listener.AcceptTcpClient())
            Dim worker As New Thread(AddressOf session.Run) With {.IsBackground = True}
            worker.Start()
        Loop
    End Sub

    ''' <summary>
    ''' SSRP: CLNT_BCAST_EX (2) and CLNT_UCAST_EX (3) ask for every instance, CLNT_UCAST_INST (4)
    ''' for one by name; the answer is SVR_RESP (5) with the instance's record.
    ''' </summary>
    Private Sub ServeResolution()
        Using udp As New UdpClient(New IPEndPoint(IPAddress.Loopback, 1434))
            Do
                Dim remote As New IPEndPoint(IPAddress.Any, 0)
                Dim request As Byte() = udp.Receive(remote)
                If request.Length = 0 Then Continue Do
                Dim asked As String = Encoding.ASCII.GetString(request, 1, request.Length - 1).TrimEnd(ChrW(0))
                If request(0) = 2 OrElse request(0) = 3 OrElse (request(0) = 4 AndAlso asked.Equals(InstanceName, StringComparison.OrdinalIgnoreCase)) Then
                    Dim record As Byte() = Encoding.ASCII.GetBytes("ServerName;" & ServerName & ";InstanceName;" & InstanceName & ";IsClustered;No;Version;" & ProductVersion & ";tcp;" & Port & ";;")
                    Dim answer(record.Length + 2) As Byte
                    answer(0) = 5
                    BitConverter.GetBytes(CUShort(record.Length)).CopyTo(answer, 1)
                    record.CopyTo(answer, 3)
                    udp.Send(answer, answer.Length, remote)
                End If
            Loop
        End Using
    End Sub
End Module

''' <summary>
''' The attached databases, by name, kept in a file in the state folder so that they outlive a restart.
''' </summary>
Friend Class Databases
    Private ReadOnly msFile As String
    Private ReadOnly moFiles As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    Public Sub New(ByVal sFile As String)
        msFile = sFile
        If File.Exists(sFile) Then
            For Each line As String In File.ReadAllLines(sFile)
                Dim parts As String() = line.Split("|"c)
                moFiles(parts(0)) = parts(1)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Attaches a file given as a Windows-style path: backslashes mended and ".." resolved.
    ''' </summary>
    Public Function Attach(ByVal sName As String, ByVal sFile As String) As String
        Dim sPath As String = Path.GetFullPath(sFile.Replace("\"c, "/"c))
        If Not File.Exists(sPath) Then
            Throw New TdsException(5120, "Unable to open the physical file """ & sFile & """. Operating system error 2: ""2(The system cannot find the file specified.)"".")
        End If
        If sName = String.Empty Then sName = sPath
        SyncLock moFiles
            moFiles(sName) = sPath
            File.WriteAllLines(msFile, moFiles.Select(Function(kv) kv.Key & "|" & kv.Value))
        End SyncLock
        Return sName
    End Function

    ''' <summary>
    ''' The file of an attached database, or Nothing.
    ''' </summary>
    Public Function Find(ByVal sName As String) As String
        SyncLock moFiles
            Dim sPath As String = Nothing
            moFiles.TryGetValue(sName, sPath)
            Return sPath
        End SyncLock
    End Function
End Class

''' <summary>
''' An error that goes back to the client as a TDS ERROR token with SQL Server's number.
''' </summary>
Friend Class TdsException
    Inherits Exception

    Public ReadOnly Number As Integer

    Public Sub New(ByVal iNumber As Integer, ByVal sMessage As String)
        MyBase.New(sMessage)
        Number = iNumber
    End Sub
End Class
