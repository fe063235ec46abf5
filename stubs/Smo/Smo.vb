' Stand-in for Microsoft.SqlServer.Management.Smo (SQL Server Management Objects), which does not
' run under Mono here. Only the members that ChangeConnection's Form1 calls, doing the real work:
' the instance list comes from this machine's SQL Server Resolution service (UDP 1434 on loopback),
' and AttachDatabase runs the system procedure sp_attach_db through System.Data.SqlClient with
' Windows sign-in.
Imports System.Collections.Specialized
Imports System.Data.SqlClient
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public NotInheritable Class SmoApplication

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Lists the SQL Server instances that answer an SSRP request for all instances (CLNT_UCAST_EX,
    ''' 0x03) on this machine; no answer within two seconds gives an empty table.
    ''' </summary>
    Public Shared Function EnumAvailableSqlServers() As DataTable
        Dim table As New DataTable("SqlServers")
        For Each column As String In New String() {"Name", "Server", "Instance", "IsClustered", "Version", "IsLocal"}
            table.Columns.Add(column)
        Next
        Using udp As New UdpClient()
            udp.Client.ReceiveTimeout = 2000
            Dim endPoint As New IPEndPoint(IPAddress.Loopback, 1434)
            udp.Send(New Byte() {3}, 1, endPoint)
            Dim answer As Byte()
            Try
                answer = udp.Receive(endPoint)
            Catch ex As SocketException
                Return table
            End Try
            ' SVR_RESP: 0x05, a two-byte length, then records of "key;value;..." each ending ";;".
            Dim text As String = Encoding.ASCII.GetString(answer, 3, answer.Length - 3)
            For Each record As String In text.Split(New String() {";;"}, StringSplitOptions.RemoveEmptyEntries)
                Dim parts As String() = record.Split(";"c)
                Dim values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                For i As Integer = 0 To parts.Length - 2 Step 2
                    values(parts(i)) = parts(i + 1)
                Next
                Dim server As String = values("ServerName")
                Dim instance As String = values("InstanceName")
                Dim name As String = If(instance.Equals("MSSQLSERVER", StringComparison.OrdinalIgnoreCase), server, server & "\" & instance)
                table.Rows.Add(name, server, instance, values("IsClustered") = "Yes", values("Version"), True)
            Next
        End Using
        Return table
    End Function
End Class

Public Class Server

    Private ReadOnly msName As String

    Public Sub New(ByVal name As String)
        msName = name
    End Sub

    Public ReadOnly Property Name() As String
        Get
            Return msName
        End Get
    End Property

    ''' <summary>
    ''' Attaches the given files as a database through sp_attach_db, signed in with Windows
    ''' authentication.
    ''' </summary>
    Public Sub AttachDatabase(ByVal name As String, ByVal files As StringCollection)
        Using conn As New SqlConnection("Data Source=" & msName & ";Integrated Security=SSPI")
            conn.Open()
            Using cmd As New SqlCommand("sp_attach_db", conn)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.AddWithValue("@dbname", name)
                For i As Integer = 0 To files.Count - 1
                    cmd.Parameters.AddWithValue("@filename" & (i + 1), files(i))
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub
End Class
