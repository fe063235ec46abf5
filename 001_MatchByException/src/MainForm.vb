Imports System.Data.SqlClient
Imports System.Threading

''' <summary>
''' Main form for the Matching by Exception Test App.
''' </summary>
Public Class MainForm

#Region "Constants"
    Private Const INVOKE_RANDOM_COUNT As Int32 = 1000
#End Region

#Region "Private Members"
    ''' <summary>
    ''' The connection opened at load, shared by the lookups and rate queries. Each retrieve runs on
    ''' a copy of it.
    ''' </summary>
    Private mdbconn As SqlConnection
    ' The table for the spreadsheet that appears on screen.
    Private mdtGrid As DataTable
    ' Cached SqlCommand to retrieve rate amount when needed.
    Private mcmdGetRate As SqlCommand
    ' Dictionary of previously retrieved rates.
    Private moRateCache As New Dictionary(Of String, MoneyWithError)
    ' When fetching services in the background, holds the exception if one is thrown.
    Private mex As Exception
    ' Timing variables.
    Private miRetrieveStart As Int32
    Private miWait As Int32
    ''' <summary>
    ''' Sum and count cover every counted lookup since the form opened.
    ''' </summary>
    Private miCumAvgSum As Int32 = 0
    Private miCumAvgCnt As Int32 = 0
