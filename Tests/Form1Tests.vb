Imports System.Data.SqlClient
Imports System.IO
Imports ChangeConnection

''' <summary>
''' ChangeConnection's jobs through the real Form1, with the stand-ins running. Install works on
''' copies of MainForm.vb and of the data file beside the runner, Form1's Application.StartupPath.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' The local instance name Form1 must list, and the Data Source the install is expected to
    ''' write into MainForm.vb and connect with.
    ''' </summary>
    Private Shared ReadOnly Instance As String = "LOCALHOST\SQLEXPRESS"
    ''' <summary>
    ''' Fresh copies of MainForm.vb and the data file sit in a data folder beside the test assembly;
    ''' the constructor copies them over the working ones, so a test that rewrites MainForm.vb or
    ''' deletes the data file leaves the next test unaffected.
    ''' </summary>
    Private Shared ReadOnly Sources As String = Path.Combine(Path.GetDirectoryName(GetType(Form1Tests).Assembly.Location), "data")
    Private ReadOnly msMainForm As String = Path.Combine(Application.StartupPath, "MainForm.vb")
    Private ReadOnly msDataFile As String = Path.Combine(Application.StartupPath, "data", "RateSample.mdf")
    Private ReadOnly moForm As New Form1
    Private ReadOnly moBoxes As New MessageBoxCloser

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from fresh copies and a
    ''' newly shown Form1.
    ''' </summary>
    Public Sub New()
        File.Copy(Path.Combine(Sources, "MainForm.vb"), msMainForm, True)
        Directory.CreateDirectory(Path.GetDirectoryName(msDataFile))
        File.Copy(Path.Combine(Sources, "RateSample.mdf"), msDataFile, True)
        moForm.Show()
        ' Pumping once lets the form's load handling, including the server listing, run before the
        ' test looks at its controls.
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' This covers tests that leave the form open; a form already closed by an install or by
        ' Close takes a second Dispose without error.
        moForm.Dispose()
        moBoxes.Dispose()
    End Sub

    Private Function Servers() As ListBox
        Return Find(Of ListBox)(moForm, "lstServers")
    End Function

    Private Function Install() As Button
        Return Find(Of Button)(moForm, "cmdInstall")
    End Function

    ''' <summary>
    ''' A successful install and a failed one both end with Form1 closed, so waiting for disposal
    ''' marks the end of either; the assertion fails if that takes more than twenty seconds.
    ''' </summary>
    Private Sub InstallOn(ByVal instance As String)
        Servers().SelectedItem = instance
        Install().PerformClick()
        Assert.True(PumpUntil(Function() moForm.IsDisposed))
    End Sub

    ''' <summary>
    ''' Opens its own connection with the given string and counts Customer rows; the sample data
    ''' holds three, so a count of 3 shows that the login works and that RateSample is attached
    ''' under that name.
    ''' </summary>
    Private Shared Function CustomerCount(ByVal connectionString As String) As Integer
        Using conn As New SqlConnection(connectionString)
            conn.Open()
            Return CInt(New SqlCommand("SELECT COUNT(*) FROM Customer", conn).ExecuteScalar())
        End Using
    End Function

    <Fact>
    Public Sub StartListsTheInstanceOnThisMachine()
        Assert.Contains(Instance, Servers().Items.Cast(Of Object).Select(Function(item) item.ToString()))
    End Sub

    <Fact>
    Public Sub InstallNeedsAServerAndSqlAuthenticationItsLogin()
        ' Nothing is selected at start, so Install is off; selecting index 0 needs at least one
        ' listed server.
        Assert.False(Install().Enabled)
        Servers().SelectedIndex = 0
        Assert.True(Install().Enabled)
        Servers().SelectedIndex = -1
        Assert.False(Install().Enabled)
        Find(Of RadioButton)(moForm, "optSQLAuth").Checked = True
        Assert.True(Find(Of TextBox)(moForm, "txtLogin").Enabled AndAlso Find(Of TextBox)(moForm, "txtPwd").Enabled)
        Find(Of RadioButton)(moForm, "optWinAuth").Checked = True
        Assert.False(Find(Of TextBox)(moForm, "txtLogin").Enabled OrElse Find(Of TextBox)(moForm, "txtPwd").Enabled)
    End Sub

    <Fact>
    Public Sub InstallWithWindowsAuthenticationAttachesAndRewritesTheConnection()
        InstallOn(Instance)
        ' MainForm.vb must contain this string as a VB literal, which is why the surrounding
        ' quotes are doubled in the test's own literal.
        Dim expected As String = "Data Source=" & Instance & ";Database=RateSample;Connect Timeout=60;Integrated Security=SSPI"
        Assert.Contains("mdbconn = New SqlConnection(""" & expected & """)", File.ReadAllText(msMainForm))
        Assert.Equal(3, CustomerCount(expected))
        Assert.Empty(moBoxes.Captions)
    End Sub

    <Fact>
    Public Sub InstallWithSqlAuthenticationWritesTheLogin()
        ' SA_PASSWORD must hold the sa password the server accepts; it goes into the login box and
        ' into the expected connection string.
        Dim sPassword As String = Environment.GetEnvironmentVariable("SA_PASSWORD")
        Find(Of RadioButton)(moForm, "optSQLAuth").Checked = True
        Find(Of TextBox)(moForm, "txtLogin").Text = "sa"
        Find(Of TextBox)(moForm, "txtPwd").Text = sPassword
        InstallOn(Instance)
        Dim expected As String = "Data Source=" & Instance & ";Database=RateSample;Connect Timeout=60;User ID=sa;Password=" & sPassword
        Assert.Contains("New SqlConnection(""" & expected & """)", File.ReadAllText(msMainForm))
        Assert.Equal(3, CustomerCount(expected))
    End Sub

    <Fact>
    Public Sub AFailedInstallShowsItsErrorAndLeavesMainFormAlone()
        ' With the data file gone the attach fails; the single Error. caption and an unchanged
        ' MainForm.vb show that the file is rewritten only after a successful attach.
        File.Delete(msDataFile)
        InstallOn(Instance)
        Assert.Equal({"Error."}, moBoxes.Captions)
        Assert.Equal(File.ReadAllText(Path.Combine(Sources, "MainForm.vb")), File.ReadAllText(msMainForm))
    End Sub

    <Fact>
    Public Sub CloseClosesTheWindow()
        ' Form1 is shown modelessly, so closing it disposes it at once and no pumping is needed.
        Find(Of Button)(moForm, "cmdClose").PerformClick()
        Assert.True(moForm.IsDisposed)
    End Sub
End Class
