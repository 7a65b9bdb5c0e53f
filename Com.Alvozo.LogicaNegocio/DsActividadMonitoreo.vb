' Holds an in-memory cache for one table, TblActividadMonitoreo, with 25 typed columns of
' activity, area, category, percentage and risk values. The DataSet keeps a field pointing at its
' table, the table keeps one field per column, and each row keeps a field pointing back at its
' table and reads its cells through those column fields. Construction, cloning, deserialization
' and XML reading all rebuild this typed shape, and each path that replaces or reloads tables must
' rebind the cached references with InitVars before any typed property is used. Row changes made
' through the table are also raised again as typed events carrying
' TblActividadMonitoreoRowChangeEvent.
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsActividadMonitoreo"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class DsActividadMonitoreo
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Cached reference to the single typed table in MyBase.Tables. InitClass sets it on normal
    ''' construction, and InitVars rebinds it after cloning, deserializing, reading XML or removing
    ''' a table. It is Nothing when no table named TblActividadMonitoreo is present.
    ''' </summary>
    Private tableTblActividadMonitoreo As TblActividadMonitoreoDataTable
    
    ''' <summary>
    ''' Backing store for the overridden SchemaSerializationMode property. It starts as
    ''' IncludeSchema, so serialized output carries the schema unless a caller switches to
    ''' ExcludeSchema. Clone copies it explicitly because it lives on this class and not on the base
    ''' DataSet.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Builds the empty schema inside BeginInit/EndInit, then subscribes SchemaChanged to both the
    ''' Tables and Relations collections. Removing a table later therefore refreshes the cached
    ''' field instead of leaving it pointing at a detached table. The handler is attached after
    ''' InitClass, so the initial Tables.Add inside InitClass is not seen by it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        ' One delegate instance is shared by both collections, so both kinds of schema change go
        ' through the same Remove check in SchemaChanged.
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' Deserialization constructor. It passes False to the base so the base does not build the
    ''' schema itself, and this body decides how to rebuild it. In binary form the base has already
    ''' restored the tables, and each table's own serialization constructor has bound its columns.
    ''' Only the DataSet's table field is rebound with InitVars(False), and the handlers are
    ''' attached before the early return.
    ''' </summary>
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
        ' In every non-binary case the schema travels as an XML string under the "XmlSchema" key.
        ' Both branches below read from it.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' In IncludeSchema mode the schema is first loaded into a plain DataSet. A typed table is
        ' then created from the untyped one, so the table stored here is a
        ' TblActividadMonitoreoDataTable rather than a plain DataTable. Without that wrapping, the
        ' CType in InitVars would throw InvalidCastException.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' The typed table constructor copies only table-level settings, not columns. The Merge
            ' below with MissingSchemaAction.Add is what adds the columns, and InitVars then binds
            ' the column fields. If the schema has no table of that name, nothing is added here
            ' and the table field later becomes Nothing.
            If (Not (ds.Tables("TblActividadMonitoreo")) Is Nothing) Then
                MyBase.Tables.Add(New TblActividadMonitoreoDataTable(ds.Tables("TblActividadMonitoreo")))
            End If
            ' Copies the DataSet-level settings read from the schema onto this instance one by
            ' one. The Merge that follows brings over tables and columns, and these properties are
            ' assigned separately from it.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge with preserveChanges False and MissingSchemaAction.Add adds whatever tables
            ' and columns the temporary DataSet has that this instance lacks. InitVars must follow
            ' so the DataSet's table field and the table's column fields point at the merged
            ' objects.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            ' In ExcludeSchema mode the schema string is read straight into this instance instead
            ' of going through a temporary DataSet.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is restored only after the schema is in place, because the data is loaded into
        ' the tables that schema defined. After that, the same SchemaChanged handler as in the
        ' public constructor is attached.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Typed access to the single table. It returns the cached field, so it reflects whatever
    ''' InitClass or InitVars last stored and is Nothing after the table is removed. It is hidden
    ''' from the property browser and serialized by content for the designer.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblActividadMonitoreo() As TblActividadMonitoreoDataTable
        Get
            Return Me.tableTblActividadMonitoreo
        End Get
    End Property
    
    ''' <summary>
    ''' Overridden so the mode is kept per instance in _schemaSerializationMode and shown to the
    ''' designer. InitClass sets it to IncludeSchema, and Clone copies it onto the clone.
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
    ''' Shadows the base collection only to hide it from designer serialization. It returns the same
    ''' MyBase.Tables object, so tables added or removed through it still raise the
    ''' CollectionChanged events that SchemaChanged listens to.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    ''' <summary>
    ''' Same for relations. InitClass defines none, but the Relations CollectionChanged event is
    ''' still wired to SchemaChanged.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    ''' <summary>
    ''' Override through which the base DataSet can have a derived instance rebuild its own schema.
    ''' It repeats the constructor's BeginInit, InitClass, EndInit sequence without attaching the
    ''' schema-change handlers again.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' The base Clone produces a copy of this type with the same schema but without this class's
    ''' cached fields set. InitVars therefore binds the clone's table field and column fields to the
    ''' clone's own table and columns before it is returned.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        ' The CType relies on the base Clone creating an instance of this same class. Its result
        ' is typed only as DataSet.
        Dim cln As DsActividadMonitoreo = CType(MyBase.Clone,DsActividadMonitoreo)
        cln.InitVars
        ' The mode is held in a field of this class, so the base copy does not carry it and it is
        ' assigned here.
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Returning False keeps the designer from persisting the Tables collection, since InitClass
    ''' recreates the table on every construction.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Returning False keeps the designer from persisting Relations, for the same reason as Tables.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Reads this DataSet from the XML its XML-serialization path writes. When the XML carries a
    ''' schema, Reset empties this instance and the whole document is read into a plain DataSet. The
    ''' same wrap-then-merge sequence as the deserialization constructor then runs, and here Merge
    ''' brings in both schema and rows. Otherwise ReadXml reads straight into the existing typed
    ''' schema and InitVars rebinds the fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            ' Only a table with the exact name TblActividadMonitoreo is wrapped in the typed
            ' class. Other tables in the document arrive through Merge as plain DataTables.
            If (Not (ds.Tables("TblActividadMonitoreo")) Is Nothing) Then
                MyBase.Tables.Add(New TblActividadMonitoreoDataTable(ds.Tables("TblActividadMonitoreo")))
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
            ' Without an inline schema the XML is matched against the columns this instance
            ' already has from InitClass. InitVars afterwards covers the case where ReadXml
            ' changed the table set.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Serializes this instance's schema to an in-memory stream and parses it back as an XmlSchema
    ''' object. Both schema provider methods below use it to compare against, and add to, a caller's
    ''' schema set.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinds the stream after writing. Without this the reader would start at the end and
        ' find no schema to parse.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Convenience overload that rebinds both the DataSet's table field and the table's column
    ''' fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' Looks the table up by name and casts it to the typed class, so the table under that name
    ''' must be a TblActividadMonitoreoDataTable. A plain DataTable there would make CType throw,
    ''' which is why the loading paths wrap untyped tables before merging. A missing table gives
    ''' Nothing, and the column rebind is then skipped. Pass False when the table's columns are
    ''' already bound, as after binary deserialization.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableTblActividadMonitoreo = CType(MyBase.Tables("TblActividadMonitoreo"),TblActividadMonitoreoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblActividadMonitoreo) Is Nothing) Then
                Me.tableTblActividadMonitoreo.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Defines the schema of a freshly constructed instance: the DataSet name and namespace,
    ''' constraint enforcement on, IncludeSchema mode, and one new typed table added to the base
    ''' collection. The Namespace set here is also what both schema provider methods read into the
    ''' xs:any and into the fixed namespace attribute.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsActividadMonitoreo"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsActividadMonitoreo.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblActividadMonitoreo = New TblActividadMonitoreoDataTable()
        MyBase.Tables.Add(Me.tableTblActividadMonitoreo)
    End Sub
    
    ''' <summary>
    ''' Returning False stops the designer from serializing the table property, matching the Tables
    ''' and Relations overrides.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblActividadMonitoreo() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Handler shared by the Tables and Relations CollectionChanged events. Only Remove triggers a
    ''' rebind: once the table is gone, InitVars finds no table under that name and sets the field
    ''' to Nothing. Add and Refresh actions are ignored here.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Schema provider named in the XmlSchemaProviderAttribute on this class. It describes the
    ''' DataSet's XML type as a sequence holding one xs:any from this DataSet's namespace. It also
    ''' makes sure the DataSet schema is in the caller's set, adding it only when no byte-identical
    ''' schema with the same target namespace is already there, so repeated calls do not register
    ''' duplicates.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A temporary instance is built only to read its Namespace and to obtain its schema
        ' through GetSchemaSerializable.
        Dim ds As DsActividadMonitoreo = New DsActividadMonitoreo()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' When the set already has schemas for this target namespace, each one is serialized into
        ' s2 and compared byte for byte with s1, which holds the serialized form of this DataSet's
        ' schema.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    ' SetLength(0) empties s2 before each candidate. Otherwise bytes left over
                    ' from a longer previous schema would stay in the stream and distort the
                    ' comparison.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Schemas of different serialized length cannot match, so only equal lengths
                    ' are compared. Both streams are rewound first because Write left them
                    ' positioned at their ends.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' Advances both streams one byte at a time while the bytes agree. Example:
                        ' two 500-byte schemas that first differ at index 120 leave s1.Position at
                        ' 121 after the mismatching read, not 500, so the next candidate is tried.
                        ' If all 500 bytes match, s1.Position equals s1.Length.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' Reaching the end of s1 means every byte matched. The identical schema is
                        ' already registered, so the type is returned without adding a second
                        ' copy.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' The Finally block closes both memory streams whether the loop returns early on a
                ' match or runs out of candidates.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' Reached when the namespace is absent from the set or no existing schema matched byte for
        ' byte. The DataSet schema is added so the set holds the schema that the returned type's
        ' xs:any namespace refers to.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Signature of the four typed row events on TblActividadMonitoreoDataTable. Handlers receive
    ''' the table as sender, plus the typed row and its DataRowAction.
    ''' </summary>
    Public Delegate Sub TblActividadMonitoreoRowChangeEventHandler(ByVal sender As Object, ByVal e As TblActividadMonitoreoRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblActividadMonitoreoDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' One cached DataColumn per column. InitClass sets them on construction, and InitVars
        ''' rebinds them by name. Every typed row property and null helper reaches its cell through
        ''' these fields, so a field left Nothing makes the matching row accessors fail.
        ''' </summary>
        Private columnidActividadMonitoreoBcp As Global.System.Data.DataColumn
        
        Private columnidActividadCritica As Global.System.Data.DataColumn
        
        Private columnidMonitoreoBcp As Global.System.Data.DataColumn
        
        Private columnidProteccionEmpresaMonitoreo As Global.System.Data.DataColumn
        
        Private columnproteccionExistenteMonitoreo As Global.System.Data.DataColumn
        
        Private columnriesgoResidualMonitoreo As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Declared as Double in InitClass and in the add method, unlike the Decimal protection,
        ''' risk and percentage columns around it.
        ''' </summary>
        Private columnproteccionExistente As Global.System.Data.DataColumn
        
        Private columnidCategoriaBcp As Global.System.Data.DataColumn
        
        Private columntotalAreas As Global.System.Data.DataColumn
        
        Private columntotalCategorias As Global.System.Data.DataColumn
        
        Private columnidArea As Global.System.Data.DataColumn
        
        Private columntotalRequerimientos As Global.System.Data.DataColumn
        
        Private columnporcentajePE As Global.System.Data.DataColumn
        
        Private columnporcentajeRR As Global.System.Data.DataColumn
        
        Private columnidCategoriaRiesgo As Global.System.Data.DataColumn
        
        Private columnvalorExpoRiesgo As Global.System.Data.DataColumn
        
        Private columnvalorProteccion As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Boolean column. Like the numeric columns, it has no default value, so a new row holds
        ''' DBNull here until assigned.
        ''' </summary>
        Private columnterminado As Global.System.Data.DataColumn
        
        Private columnidPlanMejoramientoBcp As Global.System.Data.DataColumn
        
        Private columnidEfectividad As Global.System.Data.DataColumn
        
        Private columnponderacionExpoRiesgo As Global.System.Data.DataColumn
        
        Private columnidRequerimientoBcp As Global.System.Data.DataColumn
        
        Private columndescripcionActividad As Global.System.Data.DataColumn
        
        Private columnnombreArea As Global.System.Data.DataColumn
        
        Private columndescripcionCategoria As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' The table name is set before the columns are built. "TblActividadMonitoreo" is the key
        ''' that the DataSet's InitVars and the loading paths use to find this table, so changing it
        ''' here breaks those lookups.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblActividadMonitoreo"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Wraps an untyped table read from a schema. CaseSensitive, Locale and Namespace are
        ''' copied only where they differ from the source's DataSet, so values the source inherited
        ''' stay inherited here too. Prefix and MinimumCapacity are copied unconditionally. No
        ''' columns are created here; the caller's Merge supplies them. The source must belong to a
        ''' DataSet, since table.DataSet is dereferenced.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their string names rather than as CultureInfo objects.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Binary deserialization constructor. The base restores columns and rows, and InitVars
        ''' then binds the column fields to the restored columns by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Each column accessor returns its cached field, which is the same DataColumn object the
        ''' row properties use. It can be passed to DataRow indexers or column operations instead of
        ''' repeating the name string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idActividadMonitoreoBcpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidActividadMonitoreoBcp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idActividadCriticaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidActividadCritica
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idMonitoreoBcpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidMonitoreoBcp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idProteccionEmpresaMonitoreoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidProteccionEmpresaMonitoreo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property proteccionExistenteMonitoreoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnproteccionExistenteMonitoreo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property riesgoResidualMonitoreoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnriesgoResidualMonitoreo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property proteccionExistenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnproteccionExistente
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idCategoriaBcpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidCategoriaBcp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property totalAreasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntotalAreas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property totalCategoriasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntotalCategorias
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property totalRequerimientosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntotalRequerimientos
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property porcentajePEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnporcentajePE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property porcentajeRRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnporcentajeRR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idCategoriaRiesgoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidCategoriaRiesgo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valorExpoRiesgoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorExpoRiesgo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valorProteccionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorProteccion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property terminadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnterminado
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idPlanMejoramientoBcpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidPlanMejoramientoBcp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEfectividadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEfectividad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ponderacionExpoRiesgoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnponderacionExpoRiesgo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idRequerimientoBcpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidRequerimientoBcp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionActividadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionActividad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nombreAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionCategoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionCategoria
            End Get
        End Property
        
        ''' <summary>
        ''' Counts Rows directly, so rows marked Deleted but not yet accepted are included.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Positional typed access. The index must be from 0 to Count - 1, or Rows throws. The cast
        ''' works because this table builds its rows through NewRowFromBuilder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblActividadMonitoreoRow
            Get
                Return CType(Me.Rows(index),TblActividadMonitoreoRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed row events. The On... overrides below raise them after the base events, and only
        ''' when at least one handler is attached.
        ''' </summary>
        Public Event TblActividadMonitoreoRowChanging As TblActividadMonitoreoRowChangeEventHandler
        
        Public Event TblActividadMonitoreoRowChanged As TblActividadMonitoreoRowChangeEventHandler
        
        Public Event TblActividadMonitoreoRowDeleting As TblActividadMonitoreoRowChangeEventHandler
        
        Public Event TblActividadMonitoreoRowDeleted As TblActividadMonitoreoRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row built by NewTblActividadMonitoreoRow. The row must belong to this table and
        ''' not already be attached, otherwise Rows.Add throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblActividadMonitoreoRow(ByVal row As TblActividadMonitoreoRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Creates, fills and adds a row in one call. There is no way to pass DBNull for the
        ''' value-type parameters; to leave such a column null, build the row with
        ''' NewTblActividadMonitoreoRow, assign only some properties and use the matching Set...Null
        ''' methods.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblActividadMonitoreoRow(ByVal idActividadMonitoreoBcp As Integer, ByVal idActividadCritica As Integer, ByVal idMonitoreoBcp As Integer, ByVal idProteccionEmpresaMonitoreo As Integer, ByVal proteccionExistenteMonitoreo As Decimal, ByVal riesgoResidualMonitoreo As Decimal, ByVal proteccionExistente As Double, ByVal idCategoriaBcp As Integer, ByVal totalAreas As Integer, ByVal totalCategorias As Integer, ByVal idArea As Integer, ByVal totalRequerimientos As Integer, ByVal porcentajePE As Decimal, ByVal porcentajeRR As Decimal, ByVal idCategoriaRiesgo As Integer, ByVal valorExpoRiesgo As Decimal, ByVal valorProteccion As Integer, ByVal terminado As Boolean, ByVal idPlanMejoramientoBcp As Integer, ByVal idEfectividad As Integer, ByVal ponderacionExpoRiesgo As Decimal, ByVal idRequerimientoBcp As Integer, ByVal descripcionActividad As String, ByVal nombreArea As String, ByVal descripcionCategoria As String) As TblActividadMonitoreoRow
            Dim rowTblActividadMonitoreoRow As TblActividadMonitoreoRow = CType(Me.NewRow,TblActividadMonitoreoRow)
            ' Values are assigned by position, so this array must keep the column order of
            ' InitClass. The first value goes to column 0 (idActividadMonitoreoBcp), terminado
            ' lands in column 17, and descripcionCategoria in column 24. Reordering columns
            ' without reordering this array stores values in the wrong columns wherever the types
            ' happen to convert.
            Dim columnValuesArray() As Object = New Object() {idActividadMonitoreoBcp, idActividadCritica, idMonitoreoBcp, idProteccionEmpresaMonitoreo, proteccionExistenteMonitoreo, riesgoResidualMonitoreo, proteccionExistente, idCategoriaBcp, totalAreas, totalCategorias, idArea, totalRequerimientos, porcentajePE, porcentajeRR, idCategoriaRiesgo, valorExpoRiesgo, valorProteccion, terminado, idPlanMejoramientoBcp, idEfectividad, ponderacionExpoRiesgo, idRequerimientoBcp, descripcionActividad, nombreArea, descripcionCategoria}
            ' Assigning ItemArray converts each value to its column's type and throws if one
            ' cannot be converted or if more values are given than there are columns.
            rowTblActividadMonitoreoRow.ItemArray = columnValuesArray
            ' Adding the row raises RowChanging and RowChanged with DataRowAction.Add, which reach
            ' the typed events below. InitClass defines no primary key or unique constraint, so
            ' rows with repeated id values are accepted.
            Me.Rows.Add(rowTblActividadMonitoreoRow)
            Return rowTblActividadMonitoreoRow
        End Function
        
        ''' <summary>
        ''' Enumerates Rows, so For Each over the table yields its rows. Items come back as Object
        ''' and can be cast to TblActividadMonitoreoRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' As with the DataSet's Clone, the base copy does not set this class's column fields, so
        ''' InitVars binds them to the clone's own columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblActividadMonitoreoDataTable = CType(MyBase.Clone,TblActividadMonitoreoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Used by the base DataTable whenever it needs a fresh instance, as in Clone and Copy, so
        ''' those copies keep this typed class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblActividadMonitoreoDataTable()
        End Function
        
        ''' <summary>
        ''' Rebinds each column field by name. A name missing from Columns leaves that field
        ''' Nothing, and the row property for it then fails. Needed whenever columns were created by
        ''' something other than InitClass: cloning, binary deserialization or a merge from a
        ''' schema.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnidActividadMonitoreoBcp = MyBase.Columns("idActividadMonitoreoBcp")
            Me.columnidActividadCritica = MyBase.Columns("idActividadCritica")
            Me.columnidMonitoreoBcp = MyBase.Columns("idMonitoreoBcp")
            Me.columnidProteccionEmpresaMonitoreo = MyBase.Columns("idProteccionEmpresaMonitoreo")
            Me.columnproteccionExistenteMonitoreo = MyBase.Columns("proteccionExistenteMonitoreo")
            Me.columnriesgoResidualMonitoreo = MyBase.Columns("riesgoResidualMonitoreo")
            Me.columnproteccionExistente = MyBase.Columns("proteccionExistente")
            Me.columnidCategoriaBcp = MyBase.Columns("idCategoriaBcp")
            Me.columntotalAreas = MyBase.Columns("totalAreas")
            Me.columntotalCategorias = MyBase.Columns("totalCategorias")
            Me.columnidArea = MyBase.Columns("idArea")
            Me.columntotalRequerimientos = MyBase.Columns("totalRequerimientos")
            Me.columnporcentajePE = MyBase.Columns("porcentajePE")
            Me.columnporcentajeRR = MyBase.Columns("porcentajeRR")
            Me.columnidCategoriaRiesgo = MyBase.Columns("idCategoriaRiesgo")
            Me.columnvalorExpoRiesgo = MyBase.Columns("valorExpoRiesgo")
            Me.columnvalorProteccion = MyBase.Columns("valorProteccion")
            Me.columnterminado = MyBase.Columns("terminado")
            Me.columnidPlanMejoramientoBcp = MyBase.Columns("idPlanMejoramientoBcp")
            Me.columnidEfectividad = MyBase.Columns("idEfectividad")
            Me.columnponderacionExpoRiesgo = MyBase.Columns("ponderacionExpoRiesgo")
            Me.columnidRequerimientoBcp = MyBase.Columns("idRequerimientoBcp")
            Me.columndescripcionActividad = MyBase.Columns("descripcionActividad")
            Me.columnnombreArea = MyBase.Columns("nombreArea")
            Me.columndescripcionCategoria = MyBase.Columns("descripcionCategoria")
        End Sub
        
        ''' <summary>
        ''' Builds the 25 columns in the fixed order that AddTblActividadMonitoreoRow relies on.
        ''' Each has no expression and MappingType.Element, so it is written as a child element in
        ''' XML and no column is computed from others. None disallows nulls, so apart from the three
        ''' string columns every column of a new row starts as DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnidActividadMonitoreoBcp = New Global.System.Data.DataColumn("idActividadMonitoreoBcp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidActividadMonitoreoBcp)
            Me.columnidActividadCritica = New Global.System.Data.DataColumn("idActividadCritica", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidActividadCritica)
            Me.columnidMonitoreoBcp = New Global.System.Data.DataColumn("idMonitoreoBcp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidMonitoreoBcp)
            Me.columnidProteccionEmpresaMonitoreo = New Global.System.Data.DataColumn("idProteccionEmpresaMonitoreo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidProteccionEmpresaMonitoreo)
            Me.columnproteccionExistenteMonitoreo = New Global.System.Data.DataColumn("proteccionExistenteMonitoreo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnproteccionExistenteMonitoreo)
            Me.columnriesgoResidualMonitoreo = New Global.System.Data.DataColumn("riesgoResidualMonitoreo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnriesgoResidualMonitoreo)
            Me.columnproteccionExistente = New Global.System.Data.DataColumn("proteccionExistente", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnproteccionExistente)
            Me.columnidCategoriaBcp = New Global.System.Data.DataColumn("idCategoriaBcp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCategoriaBcp)
            Me.columntotalAreas = New Global.System.Data.DataColumn("totalAreas", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntotalAreas)
            Me.columntotalCategorias = New Global.System.Data.DataColumn("totalCategorias", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntotalCategorias)
            Me.columnidArea = New Global.System.Data.DataColumn("idArea", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidArea)
            Me.columntotalRequerimientos = New Global.System.Data.DataColumn("totalRequerimientos", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntotalRequerimientos)
            Me.columnporcentajePE = New Global.System.Data.DataColumn("porcentajePE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnporcentajePE)
            Me.columnporcentajeRR = New Global.System.Data.DataColumn("porcentajeRR", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnporcentajeRR)
            Me.columnidCategoriaRiesgo = New Global.System.Data.DataColumn("idCategoriaRiesgo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCategoriaRiesgo)
            Me.columnvalorExpoRiesgo = New Global.System.Data.DataColumn("valorExpoRiesgo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorExpoRiesgo)
            Me.columnvalorProteccion = New Global.System.Data.DataColumn("valorProteccion", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorProteccion)
            Me.columnterminado = New Global.System.Data.DataColumn("terminado", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnterminado)
            Me.columnidPlanMejoramientoBcp = New Global.System.Data.DataColumn("idPlanMejoramientoBcp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidPlanMejoramientoBcp)
            Me.columnidEfectividad = New Global.System.Data.DataColumn("idEfectividad", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEfectividad)
            Me.columnponderacionExpoRiesgo = New Global.System.Data.DataColumn("ponderacionExpoRiesgo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnponderacionExpoRiesgo)
            Me.columnidRequerimientoBcp = New Global.System.Data.DataColumn("idRequerimientoBcp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidRequerimientoBcp)
            Me.columndescripcionActividad = New Global.System.Data.DataColumn("descripcionActividad", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionActividad)
            Me.columnnombreArea = New Global.System.Data.DataColumn("nombreArea", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreArea)
            Me.columndescripcionCategoria = New Global.System.Data.DataColumn("descripcionCategoria", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionCategoria)
            ' The three text columns default to an empty string, so their getters return "" on a
            ' new row instead of throwing. The numeric and Boolean columns have no default and
            ' throw StrongTypingException until assigned.
            Me.columndescripcionActividad.DefaultValue = CType("",String)
            Me.columnnombreArea.DefaultValue = CType("",String)
            Me.columndescripcionCategoria.DefaultValue = CType("",String)
        End Sub
        
        ''' <summary>
        ''' Creates a detached row with this table's schema and defaults. It is not in Rows until
        ''' passed to AddTblActividadMonitoreoRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblActividadMonitoreoRow() As TblActividadMonitoreoRow
            Return CType(Me.NewRow,TblActividadMonitoreoRow)
        End Function
        
        ''' <summary>
        ''' The base NewRow calls this, so each row this table creates is a
        ''' TblActividadMonitoreoRow. The typed casts in Item and NewTblActividadMonitoreoRow depend
        ''' on it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblActividadMonitoreoRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base which row class this table uses, matching what NewRowFromBuilder returns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblActividadMonitoreoRow)
        End Function
        
        ''' <summary>
        ''' The base is called first, so the standard RowChanged event fires before the typed one.
        ''' The typed event, with its cast and new event-args object, is raised only when it has
        ''' subscribers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblActividadMonitoreoRowChangedEvent) Is Nothing) Then
                RaiseEvent TblActividadMonitoreoRowChanged(Me, New TblActividadMonitoreoRowChangeEvent(CType(e.Row,TblActividadMonitoreoRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern for RowChanging, which fires before the change is committed to the row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblActividadMonitoreoRowChangingEvent) Is Nothing) Then
                RaiseEvent TblActividadMonitoreoRowChanging(Me, New TblActividadMonitoreoRowChangeEvent(CType(e.Row,TblActividadMonitoreoRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern for RowDeleted, which fires after the row has been marked deleted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblActividadMonitoreoRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblActividadMonitoreoRowDeleted(Me, New TblActividadMonitoreoRowChangeEvent(CType(e.Row,TblActividadMonitoreoRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern for RowDeleting, which fires before the row is marked deleted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblActividadMonitoreoRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblActividadMonitoreoRowDeleting(Me, New TblActividadMonitoreoRowChangeEvent(CType(e.Row,TblActividadMonitoreoRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the row from Rows outright instead of marking it Deleted, so no deleted version
        ''' remains for a later update. Use the row's Delete method when the removal must be tracked
        ''' as a change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblActividadMonitoreoRow(ByVal row As TblActividadMonitoreoRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Schema provider for this table's XML type. The sequence allows any number of optional
        ''' elements from the XML Schema namespace, then one required element from the diffgram
        ''' namespace, both processed laxly. Two fixed attributes record the DataSet namespace and
        ''' this table's class name. The DataSet schema is then added to the set unless a
        ''' byte-identical one is already registered, using the same comparison as
        ''' GetTypedDataSetSchema.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsActividadMonitoreo = New DsActividadMonitoreo()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is how XmlSchemaParticle expresses maxOccurs="unbounded".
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
            attribute2.FixedValue = "TblActividadMonitoreoDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Same duplicate check as in GetTypedDataSetSchema: equal-length serialized schemas
            ' are compared byte by byte, and an exact match returns without adding.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when nothing identical was found for this target namespace, so the DataSet
            ' schema is registered once.
            xs.Add(dsSchema)
            Return type
        End Function
        
        Private Sub TblActividadMonitoreoDataTable_TblActividadMonitoreoRowChanging(ByVal sender As Object, ByVal e As TblActividadMonitoreoRowChangeEvent) Handles Me.TblActividadMonitoreoRowChanging
            
        End Sub
        
        Private Sub TblActividadMonitoreoDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idActividadMonitoreoBcpColumn.ColumnName) Then
                
            End If
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblActividadMonitoreoRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Cached owning table, taken from Me.Table when the row is built. Every typed property and
        ''' null helper reaches its column through it.
        ''' </summary>
        Private tableTblActividadMonitoreo As TblActividadMonitoreoDataTable
        
        ''' <summary>
        ''' Reached only through the table's NewRowFromBuilder, so Me.Table is a
        ''' TblActividadMonitoreoDataTable and the cast holds.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblActividadMonitoreo = CType(Me.Table,TblActividadMonitoreoDataTable)
        End Sub
        
        ''' <summary>
        ''' The getter casts the cell to Integer. A DBNull cell cannot be cast, so the
        ''' InvalidCastException is rethrown as StrongTypingException naming the column; call
        ''' IsidActividadMonitoreoBcpNull first when the value may be missing. The setter stores the
        ''' value through the cached column and can raise the table's column and row change events.
        ''' Every typed property below follows this pattern.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idActividadMonitoreoBcp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadMonitoreo.idActividadMonitoreoBcpColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idActividadMonitoreoBcp' in table 'TblActividadMonitoreo' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblActividadMonitoreo.idActividadMonitoreoBcpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idActividadCritica() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadMonitoreo.idActividadCriticaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idActividadCritica' in table 'TblActividadMonitoreo' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblActividadMonitoreo.idActividadCriticaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idMonitoreoBcp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadMonitoreo.idMonitoreoBcpColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idMonitoreoBcp' in table 'TblActividadMonitoreo' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTblActividadMonitoreo.idMonitoreoBcpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idProteccionEmpresaMonitoreo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadMonitoreo.idProteccionEmpresaMonitoreoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idProteccionEmpresaMonitoreo' in table 'TblActividadMonitor"& _ 
                            "eo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblActividadMonitoreo.idProteccionEmpresaMonitoreoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property proteccionExistenteMonitoreo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadMonitoreo.proteccionExistenteMonitoreoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'proteccionExistenteMonitoreo' in table 'TblActividadMonitor"& _ 
                            "eo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblActividadMonitoreo.proteccionExistenteMonitoreoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property riesgoResidualMonitoreo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadMonitoreo.riesgoResidualMonitoreoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'riesgoResidualMonitoreo' in table 'TblActividadMonitoreo' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblActividadMonitoreo.riesgoResidualMonitoreoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' This column is Double, unlike the Decimal proteccionExistenteMonitoreo and percentage
        ''' columns, so values read here are binary floating point.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property proteccionExistente() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadMonitoreo.proteccionExistenteColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'proteccionExistente' in table 'TblActividadMonitoreo' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblActividadMonitoreo.proteccionExistenteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCategoriaBcp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadMonitoreo.idCategoriaBcpColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idCategoriaBcp' in table 'TblActividadMonitoreo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblActividadMonitoreo.idCategoriaBcpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property totalAreas() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadMonitoreo.totalAreasColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'totalAreas' in table 'TblActividadMonitoreo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblActividadMonitoreo.totalAreasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property totalCategorias() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadMonitoreo.totalCategoriasColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'totalCategorias' in table 'TblActividadMonitoreo' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTblActividadMonitoreo.totalCategoriasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idArea() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadMonitoreo.idAreaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idArea' in table 'TblActividadMonitoreo' is DBNull.", e)
                End Try
            End Get
            Set
                ' idArea and nombreArea are separate columns with no relation or expression
                ' between them. Setting one leaves the other unchanged.
                Me(Me.tableTblActividadMonitoreo.idAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property totalRequerimientos() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadMonitoreo.totalRequerimientosColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'totalRequerimientos' in table 'TblActividadMonitoreo' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblActividadMonitoreo.totalRequerimientosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property porcentajePE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadMonitoreo.porcentajePEColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'porcentajePE' in table 'TblActividadMonitoreo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblActividadMonitoreo.porcentajePEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property porcentajeRR() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadMonitoreo.porcentajeRRColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'porcentajeRR' in table 'TblActividadMonitoreo' is DBNull.", e)
                End Try
            End Get
            Set
                ' The value is stored as given. No column has an expression, so setting
                ' porcentajeRR does not recompute porcentajePE or any other cell.
                Me(Me.tableTblActividadMonitoreo.porcentajeRRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCategoriaRiesgo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadMonitoreo.idCategoriaRiesgoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idCategoriaRiesgo' in table 'TblActividadMonitoreo' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblActividadMonitoreo.idCategoriaRiesgoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valorExpoRiesgo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadMonitoreo.valorExpoRiesgoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'valorExpoRiesgo' in table 'TblActividadMonitoreo' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTblActividadMonitoreo.valorExpoRiesgoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valorProteccion() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadMonitoreo.valorProteccionColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'valorProteccion' in table 'TblActividadMonitoreo' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblActividadMonitoreo.valorProteccionColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A new row leaves this cell DBNull, so reading it before assignment throws instead of
        ''' returning False. Check IsterminadoNull for rows whose flag was never set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property terminado() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadMonitoreo.terminadoColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'terminado' in table 'TblActividadMonitoreo' is DBNull.", e)
                End Try
            End Get
            Set
                ' Assigning a Boolean after SetterminadoNull makes IsterminadoNull return False
                ' again.
                Me(Me.tableTblActividadMonitoreo.terminadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idPlanMejoramientoBcp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadMonitoreo.idPlanMejoramientoBcpColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idPlanMejoramientoBcp' in table 'TblActividadMonitoreo' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblActividadMonitoreo.idPlanMejoramientoBcpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEfectividad() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadMonitoreo.idEfectividadColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idEfectividad' in table 'TblActividadMonitoreo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblActividadMonitoreo.idEfectividadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ponderacionExpoRiesgo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadMonitoreo.ponderacionExpoRiesgoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ponderacionExpoRiesgo' in table 'TblActividadMonitoreo' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblActividadMonitoreo.ponderacionExpoRiesgoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idRequerimientoBcp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadMonitoreo.idRequerimientoBcpColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idRequerimientoBcp' in table 'TblActividadMonitoreo' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblActividadMonitoreo.idRequerimientoBcpColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' For the string columns, DBNull appears only when a DBNull is stored into the cell, as
        ''' SetdescripcionActividadNull does. New rows start with the empty-string default from
        ''' InitClass.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionActividad() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadMonitoreo.descripcionActividadColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'descripcionActividad' in table 'TblActividadMonitoreo' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblActividadMonitoreo.descripcionActividadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombreArea() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadMonitoreo.nombreAreaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nombreArea' in table 'TblActividadMonitoreo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblActividadMonitoreo.nombreAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionCategoria() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadMonitoreo.descripcionCategoriaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'descripcionCategoria' in table 'TblActividadMonitoreo' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblActividadMonitoreo.descripcionCategoriaColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Tests the cell for DBNull without throwing; use it before the getter, which throws on
        ''' DBNull. Each Is...Null and Set...Null pair below works the same way for its own column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidActividadMonitoreoBcpNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadMonitoreo.idActividadMonitoreoBcpColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull through the cached column. It is the only way to clear an Integer cell
        ''' through the typed API, since the Integer setter cannot take a null.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidActividadMonitoreoBcpNull()
            Me(Me.tableTblActividadMonitoreo.idActividadMonitoreoBcpColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidActividadCriticaNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadMonitoreo.idActividadCriticaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidActividadCriticaNull()
            Me(Me.tableTblActividadMonitoreo.idActividadCriticaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidMonitoreoBcpNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadMonitoreo.idMonitoreoBcpColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidMonitoreoBcpNull()
            Me(Me.tableTblActividadMonitoreo.idMonitoreoBcpColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidProteccionEmpresaMonitoreoNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadMonitoreo.idProteccionEmpresaMonitoreoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidProteccionEmpresaMonitoreoNull()
            Me(Me.tableTblActividadMonitoreo.idProteccionEmpresaMonitoreoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsproteccionExistenteMonitoreoNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadMonitoreo.proteccionExistenteMonitoreoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetproteccionExistenteMonitoreoNull()
            Me(Me.tableTblActividadMonitoreo.proteccionExistenteMonitoreoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsriesgoResidualMonitoreoNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadMonitoreo.riesgoResidualMonitoreoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetriesgoResidualMonitoreoNull()
            Me(Me.tableTblActividadMonitoreo.riesgoResidualMonitoreoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsproteccionExistenteNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadMonitoreo.proteccionExistenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetproteccionExistenteNull()
            Me(Me.tableTblActividadMonitoreo.proteccionExistenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCategoriaBcpNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadMonitoreo.idCategoriaBcpColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCategoriaBcpNull()
            Me(Me.tableTblActividadMonitoreo.idCategoriaBcpColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstotalAreasNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadMonitoreo.totalAreasColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettotalAreasNull()
            Me(Me.tableTblActividadMonitoreo.totalAreasColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstotalCategoriasNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadMonitoreo.totalCategoriasColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettotalCategoriasNull()
            Me(Me.tableTblActividadMonitoreo.totalCategoriasColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadMonitoreo.idAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidAreaNull()
            Me(Me.tableTblActividadMonitoreo.idAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstotalRequerimientosNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadMonitoreo.totalRequerimientosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettotalRequerimientosNull()
            Me(Me.tableTblActividadMonitoreo.totalRequerimientosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsporcentajePENull() As Boolean
            Return Me.IsNull(Me.tableTblActividadMonitoreo.porcentajePEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetporcentajePENull()
            Me(Me.tableTblActividadMonitoreo.porcentajePEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsporcentajeRRNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadMonitoreo.porcentajeRRColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetporcentajeRRNull()
            Me(Me.tableTblActividadMonitoreo.porcentajeRRColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCategoriaRiesgoNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadMonitoreo.idCategoriaRiesgoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCategoriaRiesgoNull()
            Me(Me.tableTblActividadMonitoreo.idCategoriaRiesgoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorExpoRiesgoNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadMonitoreo.valorExpoRiesgoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorExpoRiesgoNull()
            Me(Me.tableTblActividadMonitoreo.valorExpoRiesgoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorProteccionNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadMonitoreo.valorProteccionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorProteccionNull()
            Me(Me.tableTblActividadMonitoreo.valorProteccionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsterminadoNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadMonitoreo.terminadoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetterminadoNull()
            Me(Me.tableTblActividadMonitoreo.terminadoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidPlanMejoramientoBcpNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadMonitoreo.idPlanMejoramientoBcpColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidPlanMejoramientoBcpNull()
            Me(Me.tableTblActividadMonitoreo.idPlanMejoramientoBcpColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEfectividadNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadMonitoreo.idEfectividadColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEfectividadNull()
            Me(Me.tableTblActividadMonitoreo.idEfectividadColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsponderacionExpoRiesgoNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadMonitoreo.ponderacionExpoRiesgoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetponderacionExpoRiesgoNull()
            Me(Me.tableTblActividadMonitoreo.ponderacionExpoRiesgoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidRequerimientoBcpNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadMonitoreo.idRequerimientoBcpColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidRequerimientoBcpNull()
            Me(Me.tableTblActividadMonitoreo.idRequerimientoBcpColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Returns False on a new row, because this column's default is "" rather than DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionActividadNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadMonitoreo.descripcionActividadColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionActividadNull()
            Me(Me.tableTblActividadMonitoreo.descripcionActividadColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadMonitoreo.nombreAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreAreaNull()
            Me(Me.tableTblActividadMonitoreo.nombreAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionCategoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadMonitoreo.descripcionCategoriaColumn)
        End Function
        
        ''' <summary>
        ''' Storing DBNull overrides the "" default. The getter then throws StrongTypingException
        ''' until a string is assigned again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionCategoriaNull()
            Me(Me.tableTblActividadMonitoreo.descripcionCategoriaColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblActividadMonitoreoRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The row the event concerns. It is the same instance the table holds, so changes made
        ''' through it affect the table.
        ''' </summary>
        Private eventRow As TblActividadMonitoreoRow
        
        ''' <summary>
        ''' The action copied from the base DataRowChangeEventArgs, such as Add, Change or Delete.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' The table's On... overrides create one instance per raised typed event, from e.Row and
        ''' e.Action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblActividadMonitoreoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' Typed row involved in the change, as stored by the constructor.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblActividadMonitoreoRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' What happened to the row, as reported by the base event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