#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Retrieves all rows from the CustomerService table and pumps that data into the data grid view on screen.
    ''' </summary>
    ''' <param name="bEmpty">Boolean value to have the sp return data or not. Used only to optimize the initial load.</param>
    Private Sub RetrieveServices(ByVal bEmpty As Boolean)
        ' Retrieve data.
        Dim da As New SqlDataAdapter(GetRetrieveCommand(bEmpty))
        ' A new table is filled each time. The grid keeps showing the old one until
        ' FinishRetrieveServices rebinds on the UI thread.
        mdtGrid = New DataTable
        da.Fill(mdtGrid)
        da.Dispose()
    End Sub

    ''' <summary>
    ''' Creates a SqlCommand object to retrieve all rows from the CustomerService table, including the
    ''' columns for the rate ID and name, which exists in a different table; and the rate amount, which
    ''' is obtained via a scalar function.
    ''' </summary>
    ''' <param name="bEmpty">Boolean value to have the sp return data or not. Used only to optimize the initial load.</param>
    ''' <returns>Configured SqlCommand object.</returns>
    Private Function GetRetrieveCommand(ByVal bEmpty As Boolean) As SqlCommand
        ' A copy of the connection, which Fill opens and closes itself, so that rate queries on
        ' mdbconn can run on the UI thread while a retrieve runs in the background.
        Dim cmd As New SqlCommand("up_RetrieveServices", DirectCast(DirectCast(mdbconn, ICloneable).Clone(), SqlConnection))
        cmd.CommandType = CommandType.StoredProcedure
        ' The retrieve may run long, so it gets the same 60 seconds as the connect timeout.
        cmd.CommandTimeout = mdbconn.ConnectionTimeout
        ' At load EmptySet is True, so the grid gets its columns without waiting for rows.
        cmd.Parameters.AddWithValue("EmptySet", bEmpty)
        Return cmd
    End Function

    ''' <summary>
    ''' Retrieves a rate amount.
    ''' </summary>
    ''' <param name="oCustomerID">ID of the customer</param>
    ''' <param name="oServiceTypeID">ID of the service type</param>
    ''' <param name="oDelSubLocationID">ID of the delivery location</param>
    ''' <param name="oContainerSizeID">ID of the container size</param>
    ''' <param name="oWeightClassID">Optional ID of the weight class.</param>
    ''' <param name="oServiceDate">Optional date of the service.</param>
    ''' <returns>MoneyWithError object; either an error message or the rate</returns>
    Private Function GetRateAmount(ByVal oCustomerID As Int32?, ByVal oServiceTypeID As Int32?, ByVal oDelSubLocationID As Int32?, ByVal oContainerSizeID As Int32?, ByVal oWeightClassID As Int32?, ByVal oServiceDate As Date?) As MoneyWithError
        ' Customer and service are required. These validation results are returned without being
        ' cached.
        If Not oCustomerID.HasValue Then Return New MoneyWithError("Must specify a customer.")
        If Not oServiceTypeID.HasValue Then Return New MoneyWithError("Must specify a service type.")
        ' Attempt to retrieve the specified rate from the internal application cache.
        Dim oVal As MoneyWithError = Nothing
        ' The service date is part of the key, since a rate holds only between its effective and
        ' expiration dates.
        Dim sCacheKey As String = GetRateCacheKey(oCustomerID.Value, oServiceTypeID.Value, oDelSubLocationID, oContainerSizeID, oWeightClassID, oServiceDate)
        If Not moRateCache.TryGetValue(sCacheKey, oVal) Then
            ' Retrieve the value from the database, and put it in the cache.
            oVal = GetRateAmountFromDatabase(oCustomerID.Value, oServiceTypeID.Value, oDelSubLocationID, oContainerSizeID, oWeightClassID, oServiceDate)
            ' Error results such as "No rate found." are cached too, so a missing rate stays
            ' missing for this form's lifetime. TryGetValue just above keeps Add from meeting a
            ' duplicate key.
            moRateCache.Add(sCacheKey, oVal)
        End If
        Return oVal
    End Function

    ''' <summary>
    ''' Retrieves a rate amount. Allows for over-rides of null delivery location, container size, or weight class.
    ''' </summary>
    ''' <param name="iCustomerID">ID of the customer.</param>
    ''' <param name="iServiceTypeID">ID of the service.</param>
    ''' <param name="oDelSubLocationID">Optional ID of the delivery sublocation.</param>
    ''' <param name="oContainerSizeID">Optional ID of the container size.</param>
    ''' <param name="oWeightClassID">Optional ID of the weight class.</param>
    ''' <param name="oServiceDate">Optional date of the service.</param>
    ''' <returns>MoneyWithError object; either an error message or the rate</returns>
    Private Function GetRateAmountFromDatabase(ByVal iCustomerID As Int32, ByVal iServiceTypeID As Int32, ByVal oDelSubLocationID As Int32?, ByVal oContainerSizeID As Int32?, ByVal oWeightClassID As Int32?, ByVal oServiceDate As Date?) As MoneyWithError

        ' Prepare the command object.
        If mcmdGetRate Is Nothing Then
            ' Built once and reused. Only the parameter values change per call.
            mcmdGetRate = New SqlCommand("up_GetRateByCriteria", mdbconn)
            mcmdGetRate.CommandType = CommandType.StoredProcedure
            With mcmdGetRate.Parameters
                .Add("CustomerID", SqlDbType.Int)
                .Add("ServiceTypeID", SqlDbType.Int)
                .Add("ServiceDate", SqlDbType.DateTime)
                .Add("DeliverySubLocationID", SqlDbType.Int)
                .Add("ContainerSizeID", SqlDbType.Int)
                .Add("WeightClassID", SqlDbType.Int)
            End With
        End If
        ' Fill in/reset the parameters
        With mcmdGetRate.Parameters
            .Item("CustomerID").Value = iCustomerID
            .Item("ServiceTypeID").Value = iServiceTypeID
            ' Without a service date the current date and time of day are sent.
            .Item("ServiceDate").Value = If(oServiceDate.HasValue, oServiceDate, Now)
            ' Missing optional IDs are sent as -1 rather than DBNull, so every parameter always
            ' carries a value.
            .Item("DeliverySubLocationID").Value = If(oDelSubLocationID.HasValue, oDelSubLocationID, -1)
            .Item("ContainerSizeID").Value = If(oContainerSizeID.HasValue, oContainerSizeID, -1)
            .Item("WeightClassID").Value = If(oWeightClassID.HasValue, oWeightClassID, -1)
        End With
        ' Retrieve the rate amount(s) -- there should only be 1.
        Dim dr As SqlDataReader = mcmdGetRate.ExecuteReader(CommandBehavior.SingleResult)
        Dim iRowCount As Int32 = 0
        Dim dRate As Decimal
        Try
            ' Every row is read so that duplicates can be counted. dRate keeps the last value, but
            ' it is only returned when exactly one row came back.
            While dr.Read
                dRate = dr.GetDecimal(0)
                iRowCount += 1
            End While
        Catch ex As Exception
            Throw
        Finally
            ' Closing in Finally frees the shared connection, which allows only one open reader at
            ' a time, so the next command on it can run.
            dr.Close()
        End Try

        ' Verify that we got a single row back.
        If iRowCount > 1 Then
            Return New MoneyWithError("Multiple matching rates found (" & iRowCount & " matches).")
        ElseIf iRowCount = 0 Then
            Return New MoneyWithError("No rate found.")
        Else
            Return New MoneyWithError(dRate)
        End If
    End Function

    ''' <summary>
    ''' Generates a key for a row in a dictionary that acts as an in-memory application cache of rates.
    ''' </summary>
    ''' <param name="iCustomerID">ID of the customer.</param>
    ''' <param name="iServiceTypeID">ID of the service.</param>
    ''' <param name="oDelSubLocationID">Optional ID of the delivery sublocation.</param>
    ''' <param name="oContainerSizeID">Optional ID of the container size.</param>
    ''' <param name="oWeightClassID">Optional ID of the weight class.</param>
    ''' <param name="oServiceDate">Optional date of the service.</param>
    ''' <returns>The key.</returns>
    Private Function GetRateCacheKey(ByVal iCustomerID As Int32, ByVal iServiceTypeID As Int32, ByVal oDelSubLocationID As Int32?, ByVal oContainerSizeID As Int32?, ByVal oWeightClassID As Int32?, ByVal oServiceDate As Date?) As String
        ' Missing values become "~" so a null never looks like a number. For example, customer 5,
        ' service 2, no location, container 3, weight 7 and no date give "5-2-~-3-7-~".
        Dim builder As New Text.StringBuilder
        builder.Append(iCustomerID)
        builder.Append("-")
        builder.Append(iServiceTypeID)
        builder.Append("-")
        If oDelSubLocationID.HasValue Then
            builder.Append(oDelSubLocationID)
        Else
            builder.Append("~")
        End If
        builder.Append("-")
        If oContainerSizeID.HasValue Then
            builder.Append(oContainerSizeID)
        Else
            builder.Append("~")
        End If
        builder.Append("-")
        If oWeightClassID.HasValue Then
            builder.Append(oWeightClassID)
        Else
            builder.Append("~")
        End If
        builder.Append("-")
        If oServiceDate.HasValue Then
            builder.Append(oServiceDate)
        Else
            builder.Append("~")
        End If
        Return builder.ToString
    End Function


    ''' <summary>
    ''' Handles exceptions by displaying a MessageBox to the user.
    ''' </summary>
    ''' <param name="ex">The exception to be handled.</param>
    ''' <remarks>Note that application logic still needs to decide what to do with
    ''' the exception (e.g. Throw, End Try, etc.) after calling this method.</remarks>
    Private Sub HandleException(ByVal ex As Exception)
        MessageBox.Show("An unexpected error occurred:" & ControlChars.NewLine & ex.Message, "Error encountered.", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Private Function GetNullableInt(ByVal val As Object) As Int32?
        ' Unset grid cells give DBNull, and empty cells may give Nothing. Both map to a null
        ' Int32?.
        If val Is Nothing OrElse val Is DBNull.Value Then Return Nothing
        Return CInt(val)
    End Function

    Private Function GetNullableDate(ByVal val As Object) As Date?
        If val Is Nothing OrElse val Is DBNull.Value Then Return Nothing
        Return CDate(val)
    End Function

    ''' <summary>
    ''' Internal method for retrieving services, which runs in the background.
    ''' </summary>
    ''' <param name="state">State object</param>
    Private Sub InternalRetrieveServices(ByVal state As Object)
        Try
            RetrieveServices(False)
            ' Controls may only be touched on the UI thread, so the finish step is marshalled
            ' there.
            Invoke(New MethodInvoker(AddressOf FinishRetrieveServices))
        Catch ex As Exception
            ' Remember the exception and hand that back to the main thread.
            mex = ex
            Invoke(New MethodInvoker(AddressOf FinishRetrieveServicesError))
        End Try
    End Sub

    ''' <summary>
    ''' Handles post-retrieve logic in the case where the service call succeeded.
    ''' </summary>
    ''' <remarks>Basically, reset the GUI.</remarks>
    Private Sub FinishRetrieveServices()
        Try
            tsbRetrieve.Enabled = True
            tsbRandom.Enabled = True
            ' Turning the timer off is what lets the form close again, because FormClosing cancels
            ' while it runs.
            timRetrieve.Enabled = False
            bsGrid.DataSource = mdtGrid
            bsGrid.ResetBindings(False)
            tsslStatus.Text = "Retrieved " & mdtGrid.Rows.Count.ToString("#,##0") & " rows in " & (Environment.TickCount - miRetrieveStart).ToString("#,##0") & " milliseconds, including rendering."
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            HandleException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Handles post-retrieve logic in the case where the service call failed.
    ''' </summary>
    ''' <remarks>Basically, reset the GUI.</remarks>
    Private Sub FinishRetrieveServicesError()
        tsbRetrieve.Enabled = True
        tsbRandom.Enabled = True
        timRetrieve.Enabled = False
        Me.Cursor = Cursors.Default
        tsslStatus.Text = "Error encountered."
        HandleException(mex)
    End Sub
#End Region

#Region "Events"
    ''' <summary>
    ''' Handles the Click event for the tsbRetrieve tool strip button.
    ''' </summary>
    Private Sub tsbRetrieve_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbRetrieve.Click
        Try
            ' Disable the Retrieve and start the timer.
            tsbRetrieve.Enabled = False
            tsbRandom.Enabled = False
            timRetrieve.Enabled = True
            ' Resets the dots so each retrieve starts from the bare text.
            miWait = 0

            ' Start the retrieve.
            Me.Cursor = Cursors.AppStarting
            miRetrieveStart = Environment.TickCount
            ' The timer stays enabled until a finish method runs, which keeps the form open while
            ' the worker runs.
            ThreadPool.QueueUserWorkItem(AddressOf InternalRetrieveServices)
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Handles the FormClosed event.
    ''' </summary>
    ''' <remarks>Close the DB connection.</remarks>
    Private Sub MainForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            If mdbconn IsNot Nothing Then mdbconn.Dispose()
        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Handles the FormClosing event.
    ''' </summary>
    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Do not close if the retrieve timer is still running.
        e.Cancel = timRetrieve.Enabled
    End Sub

    ''' <summary>
    ''' Handles the Load event for MainForm.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            dgvServices.AutoGenerateColumns = False

            ' Prepare DB connection and open it.
            Dim sDbFile As String = Application.StartupPath & "\..\data\RateSample.mdf"
            mdbconn = New SqlConnection("Server=.\SQLExpress;Connect Timeout=60;AttachDbFilename=" & sDbFile & ";Initial Catalog=RateSample;Trusted_Connection=Yes")
            mdbconn.Open()


            ' Handle updating the TempDB - makes a big difference!
            ' Open up the second connection.
            Dim dbTmpConn As New SqlConnection(mdbconn.ConnectionString)
            Try
                dbTmpConn.Open()
                ' Give TempDB lots of room.
                Dim cmd As New SqlCommand("ALTER DATABASE tempdb MODIFY FILE (NAME = tempdev, SIZE = 50); ALTER DATABASE tempdb MODIFY FILE (NAME = templog, SIZE = 50);", dbTmpConn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ' Ignore error.
            Finally
                dbTmpConn.Dispose()
            End Try

            'Fill in the lookup data.
            ServiceTypeTableAdapter.Connection = mdbconn
            ServiceTypeTableAdapter.Fill(LookupsData.ServiceType)
            CustomerTableAdapter.Connection = mdbconn
            CustomerTableAdapter.Fill(LookupsData.Customer)
            SubLocationTableAdapter.Connection = mdbconn
            SubLocationTableAdapter.Fill(LookupsData.SubLocation)
            ContainerSizeTableAdapter.Connection = mdbconn
            ContainerSizeTableAdapter.Fill(LookupsData.ContainerSize)
            WeightClassTableAdapter.Connection = mdbconn
            WeightClassTableAdapter.Fill(LookupsData.WeightClass)

            ' Retrieve the empty service set and show it in the grid.
            RetrieveServices(True)
            bsGrid.DataSource = mdtGrid
            bsGrid.ResetBindings(False)
            ' The grid is bound once the list has its columns: Mono's grid matches its columns'
            ' DataPropertyName only when its DataSource is set.
            dgvServices.DataSource = bsGrid
        Catch ex As Exception
            HandleException(ex)
            ' Closing on a failed load still runs FormClosed, which disposes the connection if it
            ' was created.
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Handles the CellValueChanged event for the dgvServices grid.
    ''' </summary>
    Private Sub dgvServices_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvServices.CellValueChanged
        Try
            ' Skipping the RateAmount column stops the writes below from re-entering this handler
            ' without end. Writing ServiceDate does raise it again, for a second lookup on that
            ' date. Row -1 is the header.
            If e.RowIndex >= 0 AndAlso e.ColumnIndex <> dgvServices.Columns("RateAmount").Index Then
                tsslStatus.Text = "Retrieving Rate..."
                ' Get the current value from the database.
                Dim iStart As Int32 = Environment.TickCount
                Dim row As DataGridViewRow = dgvServices.Rows(e.RowIndex)
                Dim oVal As MoneyWithError = GetRateAmount(GetNullableInt(row.Cells("CustomerID").Value), _
                                                           GetNullableInt(row.Cells("ServiceTypeID").Value), _
                                                           GetNullableInt(row.Cells("DeliverySubLocationID").Value), _
                                                           GetNullableInt(row.Cells("ContainerSizeID").Value), _
                                                           GetNullableInt(row.Cells("WeightClassID").Value), _
                                                           GetNullableDate(row.Cells("ServiceDate").Value))
                If oVal.IsError Then
                    row.ErrorText = oVal.Message
                    row.Cells("RateAmount").Value = DBNull.Value
                Else
                    row.ErrorText = String.Empty
                    row.Cells("RateAmount").Value = oVal.MoneyValue
                End If
                ' An unset cell holds DBNull, whose ToString is an empty string.
                If row.Cells("ServiceDate").Value.ToString = String.Empty Then
                    row.Cells("ServiceDate").Value = Date.Today
                End If
                Dim iElapsed As Int32 = Environment.TickCount - iStart
                ' Column 0 is Service. An error after a change in that column clears the status
                ' instead of counting the time.
                If e.ColumnIndex > 0 OrElse row.ErrorText = String.Empty Then
                    miCumAvgSum += iElapsed
                    miCumAvgCnt += 1
                    ' "/" yields a Double here. For example, a sum of 45 over 4 lookups shows as
                    ' "11".
                    tsslStatus.Text = "Retrieved Rate in " & iElapsed.ToString("#,##0") & " milliseconds, cumulative average " & (miCumAvgSum / miCumAvgCnt).ToString("#,##0") & " milliseconds"
                Else
                    tsslStatus.Text = String.Empty
                End If
            End If
        Catch ex As Exception
            tsslStatus.Text = "Error encountered."
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Handles the EditingControlShowing event for the dgvServices grid.
    ''' </summary>
    ''' <remarks>The lookup drop-down opens on the cell's own value.</remarks>
    Private Sub dgvServices_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvServices.EditingControlShowing
        If TypeOf e.Control Is ComboBox Then DirectCast(e.Control, ComboBox).SelectedValue = If(dgvServices.CurrentCell.Value, DBNull.Value)
    End Sub

    ''' <summary>
    ''' Handles the DataError event for the dgvServices grid.
    ''' </summary>
    ''' <remarks>Where the grid parses a lookup drop-down's text instead of its value (Mono), the edit is
    ''' cancelled and the ID chosen in the drop-down is set.</remarks>
    Private Sub dgvServices_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvServices.DataError
        Dim cbo As ComboBox = TryCast(dgvServices.EditingControl, ComboBox)
        If cbo IsNot Nothing Then
            Dim oValue As Object = cbo.SelectedValue
            dgvServices.CancelEdit()
            dgvServices.CurrentCell.Value = oValue
        End If
    End Sub

    ''' <summary>
    ''' Handles the Tick event for the retrieve timer.
    ''' </summary>
    Private Sub timRetrieve_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timRetrieve.Tick
        ' Add a wiggle.
        Const sText As String = "Retrieving data"
        tsslStatus.Text = sText.PadRight(sText.Length + miWait, "."c)
        ' miWait cycles through 0 to 19 dots. At the 300 ms interval one cycle takes 6 seconds.
        miWait = (miWait + 1) Mod 20
    End Sub

    ''' <summary>
    ''' Handles the Click event for the tsbRandom tool strip button.
    ''' </summary>
    Private Sub tsbRandom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbRandom.Click
        ' Use the Random class.
        Try
            Me.Cursor = Cursors.WaitCursor
            ' A fixed seed makes every run issue the same 1,000 lookups, so timings can be
            ' compared.
            Dim ran As New Random(87581232)
            Dim iStart As Int32 = Environment.TickCount
            For i As Int32 = 1 To INVOKE_RANDOM_COUNT
                ' Make 5 arguments.
                GetRateAmountFromDatabase(ran.Next(1, LookupsData.Customer.Rows.Count), ran.Next(1, LookupsData.ServiceType.Rows.Count), _
                                        ran.Next(1, LookupsData.SubLocation.Rows.Count), ran.Next(1, LookupsData.ContainerSize.Rows.Count), _
                                        ran.Next(1, LookupsData.WeightClass.Rows.Count), Nothing)
            Next
            tsslStatus.Text = "Invoked get rate " & INVOKE_RANDOM_COUNT.ToString("#,##0") & " times in " & (Environment.TickCount - iStart).ToString("#,##0") & " milliseconds"
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            HandleException(ex)
        End Try

    End Sub
#End Region
End Class
