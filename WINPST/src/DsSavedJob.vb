'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsSavedJob"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class DsSavedJob
    Inherits Global.System.Data.DataSet
    
    Private tableJobSafe As JobSafeDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Builds the default schema between BeginInit and EndInit, and only then attaches
    ''' SchemaChanged, so the field tableJobSafe is refreshed whenever a table is later removed from
    ''' the set.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        ' One handler serves both the table and relation collections; SchemaChanged reacts only to
        ' Remove actions, so adds and refreshes pass through without work.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' Deserialization constructor with two paths: binary payloads, where the base already restored
    ''' tables and rows, and XML payloads, where the schema is rebuilt from a string and the rows
    ''' are loaded afterwards.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        ' The final False is the base constructSchema flag, so the base builds no schema from info
        ' and the code below decides how to build it.
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            ' InitVars(False) only rebinds tableJobSafe, because the JobSafeDataTable
            ' serialization constructor has already bound its own column fields.
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' In the XML path the schema travels as text under the key "XmlSchema" and must be read
        ' before any row data.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' With IncludeSchema the schema is first read into a plain DataSet, and its JobSafe table
        ' is then re-created as a typed JobSafeDataTable so that its rows become JobSafeRow
        ' objects.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("JobSafe")) Is Nothing) Then
                ' This typed table starts with no columns; the JobSafeDataTable(table) constructor
                ' copies only the name, case sensitivity, locale, namespace, prefix and capacity.
                MyBase.Tables.Add(New JobSafeDataTable(ds.Tables("JobSafe")))
            End If
            ' Dataset-level settings are copied from the parsed schema so that the rebuilt set
            ' matches the one that was serialized.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge with MissingSchemaAction.Add supplies the columns missing from the empty typed
            ' table, and any other tables in the schema, without touching rows.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' Rebinds tableJobSafe and its column fields now that Merge has created the columns.
            Me.InitVars
        Else
            ' In this branch the schema text is read straight into this instance and no typed
            ' table is substituted.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is loaded only after the schema exists, since GetSerializationData needs the
        ' columns in place to fill them.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Typed access to the JobSafe table, which can be Nothing if the set's schema has no table of
    ''' that name.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property JobSafe() As JobSafeDataTable
        Get
            Return Me.tableJobSafe
        End Get
    End Property
    
    ''' <summary>
    ''' Stored in a private field rather than in the base, which is why Clone copies it by hand.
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
    ''' Shadowed only to hide the collection from designer serialization; it returns the base
    ''' collection unchanged.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    ''' <summary>
    ''' Shadowed for the same reason as Tables; it returns the base relations unchanged.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    ''' <summary>
    ''' Rebuilds the same default schema as the public constructor, inside BeginInit and EndInit,
    ''' when the base DataSet asks for its derived schema.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        ' Without InitVars the clone's tableJobSafe would be unset; InitVars binds it to the
        ' clone's own JobSafe table by name.
        Dim cln As DsSavedJob = CType(MyBase.Clone,DsSavedJob)
        cln.InitVars
        ' Copied explicitly because the mode lives in this class's own field.
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Returning False keeps designers from persisting the tables as code, since InitClass already
    ''' recreates them.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Relations are likewise not persisted by designers.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' XML read path with the same two-way split as the deserialization constructor, but schema and
    ''' data come together from one reader.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset clears the current schema and data first, so that adding the typed JobSafe
            ' table below does not clash with the existing table of the same name.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' The whole document, schema and rows, goes into a plain DataSet, and Merge then
            ' carries the rows into the typed table.
            ds.ReadXml(reader)
            If (Not (ds.Tables("JobSafe")) Is Nothing) Then
                MyBase.Tables.Add(New JobSafeDataTable(ds.Tables("JobSafe")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            ' Without an inline schema the XML is read into the existing typed schema, and
            ' InitVars then rebinds the fields in case the read changed the tables.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        ' Writes the current schema into memory and parses it back as an XmlSchema object.
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinds the stream, otherwise the reader would start at the end and parse nothing.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Shortcut that rebinds both the table field and the table's column fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' A False initTable skips the column rebinding and is used where the table has already bound
    ''' its own columns.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' Looks up the table by name: a missing table yields Nothing, and a JobSafe table that is
        ' not a JobSafeDataTable makes CType throw InvalidCastException.
        Me.tableJobSafe = CType(MyBase.Tables("JobSafe"),JobSafeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableJobSafe) Is Nothing) Then
                Me.tableJobSafe.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Defines the default schema: the dataset name, namespace, constraint enforcement,
    ''' serialization mode and the single JobSafe table; every call is wrapped in BeginInit and
    ''' EndInit.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsSavedJob"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/DsSavedJob.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableJobSafe = New JobSafeDataTable()
        MyBase.Tables.Add(Me.tableJobSafe)
    End Sub
    
    ''' <summary>
    ''' Keeps designers from persisting the JobSafe property.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeJobSafe() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Only removals are handled: after a table is removed, InitVars sets tableJobSafe to Nothing
    ''' if JobSafe was the one removed, so JobSafe never returns a detached table.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Named in XmlSchemaProviderAttribute, so XmlSerializer calls it to describe this type; it
    ''' adds the full schema of a throwaway instance to xs and returns a type whose content is one
    ''' any-element in the dataset namespace.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DsSavedJob = New DsSavedJob()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    ''' <summary>
    ''' Signature shared by the four typed row events of JobSafeDataTable.
    ''' </summary>
    Public Delegate Sub JobSafeRowChangeEventHandler(ByVal sender As Object, ByVal e As JobSafeRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class JobSafeDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' The column fields are set by InitClass on construction and rebound by name in InitVars
        ''' after cloning or deserialization.
        ''' </summary>
        Private columnJobName As Global.System.Data.DataColumn
        
        Private columnCategory_1 As Global.System.Data.DataColumn
        
        Private columnCategory_2 As Global.System.Data.DataColumn
        
        Private columnCategory_3 As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' The integer key column; InitClass makes it auto-incrementing, non-null and the primary
        ''' key.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Sets the name before InitClass so that it matches the name "JobSafe" that
        ''' DsSavedJob.InitVars looks up.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "JobSafe"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Wraps an untyped table's settings for the deserialization and XML paths; table.DataSet
        ''' must not be Nothing, because each comparison reads it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' Case sensitivity, locale and namespace are copied only when they differ from the
            ' owning DataSet, so values equal to the set's stay inherited from whichever set the
            ' new table joins.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their names as strings, not by reference.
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
            ' The base restores columns and rows from info, and InitVars then binds the column
            ' fields to them.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JobNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJobName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Category_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategory_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Category_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategory_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Category_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategory_3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        ''' <summary>
        ''' Row count, hidden from property browsers; it includes rows marked Deleted that are still
        ''' in Rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Valid indexes run from 0 to Count - 1, with out-of-range errors coming from Rows; the
        ''' cast always holds because NewRowFromBuilder creates every row as a JobSafeRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As JobSafeRow
            Get
                Return CType(Me.Rows(index),JobSafeRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Each typed event is raised from the matching OnRow override, after the base event.
        ''' </summary>
        Public Event JobSafeRowChanging As JobSafeRowChangeEventHandler
        
        Public Event JobSafeRowChanged As JobSafeRowChangeEventHandler
        
        Public Event JobSafeRowDeleting As JobSafeRowChangeEventHandler
        
        Public Event JobSafeRowDeleted As JobSafeRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddJobSafeRow(ByVal row As JobSafeRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddJobSafeRow(ByVal JobName As String, ByVal Category_1 As String, ByVal Category_2 As String, ByVal Category_3 As String) As JobSafeRow
            ' ItemArray positions follow the column order from InitClass: JobName, Category 1,
            ' Category 2, Category 3, then ID.
            Dim rowJobSafeRow As JobSafeRow = CType(Me.NewRow,JobSafeRow)
            ' A Nothing entry leaves that column at its default, so ID takes the next
            ' auto-increment value (in a new empty table the first row gets 0 and the second 1),
            ' and a Nothing string stores DBNull, which the row getters then reject.
            rowJobSafeRow.ItemArray = New Object() {JobName, Category_1, Category_2, Category_3, Nothing}
            Me.Rows.Add(rowJobSafeRow)
            Return rowJobSafeRow
        End Function
        
        ''' <summary>
        ''' Relies on ID being the primary key set up in InitClass; it returns Nothing when no row
        ''' has that ID.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As JobSafeRow
            Return CType(Me.Rows.Find(New Object() {ID}),JobSafeRow)
        End Function
        
        ''' <summary>
        ''' Lets callers loop over the table with For Each, yielding the rows as JobSafeRow objects.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' InitVars rebinds the column fields to the clone's own columns rather than leaving
            ' them unset.
            Dim cln As JobSafeDataTable = CType(MyBase.Clone,JobSafeDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' The base uses this to create new instances, so copies made by Clone stay typed as
        ''' JobSafeDataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New JobSafeDataTable()
        End Function
        
        ''' <summary>
        ''' Binds the fields by exact column name, including the spaces in "Category 1" and the
        ''' rest; a missing column leaves its field as Nothing, and row access through it then
        ''' fails.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnJobName = MyBase.Columns("JobName")
            Me.columnCategory_1 = MyBase.Columns("Category 1")
            Me.columnCategory_2 = MyBase.Columns("Category 2")
            Me.columnCategory_3 = MyBase.Columns("Category 3")
            Me.columnID = MyBase.Columns("ID")
        End Sub
        
        ''' <summary>
        ''' Adds the four string columns before ID; AddJobSafeRow depends on this order.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnJobName = New Global.System.Data.DataColumn("JobName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJobName)
            Me.columnCategory_1 = New Global.System.Data.DataColumn("Category 1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            ' These extended properties tie the column name with a space to the property names
            ' Category_1 and Category_1Column, and they travel with the column's schema.
            Me.columnCategory_1.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "Category_1")
            Me.columnCategory_1.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "Category_1Column")
            Me.columnCategory_1.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnCategory_1")
            Me.columnCategory_1.ExtendedProperties.Add("Generator_UserColumnName", "Category 1")
            MyBase.Columns.Add(Me.columnCategory_1)
            Me.columnCategory_2 = New Global.System.Data.DataColumn("Category 2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnCategory_2.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "Category_2")
            Me.columnCategory_2.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "Category_2Column")
            Me.columnCategory_2.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnCategory_2")
            Me.columnCategory_2.ExtendedProperties.Add("Generator_UserColumnName", "Category 2")
            MyBase.Columns.Add(Me.columnCategory_2)
            Me.columnCategory_3 = New Global.System.Data.DataColumn("Category 3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnCategory_3.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "Category_3")
            Me.columnCategory_3.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "Category_3Column")
            Me.columnCategory_3.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnCategory_3")
            Me.columnCategory_3.ExtendedProperties.Add("Generator_UserColumnName", "Category 3")
            MyBase.Columns.Add(Me.columnCategory_3)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            ' The True argument makes ID the primary key, which FindByID needs for Rows.Find.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            ' With AutoIncrement, AllowDBNull False and Unique, every row has a distinct ID, and
            ' adding a row with a duplicate ID raises ConstraintException while constraints are
            ' enforced.
            Me.columnID.AutoIncrement = true
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
        End Sub
        
        ''' <summary>
        ''' Returns a detached row with defaults filled in; it is not in Rows until it is passed to
        ''' AddJobSafeRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewJobSafeRow() As JobSafeRow
            Return CType(Me.NewRow,JobSafeRow)
        End Function
        
        ''' <summary>
        ''' The hook that makes every row of this table a JobSafeRow, which Item, the enumerator and
        ''' the event casts depend on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New JobSafeRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(JobSafeRow)
        End Function
        
        ''' <summary>
        ''' Each row-event override calls the base first, so the standard DataTable events fire
        ''' before the typed ones.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent JobSafeRowChanged(Me, New JobSafeRowChangeEvent(CType(e.Row,JobSafeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent JobSafeRowChanging(Me, New JobSafeRowChangeEvent(CType(e.Row,JobSafeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent JobSafeRowDeleted(Me, New JobSafeRowChangeEvent(CType(e.Row,JobSafeRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent JobSafeRowDeleting(Me, New JobSafeRowChangeEvent(CType(e.Row,JobSafeRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Rows.Remove takes the row out of the table entirely instead of marking it Deleted, so no
        ''' pending deletion is left for a later update to see.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveJobSafeRow(ByVal row As JobSafeRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Describes this table type to XmlSerializer: it adds the full dataset schema to xs and
        ''' returns a type holding optional inline XML Schema content, then the diffgram element,
        ''' plus fixed attributes naming the dataset namespace and the table type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsSavedJob = New DsSavedJob()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' MinOccurs 0 and MaxOccurs Decimal.MaxValue let the inline schema part be absent or
            ' repeated, and Lax lets validation skip content it cannot resolve.
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' Exactly one diffgram element is required after the optional schema content.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "JobSafeDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class JobSafeRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The owning table, captured once so that every property can reach its column objects
        ''' without a lookup by name.
        ''' </summary>
        Private tableJobSafe As JobSafeDataTable
        
        ''' <summary>
        ''' Called only through NewRowFromBuilder, so Table is already a JobSafeDataTable and the
        ''' cast holds.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableJobSafe = CType(Me.Table,JobSafeDataTable)
        End Sub
        
        ''' <summary>
        ''' A DBNull value cannot be converted to String, so the resulting InvalidCastException is
        ''' rethrown as StrongTypingException; call IsJobNameNull before reading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JobName() As String
            Get
                Try
                    Return CType(Me(Me.tableJobSafe.JobNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JobName' in table 'JobSafe' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableJobSafe.JobNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same DBNull rule as JobName; check IsCategory_1Null first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Category_1() As String
            Get
                Try
                    Return CType(Me(Me.tableJobSafe.Category_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Category 1' in table 'JobSafe' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableJobSafe.Category_1Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same DBNull rule as JobName; check IsCategory_2Null first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Category_2() As String
            Get
                Try
                    Return CType(Me(Me.tableJobSafe.Category_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Category 2' in table 'JobSafe' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableJobSafe.Category_2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same DBNull rule as JobName; check IsCategory_3Null first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Category_3() As String
            Get
                Try
                    Return CType(Me(Me.tableJobSafe.Category_3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Category 3' in table 'JobSafe' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableJobSafe.Category_3Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' No DBNull handling is needed here because AllowDBNull is False on ID.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableJobSafe.IDColumn),Integer)
            End Get
            Set
                ' A manually set ID must stay unique, or the primary-key constraint rejects it
                ' once the row is in the table.
                Me(Me.tableJobSafe.IDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Use this before reading JobName to avoid StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJobNameNull() As Boolean
            Return Me.IsNull(Me.tableJobSafe.JobNameColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull, after which reading JobName throws until a string is set again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJobNameNull()
            Me(Me.tableJobSafe.JobNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCategory_1Null() As Boolean
            Return Me.IsNull(Me.tableJobSafe.Category_1Column)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in Category 1, after which reading Category_1 throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCategory_1Null()
            Me(Me.tableJobSafe.Category_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCategory_2Null() As Boolean
            Return Me.IsNull(Me.tableJobSafe.Category_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCategory_2Null()
            Me(Me.tableJobSafe.Category_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCategory_3Null() As Boolean
            Return Me.IsNull(Me.tableJobSafe.Category_3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCategory_3Null()
            Me(Me.tableJobSafe.Category_3Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class JobSafeRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row and action are captured when the event is raised and exposed read-only.
        ''' </summary>
        Private eventRow As JobSafeRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As JobSafeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As JobSafeRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' The DataRowAction reported by the base event, such as Add for a new row or Delete for a
        ''' removal.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
