Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("LookupsData"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class LookupsData
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' The ContainerSize table as last bound by InitClass or InitVars. The ContainerSize property
    ''' returns this field directly, so it goes stale if the Tables collection changes and InitVars
    ''' does not run; SchemaChanged covers removals only.
    ''' </summary>
    Private tableContainerSize As ContainerSizeDataTable
    
    ''' <summary>
    ''' Cached Customer table, the child side of the set's one relation. It is bound and refreshed
    ''' the same way as the other table fields.
    ''' </summary>
    Private tableCustomer As CustomerDataTable
    
    ''' <summary>
    ''' Cached ServiceType table. It takes part in no relation, so only InitClass and InitVars touch
    ''' it.
    ''' </summary>
    Private tableServiceType As ServiceTypeDataTable
    
    ''' <summary>
    ''' Cached SubLocation table, the parent side of the relation. Its SubLocationIDColumn is the
    ''' relation's parent key.
    ''' </summary>
    Private tableSubLocation As SubLocationDataTable
    
    ''' <summary>
    ''' Cached WeightClass table. Like ServiceType, it is linked to no other table.
    ''' </summary>
    Private tableWeightClass As WeightClassDataTable
    
    ''' <summary>
    ''' Cached relation from SubLocation.SubLocationID to Customer.CustomerSubLocationID. InitClass
    ''' creates it and InitVars re-reads it by name, so once the relation is removed this field
    ''' becomes Nothing.
    ''' </summary>
    Private relationFK__Customer__Custom__1920BF5C As Global.System.Data.DataRelation
    
    ''' <summary>
    ''' IncludeSchema makes serialized payloads carry the schema, which the deserialization paths
    ''' then rebuild from.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Builds an empty set with all five tables, their primary keys and the relation in place, and
    ''' no rows. Right after construction every typed table property returns a table; one returns
    ''' Nothing only after its table is removed.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        ' BeginInit and EndInit bracket InitClass, so the tables, keys and relation are finished
        ' together.
        Me.BeginInit
        ' InitClass assigns every cached field as it creates the objects, so this path needs no
        ' InitVars call.
        Me.InitClass
        ' Removing a table or relation later must clear the cached fields; this handler keeps them
        ' in step.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        ' The handler is attached after InitClass, so the five table additions and the relation
        ' addition made there never reach it.
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' Rebuilds a set from runtime serialization data by one of three paths: a binary payload, an
    ''' XML payload that carries its schema, or an XML payload without it. Every path ends with the
    ''' SchemaChanged handler attached; the binary path attaches it before it returns early.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        ' False stops the base from building the schema itself. This constructor picks between the
        ' binary path and the XML path below.
        MyBase.New(info, context, false)
        ' True for a payload written in binary remoting format. On that path the tables and rows
        ' come back through the base constructor and the tables' own serialization constructors,
        ' so no schema text is read here.
        If (Me.IsBinarySerialized(info, context) = true) Then
            ' The tables were revived through their own serialization constructors, and those
            ' already call InitVars. So only the table and relation fields are re-pointed here,
            ' and initTable is False.
            Me.InitVars(false)
            ' Attached here as well, because the Return below skips the attachment at the end of
            ' the constructor.
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' Both XML paths need the stored schema text. A payload without an "XmlSchema" entry fails
        ' at this point.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' The branch follows the mode the sender recorded in the payload, not this instance's
        ' SchemaSerializationMode property.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' A scratch DataSet parses the schema, so each known table can be re-created as its
            ' typed class before any columns arrive.
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' Only structure is defined on the scratch set here: tables, columns, keys and
            ' relations. Rows are read later, straight into this instance, by
            ' GetSerializationData.
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' A table missing from the schema is skipped. After InitVars, its typed property then
            ' returns Nothing.
            If (Not (ds.Tables("ContainerSize")) Is Nothing) Then
                ' The typed table is added empty, under the same name, before the Merge. The Merge
                ' then fills this instance instead of adding a plain DataTable with that name.
                MyBase.Tables.Add(New ContainerSizeDataTable(ds.Tables("ContainerSize")))
            End If
            ' The same check-and-add repeats for the other four tables. The order of these Adds
            ' sets the order of the typed tables in the Tables collection.
            If (Not (ds.Tables("Customer")) Is Nothing) Then
                MyBase.Tables.Add(New CustomerDataTable(ds.Tables("Customer")))
            End If
            If (Not (ds.Tables("ServiceType")) Is Nothing) Then
                MyBase.Tables.Add(New ServiceTypeDataTable(ds.Tables("ServiceType")))
            End If
            If (Not (ds.Tables("SubLocation")) Is Nothing) Then
                MyBase.Tables.Add(New SubLocationDataTable(ds.Tables("SubLocation")))
            End If
            If (Not (ds.Tables("WeightClass")) Is Nothing) Then
                MyBase.Tables.Add(New WeightClassDataTable(ds.Tables("WeightClass")))
            End If
            ' Name, prefix, namespace, locale and case rules come from the sender's schema rather
            ' than the fixed values InitClass uses, so a set read this way can have a different
            ' DataSetName or Namespace than a new instance. Locale and CaseSensitive decide how
            ' strings compare, and both are set before any rows load.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            ' Copied before the Merge, so the structure and later rows are checked the way the
            ' sender's set was configured.
            Me.EnforceConstraints = ds.EnforceConstraints
            ' The scratch set holds only schema here, so the Merge brings over structure, not
            ' rows. MissingSchemaAction.Add copies the columns, keys and relation into the typed
            ' tables added above.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' The column objects now come from the Merge, not from InitClass, so every column and
            ' relation field is re-read.
            Me.InitVars
        Else
            ' With ExcludeSchema, the schema text is applied straight to this instance.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Rows are loaded only after the schema is in place; before that there would be no columns
        ' to hold them.
        Me.GetSerializationData(info, context)
        ' Attached only after setup. From here on, removing a table or relation refreshes the
        ' cached fields.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Returns the cached field without a lookup in Tables. Browsable False keeps it out of the
    ''' property grid. DesignerSerializationVisibility.Content tells the designer serializer to
    ''' write the table's contents rather than assign a new table.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ContainerSize() As ContainerSizeDataTable
        Get
            Return Me.tableContainerSize
        End Get
    End Property
    
    ''' <summary>
    ''' Returns the cached Customer table. Through it callers reach FindByCustomerID and the typed
    ''' rows, whose SubLocationRow property follows the relation.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Customer() As CustomerDataTable
        Get
            Return Me.tableCustomer
        End Get
    End Property
    
    ''' <summary>
    ''' Returns the cached ServiceType table. Each of its rows pairs a description with the required
    ''' IsBillable flag.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ServiceType() As ServiceTypeDataTable
        Get
            Return Me.tableServiceType
        End Get
    End Property
    
    ''' <summary>
    ''' Returns the cached SubLocation table. Its rows reach their customers through
    ''' SubLocationRow.GetCustomerRows.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SubLocation() As SubLocationDataTable
        Get
            Return Me.tableSubLocation
        End Get
    End Property
    
    ''' <summary>
    ''' Returns the cached WeightClass table, which holds only an ID and a description per row.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property WeightClass() As WeightClassDataTable
        Get
            Return Me.tableWeightClass
        End Get
    End Property
    
    ''' <summary>
    ''' Overrides the base property with a field of this class that defaults to IncludeSchema. The
    ''' value in effect when the set is serialized is recorded in the payload. The receiving side
    ''' reads it to choose a branch in the deserializing constructor or in ReadXmlSerializable.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    ''' <summary>
    ''' Shadows the base property only to hide it from designer serialization. It returns the same
    ''' collection object, so adding or removing through it still raises the CollectionChanged
    ''' events that SchemaChanged listens to.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    ''' <summary>
    ''' Like Tables, this returns the base Relations collection, hidden from designer serialization.
    ''' Removing the relation through it clears the cached relation field by way of SchemaChanged.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    ''' <summary>
    ''' Lets the base DataSet build this class's fixed schema on an existing instance. It runs
    ''' InitClass between BeginInit and EndInit, as the public constructor does, but attaches no
    ''' SchemaChanged handler. InitClass throws if tables with the same names are already present.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' Returns a copy of this set's structure, with no rows.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        ' The base Clone creates the copy as a LookupsData. InitVars then binds the clone's cached
        ' fields to its own tables and relation, found by name, and refreshes each table's column
        ' fields.
        Dim cln As LookupsData = CType(MyBase.Clone,LookupsData)
        cln.InitVars
        ' The mode is kept in a field of this class, so it is copied explicitly to make the clone
        ' serialize the same way.
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Design-time serializers consult this method. False keeps them from writing out the Tables
    ''' collection, which the constructor builds anyway.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Keeps the Relations collection out of design-time serialization as well; InitClass recreates
    ''' the relation.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Reads the set from XML when it is deserialized through IXmlSerializable, for example by
    ''' XmlSerializer. The mode recorded in the incoming XML decides whether the tables are rebuilt
    ''' from an inline schema or the XML is read straight into the tables that already exist.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset empties the table and relation collections, so the typed tables can be
            ' re-added under the same names. Adding a second table named ContainerSize while the
            ' first is present would throw.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' Reads schema and rows together into the scratch set.
            ds.ReadXml(reader)
            ' A table the incoming XML does not describe is skipped, and its typed property ends
            ' up Nothing.
            If (Not (ds.Tables("ContainerSize")) Is Nothing) Then
                MyBase.Tables.Add(New ContainerSizeDataTable(ds.Tables("ContainerSize")))
            End If
            If (Not (ds.Tables("Customer")) Is Nothing) Then
                MyBase.Tables.Add(New CustomerDataTable(ds.Tables("Customer")))
            End If
            If (Not (ds.Tables("ServiceType")) Is Nothing) Then
                MyBase.Tables.Add(New ServiceTypeDataTable(ds.Tables("ServiceType")))
            End If
            If (Not (ds.Tables("SubLocation")) Is Nothing) Then
                MyBase.Tables.Add(New SubLocationDataTable(ds.Tables("SubLocation")))
            End If
            If (Not (ds.Tables("WeightClass")) Is Nothing) Then
                MyBase.Tables.Add(New WeightClassDataTable(ds.Tables("WeightClass")))
            End If
            ' As in the deserializing constructor, the set-level settings come from the incoming
            ' XML. After this call, DataSetName, Namespace, Locale and CaseSensitive may differ
            ' from the fixed values that InitClass sets.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            ' Copied before the Merge, so the incoming rows are checked under the sender's
            ' setting.
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Here the scratch set also holds rows, so the Merge copies both structure and data
            ' into the typed tables.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' The Merge created new column objects, so every cached field is re-read.
            Me.InitVars
        Else
            ' Reads into the tables built at construction; their names must match the incoming
            ' elements.
            Me.ReadXml(reader)
            ' ReadXml can change the collections, so the cached fields are re-read afterwards.
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Supplies the schema that XML serialization publishes for this set. It writes the schema of
    ''' this instance as it stands now, so a set whose tables or relation were removed gives a
    ''' smaller schema.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        ' Round-trips the schema through memory so it can be returned as an XmlSchema object.
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        ' Passing Nothing for the encoding makes the writer use UTF-8.
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinds to the start; otherwise the reader would begin after the written schema and find
        ' nothing.
        stream.Position = 0
        ' XmlSchema.Read with a Nothing handler throws on schema errors instead of reporting them
        ' through a callback.
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Full refresh of the table fields, the relation field and the column fields of each table
    ''' present. SchemaChanged, Clone, ReadXmlSerializable and the XML deserialization path all call
    ''' this form.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' The CType throws if a table named ContainerSize exists but is not a
        ' ContainerSizeDataTable, such as a plain DataTable added under that name.
        Me.tableContainerSize = CType(MyBase.Tables("ContainerSize"),ContainerSizeDataTable)
        ' initTable False skips the per-table column refresh for tables that already ran it
        ' themselves.
        If (initTable = true) Then
            If (Not (Me.tableContainerSize) Is Nothing) Then
                Me.tableContainerSize.InitVars
            End If
        End If
        Me.tableCustomer = CType(MyBase.Tables("Customer"),CustomerDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCustomer) Is Nothing) Then
                Me.tableCustomer.InitVars
            End If
        End If
        ' Each table is handled on its own. A missing ServiceType table leaves its field Nothing,
        ' and the lookups for SubLocation and WeightClass still run.
        Me.tableServiceType = CType(MyBase.Tables("ServiceType"),ServiceTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableServiceType) Is Nothing) Then
                Me.tableServiceType.InitVars
            End If
        End If
        Me.tableSubLocation = CType(MyBase.Tables("SubLocation"),SubLocationDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSubLocation) Is Nothing) Then
                Me.tableSubLocation.InitVars
            End If
        End If
        Me.tableWeightClass = CType(MyBase.Tables("WeightClass"),WeightClassDataTable)
        If (initTable = true) Then
            If (Not (Me.tableWeightClass) Is Nothing) Then
                Me.tableWeightClass.InitVars
            End If
        End If
        ' Looked up by name. Renaming the relation in InitClass needs the same change here, in
        ' CustomerRow.SubLocationRow and in SubLocationRow.GetCustomerRows.
        Me.relationFK__Customer__Custom__1920BF5C = Me.Relations("FK__Customer__Custom__1920BF5C")
    End Sub
    
    ''' <summary>
    ''' Creates the whole fixed schema and assigns every cached field directly, in this order:
    ''' set-level settings, the five tables, then the relation. Both the public constructor and
    ''' InitializeDerivedDataSet rely on it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        ' Matches the XmlRoot name on the class, so the root element WriteXml writes and the one
        ' XML serialization expects have the same name.
        Me.DataSetName = "LookupsData"
        Me.Prefix = ""
        ' This namespace is also the fixed "namespace" attribute in every GetTypedTableSchema and
        ' the element namespace in GetTypedDataSetSchema. Changing it changes the XML the set
        ' reads and writes.
        Me.Namespace = "http://tempuri.org/LookupsData.xsd"
        ' With constraints on, a row is rejected when it is added or edited if it has a duplicate
        ' key, a null required field or an over-long text.
        Me.EnforceConstraints = true
        ' Each run of InitClass resets the mode to IncludeSchema, overwriting any value set
        ' earlier on the instance.
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' Each table constructor runs that table's own InitClass, so its columns, primary key and
        ' column rules exist before the table joins the set.
        Me.tableContainerSize = New ContainerSizeDataTable()
        ' Adding a table whose name is already in the collection throws, so InitClass can run only
        ' on a set that holds none of these five names yet.
        MyBase.Tables.Add(Me.tableContainerSize)
        Me.tableCustomer = New CustomerDataTable()
        MyBase.Tables.Add(Me.tableCustomer)
        Me.tableServiceType = New ServiceTypeDataTable()
        MyBase.Tables.Add(Me.tableServiceType)
        Me.tableSubLocation = New SubLocationDataTable()
        MyBase.Tables.Add(Me.tableSubLocation)
        Me.tableWeightClass = New WeightClassDataTable()
        MyBase.Tables.Add(Me.tableWeightClass)
        ' False creates only the navigation link, with no foreign key constraint. A customer may
        ' therefore hold a CustomerSubLocationID that matches no SubLocation row, and deleting a
        ' SubLocation leaves its customers in place. Both tables must exist before this line,
        ' since the relation takes a column from each.
        Me.relationFK__Customer__Custom__1920BF5C = New Global.System.Data.DataRelation("FK__Customer__Custom__1920BF5C", New Global.System.Data.DataColumn() {Me.tableSubLocation.SubLocationIDColumn}, New Global.System.Data.DataColumn() {Me.tableCustomer.CustomerSubLocationIDColumn}, false)
        ' Adding the relation also registers it in SubLocation's ChildRelations and Customer's
        ' ParentRelations. CustomerRow.SubLocationRow and SubLocationRow.GetCustomerRows look it
        ' up there by name.
        Me.Relations.Add(Me.relationFK__Customer__Custom__1920BF5C)
    End Sub
    
    ''' <summary>
    ''' The designer's serializer finds this private method by its name pattern, ShouldSerialize
    ''' followed by a property name. False keeps the ContainerSize property out of design-time
    ''' serialization.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeContainerSize() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' The same rule for the Customer property: design-time serialization never writes it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCustomer() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' The same rule for the ServiceType property.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeServiceType() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' The same rule for the SubLocation property.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSubLocation() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' The same rule for the WeightClass property.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeWeightClass() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Handles CollectionChanged for both the Tables and the Relations collections. The sender is
    ''' whichever collection changed, and the handler does not use it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        ' Only removals are handled. InitVars then sets the field of a removed table or relation
        ' to Nothing, so the typed property stops returning a detached object. A table added later
        ' by name is picked up only at the next InitVars.
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            ' The full InitVars runs even when only the relation was removed, so every table's
            ' column fields are re-read too.
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Named in the XmlSchemaProvider attribute on the class, so XmlSerializer and schema export
    ''' call it for the LookupsData type. It adds this set's complete schema to xs and returns a
    ''' complex type whose content is any element in the set's namespace.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A new instance supplies the schema and the namespace, so every call builds all five
        ' tables through the public constructor.
        Dim ds As LookupsData = New LookupsData()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        ' The content is any element in the set's own namespace, which the schema added to xs
        ' above describes.
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        ' The returned type carries only the wildcard sequence; the element structure lives in the
        ' schema added to xs.
        type.Particle = sequence
        Return type
    End Function
    
    ''' <summary>
    ''' Handlers receive the typed row and the DataRowAction instead of the untyped event arguments.
    ''' </summary>
    Public Delegate Sub ContainerSizeRowChangeEventHandler(ByVal sender As Object, ByVal e As ContainerSizeRowChangeEvent)
    
    ''' <summary>
    ''' Handler type for the Customer table's four typed events; the argument carries the
    ''' CustomerRow and the DataRowAction.
    ''' </summary>
    Public Delegate Sub CustomerRowChangeEventHandler(ByVal sender As Object, ByVal e As CustomerRowChangeEvent)
    
    ''' <summary>
    ''' Handler type for the ServiceType events, with a ServiceTypeRow in the argument.
    ''' </summary>
    Public Delegate Sub ServiceTypeRowChangeEventHandler(ByVal sender As Object, ByVal e As ServiceTypeRowChangeEvent)
    
    ''' <summary>
    ''' Handler type for the SubLocation events, with a SubLocationRow in the argument.
    ''' </summary>
    Public Delegate Sub SubLocationRowChangeEventHandler(ByVal sender As Object, ByVal e As SubLocationRowChangeEvent)
    
    ''' <summary>
    ''' Handler type for the WeightClass events, with a WeightClassRow in the argument.
    ''' </summary>
    Public Delegate Sub WeightClassRowChangeEventHandler(ByVal sender As Object, ByVal e As WeightClassRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class ContainerSizeDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Column objects bound by InitClass or InitVars. ContainerSizeRow reads and writes through
        ''' them, so InitVars must run after the column collection changes to keep them pointing at
        ''' this table's own columns.
        ''' </summary>
        Private columnContainerSizeID As Global.System.Data.DataColumn
        
        Private columnContinerSizeDesc As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Builds a standalone table with its name, columns, primary key and rules, with BeginInit
        ''' and EndInit around the setup. LookupsData.InitClass uses this constructor to create the
        ''' set's table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ContainerSize"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Creates an empty table with no columns that copies another table's name and settings.
        ''' LookupsData's deserialization paths call it with a table from a scratch set and then
        ''' fill it through Merge.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            ' table.DataSet is read below without a check, so the source table must belong to a
            ' DataSet, as the scratch tables in LookupsData do.
            Me.TableName = table.TableName
            ' Copied only when different from the source's set. Otherwise the setting is left
            ' alone, so the table follows the set it joins.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by name. For example, two separate CultureInfo objects for
            ' "en-US" count as equal.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            ' A DataTable's Namespace falls back to its DataSet's namespace when not set. This
            ' therefore copies only a namespace the source table set for itself, and leaves an
            ' inherited one to come from the set this table joins.
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied without any comparison. MinimumCapacity only
            ' presizes row storage and limits nothing.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The base restores the columns and rows; InitVars then binds the column fields to
            ' them.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Returns the cached ID column, which is Nothing if InitVars found no column of that name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContainerSizeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContainerSizeID
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the cached column named ContinerSizeDesc. InitVars looks it up by that exact
        ''' text, and the same text is the element name in this table's XML.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContinerSizeDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContinerSizeDesc
            End Get
        End Property
        
        ''' <summary>
        ''' Counts every row in Rows, including rows marked Deleted that wait for AcceptChanges. For
        ''' example, after one of three rows is deleted, Count stays 3 until the changes are
        ''' accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the row at that position cast to ContainerSizeRow; an index outside 0 to Count -
        ''' 1 throws. The cast holds because NewRowFromBuilder makes every row of this table a
        ''' ContainerSizeRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ContainerSizeRow
            Get
                Return CType(Me.Rows(index),ContainerSizeRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Raised by the OnRowChanging override below, after the untyped RowChanging handlers have
        ''' run. The other three typed events follow the same pattern with their matching overrides.
        ''' </summary>
        Public Event ContainerSizeRowChanging As ContainerSizeRowChangeEventHandler
        
        Public Event ContainerSizeRowChanged As ContainerSizeRowChangeEventHandler
        
        Public Event ContainerSizeRowDeleting As ContainerSizeRowChangeEventHandler
        
        Public Event ContainerSizeRowDeleted As ContainerSizeRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row made by NewContainerSizeRow and filled in by the caller. A row that already
        ''' belongs to a table, this one included, is refused with an exception. The add checks the
        ''' primary key and the column rules.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddContainerSizeRow(ByVal row As ContainerSizeRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Creates, fills and adds a row in one call and returns it with its new ID. For example,
        ''' on a new table where NewRow has not been called yet, AddContainerSizeRow("20 ft")
        ''' returns a row whose ContainerSizeID is 0, and the next call gives 1.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddContainerSizeRow(ByVal ContinerSizeDesc As String) As ContainerSizeRow
            Dim rowContainerSizeRow As ContainerSizeRow = CType(Me.NewRow,ContainerSizeRow)
            ' Nothing in the first slot leaves the ID to AutoIncrement. The remaining values
            ' follow column order. A null or over-long description throws, and no row is added.
            Dim columnValuesArray() As Object = New Object() {Nothing, ContinerSizeDesc}
            rowContainerSizeRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowContainerSizeRow)
            Return rowContainerSizeRow
        End Function
        
        ''' <summary>
        ''' Searches by the primary key and returns Nothing when no row has that ID. For example,
        ''' FindByContainerSizeID(5) on a table holding IDs 0 to 2 returns Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByContainerSizeID(ByVal ContainerSizeID As Integer) As ContainerSizeRow
            Return CType(Me.Rows.Find(New Object() {ContainerSizeID}),ContainerSizeRow)
        End Function
        
        ''' <summary>
        ''' Lets For Each walk the table directly. Items come out as Object and include rows marked
        ''' Deleted, whose current values throw when read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' Returns a copy of the structure with no rows. InitVars then binds the clone's column
        ''' fields to the clone's own columns by name, so its typed accessors do not use this
        ''' table's columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ContainerSizeDataTable = CType(MyBase.Clone,ContainerSizeDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' DataTable's Clone and Copy call this to create a new table of the same class, so the
        ''' copies are ContainerSizeDataTable and hand out ContainerSizeRow objects.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ContainerSizeDataTable()
        End Function
        
        ''' <summary>
        ''' Re-reads the column fields by name after the columns were created somewhere else, by
        ''' Merge, Clone or deserialization. An absent name sets its field to Nothing without error,
        ''' and any typed row property that uses that field then fails.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnContainerSizeID = MyBase.Columns("ContainerSizeID")
            Me.columnContinerSizeDesc = MyBase.Columns("ContinerSizeDesc")
        End Sub
        
        ''' <summary>
        ''' Defines the two columns, the primary key and the column rules. The order of the
        ''' Columns.Add calls fixes the ItemArray order that AddContainerSizeRow relies on: ID
        ''' first, description second.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' MappingType.Element writes each value as a child element of the row in WriteXml
            ' output, not as an attribute.
            Me.columnContainerSizeID = New Global.System.Data.DataColumn("ContainerSizeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContainerSizeID)
            Me.columnContinerSizeDesc = New Global.System.Data.DataColumn("ContinerSizeDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContinerSizeDesc)
            ' True makes this constraint the primary key, which FindByContainerSizeID depends on.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnContainerSizeID}, true))
            ' With the default seed 0 and step 1, the first three rows added get IDs 0, 1 and 2.
            Me.columnContainerSizeID.AutoIncrement = true
            Me.columnContainerSizeID.AllowDBNull = false
            ' The ID comes from AutoIncrement or from loaded data, not from callers editing the
            ' row.
            Me.columnContainerSizeID.ReadOnly = true
            Me.columnContainerSizeID.Unique = true
            ' A row whose description is still null cannot be added.
            Me.columnContinerSizeDesc.AllowDBNull = false
            ' Text over 100 characters is rejected: a 101-character description throws when
            ' assigned.
            Me.columnContinerSizeDesc.MaxLength = 100
        End Sub
        
        ''' <summary>
        ''' Returns a detached row with the next AutoIncrement ID already filled in and the
        ''' description null. The ID is used up even if the row is never added: if the row from a
        ''' first call is discarded, the next row added gets ID 1, not 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewContainerSizeRow() As ContainerSizeRow
            Return CType(Me.NewRow,ContainerSizeRow)
        End Function
        
        ''' <summary>
        ''' DataTable calls this for every new row it makes, whether through NewRow, Merge or
        ''' loading. All rows in this table are therefore ContainerSizeRow objects, which the typed
        ''' casts throughout rely on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ContainerSizeRow(builder)
        End Function
        
        ''' <summary>
        ''' DataTable uses this type when it creates row arrays for this table, so such arrays can
        ''' be cast to ContainerSizeRow().
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ContainerSizeRow)
        End Function
        
        ''' <summary>
        ''' The typed event receives e.Row cast to ContainerSizeRow and e.Action unchanged, for
        ''' example Add after an insert.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base raises the untyped RowChanged first, so its handlers run before the typed
            ' event.
            MyBase.OnRowChanged(e)
            RaiseEvent ContainerSizeRowChanged(Me, New ContainerSizeRowChangeEvent(CType(e.Row,ContainerSizeRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Runs before a change takes effect. If a ContainerSizeRowChanging handler throws, the
        ''' exception leaves the add or edit before it completes and the change is stopped.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ContainerSizeRowChanging(Me, New ContainerSizeRowChangeEvent(CType(e.Row,ContainerSizeRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Fires once the deletion is done. Handlers that need the row's values should read them in
        ''' ContainerSizeRowDeleting, while the row is still intact.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ContainerSizeRowDeleted(Me, New ContainerSizeRowChangeEvent(CType(e.Row,ContainerSizeRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Fires before a deletion, while the row's values can still be read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ContainerSizeRowDeleting(Me, New ContainerSizeRowChangeEvent(CType(e.Row,ContainerSizeRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Takes the row out of the table at once and leaves no Deleted row behind for change
        ''' tracking. The row's own Delete, by contrast, marks it Deleted and keeps it until changes
        ''' are accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveContainerSizeRow(ByVal row As ContainerSizeRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Named in the table's XmlSchemaProvider attribute, so XmlSerializer calls it when a
        ''' ContainerSizeDataTable appears on its own in serialized data. The returned type allows
        ''' an optional inline schema followed by one diffgram, and it carries two fixed attributes
        ''' naming the set's namespace and the table class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' Because a whole LookupsData is built here, asking for one table's schema adds the
            ' schema of all five tables and the relation to xs.
            Dim ds As LookupsData = New LookupsData()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The first wildcard admits zero or more elements from the XML Schema namespace, which
            ' is where an inline schema for the table appears.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue stands for an unbounded number of occurrences.
            any1.MaxOccurs = Decimal.MaxValue
            ' Lax checks an element against a schema only when xs holds one for it, and lets it
            ' through unchecked otherwise.
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' The second wildcard is the diffgram element, which carries the table's rows together
            ' with their change state.
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MaxOccurs keeps its default of 1, so exactly one diffgram element is expected.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' Ties the table's XML to the namespace fixed in LookupsData.InitClass.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            ' Must equal the class name; renaming ContainerSizeDataTable means changing this text
            ' too.
            attribute2.FixedValue = "ContainerSizeDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class CustomerDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Column fields for the four Customer columns, bound by InitClass or InitVars. CustomerRow
        ''' reads and writes through them, and LookupsData takes CustomerSubLocationID from here
        ''' when it builds the relation.
        ''' </summary>
        Private columnCustomerID As Global.System.Data.DataColumn
        
        Private columnCustomerName As Global.System.Data.DataColumn
        
        Private columnCustomerTypeID As Global.System.Data.DataColumn
        
        Private columnCustomerSubLocationID As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Builds a standalone Customer table with its four columns and its primary key. No
        ''' relation exists until the table is added to a LookupsData.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Customer"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            ' Copies only the name, settings and capacity; the columns come from the owning set's
            ' Merge. The source must belong to a DataSet.
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Returns the cached primary key column. FindByCustomerID searches the key itself, not
        ''' this field.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustomerIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustomerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerName
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the cached CustomerTypeID column, an Integer that every row must have.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustomerTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerTypeID
            End Get
        End Property
        
        ''' <summary>
        ''' The relation in LookupsData.InitClass takes its child column from this property, so the
        ''' property must already be bound when the relation is created; the table's own InitClass
        ''' makes sure of that.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustomerSubLocationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerSubLocationID
            End Get
        End Property
        
        ''' <summary>
        ''' Counts all rows in Rows, including Deleted ones until the changes are accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the row at the given position as a CustomerRow; positions run from 0 to Count -
        ''' 1.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As CustomerRow
            Get
                Return CType(Me.Rows(index),CustomerRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed counterparts of the base row events, raised from the OnRow overrides below with
        ''' the row cast to CustomerRow.
        ''' </summary>
        Public Event CustomerRowChanging As CustomerRowChangeEventHandler
        
        Public Event CustomerRowChanged As CustomerRowChangeEventHandler
        
        Public Event CustomerRowDeleting As CustomerRowChangeEventHandler
        
        Public Event CustomerRowDeleted As CustomerRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row built by NewCustomerRow. All four columns reject nulls, so the caller must
        ''' set the name, the type ID and the sub-location ID first, or the add throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCustomerRow(ByVal row As CustomerRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Example: given a SubLocation row whose SubLocationID is 3, AddCustomerRow("Harbor
        ''' office", 2, thatRow) stores CustomerTypeID 2 and CustomerSubLocationID 3 and gives the
        ''' row the next CustomerID. The new row then appears in thatRow.GetCustomerRows().
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCustomerRow(ByVal CustomerName As String, ByVal CustomerTypeID As Integer, ByVal parentSubLocationRowByFK__Customer__Custom__1920BF5C As SubLocationRow) As CustomerRow
            Dim rowCustomerRow As CustomerRow = CType(Me.NewRow,CustomerRow)
            ' Index 0 of the parent is its first column, SubLocationID, which becomes
            ' CustomerSubLocationID. A Nothing parent throws here. CustomerTypeID is stored as
            ' given, because no table in this set holds customer types.
            Dim columnValuesArray() As Object = New Object() {Nothing, CustomerName, CustomerTypeID, parentSubLocationRowByFK__Customer__Custom__1920BF5C(0)}
            rowCustomerRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCustomerRow)
            Return rowCustomerRow
        End Function
        
        ''' <summary>
        ''' Returns Nothing when no customer has that ID; the lookup uses the primary key set in
        ''' InitClass.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByCustomerID(ByVal CustomerID As Integer) As CustomerRow
            Return CType(Me.Rows.Find(New Object() {CustomerID}),CustomerRow)
        End Function
        
        ''' <summary>
        ''' Enumerates all rows as Object, including Deleted ones.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' A copy of the structure, whose four column fields InitVars binds to the clone's own
        ''' columns. A cloned table standing outside a set has no relation to SubLocation.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CustomerDataTable = CType(MyBase.Clone,CustomerDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Lets Clone and Copy produce CustomerDataTable instances whose rows are CustomerRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CustomerDataTable()
        End Function
        
        ''' <summary>
        ''' Re-binds all four column fields by name; a missing name leaves its field Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCustomerID = MyBase.Columns("CustomerID")
            Me.columnCustomerName = MyBase.Columns("CustomerName")
            Me.columnCustomerTypeID = MyBase.Columns("CustomerTypeID")
            Me.columnCustomerSubLocationID = MyBase.Columns("CustomerSubLocationID")
        End Sub
        
        ''' <summary>
        ''' Defines the four columns, the primary key, and the null and length rules.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' Column order fixes the ItemArray order used by AddCustomerRow: ID, name, type ID,
            ' sub-location ID.
            Me.columnCustomerID = New Global.System.Data.DataColumn("CustomerID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerID)
            Me.columnCustomerName = New Global.System.Data.DataColumn("CustomerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerName)
            Me.columnCustomerTypeID = New Global.System.Data.DataColumn("CustomerTypeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerTypeID)
            ' This column object is what LookupsData.InitClass later passes to the relation as its
            ' child column.
            Me.columnCustomerSubLocationID = New Global.System.Data.DataColumn("CustomerSubLocationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerSubLocationID)
            ' Primary key on CustomerID; FindByCustomerID depends on it.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnCustomerID}, true))
            ' Same numbering as the other tables: with seed 0 and step 1, IDs run 0, 1, 2 and so
            ' on.
            Me.columnCustomerID.AutoIncrement = true
            Me.columnCustomerID.AllowDBNull = false
            Me.columnCustomerID.ReadOnly = true
            Me.columnCustomerID.Unique = true
            Me.columnCustomerName.AllowDBNull = false
            ' A customer name over 100 characters is rejected.
            Me.columnCustomerName.MaxLength = 100
            ' Every customer must carry a type ID and a sub-location ID. The sub-location ID need
            ' not match any SubLocation row, because the relation has no constraint.
            Me.columnCustomerTypeID.AllowDBNull = false
            Me.columnCustomerSubLocationID.AllowDBNull = false
        End Sub
        
        ''' <summary>
        ''' Returns a detached row with CustomerID already assigned and the other three fields null.
        ''' All three must be set before AddCustomerRow(row), because none of them allows nulls.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCustomerRow() As CustomerRow
            Return CType(Me.NewRow,CustomerRow)
        End Function
        
        ''' <summary>
        ''' Makes every row created for this table a CustomerRow, whether it comes from NewRow,
        ''' Merge or loading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CustomerRow(builder)
        End Function
        
        ''' <summary>
        ''' Lets DataTable create arrays of CustomerRow, which is what makes the cast in
        ''' SubLocationRow.GetCustomerRows valid.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CustomerRow)
        End Function
        
        ''' <summary>
        ''' Raises CustomerRowChanged after the base event with the same action, for example Add for
        ''' an insert or Change for an edit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent CustomerRowChanged(Me, New CustomerRowChangeEvent(CType(e.Row,CustomerRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Runs before the change takes effect; an exception thrown by a CustomerRowChanging
        ''' handler stops the change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CustomerRowChanging(Me, New CustomerRowChangeEvent(CType(e.Row,CustomerRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Raises CustomerRowDeleted once the deletion is done. Handlers that need the row's values
        ''' should read them in CustomerRowDeleting.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent CustomerRowDeleted(Me, New CustomerRowChangeEvent(CType(e.Row,CustomerRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Raises CustomerRowDeleting while the row's values can still be read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent CustomerRowDeleting(Me, New CustomerRowChangeEvent(CType(e.Row,CustomerRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Removes the row from the table at once and leaves no Deleted row to track. The relation
        ''' has no constraint, so the SubLocation row this customer pointed at is not affected.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCustomerRow(ByVal row As CustomerRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Same schema shape as ContainerSizeDataTable.GetTypedTableSchema; only the fixed
        ''' tableTypeName text differs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As LookupsData = New LookupsData()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            ' Must equal the class name; renaming CustomerDataTable means changing this text.
            attribute2.FixedValue = "CustomerDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class ServiceTypeDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Bound by InitClass or InitVars; ServiceTypeRow reads and writes through these column
        ''' fields.
        ''' </summary>
        Private columnServiceTypeID As Global.System.Data.DataColumn
        
        Private columnServiceTypeDesc As Global.System.Data.DataColumn
        
        Private columnIsBillable As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Builds a standalone ServiceType table with its three columns and its primary key.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ServiceType"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            ' Copies only the name, settings and capacity; the columns come from the owning set's
            ' Merge. The source must belong to a DataSet.
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Returns the cached primary key column, which AutoIncrement fills.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ServiceTypeIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnServiceTypeID
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the cached description column, whose values are limited to 100 characters.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ServiceTypeDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnServiceTypeDesc
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the cached Boolean IsBillable column, which rejects nulls.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsBillableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsBillable
            End Get
        End Property
        
        ''' <summary>
        ''' Like Rows.Count, this includes Deleted rows until the changes are accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the row at that position as a ServiceTypeRow; positions run from 0 to Count - 1.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ServiceTypeRow
            Get
                Return CType(Me.Rows(index),ServiceTypeRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed counterparts of the base row events, raised from the overrides further down.
        ''' </summary>
        Public Event ServiceTypeRowChanging As ServiceTypeRowChangeEventHandler
        
        Public Event ServiceTypeRowChanged As ServiceTypeRowChangeEventHandler
        
        Public Event ServiceTypeRowDeleting As ServiceTypeRowChangeEventHandler
        
        Public Event ServiceTypeRowDeleted As ServiceTypeRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a prepared row. The caller must have set the row's IsBillable, because a new row
        ''' starts with it null.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddServiceTypeRow(ByVal row As ServiceTypeRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Example: on a new table with no earlier NewRow calls, AddServiceTypeRow("Storage",
        ''' False) returns a row with ServiceTypeID 0 and IsBillable False, and a second call gets
        ''' ServiceTypeID 1.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddServiceTypeRow(ByVal ServiceTypeDesc As String, ByVal IsBillable As Boolean) As ServiceTypeRow
            Dim rowServiceTypeRow As ServiceTypeRow = CType(Me.NewRow,ServiceTypeRow)
            ' IsBillable is a Boolean parameter, so False is stored as a value, never left null.
            Dim columnValuesArray() As Object = New Object() {Nothing, ServiceTypeDesc, IsBillable}
            rowServiceTypeRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowServiceTypeRow)
            Return rowServiceTypeRow
        End Function
        
        ''' <summary>
        ''' Returns Nothing when no service type has that ID.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByServiceTypeID(ByVal ServiceTypeID As Integer) As ServiceTypeRow
            Return CType(Me.Rows.Find(New Object() {ServiceTypeID}),ServiceTypeRow)
        End Function
        
        ''' <summary>
        ''' For Each support over all rows, including Deleted ones.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' A copy of the structure, with its column fields re-bound to the clone's own columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ServiceTypeDataTable = CType(MyBase.Clone,ServiceTypeDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Lets Clone and Copy create a ServiceTypeDataTable whose rows are ServiceTypeRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ServiceTypeDataTable()
        End Function
        
        ''' <summary>
        ''' Re-binds the three column fields by name and leaves Nothing for any name that is absent.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnServiceTypeID = MyBase.Columns("ServiceTypeID")
            Me.columnServiceTypeDesc = MyBase.Columns("ServiceTypeDesc")
            Me.columnIsBillable = MyBase.Columns("IsBillable")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' Column order fixes the ItemArray order used by AddServiceTypeRow: ID, description,
            ' billable flag.
            Me.columnServiceTypeID = New Global.System.Data.DataColumn("ServiceTypeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServiceTypeID)
            Me.columnServiceTypeDesc = New Global.System.Data.DataColumn("ServiceTypeDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServiceTypeDesc)
            ' Values stored in this column must convert to Boolean; a value that cannot be
            ' converted throws when it is assigned.
            Me.columnIsBillable = New Global.System.Data.DataColumn("IsBillable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsBillable)
            ' Primary key on ServiceTypeID; FindByServiceTypeID depends on it.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnServiceTypeID}, true))
            Me.columnServiceTypeID.AutoIncrement = true
            Me.columnServiceTypeID.AllowDBNull = false
            Me.columnServiceTypeID.ReadOnly = true
            Me.columnServiceTypeID.Unique = true
            Me.columnServiceTypeDesc.AllowDBNull = false
            ' Descriptions over 100 characters are rejected.
            Me.columnServiceTypeDesc.MaxLength = 100
            ' Every service type must say billable or not. With no default, a row without the flag
            ' cannot be added.
            Me.columnIsBillable.AllowDBNull = false
        End Sub
        
        ''' <summary>
        ''' Returns a detached row with ServiceTypeID assigned while the description and IsBillable
        ''' start null. Reading IsBillable before it is set throws, because the getter cannot
        ''' convert DBNull to Boolean.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewServiceTypeRow() As ServiceTypeRow
            Return CType(Me.NewRow,ServiceTypeRow)
        End Function
        
        ''' <summary>
        ''' Every row this table creates is a ServiceTypeRow, which the casts in Item and in the
        ''' event overrides depend on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ServiceTypeRow(builder)
        End Function
        
        ''' <summary>
        ''' Lets DataTable build arrays typed as ServiceTypeRow().
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ServiceTypeRow)
        End Function
        
        ''' <summary>
        ''' Passes e.Action through unchanged, for example Change after an edit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ServiceTypeRowChanged(Me, New ServiceTypeRowChangeEvent(CType(e.Row,ServiceTypeRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' If a ServiceTypeRowChanging handler throws, the change is stopped before it takes
        ''' effect.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ServiceTypeRowChanging(Me, New ServiceTypeRowChangeEvent(CType(e.Row,ServiceTypeRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Fires after the deletion; row values are best read in ServiceTypeRowDeleting.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ServiceTypeRowDeleted(Me, New ServiceTypeRowChangeEvent(CType(e.Row,ServiceTypeRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Fires before the deletion, while the row can still be read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ServiceTypeRowDeleting(Me, New ServiceTypeRowChangeEvent(CType(e.Row,ServiceTypeRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Removes the row at once; unlike the row's Delete, this leaves nothing for change
        ''' tracking.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveServiceTypeRow(ByVal row As ServiceTypeRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Same schema shape as the other tables' GetTypedTableSchema; only the tableTypeName text
        ''' differs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As LookupsData = New LookupsData()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            ' Must equal the class name; renaming ServiceTypeDataTable means changing this text.
            attribute2.FixedValue = "ServiceTypeDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class SubLocationDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Bound by InitClass or InitVars. columnSubLocationID is also the parent column of the
        ''' relation to Customer.
        ''' </summary>
        Private columnSubLocationID As Global.System.Data.DataColumn
        
        Private columnSubLocationDesc As Global.System.Data.DataColumn
        
        Private columnLocationID As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Builds a standalone SubLocation table; it becomes the parent of the relation only inside
        ''' a LookupsData.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "SubLocation"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            ' Copies only the name, settings and capacity; the columns come from the owning set's
            ' Merge. The source must belong to a DataSet.
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' LookupsData.InitClass reads this property to get the relation's parent column, so the
        ''' column must be bound before the relation is created.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SubLocationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubLocationID
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the cached description column, at most 100 characters per value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SubLocationDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubLocationDesc
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the cached LocationID column, an Integer that every row must have.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LocationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLocationID
            End Get
        End Property
        
        ''' <summary>
        ''' Counts every row in Rows, including Deleted ones until the changes are accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the row at that position as a SubLocationRow; positions run from 0 to Count - 1.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As SubLocationRow
            Get
                Return CType(Me.Rows(index),SubLocationRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed counterparts of the base row events, raised from the overrides below.
        ''' </summary>
        Public Event SubLocationRowChanging As SubLocationRowChangeEventHandler
        
        Public Event SubLocationRowChanged As SubLocationRowChangeEventHandler
        
        Public Event SubLocationRowDeleting As SubLocationRowChangeEventHandler
        
        Public Event SubLocationRowDeleted As SubLocationRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a prepared row. Its description and LocationID must be set first, because both
        ''' columns reject nulls.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddSubLocationRow(ByVal row As SubLocationRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Example: AddSubLocationRow("Bay 4", 7) stores LocationID 7 and receives the next
        ''' SubLocationID, say 3. Customers whose CustomerSubLocationID is 3 are then linked to it
        ''' through the relation.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddSubLocationRow(ByVal SubLocationDesc As String, ByVal LocationID As Integer) As SubLocationRow
            Dim rowSubLocationRow As SubLocationRow = CType(Me.NewRow,SubLocationRow)
            ' Nothing in the first slot leaves the ID to AutoIncrement.
            Dim columnValuesArray() As Object = New Object() {Nothing, SubLocationDesc, LocationID}
            rowSubLocationRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSubLocationRow)
            Return rowSubLocationRow
        End Function
        
        ''' <summary>
        ''' Returns Nothing when no row has that ID. For a customer c,
        ''' FindBySubLocationID(c.CustomerSubLocationID) returns the same row as c.SubLocationRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindBySubLocationID(ByVal SubLocationID As Integer) As SubLocationRow
            Return CType(Me.Rows.Find(New Object() {SubLocationID}),SubLocationRow)
        End Function
        
        ''' <summary>
        ''' For Each support over all rows, including Deleted ones.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' A copy of the structure, with its column fields re-bound to the clone's own columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SubLocationDataTable = CType(MyBase.Clone,SubLocationDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Lets Clone and Copy create a SubLocationDataTable whose rows are SubLocationRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SubLocationDataTable()
        End Function
        
        ''' <summary>
        ''' Re-binds the three column fields by name. LookupsData.InitVars calls it before it
        ''' re-reads the relation.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnSubLocationID = MyBase.Columns("SubLocationID")
            Me.columnSubLocationDesc = MyBase.Columns("SubLocationDesc")
            Me.columnLocationID = MyBase.Columns("LocationID")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' Column order fixes the ItemArray order used by AddSubLocationRow: ID, description,
            ' location ID.
            Me.columnSubLocationID = New Global.System.Data.DataColumn("SubLocationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubLocationID)
            Me.columnSubLocationDesc = New Global.System.Data.DataColumn("SubLocationDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubLocationDesc)
            Me.columnLocationID = New Global.System.Data.DataColumn("LocationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocationID)
            ' Primary key on SubLocationID. It is also the parent column of the relation to
            ' Customer.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnSubLocationID}, true))
            Me.columnSubLocationID.AutoIncrement = true
            Me.columnSubLocationID.AllowDBNull = false
            Me.columnSubLocationID.ReadOnly = true
            Me.columnSubLocationID.Unique = true
            Me.columnSubLocationDesc.AllowDBNull = false
            ' Descriptions over 100 characters are rejected.
            Me.columnSubLocationDesc.MaxLength = 100
            ' A location ID is required, but no table in this set holds locations, so any integer
            ' is accepted.
            Me.columnLocationID.AllowDBNull = false
        End Sub
        
        ''' <summary>
        ''' Returns a detached row with SubLocationID already assigned and the other two fields
        ''' null; both must be set before the row is added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewSubLocationRow() As SubLocationRow
            Return CType(Me.NewRow,SubLocationRow)
        End Function
        
        ''' <summary>
        ''' Every row this table creates is a SubLocationRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SubLocationRow(builder)
        End Function
        
        ''' <summary>
        ''' Lets DataTable build arrays typed as SubLocationRow().
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SubLocationRow)
        End Function
        
        ''' <summary>
        ''' Passes e.Action through, for example Add when a new sub-location is added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SubLocationRowChanged(Me, New SubLocationRowChangeEvent(CType(e.Row,SubLocationRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' If a SubLocationRowChanging handler throws, the change is stopped.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SubLocationRowChanging(Me, New SubLocationRowChangeEvent(CType(e.Row,SubLocationRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Fires after the deletion; row values should be read in SubLocationRowDeleting.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SubLocationRowDeleted(Me, New SubLocationRowChangeEvent(CType(e.Row,SubLocationRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Fires before the deletion, while the row's values, SubLocationID included, can still be
        ''' read, for example to look up its customers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SubLocationRowDeleting(Me, New SubLocationRowChangeEvent(CType(e.Row,SubLocationRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Removes the row at once. Its customers keep their CustomerSubLocationID, and their
        ''' SubLocationRow property then returns Nothing unless another row has that ID.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveSubLocationRow(ByVal row As SubLocationRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Same schema shape as the other tables; only tableTypeName differs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As LookupsData = New LookupsData()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            ' Must equal the class name; renaming SubLocationDataTable means changing this text.
            attribute2.FixedValue = "SubLocationDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class WeightClassDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Bound by InitClass or InitVars; WeightClassRow reads and writes through these column
        ''' fields.
        ''' </summary>
        Private columnWeightClassID As Global.System.Data.DataColumn
        
        Private columnWeightClassDesc As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Builds a standalone WeightClass table with its two columns and its primary key.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "WeightClass"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            ' Copies only the name, settings and capacity; the columns come from the owning set's
            ' Merge. The source must belong to a DataSet.
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Returns the cached primary key column, which AutoIncrement fills.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WeightClassIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWeightClassID
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the cached description column, at most 100 characters per value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WeightClassDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWeightClassDesc
            End Get
        End Property
        
        ''' <summary>
        ''' Counts all rows in Rows, including Deleted ones until the changes are accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the row at that position as a WeightClassRow; positions run from 0 to Count - 1.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As WeightClassRow
            Get
                Return CType(Me.Rows(index),WeightClassRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed counterparts of the base row events, raised from the overrides below.
        ''' </summary>
        Public Event WeightClassRowChanging As WeightClassRowChangeEventHandler
        
        Public Event WeightClassRowChanged As WeightClassRowChangeEventHandler
        
        Public Event WeightClassRowDeleting As WeightClassRowChangeEventHandler
        
        Public Event WeightClassRowDeleted As WeightClassRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a prepared row; its description must be set first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddWeightClassRow(ByVal row As WeightClassRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Example: if earlier NewRow calls have already handed out IDs 0 and 1,
        ''' AddWeightClassRow("Heavy") returns a row with WeightClassID 2.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddWeightClassRow(ByVal WeightClassDesc As String) As WeightClassRow
            Dim rowWeightClassRow As WeightClassRow = CType(Me.NewRow,WeightClassRow)
            ' Nothing in the first slot leaves the ID to AutoIncrement.
            Dim columnValuesArray() As Object = New Object() {Nothing, WeightClassDesc}
            rowWeightClassRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowWeightClassRow)
            Return rowWeightClassRow
        End Function
        
        ''' <summary>
        ''' Returns Nothing when no row has that ID.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByWeightClassID(ByVal WeightClassID As Integer) As WeightClassRow
            Return CType(Me.Rows.Find(New Object() {WeightClassID}),WeightClassRow)
        End Function
        
        ''' <summary>
        ''' For Each over all rows, including Deleted ones.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' A copy of the structure, with its column fields re-bound to the clone's own columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As WeightClassDataTable = CType(MyBase.Clone,WeightClassDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Lets Clone and Copy create a WeightClassDataTable whose rows are WeightClassRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New WeightClassDataTable()
        End Function
        
        ''' <summary>
        ''' Re-binds both column fields by name; an absent name leaves Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnWeightClassID = MyBase.Columns("WeightClassID")
            Me.columnWeightClassDesc = MyBase.Columns("WeightClassDesc")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' Column order fixes the ItemArray order used by AddWeightClassRow: ID first,
            ' description second.
            Me.columnWeightClassID = New Global.System.Data.DataColumn("WeightClassID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWeightClassID)
            Me.columnWeightClassDesc = New Global.System.Data.DataColumn("WeightClassDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWeightClassDesc)
            ' Primary key on WeightClassID; FindByWeightClassID depends on it.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnWeightClassID}, true))
            Me.columnWeightClassID.AutoIncrement = true
            Me.columnWeightClassID.AllowDBNull = false
            Me.columnWeightClassID.ReadOnly = true
            Me.columnWeightClassID.Unique = true
            Me.columnWeightClassDesc.AllowDBNull = false
            ' Descriptions over 100 characters are rejected.
            Me.columnWeightClassDesc.MaxLength = 100
        End Sub
        
        ''' <summary>
        ''' Returns a detached row with WeightClassID assigned and the description null.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewWeightClassRow() As WeightClassRow
            Return CType(Me.NewRow,WeightClassRow)
        End Function
        
        ''' <summary>
        ''' Every row this table creates is a WeightClassRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New WeightClassRow(builder)
        End Function
        
        ''' <summary>
        ''' Lets DataTable build arrays typed as WeightClassRow().
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(WeightClassRow)
        End Function
        
        ''' <summary>
        ''' Passes e.Action through, for example Add after an insert.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent WeightClassRowChanged(Me, New WeightClassRowChangeEvent(CType(e.Row,WeightClassRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' If a WeightClassRowChanging handler throws, the change is stopped.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent WeightClassRowChanging(Me, New WeightClassRowChangeEvent(CType(e.Row,WeightClassRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Fires after the deletion; row values should be read in WeightClassRowDeleting.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent WeightClassRowDeleted(Me, New WeightClassRowChangeEvent(CType(e.Row,WeightClassRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Fires before the deletion, while the row can still be read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent WeightClassRowDeleting(Me, New WeightClassRowChangeEvent(CType(e.Row,WeightClassRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Removes the row at once; unlike the row's Delete, this leaves nothing for change
        ''' tracking.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveWeightClassRow(ByVal row As WeightClassRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Same schema shape as the other tables; only tableTypeName differs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As LookupsData = New LookupsData()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            ' Must equal the class name; renaming WeightClassDataTable means changing this text.
            attribute2.FixedValue = "WeightClassDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ContainerSizeRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The owning table, cast once in the constructor; every property below gets its column
        ''' objects from it.
        ''' </summary>
        Private tableContainerSize As ContainerSizeDataTable
        
        ''' <summary>
        ''' DataTable creates rows through NewRowFromBuilder, which calls this constructor. The
        ''' builder ties the row to its table, so Me.Table is available right after MyBase.New.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableContainerSize = CType(Me.Table,ContainerSizeDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContainerSizeID() As Integer
            Get
                ' The ID has no null state once AutoIncrement has assigned it.
                Return CType(Me(Me.tableContainerSize.ContainerSizeIDColumn),Integer)
            End Get
            Set
                ' The column is ReadOnly, so this assignment throws once the row is in the table;
                ' on a detached row it replaces the AutoIncrement value.
                Me(Me.tableContainerSize.ContainerSizeIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContinerSizeDesc() As String
            Get
                ' CType cannot convert DBNull. Reading the description of a new row before it is
                ' set throws.
                Return CType(Me(Me.tableContainerSize.ContinerSizeDescColumn),String)
            End Get
            Set
                ' A value longer than 100 characters throws here.
                Me(Me.tableContainerSize.ContinerSizeDescColumn) = value
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CustomerRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The owning table, cast once in the constructor and used for every column access below.
        ''' </summary>
        Private tableCustomer As CustomerDataTable
        
        ''' <summary>
        ''' Called through CustomerDataTable.NewRowFromBuilder for each new row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCustomer = CType(Me.Table,CustomerDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustomerID() As Integer
            Get
                Return CType(Me(Me.tableCustomer.CustomerIDColumn),Integer)
            End Get
            Set
                ' The column is ReadOnly, so assigning throws once the row is in the table.
                Me(Me.tableCustomer.CustomerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustomerName() As String
            Get
                ' Reading a name that has not been set throws, because CType cannot turn DBNull
                ' into a String.
                Return CType(Me(Me.tableCustomer.CustomerNameColumn),String)
            End Get
            Set
                ' Values longer than 100 characters throw on assignment.
                Me(Me.tableCustomer.CustomerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustomerTypeID() As Integer
            Get
                ' Reading before the type ID is set throws, because DBNull does not convert to
                ' Integer.
                Return CType(Me(Me.tableCustomer.CustomerTypeIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCustomer.CustomerTypeIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustomerSubLocationID() As Integer
            Get
                ' Always present on a stored row, because the column does not allow nulls.
                Return CType(Me(Me.tableCustomer.CustomerSubLocationIDColumn),Integer)
            End Get
            Set
                ' Changing this value re-links the customer: SubLocationRow then returns the
                ' SubLocation row whose ID equals the new value, or Nothing if no row has it.
                Me(Me.tableCustomer.CustomerSubLocationIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the relation, found by name, through the table's ParentRelations. Example: a
        ''' customer with CustomerSubLocationID 3 returns the SubLocation row whose SubLocationID is
        ''' 3.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubLocationRow() As SubLocationRow
            Get
                ' Returns Nothing when no SubLocation row has this customer's
                ' CustomerSubLocationID, since the relation does not enforce a match.
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK__Customer__Custom__1920BF5C")),SubLocationRow)
            End Get
            Set
                ' Copies the parent's SubLocationID into CustomerSubLocationID.
                Me.SetParentRow(value, Me.Table.ParentRelations("FK__Customer__Custom__1920BF5C"))
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ServiceTypeRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The owning table, cast once and used for every column access below.
        ''' </summary>
        Private tableServiceType As ServiceTypeDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Me.Table is set by the builder passed to MyBase.New, so this cast sees the owning
            ' ServiceTypeDataTable.
            Me.tableServiceType = CType(Me.Table,ServiceTypeDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ServiceTypeID() As Integer
            Get
                Return CType(Me(Me.tableServiceType.ServiceTypeIDColumn),Integer)
            End Get
            Set
                ' The column is ReadOnly, so assigning throws once the row is in the table.
                Me(Me.tableServiceType.ServiceTypeIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ServiceTypeDesc() As String
            Get
                ' Reading before the description is set throws, because DBNull does not convert to
                ' String.
                Return CType(Me(Me.tableServiceType.ServiceTypeDescColumn),String)
            End Get
            Set
                Me(Me.tableServiceType.ServiceTypeDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsBillable() As Boolean
            Get
                ' The flag never reads as null on a stored row, because the column requires it.
                Return CType(Me(Me.tableServiceType.IsBillableColumn),Boolean)
            End Get
            Set
                ' The value is a Boolean, so assigning Nothing through this property stores False
                ' rather than a null.
                Me(Me.tableServiceType.IsBillableColumn) = value
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SubLocationRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The owning table, cast once and used for every column access below.
        ''' </summary>
        Private tableSubLocation As SubLocationDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSubLocation = CType(Me.Table,SubLocationDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubLocationID() As Integer
            Get
                Return CType(Me(Me.tableSubLocation.SubLocationIDColumn),Integer)
            End Get
            Set
                ' The column is ReadOnly, so assigning throws once the row is in the table; the
                ' parent key that its customers match on therefore stays fixed.
                Me(Me.tableSubLocation.SubLocationIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubLocationDesc() As String
            Get
                Return CType(Me(Me.tableSubLocation.SubLocationDescColumn),String)
            End Get
            Set
                ' Values longer than 100 characters throw on assignment.
                Me(Me.tableSubLocation.SubLocationDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LocationID() As Integer
            Get
                ' Reading before LocationID is set throws on the conversion; no table in this set
                ' checks the value.
                Return CType(Me(Me.tableSubLocation.LocationIDColumn),Integer)
            End Get
            Set
                Me(Me.tableSubLocation.LocationIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the relation, found by name, through ChildRelations. Example: for a SubLocation
        ''' with SubLocationID 3 and customers whose CustomerSubLocationID is 3, 3 and 5, it returns
        ''' the first two.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetCustomerRows() As CustomerRow()
            ' Returns an empty array when no customer points at this SubLocationID.
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("FK__Customer__Custom__1920BF5C")),CustomerRow())
        End Function
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class WeightClassRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The owning table, cast once and used for every column access below.
        ''' </summary>
        Private tableWeightClass As WeightClassDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableWeightClass = CType(Me.Table,WeightClassDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WeightClassID() As Integer
            Get
                ' Read as an Integer; every row has it from NewRow onward.
                Return CType(Me(Me.tableWeightClass.WeightClassIDColumn),Integer)
            End Get
            Set
                ' The column is ReadOnly, so assigning throws once the row is in the table.
                Me(Me.tableWeightClass.WeightClassIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WeightClassDesc() As String
            Get
                ' Reading an unset description throws, because DBNull does not convert to String.
                Return CType(Me(Me.tableWeightClass.WeightClassDescColumn),String)
            End Get
            Set
                ' Values longer than 100 characters throw on assignment.
                Me(Me.tableWeightClass.WeightClassDescColumn) = value
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ContainerSizeRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The typed row the event refers to, as passed by the table that raises it.
        ''' </summary>
        Private eventRow As ContainerSizeRow
        
        ''' <summary>
        ''' The DataRowAction from the underlying untyped event.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Stores both values as given, without checks. The tables in this file pass e.Row cast to
        ''' ContainerSizeRow, together with e.Action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ContainerSizeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ContainerSizeRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' The DataRowAction, for example Add after an insert, Change after an edit, or Delete for
        ''' a deletion.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CustomerRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As CustomerRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Captures the CustomerRow and the action for the Customer events; the row is the same
        ''' object the untyped event carried.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As CustomerRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As CustomerRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Handlers can branch on this value, for example on Delete inside CustomerRowDeleting.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ServiceTypeRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ServiceTypeRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Captures the ServiceTypeRow and the action passed by ServiceTypeDataTable's event
        ''' overrides.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ServiceTypeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ServiceTypeRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' The action from the underlying event, for example Change after an edit to IsBillable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SubLocationRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As SubLocationRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Captures the SubLocationRow and the action passed by SubLocationDataTable's event
        ''' overrides.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As SubLocationRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' In SubLocationRowDeleting, this is the row whose customers are about to lose their
        ''' parent link.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As SubLocationRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class WeightClassRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As WeightClassRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Captures the WeightClassRow and the action passed by WeightClassDataTable's event
        ''' overrides.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As WeightClassRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As WeightClassRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' The action from the underlying event, for example Add after an insert.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
        
    End Class
End Class
