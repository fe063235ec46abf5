Option Strict Off
Option Explicit On

Namespace LookupsDataTableAdapters

    '''<summary>
    '''Shared part of the lookup table adapters: the connection and the fill of a table from its select.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Public MustInherit Class LookupTableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Set through Connection by code in the same assembly; every Fill of every subclass runs
        ''' its select on this one connection, and with none set the data adapter's Fill throws.
        ''' </summary>
        Private _connection As Global.System.Data.SqlClient.SqlConnection

        ''' <summary>
        ''' False unless set, so by default a repeated Fill merges into the rows already in the
        ''' table: rows with a matching primary key are refreshed and the others are appended.
        ''' </summary>
        Private _clearBeforeFill As Boolean

        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                Return Me._connection
            End Get
            Set
                Me._connection = value
            End Set
        End Property

        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property

        ''' <summary>
        ''' Runs selectText on the shared connection and loads the result into dataTable, returning
        ''' the number of rows the adapter added or refreshed; the adapter opens a closed connection
        ''' for the fill and closes it again, and leaves an open one open.
        ''' </summary>
        Protected Function FillTable(ByVal dataTable As Global.System.Data.DataTable, ByVal selectText As String) As Integer
            Dim adapter As New Global.System.Data.SqlClient.SqlDataAdapter(New Global.System.Data.SqlClient.SqlCommand(selectText, Me.Connection))
            ' Clearing comes before the query, so if the select then fails the table is left empty
            ' rather than holding its old rows.
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Try
                Return adapter.Fill(dataTable)
            Finally
                adapter.Dispose
            End Try
        End Function
    End Class

    Public Class ServiceTypeTableAdapter
        Inherits LookupTableAdapter

        Public Overridable Function Fill(ByVal dataTable As LookupsData.ServiceTypeDataTable) As Integer
            ' Fill maps result columns to table columns by name, so each column in these selects
            ' must exist under the same name in its typed table, or the adapter adds it as a new
            ' column.
            Return Me.FillTable(dataTable, "SELECT ServiceTypeID, ServiceTypeDesc, IsBillable FROM ServiceType")
        End Function
    End Class

    Public Class CustomerTableAdapter
        Inherits LookupTableAdapter

        Public Overridable Function Fill(ByVal dataTable As LookupsData.CustomerDataTable) As Integer
            Return Me.FillTable(dataTable, "SELECT CustomerID, CustomerName, CustomerTypeID, CustomerSubLocationID FROM Customer")
        End Function
    End Class

    Public Class SubLocationTableAdapter
        Inherits LookupTableAdapter

        Public Overridable Function Fill(ByVal dataTable As LookupsData.SubLocationDataTable) As Integer
            Return Me.FillTable(dataTable, "SELECT SubLocationID, SubLocationDesc, LocationID FROM SubLocation")
        End Function
    End Class

    Public Class ContainerSizeTableAdapter
        Inherits LookupTableAdapter

        Public Overridable Function Fill(ByVal dataTable As LookupsData.ContainerSizeDataTable) As Integer
            Return Me.FillTable(dataTable, "SELECT ContainerSizeID, ContinerSizeDesc FROM ContainerSize")
        End Function
    End Class

    Public Class WeightClassTableAdapter
        Inherits LookupTableAdapter

        Public Overridable Function Fill(ByVal dataTable As LookupsData.WeightClassDataTable) As Integer
            Return Me.FillTable(dataTable, "SELECT WeightClassID, WeightClassDesc FROM WeightClass")
        End Function
    End Class
End Namespace
