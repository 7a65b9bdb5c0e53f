'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsHistoricoMonitoreo"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class DsHistoricoMonitoreo
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Cached typed reference to the single table, used by the TblHistoricoMonitoreo property.
    ''' InitVars refreshes it by looking the table up by name after deserialization, cloning or
    ''' removal. It is Nothing whenever the set holds no table of that name.
    ''' </summary>
    Private tableTblHistoricoMonitoreo As TblHistoricoMonitoreoDataTable
    
    ''' <summary>
    ''' Backing store for the SchemaSerializationMode override. It starts as IncludeSchema and
    ''' InitClass sets it to that again. Clone copies it by hand because the value lives here and
    ''' not in the base class.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Builds a fresh set with its one typed table. BeginInit and EndInit bracket InitClass so the
    ''' schema is set up as initialization. The schema handlers are attached only after InitClass,
    ''' so adding the table here never reaches SchemaChanged.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        ' One handler serves both the Tables and Relations collections. It re-runs InitVars when
        ' something is removed, so the cached table field never keeps pointing at a table that
        ' left the set.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' Deserialization constructor with two paths. The base call passes false, so the base does not
    ''' build the schema itself. For binary data the base has already restored tables and rows, so
    ''' only the cached references need rebinding. For XML data the schema string is rebuilt first,
    ''' then rows are loaded by GetSerializationData.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            ' InitVars(false) only rebinds the table field. It skips the table's own column
            ' binding because the table's deserialization constructor already ran InitVars on
            ' itself.
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The XML form stores the whole schema as a string under the "XmlSchema" key. Both
        ' branches below read it.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' With IncludeSchema the schema is read into a plain DataSet first. Then only a table
        ' named TblHistoricoMonitoreo is rebuilt as the typed class, and the set-level settings
        ' are copied across one by one.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("TblHistoricoMonitoreo")) Is Nothing) Then
                ' The Friend constructor copies table settings but creates no columns, so the
                ' typed table is empty at this point. The Merge below is what gives it columns.
                MyBase.Tables.Add(New TblHistoricoMonitoreoDataTable(ds.Tables("TblHistoricoMonitoreo")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' The plain set holds only schema here, no rows, so this Merge adds the missing
            ' columns to the typed table through MissingSchemaAction.Add. InitVars must come after
            ' it so the column fields find those columns by name.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            ' With ExcludeSchema the schema text is read straight into this set, without the
            ' typed-table swap above.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Rows are loaded only after a schema exists. Calling this before either branch above
        ' would leave the data with no columns to land in.
        Me.GetSerializationData(info, context)
        ' The handlers are attached last so that none of the table adds and merges above reach
        ' SchemaChanged.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Typed access to the single table through the cached field. It can return Nothing after
    ''' deserializing a schema that lacks this table.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblHistoricoMonitoreo() As TblHistoricoMonitoreoDataTable
        Get
            Return Me.tableTblHistoricoMonitoreo
        End Get
    End Property
    
    ''' <summary>
    ''' Overridden to read and write the local field, which keeps the mode on this instance and lets
    ''' Clone carry it over.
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
    ''' base collection.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    ''' <summary>
    ''' Hidden from designer serialization in the same way as Tables. It returns the base relations
    ''' collection unchanged.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    ''' <summary>
    ''' Override the base DataSet calls to build a derived set's schema. It runs the same InitClass
    ''' inside BeginInit and EndInit as the public constructor.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' The base Clone copies schema without rows. InitVars then rebinds the clone's cached table
    ''' and column fields to the clone's own objects. The serialization mode is copied explicitly
    ''' because it is held in a private field.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DsHistoricoMonitoreo = CType(MyBase.Clone,DsHistoricoMonitoreo)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Returning False stops designers from writing out the Tables collection. The table is rebuilt
    ''' by InitClass instead.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Returning False stops designers from writing out the Relations collection, in the same way
    ''' as ShouldSerializeTables.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Called when the set is read through XML serialization. With IncludeSchema the incoming XML
    ''' carries schema and data together, so it is read into a plain DataSet and merged in, as the
    ''' deserialization constructor does. Otherwise ReadXml loads data into the schema this set
    ''' already has.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset drops the table made by InitClass before a table with the same name is added
            ' below. DataTableCollection rejects duplicate names. Removing that table fires
            ' SchemaChanged, so the cached field is briefly Nothing until InitVars runs at the
            ' end.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("TblHistoricoMonitoreo")) Is Nothing) Then
                MyBase.Tables.Add(New TblHistoricoMonitoreoDataTable(ds.Tables("TblHistoricoMonitoreo")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Unlike the constructor's schema-only merge, ds holds rows here too. So this Merge
            ' brings in both the columns and the data.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Turns this set's schema into an XmlSchema object by writing it to memory and parsing it
    ''' back.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinds the stream so the reader parses from the first byte. Otherwise it would start at
        ' the end, where writing stopped.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Shorthand that rebinds the table field and also the table's column fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' Rebinds the cached table by name. CType throws InvalidCastException if a table of that name
    ''' exists but is not the typed class. When no such table exists, the field becomes Nothing and
    ''' column binding is skipped. Pass False when the table has already bound its own columns.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableTblHistoricoMonitoreo = CType(MyBase.Tables("TblHistoricoMonitoreo"),TblHistoricoMonitoreoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblHistoricoMonitoreo) Is Nothing) Then
                Me.tableTblHistoricoMonitoreo.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Sets the set's identity and XML namespace, turns on constraint enforcement, and adds the
    ''' single typed table. Both the public constructor and InitializeDerivedDataSet call this.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsHistoricoMonitoreo"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsHistoricoMonitoreo.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblHistoricoMonitoreo = New TblHistoricoMonitoreoDataTable()
        MyBase.Tables.Add(Me.tableTblHistoricoMonitoreo)
    End Sub
    
    ''' <summary>
    ''' Keeps designers from serializing the table property, matching ShouldSerializeTables.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblHistoricoMonitoreo() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Reacts only to removals. Paths that add tables already call InitVars themselves.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Schema provider named in the class attribute. It returns a complex type whose content is one
    ''' element from this set's namespace. It also makes sure the set's schema is in xs: the schema
    ''' is added unless a schema already registered under the same target namespace passes the byte
    ''' comparison below.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DsHistoricoMonitoreo = New DsHistoricoMonitoreo()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        ' A throwaway instance is made only to produce its schema.
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' The candidate schema is written once to s1. Then each registered schema with the
                ' same target namespace is written into s2 in turn and compared with it.
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    ' SetLength(0) empties s2 so each candidate is compared on its own bytes, not
                    ' appended after the previous one's.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Lengths are compared first as a cheap filter. Then both streams are rewound
                    ' and read in step. For example, if two 10-byte streams first differ at the
                    ' fourth byte, the loop stops with s1 at position 4. That is not 10, so the
                    ' next candidate is tried.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' Reaching the end of s1 is treated as a match. The type is returned
                        ' without adding the schema again.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' The Finally block closes both streams on every exit, including the early Return
                ' inside the loop.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' Reached when xs had no schema for the target namespace, or when no candidate matched.
        ' The set's schema is then registered.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Signature shared by the table's four typed row events. It carries a
    ''' TblHistoricoMonitoreoRowChangeEvent instead of the base DataRowChangeEventArgs.
    ''' </summary>
    Public Delegate Sub TblHistoricoMonitoreoRowChangeEventHandler(ByVal sender As Object, ByVal e As TblHistoricoMonitoreoRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblHistoricoMonitoreoDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached column references, one per column, bound by InitClass or InitVars. The row class
        ''' reads and writes values through these.
        ''' </summary>
        Private columnidMonitoreo As Global.System.Data.DataColumn
        
        Private columnidProteccionEmpresaMonitoreo As Global.System.Data.DataColumn
        
        Private columnproteccionExistenteMonitoreo As Global.System.Data.DataColumn
        
        Private columnriesgoResidualMonitoreo As Global.System.Data.DataColumn
        
        Private columnfechaMonitoreo As Global.System.Data.DataColumn
        
        Private columnvalorExpoRiesgo As Global.System.Data.DataColumn
        
        Private columncolorNivel As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' TableName is set before InitClass. DsHistoricoMonitoreo.InitVars finds the table by this
        ''' exact name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblHistoricoMonitoreo"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Wraps the settings of an untyped table read from XML. CaseSensitive, Locale and
        ''' Namespace are set only when they differ from the owning set, so otherwise the typed
        ''' table keeps inheriting them. table.DataSet is dereferenced, so the source table must
        ''' belong to a set. No columns are created here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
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
        
        ''' <summary>
        ''' The base restores the columns and rows. InitVars then points the cached column fields at
        ''' them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idMonitoreoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidMonitoreo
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
        Public ReadOnly Property fechaMonitoreoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfechaMonitoreo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valorExpoRiesgoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorExpoRiesgo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colorNivelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolorNivel
            End Get
        End Property
        
        ''' <summary>
        ''' Same as Rows.Count.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Typed indexer over Rows. An index outside 0 to Count - 1 throws, as Rows does.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblHistoricoMonitoreoRow
            Get
                Return CType(Me.Rows(index),TblHistoricoMonitoreoRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events are raised from the On overrides below. Each is raised only when a
        ''' handler is attached.
        ''' </summary>
        Public Event TblHistoricoMonitoreoRowChanging As TblHistoricoMonitoreoRowChangeEventHandler
        
        Public Event TblHistoricoMonitoreoRowChanged As TblHistoricoMonitoreoRowChangeEventHandler
        
        Public Event TblHistoricoMonitoreoRowDeleting As TblHistoricoMonitoreoRowChangeEventHandler
        
        Public Event TblHistoricoMonitoreoRowDeleted As TblHistoricoMonitoreoRowChangeEventHandler
        
        ''' <summary>
        ''' Adds an existing detached row, for example one from NewTblHistoricoMonitoreoRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblHistoricoMonitoreoRow(ByVal row As TblHistoricoMonitoreoRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Creates a row and fills it in one step. ItemArray assigns by position, so the argument
        ''' order must match the column order in InitClass. For example, (1, 5, 0.5D, 0.2D, date,
        ''' 3D, "x") puts 1 in idMonitoreo and "x" in colorNivel. Rows.Add raises the changing and
        ''' changed events.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblHistoricoMonitoreoRow(ByVal idMonitoreo As Integer, ByVal idProteccionEmpresaMonitoreo As Integer, ByVal proteccionExistenteMonitoreo As Decimal, ByVal riesgoResidualMonitoreo As Decimal, ByVal fechaMonitoreo As Date, ByVal valorExpoRiesgo As Decimal, ByVal colorNivel As String) As TblHistoricoMonitoreoRow
            Dim rowTblHistoricoMonitoreoRow As TblHistoricoMonitoreoRow = CType(Me.NewRow,TblHistoricoMonitoreoRow)
            Dim columnValuesArray() As Object = New Object() {idMonitoreo, idProteccionEmpresaMonitoreo, proteccionExistenteMonitoreo, riesgoResidualMonitoreo, fechaMonitoreo, valorExpoRiesgo, colorNivel}
            rowTblHistoricoMonitoreoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblHistoricoMonitoreoRow)
            Return rowTblHistoricoMonitoreoRow
        End Function
        
        ''' <summary>
        ''' Enumerates Rows, so items come back as DataRow and need a cast to
        ''' TblHistoricoMonitoreoRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' The base Clone copies the schema. InitVars rebinds the column fields to the clone's own
        ''' columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblHistoricoMonitoreoDataTable = CType(MyBase.Clone,TblHistoricoMonitoreoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Lets base operations such as Clone produce this typed class instead of a plain
        ''' DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblHistoricoMonitoreoDataTable()
        End Function
        
        ''' <summary>
        ''' Binds each field by column name. A column missing from the table leaves its field
        ''' Nothing, and any row property using that field would then fail.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnidMonitoreo = MyBase.Columns("idMonitoreo")
            Me.columnidProteccionEmpresaMonitoreo = MyBase.Columns("idProteccionEmpresaMonitoreo")
            Me.columnproteccionExistenteMonitoreo = MyBase.Columns("proteccionExistenteMonitoreo")
            Me.columnriesgoResidualMonitoreo = MyBase.Columns("riesgoResidualMonitoreo")
            Me.columnfechaMonitoreo = MyBase.Columns("fechaMonitoreo")
            Me.columnvalorExpoRiesgo = MyBase.Columns("valorExpoRiesgo")
            Me.columncolorNivel = MyBase.Columns("colorNivel")
        End Sub
        
        ''' <summary>
        ''' Defines the seven columns and their types. Their order here fixes the positions that
        ''' AddTblHistoricoMonitoreoRow relies on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnidMonitoreo = New Global.System.Data.DataColumn("idMonitoreo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidMonitoreo)
            Me.columnidProteccionEmpresaMonitoreo = New Global.System.Data.DataColumn("idProteccionEmpresaMonitoreo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidProteccionEmpresaMonitoreo)
            Me.columnproteccionExistenteMonitoreo = New Global.System.Data.DataColumn("proteccionExistenteMonitoreo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnproteccionExistenteMonitoreo)
            Me.columnriesgoResidualMonitoreo = New Global.System.Data.DataColumn("riesgoResidualMonitoreo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnriesgoResidualMonitoreo)
            Me.columnfechaMonitoreo = New Global.System.Data.DataColumn("fechaMonitoreo", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfechaMonitoreo)
            Me.columnvalorExpoRiesgo = New Global.System.Data.DataColumn("valorExpoRiesgo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorExpoRiesgo)
            Me.columncolorNivel = New Global.System.Data.DataColumn("colorNivel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolorNivel)
            ' colorNivel is the only column with a default value. A new row is not DBNull in that
            ' column, while the other six start as DBNull.
            Me.columncolorNivel.DefaultValue = CType("",String)
        End Sub
        
        ''' <summary>
        ''' Returns a detached typed row. It joins the table only through
        ''' AddTblHistoricoMonitoreoRow or Rows.Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblHistoricoMonitoreoRow() As TblHistoricoMonitoreoRow
            Return CType(Me.NewRow,TblHistoricoMonitoreoRow)
        End Function
        
        ''' <summary>
        ''' Every row the table creates goes through here. That makes the casts to
        ''' TblHistoricoMonitoreoRow in NewTblHistoricoMonitoreoRow and the indexer succeed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblHistoricoMonitoreoRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblHistoricoMonitoreoRow)
        End Function
        
        ''' <summary>
        ''' The base method runs first, so handlers of the standard RowChanged event fire before the
        ''' typed event. The typed event wraps the same row and action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblHistoricoMonitoreoRowChangedEvent) Is Nothing) Then
                RaiseEvent TblHistoricoMonitoreoRowChanged(Me, New TblHistoricoMonitoreoRowChangeEvent(CType(e.Row,TblHistoricoMonitoreoRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern for the changing phase. The base handlers fire first, then the typed event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblHistoricoMonitoreoRowChangingEvent) Is Nothing) Then
                RaiseEvent TblHistoricoMonitoreoRowChanging(Me, New TblHistoricoMonitoreoRowChangeEvent(CType(e.Row,TblHistoricoMonitoreoRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern after a delete completes.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblHistoricoMonitoreoRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblHistoricoMonitoreoRowDeleted(Me, New TblHistoricoMonitoreoRowChangeEvent(CType(e.Row,TblHistoricoMonitoreoRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern before a delete.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblHistoricoMonitoreoRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblHistoricoMonitoreoRowDeleting(Me, New TblHistoricoMonitoreoRowChangeEvent(CType(e.Row,TblHistoricoMonitoreoRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove detaches the row at once, without leaving it marked as deleted for a later
        ''' update.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblHistoricoMonitoreoRow(ByVal row As TblHistoricoMonitoreoRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Schema provider for the table alone. The type is a sequence of zero or more elements
        ''' from the XML Schema namespace, for an inline schema, followed by one diffgram element.
        ''' It has fixed attributes naming the set's namespace and this table class. The set's
        ''' schema is then added to xs with the same byte comparison as GetTypedDataSetSchema.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsHistoricoMonitoreo = New DsHistoricoMonitoreo()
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
            attribute2.FixedValue = "TblHistoricoMonitoreoDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' Same comparison as in the set's provider. A candidate is accepted when
                    ' reading stops at the end of s1.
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
            ' Reached when no registered schema under that namespace passed the comparison.
            xs.Add(dsSchema)
            Return type
        End Function

        Private Sub TblHistoricoMonitoreoDataTable_TblHistoricoMonitoreoRowChanging(ByVal sender As System.Object, ByVal e As DsHistoricoMonitoreo.TblHistoricoMonitoreoRowChangeEvent) Handles Me.TblHistoricoMonitoreoRowChanging

        End Sub

        Private Sub TblHistoricoMonitoreoDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idMonitoreoColumn.ColumnName) Then
            End If

        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblHistoricoMonitoreoRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed reference to the owning table, taken once from the builder-created row. Every
        ''' accessor uses it to reach the cached columns.
        ''' </summary>
        Private tableTblHistoricoMonitoreo As TblHistoricoMonitoreoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblHistoricoMonitoreo = CType(Me.Table,TblHistoricoMonitoreoDataTable)
        End Sub
        
        ''' <summary>
        ''' Reading a DBNull cell makes the cast throw InvalidCastException. That is rethrown as
        ''' StrongTypingException with the original as inner exception. Call IsidMonitoreoNull first
        ''' for cells that may be empty.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idMonitoreo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblHistoricoMonitoreo.idMonitoreoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idMonitoreo' de la tabla 'TblHistoricoMonitoreo' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHistoricoMonitoreo.idMonitoreoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same DBNull rule as idMonitoreo. Check IsidProteccionEmpresaMonitoreoNull before
        ''' reading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idProteccionEmpresaMonitoreo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblHistoricoMonitoreo.idProteccionEmpresaMonitoreoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idProteccionEmpresaMonitoreo' de la tabla 'TblHistoricoMonito"& _ 
                            "reo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHistoricoMonitoreo.idProteccionEmpresaMonitoreoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The getter throws StrongTypingException on DBNull. The setter stores the Decimal as is.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property proteccionExistenteMonitoreo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblHistoricoMonitoreo.proteccionExistenteMonitoreoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'proteccionExistenteMonitoreo' de la tabla 'TblHistoricoMonit"& _ 
                            "oreo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHistoricoMonitoreo.proteccionExistenteMonitoreoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same DBNull rule as the other numeric columns. Check IsriesgoResidualMonitoreoNull
        ''' before reading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property riesgoResidualMonitoreo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblHistoricoMonitoreo.riesgoResidualMonitoreoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'riesgoResidualMonitoreo' de la tabla 'TblHistoricoMonitoreo"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHistoricoMonitoreo.riesgoResidualMonitoreoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same DBNull rule. A row from NewRow has DBNull here until it is set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fechaMonitoreo() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTblHistoricoMonitoreo.fechaMonitoreoColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'fechaMonitoreo' de la tabla 'TblHistoricoMonitoreo' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHistoricoMonitoreo.fechaMonitoreoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same DBNull rule. Check IsvalorExpoRiesgoNull before reading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valorExpoRiesgo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblHistoricoMonitoreo.valorExpoRiesgoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorExpoRiesgo' de la tabla 'TblHistoricoMonitoreo' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHistoricoMonitoreo.valorExpoRiesgoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' This column has a default value, so it is non-null on new rows. It still throws once
        ''' SetcolorNivelNull or loaded data puts DBNull in it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colorNivel() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHistoricoMonitoreo.colorNivelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'colorNivel' de la tabla 'TblHistoricoMonitoreo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHistoricoMonitoreo.colorNivelColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Tests the idMonitoreo cell for DBNull through the cached column. This is the guard to
        ''' use before reading idMonitoreo.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidMonitoreoNull() As Boolean
            Return Me.IsNull(Me.tableTblHistoricoMonitoreo.idMonitoreoColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull.Value, after which the typed getter throws until a value is assigned
        ''' again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidMonitoreoNull()
            Me(Me.tableTblHistoricoMonitoreo.idMonitoreoColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests the idProteccionEmpresaMonitoreo cell for DBNull. Use it before reading that
        ''' property.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidProteccionEmpresaMonitoreoNull() As Boolean
            Return Me.IsNull(Me.tableTblHistoricoMonitoreo.idProteccionEmpresaMonitoreoColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull.Value, after which the idProteccionEmpresaMonitoreo getter throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidProteccionEmpresaMonitoreoNull()
            Me(Me.tableTblHistoricoMonitoreo.idProteccionEmpresaMonitoreoColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests the proteccionExistenteMonitoreo cell for DBNull. Use it before reading that
        ''' property.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsproteccionExistenteMonitoreoNull() As Boolean
            Return Me.IsNull(Me.tableTblHistoricoMonitoreo.proteccionExistenteMonitoreoColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull.Value, after which the proteccionExistenteMonitoreo getter throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetproteccionExistenteMonitoreoNull()
            Me(Me.tableTblHistoricoMonitoreo.proteccionExistenteMonitoreoColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests the riesgoResidualMonitoreo cell for DBNull. Use it before reading that property.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsriesgoResidualMonitoreoNull() As Boolean
            Return Me.IsNull(Me.tableTblHistoricoMonitoreo.riesgoResidualMonitoreoColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull.Value, after which the riesgoResidualMonitoreo getter throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetriesgoResidualMonitoreoNull()
            Me(Me.tableTblHistoricoMonitoreo.riesgoResidualMonitoreoColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests the fechaMonitoreo cell for DBNull. Use it before reading that property.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfechaMonitoreoNull() As Boolean
            Return Me.IsNull(Me.tableTblHistoricoMonitoreo.fechaMonitoreoColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull.Value, after which the fechaMonitoreo getter throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfechaMonitoreoNull()
            Me(Me.tableTblHistoricoMonitoreo.fechaMonitoreoColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests the valorExpoRiesgo cell for DBNull. Use it before reading that property.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorExpoRiesgoNull() As Boolean
            Return Me.IsNull(Me.tableTblHistoricoMonitoreo.valorExpoRiesgoColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull.Value, after which the valorExpoRiesgo getter throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorExpoRiesgoNull()
            Me(Me.tableTblHistoricoMonitoreo.valorExpoRiesgoColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests the colorNivel cell for DBNull. It is False on a new row because the column has a
        ''' default value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolorNivelNull() As Boolean
            Return Me.IsNull(Me.tableTblHistoricoMonitoreo.colorNivelColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull.Value, overriding the column's default.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolorNivelNull()
            Me(Me.tableTblHistoricoMonitoreo.colorNivelColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblHistoricoMonitoreoRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row and action captured when the table raises one of its typed events. Both are
        ''' read-only afterwards.
        ''' </summary>
        Private eventRow As TblHistoricoMonitoreoRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Stores the row and action as given. The table passes the row from the base event args,
        ''' cast to the typed row class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblHistoricoMonitoreoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' The row the event is about, already typed, so handlers need no cast.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblHistoricoMonitoreoRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' The base DataRowAction passed through unchanged, for example Add, Change or Delete.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
