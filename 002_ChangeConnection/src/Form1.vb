' Lists SQL Server instances on the network whose major version is 9 or higher, attaches the
' database file shipped beside the program to the chosen one, and rewrites the connection string
' inside MainForm.vb in the program folder so it points at that server. Load fills the list, and
' selecting an entry enables install. The radio buttons switch the login fields on or off, and
' install reads them to choose integrated or SQL login. Any error shows its message and closes the
' form.
Imports Microsoft.SqlServer.Management.Smo
Imports System.Text.RegularExpressions
Imports System.Text
Imports System.Data.SqlClient
Imports System.Collections.Specialized
Imports System.IO

Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Get the available SQL Server instance(s)     
            Dim servers As DataTable = SmoApplication.EnumAvailableSqlServers()
            'only add servers of SQL Server 9 (2005) or greater
            For Each r As DataRow In servers.Rows
                ' A version such as "9.00.1399" splits to "9" first, so it passes. An empty
                ' version gives one empty element, which the length check skips.
                Dim verArray() As String = r("Version").ToString().Split("."c)
                If verArray.Length > 0 AndAlso verArray(0).Length > 0 AndAlso CInt(verArray(0)) >= 9 Then
                    lstServers.Items.Add(r("Name"))
                End If
            Next
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Error.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try
    End Sub

    Private Sub cmdInstall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInstall.Click
        Try
            'attach database to new connection
            Dim server As New Server(lstServers.SelectedItem.ToString)
            Dim files As New StringCollection
            files.Add(Application.StartupPath & "\data\RateSample.mdf")
            server.AttachDatabase("RateSample", files)

            'now modify code
            Dim reg As New Regex("SqlConnection\(""(?<c>.*?)""\)", RegexOptions.IgnoreCase)
            Dim content As String = IO.File.ReadAllText(Application.StartupPath & "\MainForm.vb")
            ' The lazy group stops at the first closing quote and bracket, so only the text inside
            ' the first SqlConnection("...") literal is matched.
            Dim match As Match = reg.Match(content)
            If match.Success Then
                Dim grp As Group = match.Groups("c")
                Dim newContent As New StringBuilder
                ' Text before and after group c is copied unchanged, so SqlConnection("old")
                ' becomes SqlConnection("Data Source=SRV;Database=RateSample;...").
                newContent.Append(content.Substring(0, grp.Index))
                newContent.Append("Data Source=")
                newContent.Append(server.Name)
                newContent.Append(";Database=RateSample;Connect Timeout=60;")
                If optWinAuth.Checked Then
                    newContent.Append("Integrated Security=SSPI")
                Else
                    ' The builder quotes a login or password holding ; or quotes, and the quotes are
                    ' doubled to keep the VB string literal whole.
                    Dim login As New SqlConnectionStringBuilder
                    login.UserID = txtLogin.Text
                    login.Password = txtPwd.Text
                    ' No separator is added because the text before this already ends with a
                    ' semicolon.
                    newContent.Append(login.ConnectionString.Replace("""", """"""))
                End If
                newContent.Append(content.Substring(grp.Index + grp.Length))
                IO.File.WriteAllText(Application.StartupPath & "\MainForm.vb", newContent.ToString())
                ' When nothing matches, the file is not written and the form stays open.
                Me.Close()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub lstServers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstServers.SelectedIndexChanged
        ' Install is enabled only while an entry is selected, so the click handler always has a
        ' SelectedItem to read.
        cmdInstall.Enabled = (lstServers.SelectedIndex >= 0)
    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler, and the login and password boxes are enabled only for
    ''' SQL authentication.
    ''' </summary>
    Private Sub optWinAuth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optWinAuth.CheckedChanged, optSQLAuth.CheckedChanged
        txtLogin.Enabled = optSQLAuth.Checked
        txtPwd.Enabled = optSQLAuth.Checked
    End Sub
End Class
