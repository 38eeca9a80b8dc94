'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("objdsOptions"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class objdsOptions
    Inherits Global.System.Data.DataSet
    
    Private tableSiteOptions As SiteOptionsDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("SiteOptions")) Is Nothing) Then
                MyBase.Tables.Add(New SiteOptionsDataTable(ds.Tables("SiteOptions")))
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
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SiteOptions() As SiteOptionsDataTable
        Get
            Return Me.tableSiteOptions
        End Get
    End Property
    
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
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As objdsOptions = CType(MyBase.Clone,objdsOptions)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXml(reader)
            If (Not (ds.Tables("SiteOptions")) Is Nothing) Then
                MyBase.Tables.Add(New SiteOptionsDataTable(ds.Tables("SiteOptions")))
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
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableSiteOptions = CType(MyBase.Tables("SiteOptions"),SiteOptionsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSiteOptions) Is Nothing) Then
                Me.tableSiteOptions.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "objdsOptions"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/objdsOptions.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableSiteOptions = New SiteOptionsDataTable
        MyBase.Tables.Add(Me.tableSiteOptions)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSiteOptions() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As objdsOptions = New objdsOptions
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    Public Delegate Sub SiteOptionsRowChangeEventHandler(ByVal sender As Object, ByVal e As SiteOptionsRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SiteOptionsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnChemAIFILTER As Global.System.Data.DataColumn
        
        Private columnChemAIMAN As Global.System.Data.DataColumn
        
        Private columnChemAIREC As Global.System.Data.DataColumn
        
        Private columnChemAISORT As Global.System.Data.DataColumn
        
        Private columnChemDB As Global.System.Data.DataColumn
        
        Private columnChemIRPTPDB As Global.System.Data.DataColumn
        
        Private columnChemPRODFILTER As Global.System.Data.DataColumn
        
        Private columnChemPRODMAN As Global.System.Data.DataColumn
        
        Private columnChemPRODREC As Global.System.Data.DataColumn
        
        Private columnChemPRODSORT As Global.System.Data.DataColumn
        
        Private columnChemREGPRODBTN As Global.System.Data.DataColumn
        
        Private columnChemREPORT As Global.System.Data.DataColumn
        
        Private columnChemSHOWPROP As Global.System.Data.DataColumn
        
        Private columnChemSHOWRATE As Global.System.Data.DataColumn
        
        Private columnChemSHOWTIP As Global.System.Data.DataColumn
        
        Private columnSiteHighWaterTable As Global.System.Data.DataColumn
        
        Private columnSiteMacropores As Global.System.Data.DataColumn
        
        Private columnSiteName As Global.System.Data.DataColumn
        
        Private columnSitePassWord As Global.System.Data.DataColumn
        
        Private columnSiteRainFall As Global.System.Data.DataColumn
        
        Private columnSiteShowDynamicRatings As Global.System.Data.DataColumn
        
        Private columnSiteShowStatusBar As Global.System.Data.DataColumn
        
        Private columnSiteShowToolBar As Global.System.Data.DataColumn
        
        Private columnSiteSlopeGT15 As Global.System.Data.DataColumn
        
        Private columnSiteStartScreen As Global.System.Data.DataColumn
        
        Private columnSoilEXPLAINTXT As Global.System.Data.DataColumn
        
        Private columnSoilFILTER As Global.System.Data.DataColumn
        
        Private columnSoilREC As Global.System.Data.DataColumn
        
        Private columnSoilREPORT As Global.System.Data.DataColumn
        
        Private columnSoilRESET As Global.System.Data.DataColumn
        
        Private columnSoilSHOWMAN As Global.System.Data.DataColumn
        
        Private columnSoilSHOWPROP As Global.System.Data.DataColumn
        
        Private columnSoilSHOWRATE As Global.System.Data.DataColumn
        
        Private columnSoilSHOWTIP As Global.System.Data.DataColumn
        
        Private columnSoilSORTORDER As Global.System.Data.DataColumn
        
        Private columnSiteUseSSURGODB As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "SiteOptions"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChemAIFILTERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChemAIFILTER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChemAIMANColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChemAIMAN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChemAIRECColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChemAIREC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChemAISORTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChemAISORT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChemDBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChemDB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChemIRPTPDBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChemIRPTPDB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChemPRODFILTERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChemPRODFILTER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChemPRODMANColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChemPRODMAN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChemPRODRECColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChemPRODREC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChemPRODSORTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChemPRODSORT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChemREGPRODBTNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChemREGPRODBTN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChemREPORTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChemREPORT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChemSHOWPROPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChemSHOWPROP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChemSHOWRATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChemSHOWRATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChemSHOWTIPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChemSHOWTIP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SiteHighWaterTableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSiteHighWaterTable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SiteMacroporesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSiteMacropores
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SiteNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSiteName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SitePassWordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSitePassWord
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SiteRainFallColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSiteRainFall
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SiteShowDynamicRatingsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSiteShowDynamicRatings
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SiteShowStatusBarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSiteShowStatusBar
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SiteShowToolBarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSiteShowToolBar
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SiteSlopeGT15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSiteSlopeGT15
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SiteStartScreenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSiteStartScreen
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SoilEXPLAINTXTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoilEXPLAINTXT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SoilFILTERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoilFILTER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SoilRECColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoilREC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SoilREPORTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoilREPORT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SoilRESETColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoilRESET
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SoilSHOWMANColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoilSHOWMAN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SoilSHOWPROPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoilSHOWPROP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SoilSHOWRATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoilSHOWRATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SoilSHOWTIPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoilSHOWTIP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SoilSORTORDERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSoilSORTORDER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SiteUseSSURGODBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSiteUseSSURGODB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As SiteOptionsRow
            Get
                Return CType(Me.Rows(index),SiteOptionsRow)
            End Get
        End Property
        
        Public Event SiteOptionsRowChanging As SiteOptionsRowChangeEventHandler
        
        Public Event SiteOptionsRowChanged As SiteOptionsRowChangeEventHandler
        
        Public Event SiteOptionsRowDeleting As SiteOptionsRowChangeEventHandler
        
        Public Event SiteOptionsRowDeleted As SiteOptionsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddSiteOptionsRow(ByVal row As SiteOptionsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddSiteOptionsRow( _
                    ByVal ChemAIFILTER As String,  _
                    ByVal ChemAIMAN As Boolean,  _
                    ByVal ChemAIREC As Double,  _
                    ByVal ChemAISORT As String,  _
                    ByVal ChemDB As String,  _
                    ByVal ChemIRPTPDB As String,  _
                    ByVal ChemPRODFILTER As String,  _
                    ByVal ChemPRODMAN As Boolean,  _
                    ByVal ChemPRODREC As Double,  _
                    ByVal ChemPRODSORT As String,  _
                    ByVal ChemREGPRODBTN As Boolean,  _
                    ByVal ChemREPORT As Boolean,  _
                    ByVal ChemSHOWPROP As Boolean,  _
                    ByVal ChemSHOWRATE As Boolean,  _
                    ByVal ChemSHOWTIP As Boolean,  _
                    ByVal SiteHighWaterTable As Boolean,  _
                    ByVal SiteMacropores As Boolean,  _
                    ByVal SiteName As String,  _
                    ByVal SitePassWord As String,  _
                    ByVal SiteRainFall As String,  _
                    ByVal SiteShowDynamicRatings As Boolean,  _
                    ByVal SiteShowStatusBar As Boolean,  _
                    ByVal SiteShowToolBar As Boolean,  _
                    ByVal SiteSlopeGT15 As Boolean,  _
                    ByVal SiteStartScreen As String,  _
                    ByVal SoilEXPLAINTXT As Boolean,  _
                    ByVal SoilFILTER As String,  _
                    ByVal SoilREC As Double,  _
                    ByVal SoilREPORT As Boolean,  _
                    ByVal SoilRESET As Boolean,  _
                    ByVal SoilSHOWMAN As Boolean,  _
                    ByVal SoilSHOWPROP As Boolean,  _
                    ByVal SoilSHOWRATE As Boolean,  _
                    ByVal SoilSHOWTIP As Boolean,  _
                    ByVal SoilSORTORDER As String,  _
                    ByVal SiteUseSSURGODB As Boolean) As SiteOptionsRow
            Dim rowSiteOptionsRow As SiteOptionsRow = CType(Me.NewRow,SiteOptionsRow)
            Dim columnValuesArray() As Object = New Object() {ChemAIFILTER, ChemAIMAN, ChemAIREC, ChemAISORT, ChemDB, ChemIRPTPDB, ChemPRODFILTER, ChemPRODMAN, ChemPRODREC, ChemPRODSORT, ChemREGPRODBTN, ChemREPORT, ChemSHOWPROP, ChemSHOWRATE, ChemSHOWTIP, SiteHighWaterTable, SiteMacropores, SiteName, SitePassWord, SiteRainFall, SiteShowDynamicRatings, SiteShowStatusBar, SiteShowToolBar, SiteSlopeGT15, SiteStartScreen, SoilEXPLAINTXT, SoilFILTER, SoilREC, SoilREPORT, SoilRESET, SoilSHOWMAN, SoilSHOWPROP, SoilSHOWRATE, SoilSHOWTIP, SoilSORTORDER, SiteUseSSURGODB}
            rowSiteOptionsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSiteOptionsRow)
            Return rowSiteOptionsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindBySiteName(ByVal SiteName As String) As SiteOptionsRow
            Return CType(Me.Rows.Find(New Object() {SiteName}),SiteOptionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SiteOptionsDataTable = CType(MyBase.Clone,SiteOptionsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SiteOptionsDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnChemAIFILTER = MyBase.Columns("ChemAIFILTER")
            Me.columnChemAIMAN = MyBase.Columns("ChemAIMAN")
            Me.columnChemAIREC = MyBase.Columns("ChemAIREC")
            Me.columnChemAISORT = MyBase.Columns("ChemAISORT")
            Me.columnChemDB = MyBase.Columns("ChemDB")
            Me.columnChemIRPTPDB = MyBase.Columns("ChemIRPTPDB")
            Me.columnChemPRODFILTER = MyBase.Columns("ChemPRODFILTER")
            Me.columnChemPRODMAN = MyBase.Columns("ChemPRODMAN")
            Me.columnChemPRODREC = MyBase.Columns("ChemPRODREC")
            Me.columnChemPRODSORT = MyBase.Columns("ChemPRODSORT")
            Me.columnChemREGPRODBTN = MyBase.Columns("ChemREGPRODBTN")
            Me.columnChemREPORT = MyBase.Columns("ChemREPORT")
            Me.columnChemSHOWPROP = MyBase.Columns("ChemSHOWPROP")
            Me.columnChemSHOWRATE = MyBase.Columns("ChemSHOWRATE")
            Me.columnChemSHOWTIP = MyBase.Columns("ChemSHOWTIP")
            Me.columnSiteHighWaterTable = MyBase.Columns("SiteHighWaterTable")
            Me.columnSiteMacropores = MyBase.Columns("SiteMacropores")
            Me.columnSiteName = MyBase.Columns("SiteName")
            Me.columnSitePassWord = MyBase.Columns("SitePassWord")
            Me.columnSiteRainFall = MyBase.Columns("SiteRainFall")
            Me.columnSiteShowDynamicRatings = MyBase.Columns("SiteShowDynamicRatings")
            Me.columnSiteShowStatusBar = MyBase.Columns("SiteShowStatusBar")
            Me.columnSiteShowToolBar = MyBase.Columns("SiteShowToolBar")
            Me.columnSiteSlopeGT15 = MyBase.Columns("SiteSlopeGT15")
            Me.columnSiteStartScreen = MyBase.Columns("SiteStartScreen")
            Me.columnSoilEXPLAINTXT = MyBase.Columns("SoilEXPLAINTXT")
            Me.columnSoilFILTER = MyBase.Columns("SoilFILTER")
            Me.columnSoilREC = MyBase.Columns("SoilREC")
            Me.columnSoilREPORT = MyBase.Columns("SoilREPORT")
            Me.columnSoilRESET = MyBase.Columns("SoilRESET")
            Me.columnSoilSHOWMAN = MyBase.Columns("SoilSHOWMAN")
            Me.columnSoilSHOWPROP = MyBase.Columns("SoilSHOWPROP")
            Me.columnSoilSHOWRATE = MyBase.Columns("SoilSHOWRATE")
            Me.columnSoilSHOWTIP = MyBase.Columns("SoilSHOWTIP")
            Me.columnSoilSORTORDER = MyBase.Columns("SoilSORTORDER")
            Me.columnSiteUseSSURGODB = MyBase.Columns("SiteUseSSURGODB")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnChemAIFILTER = New Global.System.Data.DataColumn("ChemAIFILTER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChemAIFILTER)
            Me.columnChemAIMAN = New Global.System.Data.DataColumn("ChemAIMAN", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChemAIMAN)
            Me.columnChemAIREC = New Global.System.Data.DataColumn("ChemAIREC", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChemAIREC)
            Me.columnChemAISORT = New Global.System.Data.DataColumn("ChemAISORT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChemAISORT)
            Me.columnChemDB = New Global.System.Data.DataColumn("ChemDB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChemDB)
            Me.columnChemIRPTPDB = New Global.System.Data.DataColumn("ChemIRPTPDB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChemIRPTPDB)
            Me.columnChemPRODFILTER = New Global.System.Data.DataColumn("ChemPRODFILTER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChemPRODFILTER)
            Me.columnChemPRODMAN = New Global.System.Data.DataColumn("ChemPRODMAN", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChemPRODMAN)
            Me.columnChemPRODREC = New Global.System.Data.DataColumn("ChemPRODREC", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChemPRODREC)
            Me.columnChemPRODSORT = New Global.System.Data.DataColumn("ChemPRODSORT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChemPRODSORT)
            Me.columnChemREGPRODBTN = New Global.System.Data.DataColumn("ChemREGPRODBTN", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChemREGPRODBTN)
            Me.columnChemREPORT = New Global.System.Data.DataColumn("ChemREPORT", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChemREPORT)
            Me.columnChemSHOWPROP = New Global.System.Data.DataColumn("ChemSHOWPROP", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChemSHOWPROP)
            Me.columnChemSHOWRATE = New Global.System.Data.DataColumn("ChemSHOWRATE", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChemSHOWRATE)
            Me.columnChemSHOWTIP = New Global.System.Data.DataColumn("ChemSHOWTIP", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChemSHOWTIP)
            Me.columnSiteHighWaterTable = New Global.System.Data.DataColumn("SiteHighWaterTable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSiteHighWaterTable)
            Me.columnSiteMacropores = New Global.System.Data.DataColumn("SiteMacropores", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSiteMacropores)
            Me.columnSiteName = New Global.System.Data.DataColumn("SiteName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSiteName)
            Me.columnSitePassWord = New Global.System.Data.DataColumn("SitePassWord", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSitePassWord)
            Me.columnSiteRainFall = New Global.System.Data.DataColumn("SiteRainFall", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSiteRainFall)
            Me.columnSiteShowDynamicRatings = New Global.System.Data.DataColumn("SiteShowDynamicRatings", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSiteShowDynamicRatings)
            Me.columnSiteShowStatusBar = New Global.System.Data.DataColumn("SiteShowStatusBar", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSiteShowStatusBar)
            Me.columnSiteShowToolBar = New Global.System.Data.DataColumn("SiteShowToolBar", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSiteShowToolBar)
            Me.columnSiteSlopeGT15 = New Global.System.Data.DataColumn("SiteSlopeGT15", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSiteSlopeGT15)
            Me.columnSiteStartScreen = New Global.System.Data.DataColumn("SiteStartScreen", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSiteStartScreen)
            Me.columnSoilEXPLAINTXT = New Global.System.Data.DataColumn("SoilEXPLAINTXT", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSoilEXPLAINTXT)
            Me.columnSoilFILTER = New Global.System.Data.DataColumn("SoilFILTER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSoilFILTER)
            Me.columnSoilREC = New Global.System.Data.DataColumn("SoilREC", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSoilREC)
            Me.columnSoilREPORT = New Global.System.Data.DataColumn("SoilREPORT", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSoilREPORT)
            Me.columnSoilRESET = New Global.System.Data.DataColumn("SoilRESET", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSoilRESET)
            Me.columnSoilSHOWMAN = New Global.System.Data.DataColumn("SoilSHOWMAN", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSoilSHOWMAN)
            Me.columnSoilSHOWPROP = New Global.System.Data.DataColumn("SoilSHOWPROP", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSoilSHOWPROP)
            Me.columnSoilSHOWRATE = New Global.System.Data.DataColumn("SoilSHOWRATE", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSoilSHOWRATE)
            Me.columnSoilSHOWTIP = New Global.System.Data.DataColumn("SoilSHOWTIP", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSoilSHOWTIP)
            Me.columnSoilSORTORDER = New Global.System.Data.DataColumn("SoilSORTORDER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSoilSORTORDER)
            Me.columnSiteUseSSURGODB = New Global.System.Data.DataColumn("SiteUseSSURGODB", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSiteUseSSURGODB)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnSiteName}, true))
            Me.columnSiteName.AllowDBNull = false
            Me.columnSiteName.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewSiteOptionsRow() As SiteOptionsRow
            Return CType(Me.NewRow,SiteOptionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SiteOptionsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SiteOptionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.SiteOptionsRowChangedEvent) Is Nothing) Then
                RaiseEvent SiteOptionsRowChanged(Me, New SiteOptionsRowChangeEvent(CType(e.Row,SiteOptionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SiteOptionsRowChangingEvent) Is Nothing) Then
                RaiseEvent SiteOptionsRowChanging(Me, New SiteOptionsRowChangeEvent(CType(e.Row,SiteOptionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SiteOptionsRowDeletedEvent) Is Nothing) Then
                RaiseEvent SiteOptionsRowDeleted(Me, New SiteOptionsRowChangeEvent(CType(e.Row,SiteOptionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SiteOptionsRowDeletingEvent) Is Nothing) Then
                RaiseEvent SiteOptionsRowDeleting(Me, New SiteOptionsRowChangeEvent(CType(e.Row,SiteOptionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveSiteOptionsRow(ByVal row As SiteOptionsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As objdsOptions = New objdsOptions
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "SiteOptionsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SiteOptionsRow
        Inherits Global.System.Data.DataRow
        
        Private tableSiteOptions As SiteOptionsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSiteOptions = CType(Me.Table,SiteOptionsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChemAIFILTER() As String
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.ChemAIFILTERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChemAIFILTER' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.ChemAIFILTERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChemAIMAN() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.ChemAIMANColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChemAIMAN' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.ChemAIMANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChemAIREC() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.ChemAIRECColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChemAIREC' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.ChemAIRECColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChemAISORT() As String
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.ChemAISORTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChemAISORT' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.ChemAISORTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChemDB() As String
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.ChemDBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChemDB' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.ChemDBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChemIRPTPDB() As String
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.ChemIRPTPDBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChemIRPTPDB' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.ChemIRPTPDBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChemPRODFILTER() As String
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.ChemPRODFILTERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChemPRODFILTER' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.ChemPRODFILTERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChemPRODMAN() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.ChemPRODMANColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChemPRODMAN' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.ChemPRODMANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChemPRODREC() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.ChemPRODRECColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChemPRODREC' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.ChemPRODRECColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChemPRODSORT() As String
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.ChemPRODSORTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChemPRODSORT' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.ChemPRODSORTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChemREGPRODBTN() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.ChemREGPRODBTNColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChemREGPRODBTN' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.ChemREGPRODBTNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChemREPORT() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.ChemREPORTColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChemREPORT' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.ChemREPORTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChemSHOWPROP() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.ChemSHOWPROPColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChemSHOWPROP' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.ChemSHOWPROPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChemSHOWRATE() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.ChemSHOWRATEColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChemSHOWRATE' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.ChemSHOWRATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChemSHOWTIP() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.ChemSHOWTIPColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChemSHOWTIP' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.ChemSHOWTIPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SiteHighWaterTable() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.SiteHighWaterTableColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SiteHighWaterTable' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.SiteHighWaterTableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SiteMacropores() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.SiteMacroporesColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SiteMacropores' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.SiteMacroporesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SiteName() As String
            Get
                Return CType(Me(Me.tableSiteOptions.SiteNameColumn),String)
            End Get
            Set
                Me(Me.tableSiteOptions.SiteNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SitePassWord() As String
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.SitePassWordColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SitePassWord' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.SitePassWordColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SiteRainFall() As String
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.SiteRainFallColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SiteRainFall' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.SiteRainFallColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SiteShowDynamicRatings() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.SiteShowDynamicRatingsColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SiteShowDynamicRatings' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.SiteShowDynamicRatingsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SiteShowStatusBar() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.SiteShowStatusBarColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SiteShowStatusBar' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.SiteShowStatusBarColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SiteShowToolBar() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.SiteShowToolBarColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SiteShowToolBar' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.SiteShowToolBarColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SiteSlopeGT15() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.SiteSlopeGT15Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SiteSlopeGT15' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.SiteSlopeGT15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SiteStartScreen() As String
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.SiteStartScreenColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SiteStartScreen' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.SiteStartScreenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SoilEXPLAINTXT() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.SoilEXPLAINTXTColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SoilEXPLAINTXT' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.SoilEXPLAINTXTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SoilFILTER() As String
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.SoilFILTERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SoilFILTER' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.SoilFILTERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SoilREC() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.SoilRECColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SoilREC' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.SoilRECColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SoilREPORT() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.SoilREPORTColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SoilREPORT' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.SoilREPORTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SoilRESET() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.SoilRESETColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SoilRESET' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.SoilRESETColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SoilSHOWMAN() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.SoilSHOWMANColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SoilSHOWMAN' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.SoilSHOWMANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SoilSHOWPROP() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.SoilSHOWPROPColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SoilSHOWPROP' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.SoilSHOWPROPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SoilSHOWRATE() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.SoilSHOWRATEColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SoilSHOWRATE' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.SoilSHOWRATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SoilSHOWTIP() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.SoilSHOWTIPColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SoilSHOWTIP' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.SoilSHOWTIPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SoilSORTORDER() As String
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.SoilSORTORDERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SoilSORTORDER' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.SoilSORTORDERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SiteUseSSURGODB() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSiteOptions.SiteUseSSURGODBColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SiteUseSSURGODB' in table 'SiteOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSiteOptions.SiteUseSSURGODBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChemAIFILTERNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.ChemAIFILTERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChemAIFILTERNull()
            Me(Me.tableSiteOptions.ChemAIFILTERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChemAIMANNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.ChemAIMANColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChemAIMANNull()
            Me(Me.tableSiteOptions.ChemAIMANColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChemAIRECNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.ChemAIRECColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChemAIRECNull()
            Me(Me.tableSiteOptions.ChemAIRECColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChemAISORTNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.ChemAISORTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChemAISORTNull()
            Me(Me.tableSiteOptions.ChemAISORTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChemDBNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.ChemDBColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChemDBNull()
            Me(Me.tableSiteOptions.ChemDBColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChemIRPTPDBNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.ChemIRPTPDBColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChemIRPTPDBNull()
            Me(Me.tableSiteOptions.ChemIRPTPDBColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChemPRODFILTERNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.ChemPRODFILTERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChemPRODFILTERNull()
            Me(Me.tableSiteOptions.ChemPRODFILTERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChemPRODMANNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.ChemPRODMANColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChemPRODMANNull()
            Me(Me.tableSiteOptions.ChemPRODMANColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChemPRODRECNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.ChemPRODRECColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChemPRODRECNull()
            Me(Me.tableSiteOptions.ChemPRODRECColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChemPRODSORTNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.ChemPRODSORTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChemPRODSORTNull()
            Me(Me.tableSiteOptions.ChemPRODSORTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChemREGPRODBTNNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.ChemREGPRODBTNColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChemREGPRODBTNNull()
            Me(Me.tableSiteOptions.ChemREGPRODBTNColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChemREPORTNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.ChemREPORTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChemREPORTNull()
            Me(Me.tableSiteOptions.ChemREPORTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChemSHOWPROPNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.ChemSHOWPROPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChemSHOWPROPNull()
            Me(Me.tableSiteOptions.ChemSHOWPROPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChemSHOWRATENull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.ChemSHOWRATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChemSHOWRATENull()
            Me(Me.tableSiteOptions.ChemSHOWRATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChemSHOWTIPNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.ChemSHOWTIPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChemSHOWTIPNull()
            Me(Me.tableSiteOptions.ChemSHOWTIPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSiteHighWaterTableNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.SiteHighWaterTableColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSiteHighWaterTableNull()
            Me(Me.tableSiteOptions.SiteHighWaterTableColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSiteMacroporesNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.SiteMacroporesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSiteMacroporesNull()
            Me(Me.tableSiteOptions.SiteMacroporesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSitePassWordNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.SitePassWordColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSitePassWordNull()
            Me(Me.tableSiteOptions.SitePassWordColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSiteRainFallNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.SiteRainFallColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSiteRainFallNull()
            Me(Me.tableSiteOptions.SiteRainFallColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSiteShowDynamicRatingsNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.SiteShowDynamicRatingsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSiteShowDynamicRatingsNull()
            Me(Me.tableSiteOptions.SiteShowDynamicRatingsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSiteShowStatusBarNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.SiteShowStatusBarColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSiteShowStatusBarNull()
            Me(Me.tableSiteOptions.SiteShowStatusBarColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSiteShowToolBarNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.SiteShowToolBarColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSiteShowToolBarNull()
            Me(Me.tableSiteOptions.SiteShowToolBarColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSiteSlopeGT15Null() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.SiteSlopeGT15Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSiteSlopeGT15Null()
            Me(Me.tableSiteOptions.SiteSlopeGT15Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSiteStartScreenNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.SiteStartScreenColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSiteStartScreenNull()
            Me(Me.tableSiteOptions.SiteStartScreenColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSoilEXPLAINTXTNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.SoilEXPLAINTXTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSoilEXPLAINTXTNull()
            Me(Me.tableSiteOptions.SoilEXPLAINTXTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSoilFILTERNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.SoilFILTERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSoilFILTERNull()
            Me(Me.tableSiteOptions.SoilFILTERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSoilRECNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.SoilRECColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSoilRECNull()
            Me(Me.tableSiteOptions.SoilRECColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSoilREPORTNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.SoilREPORTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSoilREPORTNull()
            Me(Me.tableSiteOptions.SoilREPORTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSoilRESETNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.SoilRESETColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSoilRESETNull()
            Me(Me.tableSiteOptions.SoilRESETColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSoilSHOWMANNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.SoilSHOWMANColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSoilSHOWMANNull()
            Me(Me.tableSiteOptions.SoilSHOWMANColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSoilSHOWPROPNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.SoilSHOWPROPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSoilSHOWPROPNull()
            Me(Me.tableSiteOptions.SoilSHOWPROPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSoilSHOWRATENull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.SoilSHOWRATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSoilSHOWRATENull()
            Me(Me.tableSiteOptions.SoilSHOWRATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSoilSHOWTIPNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.SoilSHOWTIPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSoilSHOWTIPNull()
            Me(Me.tableSiteOptions.SoilSHOWTIPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSoilSORTORDERNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.SoilSORTORDERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSoilSORTORDERNull()
            Me(Me.tableSiteOptions.SoilSORTORDERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSiteUseSSURGODBNull() As Boolean
            Return Me.IsNull(Me.tableSiteOptions.SiteUseSSURGODBColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSiteUseSSURGODBNull()
            Me(Me.tableSiteOptions.SiteUseSSURGODBColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SiteOptionsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As SiteOptionsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As SiteOptionsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As SiteOptionsRow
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
End Class
