Imports System.IO
Imports MatchByException

''' <summary>
''' MatchByException's jobs through the real MainForm, with the stand-ins running.
''' </summary>
Public Class MainFormTests
    Implements IDisposable

    Private ReadOnly moForm As New MainForm
    Private ReadOnly moBoxes As New MessageBoxCloser

    Public Sub New()
        moForm.Show()
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not moForm.IsDisposed Then
            PumpUntil(Function() Button("tsbRetrieve").Enabled)
            moForm.Dispose()
        End If
        moBoxes.Dispose()
    End Sub

    Private ReadOnly Property Grid() As DataGridView
        Get
            Return Find(Of DataGridView)(moForm, "dgvServices")
        End Get
    End Property

    Private ReadOnly Property GridTable() As DataTable
        Get
            Return DirectCast(DirectCast(Grid.DataSource, BindingSource).DataSource, DataTable)
        End Get
    End Property

    Private ReadOnly Property Status() As String
        Get
            Return Find(Of StatusStrip)(moForm, "ssStatus").Items("tsslStatus").Text
        End Get
    End Property

    Private Function Button(ByVal name As String) As ToolStripItem
        Return Find(Of ToolStrip)(moForm, "tsMain").Items(name)
    End Function

    Private Sub Retrieve()
        Button("tsbRetrieve").PerformClick()
        Assert.True(PumpUntil(Function() Button("tsbRetrieve").Enabled))
    End Sub

    ''' <summary>
    ''' Picks an item in a cell's lookup drop-down as a user does, or none, and leaves the cell;
    ''' gives back the error text and rate of the row it went to (Mono's grid may move a new row).
    ''' </summary>
    Private Function Choose(ByVal iRow As Integer, ByVal column As String, ByVal item As String) As String
        Grid.CurrentCell = Grid.Rows(iRow).Cells(column)
        Assert.True(Grid.BeginEdit(True))
        Dim editor As ComboBox = DirectCast(Grid.EditingControl, ComboBox)
        If item IsNot Nothing Then editor.SelectedIndex = editor.FindStringExact(item)
        Application.DoEvents()
        Grid.EndEdit()
        Application.DoEvents()
        Assert.False(Grid.IsCurrentCellInEditMode)
        Dim row As DataGridViewRow = Grid.CurrentRow
        Return If(row.ErrorText <> String.Empty, row.ErrorText, CDec(row.Cells("RateAmount").Value).ToString("0.00"))
    End Function

    <Fact>
    Public Sub StartFillsTheFiveLookupsAndShowsTheEmptyServiceGrid()
        Dim expected As New Dictionary(Of String, Integer) From {{"ServiceTypeID", 4}, {"CustomerID", 3}, {"DeliverySubLocationID", 3}, {"ContainerSizeID", 3}, {"WeightClassID", 3}}
        For Each lookup As KeyValuePair(Of String, Integer) In expected
            Dim column As DataGridViewComboBoxColumn = DirectCast(Grid.Columns(lookup.Key), DataGridViewComboBoxColumn)
            Assert.Equal(lookup.Value, DirectCast(column.DataSource, BindingSource).Count)
        Next
        Assert.True(moForm.Visible)
        Assert.Equal(0, GridTable.Rows.Count)
        Assert.Empty(moBoxes.Captions)
    End Sub

    <Fact>
    Public Sub AFailedLoadShowsTheErrorAndCloses()
        Dim sFile As String = Path.Combine(Application.StartupPath, "..", "data", "RateSample.mdf")
        File.Move(sFile, sFile & ".away")
        ' A pooled connection would skip the login that is to fail.
        SqlClient.SqlConnection.ClearAllPools()
        Try
            Dim failing As New MainForm
            failing.Show()
            Assert.True(PumpUntil(Function() failing.IsDisposed))
            Assert.Equal({"Error encountered."}, moBoxes.Captions)
        Finally
            File.Move(sFile & ".away", sFile)
            ' And the failed one would hold later logins back for a while.
            SqlClient.SqlConnection.ClearAllPools()
        End Try
    End Sub

    <Fact>
    Public Sub RetrieveShowsEveryCustomerServiceRow()
        Retrieve()
        Assert.Equal(6, GridTable.Rows.Count)
        Assert.Matches("^Retrieved 6 rows in [\d,]+ milliseconds, including rendering\.$", Status)
        Assert.Equal("Acme delivery", GridTable.Rows(1)("RateName"))
        Assert.Equal("85.00", CDec(Grid.Rows(1).Cells("RateAmount").Value).ToString("0.00"))
    End Sub

    <Fact>
    Public Sub ChangingARowShowsTheRateOfItsCustomerException()
        Retrieve()
        ' Opening the drop-down and leaving it without a choice keeps the row's customer.
        Assert.Equal("100.00", Choose(0, "CustomerID", Nothing))
        Assert.Equal(2, Grid.Rows(0).Cells("CustomerID").Value)
        ' Row 1 is Baker's delivery at the general rate; Acme has its own, lower one.
        Assert.Equal("85.00", Choose(0, "CustomerID", "Acme Hauling"))
        Assert.Matches("^Retrieved Rate in [\d,]+ milliseconds, cumulative average [\d,]+ milliseconds$", Status)
        Assert.Equal("100.00", Choose(0, "CustomerID", "Coastal Freight"))
        ' On a date before the standard rate the same row has the old one, not the rate cached
        ' for its own date.
        Grid.Rows(0).Cells("ServiceDate").Value = #6/1/1995#
        Assert.Equal("95.00", CDec(Grid.Rows(0).Cells("RateAmount").Value).ToString("0.00"))
    End Sub

    <Fact>
    Public Sub RowsChangedWhileARetrieveRunsGetTheirRates()
        Retrieve()
        Dim dDate As Date = #1/1/2001#
        For iRetrieve As Integer = 1 To 10
            Button("tsbRetrieve").PerformClick()
            ' While the retrieve runs, each new date is a rate query of its own.
            While Not Button("tsbRetrieve").Enabled
                dDate = dDate.AddDays(1)
                Grid.Rows(0).Cells("ServiceDate").Value = dDate
                Application.DoEvents()
            End While
        Next
        Assert.Equal("100.00", CDec(Grid.Rows(0).Cells("RateAmount").Value).ToString("0.00"))
        Assert.Empty(moBoxes.Captions)
    End Sub

    <Fact>
    Public Sub RatesThatTieOrDoNotExistShowTheirErrors()
        Retrieve()
        ' Baker's heavy delivery takes the heavy rate; Acme's own rate and the heavy rate each
        ' name one criterion, so neither wins for Acme.
        Assert.Equal("130.00", Choose(0, "WeightClassID", "Heavy"))
        Assert.Equal("Multiple matching rates found (2 matches).", Choose(0, "CustomerID", "Acme Hauling"))
        Assert.Equal("No rate found.", Choose(0, "ServiceTypeID", "Inspection"))
        Assert.Equal(DBNull.Value, Grid.Rows(0).Cells("RateAmount").Value)
        ' Only Baker Supply has a swap rate.
        Assert.Equal("No rate found.", Choose(0, "ServiceTypeID", "Swap"))
        Assert.Equal("90.00", Choose(0, "CustomerID", "Baker Supply"))
    End Sub

    <Fact>
    Public Sub ANewRowNeedsCustomerAndServiceAndGetsTodaysDate()
        ' Entering the grid's last row starts a new one, as a click there would.
        Grid.CurrentCell = Grid.Rows(Grid.NewRowIndex).Cells("ServiceTypeID")
        Dim iRow As Integer = Grid.CurrentCell.RowIndex
        Assert.Equal("Must specify a customer.", Choose(iRow, "ServiceTypeID", "Pickup"))
        Assert.Equal(String.Empty, Status)
        Assert.Equal(Date.Today, CDate(Grid.Rows(iRow).Cells("ServiceDate").Value))
        Assert.Equal("60.00", Choose(iRow, "CustomerID", "Acme Hauling"))
        ' The next new row is started from its customer.
        Grid.CurrentCell = Grid.Rows(Grid.NewRowIndex).Cells("CustomerID")
        Assert.Equal("Must specify a service type.", Choose(Grid.CurrentCell.RowIndex, "CustomerID", "Baker Supply"))
    End Sub

    <Fact>
    Public Sub InvokeRandomReportsTheTimeOfAThousandLookups()
        Button("tsbRandom").PerformClick()
        Assert.Matches("^Invoked get rate 1,000 times in [\d,]+ milliseconds$", Status)
        Assert.Empty(moBoxes.Captions)
    End Sub

    <Fact>
    Public Sub CloseIsRefusedWhileARetrieveRuns()
        Button("tsbRetrieve").PerformClick()
        moForm.Close()
        Assert.False(moForm.IsDisposed)
        Assert.True(PumpUntil(Function() Button("tsbRetrieve").Enabled))
        moForm.Close()
        Assert.True(moForm.IsDisposed)
    End Sub
End Class
