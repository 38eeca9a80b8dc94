'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsSoils"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class dsSoils
    Inherits Global.System.Data.DataSet
    
    Private tableSoil_ma As Soil_maDataTable
    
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
            If (Not (ds.Tables("Soil_ma")) Is Nothing) Then
                MyBase.Tables.Add(New Soil_maDataTable(ds.Tables("Soil_ma")))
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
    Public ReadOnly Property Soil_ma() As Soil_maDataTable
        Get
            Return Me.tableSoil_ma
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
        Dim cln As dsSoils = CType(MyBase.Clone,dsSoils)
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
            If (Not (ds.Tables("Soil_ma")) Is Nothing) Then
                MyBase.Tables.Add(New Soil_maDataTable(ds.Tables("Soil_ma")))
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
        Me.tableSoil_ma = CType(MyBase.Tables("Soil_ma"),Soil_maDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSoil_ma) Is Nothing) Then
                Me.tableSoil_ma.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsSoils"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/dsSoils.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableSoil_ma = New Soil_maDataTable
        MyBase.Tables.Add(Me.tableSoil_ma)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSoil_ma() As Boolean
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
        Dim ds As dsSoils = New dsSoils
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    Public Delegate Sub Soil_maRowChangeEventHandler(ByVal sender As Object, ByVal e As Soil_maRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class Soil_maDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnSTATE As Global.System.Data.DataColumn
        
        Private columnSSAID As Global.System.Data.DataColumn
        
        Private columnMUSYM As Global.System.Data.DataColumn
        
        Private columnPCT_COMP As Global.System.Data.DataColumn
        
        Private columnCOMP_NAME As Global.System.Data.DataColumn
        
        Private columnTEXTURE As Global.System.Data.DataColumn
        
        Private columnHYDRO As Global.System.Data.DataColumn
        
        Private columnUSER_OM As Global.System.Data.DataColumn
        
        Private columnUSER_DEPTH As Global.System.Data.DataColumn
        
        Private columnKFACT As Global.System.Data.DataColumn
        
        Private columnSLOPEGR15 As Global.System.Data.DataColumn
        
        Private columnCRACKSGR24 As Global.System.Data.DataColumn
        
        Private columnHWT_LT_24 As Global.System.Data.DataColumn
        
        Private columnSLP As Global.System.Data.DataColumn
        
        Private columnSSRP As Global.System.Data.DataColumn
        
        Private columnSARP As Global.System.Data.DataColumn
        
        Private columnH1_DEPTH As Global.System.Data.DataColumn
        
        Private columnOM_H As Global.System.Data.DataColumn
        
        Private columnOM_L As Global.System.Data.DataColumn
        
        Private columnPHH As Global.System.Data.DataColumn
        
        Private columnPHL As Global.System.Data.DataColumn
        
        Private columnROCKDEPH As Global.System.Data.DataColumn
        
        Private columnROCKDEPL As Global.System.Data.DataColumn
        
        Private columnSEQNUM As Global.System.Data.DataColumn
        
        Private columnSHRINKSW As Global.System.Data.DataColumn
        
        Private columnSLOPE_H As Global.System.Data.DataColumn
        
        Private columnSLOPE_L As Global.System.Data.DataColumn
        
        Private columnSSANAME As Global.System.Data.DataColumn
        
        Private columnWTBEG As Global.System.Data.DataColumn
        
        Private columnWTDEPH As Global.System.Data.DataColumn
        
        Private columnWTDEPL As Global.System.Data.DataColumn
        
        Private columnWTEND As Global.System.Data.DataColumn
        
        Private columnWTKIND As Global.System.Data.DataColumn
        
        Private columnMUKEY As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Soil_ma"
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
        Public ReadOnly Property STATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SSAIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSSAID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MUSYMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMUSYM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PCT_COMPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPCT_COMP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COMP_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMP_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TEXTUREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTEXTURE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HYDROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHYDRO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property USER_OMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUSER_OM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property USER_DEPTHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUSER_DEPTH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KFACTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKFACT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SLOPEGR15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSLOPEGR15
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CRACKSGR24Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCRACKSGR24
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HWT_LT_24Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHWT_LT_24
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SLPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSLP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SSRPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSSRP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SARPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSARP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property H1_DEPTHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnH1_DEPTH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OM_HColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOM_H
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OM_LColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOM_L
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PHHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPHH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PHLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPHL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ROCKDEPHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnROCKDEPH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ROCKDEPLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnROCKDEPL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEQNUMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEQNUM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SHRINKSWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSHRINKSW
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SLOPE_HColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSLOPE_H
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SLOPE_LColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSLOPE_L
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SSANAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSSANAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WTBEGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWTBEG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WTDEPHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWTDEPH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WTDEPLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWTDEPL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WTENDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWTEND
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WTKINDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWTKIND
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MUKEYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMUKEY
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Soil_maRow
            Get
                Return CType(Me.Rows(index),Soil_maRow)
            End Get
        End Property
        
        Public Event Soil_maRowChanging As Soil_maRowChangeEventHandler
        
        Public Event Soil_maRowChanged As Soil_maRowChangeEventHandler
        
        Public Event Soil_maRowDeleting As Soil_maRowChangeEventHandler
        
        Public Event Soil_maRowDeleted As Soil_maRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddSoil_maRow(ByVal row As Soil_maRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddSoil_maRow( _
                    ByVal STATE As String,  _
                    ByVal SSAID As String,  _
                    ByVal MUSYM As String,  _
                    ByVal PCT_COMP As Double,  _
                    ByVal COMP_NAME As String,  _
                    ByVal TEXTURE As String,  _
                    ByVal HYDRO As String,  _
                    ByVal USER_OM As Double,  _
                    ByVal USER_DEPTH As Double,  _
                    ByVal KFACT As Double,  _
                    ByVal SLOPEGR15 As Boolean,  _
                    ByVal CRACKSGR24 As Boolean,  _
                    ByVal HWT_LT_24 As Boolean,  _
                    ByVal SLP As String,  _
                    ByVal SSRP As String,  _
                    ByVal SARP As String,  _
                    ByVal H1_DEPTH As Double,  _
                    ByVal OM_H As Double,  _
                    ByVal OM_L As Double,  _
                    ByVal PHH As Double,  _
                    ByVal PHL As Double,  _
                    ByVal ROCKDEPH As Double,  _
                    ByVal ROCKDEPL As Double,  _
                    ByVal SEQNUM As Double,  _
                    ByVal SHRINKSW As String,  _
                    ByVal SLOPE_H As Double,  _
                    ByVal SLOPE_L As Double,  _
                    ByVal SSANAME As String,  _
                    ByVal WTBEG As String,  _
                    ByVal WTDEPH As Double,  _
                    ByVal WTDEPL As Double,  _
                    ByVal WTEND As String,  _
                    ByVal WTKIND As String,  _
                    ByVal MUKEY As String) As Soil_maRow
            Dim rowSoil_maRow As Soil_maRow = CType(Me.NewRow,Soil_maRow)
            Dim columnValuesArray() As Object = New Object() {STATE, SSAID, MUSYM, PCT_COMP, COMP_NAME, TEXTURE, HYDRO, USER_OM, USER_DEPTH, KFACT, SLOPEGR15, CRACKSGR24, HWT_LT_24, SLP, SSRP, SARP, H1_DEPTH, OM_H, OM_L, PHH, PHL, ROCKDEPH, ROCKDEPL, SEQNUM, SHRINKSW, SLOPE_H, SLOPE_L, SSANAME, WTBEG, WTDEPH, WTDEPL, WTEND, WTKIND, MUKEY}
            rowSoil_maRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSoil_maRow)
            Return rowSoil_maRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Soil_maDataTable = CType(MyBase.Clone,Soil_maDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Soil_maDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnSTATE = MyBase.Columns("STATE")
            Me.columnSSAID = MyBase.Columns("SSAID")
            Me.columnMUSYM = MyBase.Columns("MUSYM")
            Me.columnPCT_COMP = MyBase.Columns("PCT_COMP")
            Me.columnCOMP_NAME = MyBase.Columns("COMP_NAME")
            Me.columnTEXTURE = MyBase.Columns("TEXTURE")
            Me.columnHYDRO = MyBase.Columns("HYDRO")
            Me.columnUSER_OM = MyBase.Columns("USER_OM")
            Me.columnUSER_DEPTH = MyBase.Columns("USER_DEPTH")
            Me.columnKFACT = MyBase.Columns("KFACT")
            Me.columnSLOPEGR15 = MyBase.Columns("SLOPEGR15")
            Me.columnCRACKSGR24 = MyBase.Columns("CRACKSGR24")
            Me.columnHWT_LT_24 = MyBase.Columns("HWT_LT_24")
            Me.columnSLP = MyBase.Columns("SLP")
            Me.columnSSRP = MyBase.Columns("SSRP")
            Me.columnSARP = MyBase.Columns("SARP")
            Me.columnH1_DEPTH = MyBase.Columns("H1_DEPTH")
            Me.columnOM_H = MyBase.Columns("OM_H")
            Me.columnOM_L = MyBase.Columns("OM_L")
            Me.columnPHH = MyBase.Columns("PHH")
            Me.columnPHL = MyBase.Columns("PHL")
            Me.columnROCKDEPH = MyBase.Columns("ROCKDEPH")
            Me.columnROCKDEPL = MyBase.Columns("ROCKDEPL")
            Me.columnSEQNUM = MyBase.Columns("SEQNUM")
            Me.columnSHRINKSW = MyBase.Columns("SHRINKSW")
            Me.columnSLOPE_H = MyBase.Columns("SLOPE_H")
            Me.columnSLOPE_L = MyBase.Columns("SLOPE_L")
            Me.columnSSANAME = MyBase.Columns("SSANAME")
            Me.columnWTBEG = MyBase.Columns("WTBEG")
            Me.columnWTDEPH = MyBase.Columns("WTDEPH")
            Me.columnWTDEPL = MyBase.Columns("WTDEPL")
            Me.columnWTEND = MyBase.Columns("WTEND")
            Me.columnWTKIND = MyBase.Columns("WTKIND")
            Me.columnMUKEY = MyBase.Columns("MUKEY")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnSTATE = New Global.System.Data.DataColumn("STATE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTATE)
            Me.columnSSAID = New Global.System.Data.DataColumn("SSAID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSSAID)
            Me.columnMUSYM = New Global.System.Data.DataColumn("MUSYM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMUSYM)
            Me.columnPCT_COMP = New Global.System.Data.DataColumn("PCT_COMP", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPCT_COMP)
            Me.columnCOMP_NAME = New Global.System.Data.DataColumn("COMP_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMP_NAME)
            Me.columnTEXTURE = New Global.System.Data.DataColumn("TEXTURE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTEXTURE)
            Me.columnHYDRO = New Global.System.Data.DataColumn("HYDRO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHYDRO)
            Me.columnUSER_OM = New Global.System.Data.DataColumn("USER_OM", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSER_OM)
            Me.columnUSER_DEPTH = New Global.System.Data.DataColumn("USER_DEPTH", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSER_DEPTH)
            Me.columnKFACT = New Global.System.Data.DataColumn("KFACT", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKFACT)
            Me.columnSLOPEGR15 = New Global.System.Data.DataColumn("SLOPEGR15", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSLOPEGR15)
            Me.columnCRACKSGR24 = New Global.System.Data.DataColumn("CRACKSGR24", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCRACKSGR24)
            Me.columnHWT_LT_24 = New Global.System.Data.DataColumn("HWT_LT_24", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHWT_LT_24)
            Me.columnSLP = New Global.System.Data.DataColumn("SLP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSLP)
            Me.columnSSRP = New Global.System.Data.DataColumn("SSRP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSSRP)
            Me.columnSARP = New Global.System.Data.DataColumn("SARP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSARP)
            Me.columnH1_DEPTH = New Global.System.Data.DataColumn("H1_DEPTH", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnH1_DEPTH)
            Me.columnOM_H = New Global.System.Data.DataColumn("OM_H", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOM_H)
            Me.columnOM_L = New Global.System.Data.DataColumn("OM_L", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOM_L)
            Me.columnPHH = New Global.System.Data.DataColumn("PHH", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPHH)
            Me.columnPHL = New Global.System.Data.DataColumn("PHL", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPHL)
            Me.columnROCKDEPH = New Global.System.Data.DataColumn("ROCKDEPH", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnROCKDEPH)
            Me.columnROCKDEPL = New Global.System.Data.DataColumn("ROCKDEPL", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnROCKDEPL)
            Me.columnSEQNUM = New Global.System.Data.DataColumn("SEQNUM", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEQNUM)
            Me.columnSHRINKSW = New Global.System.Data.DataColumn("SHRINKSW", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSHRINKSW)
            Me.columnSLOPE_H = New Global.System.Data.DataColumn("SLOPE_H", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSLOPE_H)
            Me.columnSLOPE_L = New Global.System.Data.DataColumn("SLOPE_L", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSLOPE_L)
            Me.columnSSANAME = New Global.System.Data.DataColumn("SSANAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSSANAME)
            Me.columnWTBEG = New Global.System.Data.DataColumn("WTBEG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWTBEG)
            Me.columnWTDEPH = New Global.System.Data.DataColumn("WTDEPH", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWTDEPH)
            Me.columnWTDEPL = New Global.System.Data.DataColumn("WTDEPL", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWTDEPL)
            Me.columnWTEND = New Global.System.Data.DataColumn("WTEND", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWTEND)
            Me.columnWTKIND = New Global.System.Data.DataColumn("WTKIND", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWTKIND)
            Me.columnMUKEY = New Global.System.Data.DataColumn("MUKEY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMUKEY)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewSoil_maRow() As Soil_maRow
            Return CType(Me.NewRow,Soil_maRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Soil_maRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Soil_maRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Soil_maRowChanged(Me, New Soil_maRowChangeEvent(CType(e.Row,Soil_maRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent Soil_maRowChanging(Me, New Soil_maRowChangeEvent(CType(e.Row,Soil_maRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent Soil_maRowDeleted(Me, New Soil_maRowChangeEvent(CType(e.Row,Soil_maRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent Soil_maRowDeleting(Me, New Soil_maRowChangeEvent(CType(e.Row,Soil_maRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveSoil_maRow(ByVal row As Soil_maRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As dsSoils = New dsSoils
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
            attribute2.FixedValue = "Soil_maDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Soil_maRow
        Inherits Global.System.Data.DataRow
        
        Private tableSoil_ma As Soil_maDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSoil_ma = CType(Me.Table,Soil_maDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STATE() As String
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.STATEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STATE' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.STATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SSAID() As String
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.SSAIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SSAID' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.SSAIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MUSYM() As String
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.MUSYMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MUSYM' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.MUSYMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PCT_COMP() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.PCT_COMPColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PCT_COMP' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.PCT_COMPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COMP_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.COMP_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COMP_NAME' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.COMP_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TEXTURE() As String
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.TEXTUREColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TEXTURE' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.TEXTUREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HYDRO() As String
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.HYDROColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HYDRO' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.HYDROColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property USER_OM() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.USER_OMColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'USER_OM' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.USER_OMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property USER_DEPTH() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.USER_DEPTHColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'USER_DEPTH' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.USER_DEPTHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KFACT() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.KFACTColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KFACT' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.KFACTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SLOPEGR15() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.SLOPEGR15Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SLOPEGR15' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.SLOPEGR15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CRACKSGR24() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.CRACKSGR24Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CRACKSGR24' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.CRACKSGR24Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HWT_LT_24() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.HWT_LT_24Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HWT_LT_24' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.HWT_LT_24Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SLP() As String
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.SLPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SLP' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.SLPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SSRP() As String
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.SSRPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SSRP' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.SSRPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SARP() As String
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.SARPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SARP' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.SARPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property H1_DEPTH() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.H1_DEPTHColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'H1_DEPTH' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.H1_DEPTHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OM_H() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.OM_HColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OM_H' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.OM_HColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OM_L() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.OM_LColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OM_L' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.OM_LColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PHH() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.PHHColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PHH' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.PHHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PHL() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.PHLColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PHL' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.PHLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ROCKDEPH() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.ROCKDEPHColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ROCKDEPH' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.ROCKDEPHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ROCKDEPL() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.ROCKDEPLColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ROCKDEPL' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.ROCKDEPLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SEQNUM() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.SEQNUMColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEQNUM' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.SEQNUMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SHRINKSW() As String
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.SHRINKSWColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SHRINKSW' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.SHRINKSWColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SLOPE_H() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.SLOPE_HColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SLOPE_H' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.SLOPE_HColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SLOPE_L() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.SLOPE_LColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SLOPE_L' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.SLOPE_LColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SSANAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.SSANAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SSANAME' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.SSANAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WTBEG() As String
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.WTBEGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WTBEG' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.WTBEGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WTDEPH() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.WTDEPHColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WTDEPH' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.WTDEPHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WTDEPL() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.WTDEPLColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WTDEPL' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.WTDEPLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WTEND() As String
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.WTENDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WTEND' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.WTENDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WTKIND() As String
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.WTKINDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WTKIND' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.WTKINDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MUKEY() As String
            Get
                Try 
                    Return CType(Me(Me.tableSoil_ma.MUKEYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MUKEY' in table 'Soil_ma' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSoil_ma.MUKEYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTATENull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.STATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTATENull()
            Me(Me.tableSoil_ma.STATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSSAIDNull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.SSAIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSSAIDNull()
            Me(Me.tableSoil_ma.SSAIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMUSYMNull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.MUSYMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMUSYMNull()
            Me(Me.tableSoil_ma.MUSYMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPCT_COMPNull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.PCT_COMPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPCT_COMPNull()
            Me(Me.tableSoil_ma.PCT_COMPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOMP_NAMENull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.COMP_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOMP_NAMENull()
            Me(Me.tableSoil_ma.COMP_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTEXTURENull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.TEXTUREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTEXTURENull()
            Me(Me.tableSoil_ma.TEXTUREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHYDRONull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.HYDROColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHYDRONull()
            Me(Me.tableSoil_ma.HYDROColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUSER_OMNull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.USER_OMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUSER_OMNull()
            Me(Me.tableSoil_ma.USER_OMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUSER_DEPTHNull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.USER_DEPTHColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUSER_DEPTHNull()
            Me(Me.tableSoil_ma.USER_DEPTHColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKFACTNull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.KFACTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKFACTNull()
            Me(Me.tableSoil_ma.KFACTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSLOPEGR15Null() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.SLOPEGR15Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSLOPEGR15Null()
            Me(Me.tableSoil_ma.SLOPEGR15Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCRACKSGR24Null() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.CRACKSGR24Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCRACKSGR24Null()
            Me(Me.tableSoil_ma.CRACKSGR24Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHWT_LT_24Null() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.HWT_LT_24Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHWT_LT_24Null()
            Me(Me.tableSoil_ma.HWT_LT_24Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSLPNull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.SLPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSLPNull()
            Me(Me.tableSoil_ma.SLPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSSRPNull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.SSRPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSSRPNull()
            Me(Me.tableSoil_ma.SSRPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSARPNull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.SARPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSARPNull()
            Me(Me.tableSoil_ma.SARPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsH1_DEPTHNull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.H1_DEPTHColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetH1_DEPTHNull()
            Me(Me.tableSoil_ma.H1_DEPTHColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOM_HNull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.OM_HColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOM_HNull()
            Me(Me.tableSoil_ma.OM_HColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOM_LNull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.OM_LColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOM_LNull()
            Me(Me.tableSoil_ma.OM_LColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPHHNull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.PHHColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPHHNull()
            Me(Me.tableSoil_ma.PHHColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPHLNull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.PHLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPHLNull()
            Me(Me.tableSoil_ma.PHLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsROCKDEPHNull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.ROCKDEPHColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetROCKDEPHNull()
            Me(Me.tableSoil_ma.ROCKDEPHColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsROCKDEPLNull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.ROCKDEPLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetROCKDEPLNull()
            Me(Me.tableSoil_ma.ROCKDEPLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEQNUMNull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.SEQNUMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEQNUMNull()
            Me(Me.tableSoil_ma.SEQNUMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSHRINKSWNull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.SHRINKSWColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSHRINKSWNull()
            Me(Me.tableSoil_ma.SHRINKSWColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSLOPE_HNull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.SLOPE_HColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSLOPE_HNull()
            Me(Me.tableSoil_ma.SLOPE_HColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSLOPE_LNull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.SLOPE_LColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSLOPE_LNull()
            Me(Me.tableSoil_ma.SLOPE_LColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSSANAMENull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.SSANAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSSANAMENull()
            Me(Me.tableSoil_ma.SSANAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWTBEGNull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.WTBEGColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWTBEGNull()
            Me(Me.tableSoil_ma.WTBEGColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWTDEPHNull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.WTDEPHColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWTDEPHNull()
            Me(Me.tableSoil_ma.WTDEPHColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWTDEPLNull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.WTDEPLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWTDEPLNull()
            Me(Me.tableSoil_ma.WTDEPLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWTENDNull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.WTENDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWTENDNull()
            Me(Me.tableSoil_ma.WTENDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWTKINDNull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.WTKINDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWTKINDNull()
            Me(Me.tableSoil_ma.WTKINDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMUKEYNull() As Boolean
            Return Me.IsNull(Me.tableSoil_ma.MUKEYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMUKEYNull()
            Me(Me.tableSoil_ma.MUKEYColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Soil_maRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Soil_maRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Soil_maRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Soil_maRow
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
