' Holds application requirement records in memory as a typed DataSet with one table of eleven
' columns: the Integer columns idRequerimiento, idAplicacion and idEstudio, and eight String
' columns. The dataset constructor builds the table through InitClass. The serialization
' constructor and ReadXmlSerializable instead rebuild it from a schema string or from XML, then
' call InitVars so the cached table and column fields point at the live objects. The table wraps
' each base row event in a typed argument, and each typed row reads its values through the column
' fields cached on its owning table.
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsRequerimientoAplicacion"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class DsRequerimientoAplicacion
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Cached typed table. It is assigned in InitClass or looked up by name in InitVars, and it is
    ''' Nothing whenever this dataset holds no table of that name.
    ''' </summary>
    Private tableTblRequerimientoAplicacion As TblRequerimientoAplicacionDataTable
    
    ''' <summary>
    ''' Backs the overridden SchemaSerializationMode property. IncludeSchema makes serialization
    ''' carry the schema along with the data, and that stored choice later selects the rebuild path
    ''' in the serialization constructor and in ReadXmlSerializable.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Builds a ready-to-use dataset. InitClass sets the name, namespace and schema mode and adds
    ''' an empty typed table, all between BeginInit and EndInit. The schema-change handler is
    ''' attached only after the table is in place.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        ' One handler serves both Tables and Relations. SchemaChanged re-runs InitVars when an
        ' item is removed, so TblRequerimientoAplicacion does not keep returning a table that is
        ' no longer in this dataset.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' Restores a dataset from runtime serialization. The base call passes False so the base class
    ''' does not build the schema itself; this constructor chooses how to rebuild it from the stored
    ''' values.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        ' In binary format the base constructor has already restored tables and rows, so only the
        ' dataset's table field is re-bound. InitVars(False) leaves the table's own column fields
        ' untouched, and the method returns before any XML schema is read.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' Both the include-schema path and the exclude-schema path below start from the schema
        ' text stored under the XmlSchema key.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' With the schema included, it is parsed into a scratch plain DataSet first. The typed
        ' table is created through the Friend copy constructor, which copies table settings but
        ' adds no columns. Merge with MissingSchemaAction.Add then supplies the columns from the
        ' scratch table, and InitVars binds the column fields by name.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' A schema without a table of this name adds nothing here, and the later InitVars
            ' leaves TblRequerimientoAplicacion as Nothing.
            If (Not (ds.Tables("TblRequerimientoAplicacion")) Is Nothing) Then
                MyBase.Tables.Add(New TblRequerimientoAplicacionDataTable(ds.Tables("TblRequerimientoAplicacion")))
            End If
            ' Dataset-level settings are copied from the parsed schema before merging, so the
            ' merge runs under the locale, case sensitivity and constraint setting that the schema
            ' declared.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            ' Without an included schema, the schema text is read straight into this instance.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is loaded only now, after the schema exists on either path, so each stored
        ' value has a column to go into.
        Me.GetSerializationData(info, context)
        ' Handlers are attached last on this path too. From here on, removing a table or relation
        ' triggers SchemaChanged.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Typed access to the single table. It returns the cached field, which is Nothing when a
    ''' deserialized schema had no table of this name. The property is hidden from property grids,
    ''' while the designer serializes its contents.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblRequerimientoAplicacion() As TblRequerimientoAplicacionDataTable
        Get
            Return Me.tableTblRequerimientoAplicacion
        End Get
    End Property
    
    ''' <summary>
    ''' Overridden to keep the mode in a private field that starts as IncludeSchema. InitClass sets
    ''' it again, and Clone copies it to the new instance by hand.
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
    ''' Shadows the base collection only to hide it from designer serialization; the returned
    ''' collection is the base one.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    ''' <summary>
    ''' Same as Tables: the base collection is returned and hidden from designer serialization.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    ''' <summary>
    ''' Re-runs the same schema setup as the public constructor, inside BeginInit and EndInit, but
    ''' attaches no schema-change handlers.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' The base Clone copies the schema without rows into a new instance of this type, and the cast
    ''' depends on that. InitVars then re-reads the clone's table and columns by name so its cached
    ''' fields match what the copy holds. The schema mode is copied separately because it lives in a
    ''' private field.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DsRequerimientoAplicacion = CType(MyBase.Clone,DsRequerimientoAplicacion)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Returning False keeps the designer from writing the Tables collection into code; InitClass
    ''' recreates the table whenever the dataset is constructed.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Same for Relations; InitClass adds none.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Reads this dataset from XML. When the XML carries its own schema, the current content is
    ''' reset and the whole document goes through a scratch DataSet, then the typed table is rebuilt
    ''' and merged as in the serialization constructor. Otherwise the XML is read against the
    ''' existing schema.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset must come before the rebuild, or adding the new typed table would collide with
            ' the table of the same name that InitClass created.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' ReadXml on the scratch DataSet reads both the inline schema and the data, so the
            ' merge below copies rows as well as columns.
            ds.ReadXml(reader)
            If (Not (ds.Tables("TblRequerimientoAplicacion")) Is Nothing) Then
                MyBase.Tables.Add(New TblRequerimientoAplicacionDataTable(ds.Tables("TblRequerimientoAplicacion")))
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
            ' Without an included schema, the XML fills the existing typed table directly, and
            ' InitVars then re-binds the cached fields.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Produces the dataset schema as an XmlSchema object by writing it to a memory stream and
    ''' parsing it back. The stream must be rewound to position 0, or the reader would start at the
    ''' end of the written data and find nothing to parse.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Shorthand that also refreshes the table's column fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' Looks the table up by name and caches it. A missing table yields Nothing. A table of that
    ''' name that is a plain DataTable rather than this typed class makes the cast throw. With
    ''' initTable True, the table's column fields are re-read as well.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableTblRequerimientoAplicacion = CType(MyBase.Tables("TblRequerimientoAplicacion"),TblRequerimientoAplicacionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblRequerimientoAplicacion) Is Nothing) Then
                Me.tableTblRequerimientoAplicacion.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Sets the dataset identity used in XML and schema output, turns on constraint checking, then
    ''' creates and registers the typed table. The field is assigned before Tables.Add, so it is
    ''' already set when the table joins the dataset.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsRequerimientoAplicacion"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsRequerimientoAplicacion.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblRequerimientoAplicacion = New TblRequerimientoAplicacionDataTable()
        MyBase.Tables.Add(Me.tableTblRequerimientoAplicacion)
    End Sub
    
    ''' <summary>
    ''' Follows the ShouldSerialize naming pattern that designer serialization looks for. Returning
    ''' False keeps the TblRequerimientoAplicacion property out of designer-written code.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblRequerimientoAplicacion() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Only removals trigger a refresh. Additions are left to the code that adds the table, as
    ''' InitClass does by assigning the field directly.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Schema provider named by the XmlSchemaProvider attribute on this class, used by XML
    ''' serialization to describe the type. It returns a complex type whose sequence holds one
    ''' wildcard element in the dataset's namespace. It also adds the full dataset schema to xs,
    ''' unless the byte comparison below finds a schema with the same target namespace already
    ''' there.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A throwaway instance supplies both the namespace and the schema text.
        Dim ds As DsRequerimientoAplicacion = New DsRequerimientoAplicacion()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            ' s1 receives this dataset's serialized schema once. s2 is reused for each candidate
            ' and cleared with SetLength(0) before each write, so earlier candidates leave no
            ' trailing bytes.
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
                    ' Equal length is checked first as a cheap filter; only then are both streams
                    ' rewound and compared byte by byte.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' The loop body is empty; the condition itself reads one byte from each
                        ' stream and stops at the first difference or at the end of s1. For two
                        ' 1200-byte schemas that differ at the 500th byte, both reads advance past
                        ' it, the loop exits with s1.Position at 500 rather than 1200, and the
                        ' next candidate is tried.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' Reaching the end of s1 is taken as a match: the schema counts as already
                        ' present in xs, so the type is returned without adding it again.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' Runs on the early Return as well, so both streams are closed whichever way the
                ' search ends.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' Reached when the namespace is absent from xs or no candidate matched. The dataset schema
        ' is added, and the same wildcard type is returned.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Signature shared by the four typed row events of TblRequerimientoAplicacionDataTable.
    ''' </summary>
    Public Delegate Sub TblRequerimientoAplicacionRowChangeEventHandler(ByVal sender As Object, ByVal e As TblRequerimientoAplicacionRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class TblRequerimientoAplicacionDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached column references. InitClass assigns them as it creates the columns, and InitVars
        ''' re-reads them by name after cloning or deserialization. The row properties read each
        ''' value through them, so a stale or Nothing field breaks row access for that column.
        ''' </summary>
        Private columnidRequerimiento As Global.System.Data.DataColumn
        
        Private columnsistemaOperacional As Global.System.Data.DataColumn
        
        Private columnbaseDatos As Global.System.Data.DataColumn
        
        Private columnsoftwareClienteAplicacion As Global.System.Data.DataColumn
        
        Private columnsoftwareRedAplicacion As Global.System.Data.DataColumn
        
        Private columntipoProcesamiento As Global.System.Data.DataColumn
        
        Private columnmemoriaRam As Global.System.Data.DataColumn
        
        Private columndiscoDuro As Global.System.Data.DataColumn
        
        Private columnobservacion As Global.System.Data.DataColumn
        
        Private columnidAplicacion As Global.System.Data.DataColumn
        
        Private columnidEstudio As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Builds an empty table with all eleven columns. The table name is set first, then
        ''' InitClass adds the columns between BeginInit and EndInit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblRequerimientoAplicacion"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Called here while deserializing or reading XML, to wrap a table parsed into a scratch
        ''' DataSet. Name, prefix and minimum capacity are copied. Case sensitivity, locale and
        ''' namespace are copied only where the source differs from its own dataset; otherwise they
        ''' follow the dataset this table joins. No columns are added, since the caller's Merge
        ''' supplies them, and table.DataSet is read without a check, so the source must belong to a
        ''' DataSet.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their culture name text rather than as objects.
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
        ''' The base constructor restores columns and rows from serialized data; InitVars then binds
        ''' the column fields to them by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' The column accessors return the cached fields. They stay Nothing until InitClass or
        ''' InitVars assigns them, as on a copy-constructed table before Merge adds its columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idRequerimientoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidRequerimiento
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sistemaOperacionalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsistemaOperacional
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property baseDatosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaseDatos
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property softwareClienteAplicacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsoftwareClienteAplicacion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property softwareRedAplicacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsoftwareRedAplicacion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tipoProcesamientoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntipoProcesamiento
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property memoriaRamColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmemoriaRam
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property discoDuroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndiscoDuro
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property observacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnobservacion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idAplicacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidAplicacion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudio
            End Get
        End Property
        
        ''' <summary>
        ''' Row count taken from Rows, which still includes rows marked Deleted until changes are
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
        ''' Indexes Rows and casts the result. The cast holds because NewRowFromBuilder makes each
        ''' row of this table a TblRequerimientoAplicacionRow. An index outside 0 to Count minus 1
        ''' throws from Rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblRequerimientoAplicacionRow
            Get
                Return CType(Me.Rows(index),TblRequerimientoAplicacionRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Raised from the On overrides below after the base class's untyped events, and only when
        ''' at least one handler is attached.
        ''' </summary>
        Public Event TblRequerimientoAplicacionRowChanging As TblRequerimientoAplicacionRowChangeEventHandler
        
        Public Event TblRequerimientoAplicacionRowChanged As TblRequerimientoAplicacionRowChangeEventHandler
        
        Public Event TblRequerimientoAplicacionRowDeleting As TblRequerimientoAplicacionRowChangeEventHandler
        
        Public Event TblRequerimientoAplicacionRowDeleted As TblRequerimientoAplicacionRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row created by this table, normally through NewTblRequerimientoAplicacionRow. A
        ''' row that belongs to another table or is already in this one makes Rows.Add throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblRequerimientoAplicacionRow(ByVal row As TblRequerimientoAplicacionRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Creates, fills and adds a row in one call, and returns it so the caller can keep working
        ''' with it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblRequerimientoAplicacionRow( _
                    ByVal idRequerimiento As Integer,  _
                    ByVal sistemaOperacional As String,  _
                    ByVal baseDatos As String,  _
                    ByVal softwareClienteAplicacion As String,  _
                    ByVal softwareRedAplicacion As String,  _
                    ByVal tipoProcesamiento As String,  _
                    ByVal memoriaRam As String,  _
                    ByVal discoDuro As String,  _
                    ByVal observacion As String,  _
                    ByVal idAplicacion As Integer,  _
                    ByVal idEstudio As Integer) As TblRequerimientoAplicacionRow
            Dim rowTblRequerimientoAplicacionRow As TblRequerimientoAplicacionRow = CType(Me.NewRow,TblRequerimientoAplicacionRow)
            ' Values must follow the column order of InitClass: index 0 is idRequerimiento, 1 to 8
            ' are the String columns from sistemaOperacional to observacion, 9 is idAplicacion and
            ' 10 is idEstudio. Reordering the columns without changing this array puts values into
            ' the wrong columns. Because the Integer parameters are not nullable, this overload
            ' cannot store DBNull in those three columns.
            Dim columnValuesArray() As Object = New Object() {idRequerimiento, sistemaOperacional, baseDatos, softwareClienteAplicacion, softwareRedAplicacion, tipoProcesamiento, memoriaRam, discoDuro, observacion, idAplicacion, idEstudio}
            ' Setting ItemArray converts each value to its column's type before the row is added,
            ' so a conversion failure leaves the table unchanged.
            rowTblRequerimientoAplicacionRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblRequerimientoAplicacionRow)
            Return rowTblRequerimientoAplicacionRow
        End Function
        
        ''' <summary>
        ''' Enumerates Rows, so For Each over the table yields typed rows as Object, including rows
        ''' marked Deleted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' The base Clone copies the columns but not the rows. InitVars then re-reads the clone's
        ''' column fields by name so they match the columns the clone actually holds.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblRequerimientoAplicacionDataTable = CType(MyBase.Clone,TblRequerimientoAplicacionDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Lets the base cloning and copying code create this typed class instead of a plain
        ''' DataTable; the cast in Clone depends on it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblRequerimientoAplicacionDataTable()
        End Function
        
        ''' <summary>
        ''' Re-reads each column field by name. A column missing from the table leaves its field
        ''' Nothing, and the row properties for that column then fail.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnidRequerimiento = MyBase.Columns("idRequerimiento")
            Me.columnsistemaOperacional = MyBase.Columns("sistemaOperacional")
            Me.columnbaseDatos = MyBase.Columns("baseDatos")
            Me.columnsoftwareClienteAplicacion = MyBase.Columns("softwareClienteAplicacion")
            Me.columnsoftwareRedAplicacion = MyBase.Columns("softwareRedAplicacion")
            Me.columntipoProcesamiento = MyBase.Columns("tipoProcesamiento")
            Me.columnmemoriaRam = MyBase.Columns("memoriaRam")
            Me.columndiscoDuro = MyBase.Columns("discoDuro")
            Me.columnobservacion = MyBase.Columns("observacion")
            Me.columnidAplicacion = MyBase.Columns("idAplicacion")
            Me.columnidEstudio = MyBase.Columns("idEstudio")
        End Sub
        
        ''' <summary>
        ''' Creates the eleven columns in the order that fixes ItemArray positions. Each column is
        ''' mapped as an XML element, has no default value and allows DBNull. No primary key or
        ''' unique constraint is defined, so duplicate idRequerimiento values are accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnidRequerimiento = New Global.System.Data.DataColumn("idRequerimiento", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidRequerimiento)
            Me.columnsistemaOperacional = New Global.System.Data.DataColumn("sistemaOperacional", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsistemaOperacional)
            Me.columnbaseDatos = New Global.System.Data.DataColumn("baseDatos", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaseDatos)
            Me.columnsoftwareClienteAplicacion = New Global.System.Data.DataColumn("softwareClienteAplicacion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsoftwareClienteAplicacion)
            Me.columnsoftwareRedAplicacion = New Global.System.Data.DataColumn("softwareRedAplicacion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsoftwareRedAplicacion)
            Me.columntipoProcesamiento = New Global.System.Data.DataColumn("tipoProcesamiento", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntipoProcesamiento)
            Me.columnmemoriaRam = New Global.System.Data.DataColumn("memoriaRam", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmemoriaRam)
            Me.columndiscoDuro = New Global.System.Data.DataColumn("discoDuro", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndiscoDuro)
            Me.columnobservacion = New Global.System.Data.DataColumn("observacion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnobservacion)
            Me.columnidAplicacion = New Global.System.Data.DataColumn("idAplicacion", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidAplicacion)
            Me.columnidEstudio = New Global.System.Data.DataColumn("idEstudio", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudio)
        End Sub
        
        ''' <summary>
        ''' Returns a detached typed row whose columns all start as DBNull, since no column has a
        ''' default. It joins the table only when passed to AddTblRequerimientoAplicacionRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblRequerimientoAplicacionRow() As TblRequerimientoAplicacionRow
            Return CType(Me.NewRow,TblRequerimientoAplicacionRow)
        End Function
        
        ''' <summary>
        ''' Factory hook used by NewRow, so each row this table creates is a
        ''' TblRequerimientoAplicacionRow; the casts in Item and in the event overrides rely on it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblRequerimientoAplicacionRow(builder)
        End Function
        
        ''' <summary>
        ''' Reports the typed row class to the base table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblRequerimientoAplicacionRow)
        End Function
        
        ''' <summary>
        ''' Each event override calls the base first, so untyped handlers run before typed ones. It
        ''' then wraps the row and action in the typed argument class. The Nothing test reads the
        ''' hidden backing field of the event, which skips building the argument when no handler is
        ''' attached.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblRequerimientoAplicacionRowChangedEvent) Is Nothing) Then
                RaiseEvent TblRequerimientoAplicacionRowChanged(Me, New TblRequerimientoAplicacionRowChangeEvent(CType(e.Row,TblRequerimientoAplicacionRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before a change is applied; an exception thrown by a handler stops the change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblRequerimientoAplicacionRowChangingEvent) Is Nothing) Then
                RaiseEvent TblRequerimientoAplicacionRowChanging(Me, New TblRequerimientoAplicacionRowChangeEvent(CType(e.Row,TblRequerimientoAplicacionRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised after deletion. The row is then in the Deleted state, and reading its current
        ''' values through the typed properties throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblRequerimientoAplicacionRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblRequerimientoAplicacionRowDeleted(Me, New TblRequerimientoAplicacionRowChangeEvent(CType(e.Row,TblRequerimientoAplicacionRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before deletion, while the row's values can still be read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblRequerimientoAplicacionRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblRequerimientoAplicacionRowDeleting(Me, New TblRequerimientoAplicacionRowChangeEvent(CType(e.Row,TblRequerimientoAplicacionRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the row from the collection outright rather than marking it Deleted, so no
        ''' pending deletion remains to be applied later.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblRequerimientoAplicacionRow(ByVal row As TblRequerimientoAplicacionRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Schema provider for the table type. The complex type describes a serialized table: an
        ''' optional, unbounded run of XML Schema elements for the inline schema, then one diffgram
        ''' element, plus fixed namespace and tableTypeName attributes. The full dataset schema is
        ''' then added to xs, using the same duplicate check as GetTypedDataSetSchema.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsRequerimientoAplicacion = New DsRequerimientoAplicacion()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is how XmlSchemaParticle expresses an unbounded maxOccurs.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MinOccurs 1, together with the default MaxOccurs of 1, requires exactly one diffgram
            ' element.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' Fixed to the dataset's namespace, taken from the throwaway instance created above.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TblRequerimientoAplicacionDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Same search as in GetTypedDataSetSchema. This schema is serialized once and compared
            ' with each schema of the same namespace in xs, first by length and then byte by byte.
            ' The method returns without adding when the comparison reaches the end of s1.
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
            ' Reached when the namespace is absent from xs or no candidate matched.
            xs.Add(dsSchema)
            Return type
        End Function
        
        
        Private Sub TblRequerimientoAplicacionDataTable_TblRequerimientoAplicacionRowChanging(ByVal sender As Object, ByVal e As TblRequerimientoAplicacionRowChangeEvent) Handles Me.TblRequerimientoAplicacionRowChanging
        End Sub
        
        Private Sub TblRequerimientoAplicacionDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles MyBase.ColumnChanging
            If (e.Column.ColumnName = Me.idRequerimientoColumn.ColumnName) Then
                
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Typed row for TblRequerimientoAplicacionDataTable. Each property reads and writes through
    ''' the column fields cached on the owning table. Each getter turns a DBNull value into a
    ''' StrongTypingException, so callers test the matching Is...Null function before reading a
    ''' column that may be empty.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblRequerimientoAplicacionRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Owning table, captured at construction. The cast holds for rows made by the typed
        ''' table's NewRowFromBuilder.
        ''' </summary>
        Private tableTblRequerimientoAplicacion As TblRequerimientoAplicacionDataTable
        
        ''' <summary>
        ''' Receives the builder from NewRowFromBuilder. The row's Table is already set when the
        ''' base constructor returns, so it can be cached here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblRequerimientoAplicacion = CType(Me.Table,TblRequerimientoAplicacionDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idRequerimiento() As Integer
            Get
                Try 
                    ' CType cannot turn DBNull into Integer and throws InvalidCastException. The
                    ' catch rewraps it as StrongTypingException with a Spanish message naming the
                    ' column; call IsidRequerimientoNull first to avoid it.
                    Return CType(Me(Me.tableTblRequerimientoAplicacion.idRequerimientoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idRequerimiento' de la tabla 'TblRequerimientoAplicacion' es D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                ' Writes through the row indexer, which converts the value to the column type and
                ' raises the table's column-change events.
                Me(Me.tableTblRequerimientoAplicacion.idRequerimientoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sistemaOperacional() As String
            Get
                Try 
                    ' With Option Strict Off, CType of DBNull to String also throws
                    ' InvalidCastException rather than returning an empty string, so the String
                    ' columns need their Is...Null checks too.
                    Return CType(Me(Me.tableTblRequerimientoAplicacion.sistemaOperacionalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'sistemaOperacional' de la tabla 'TblRequerimientoAplicacion'"& _ 
                            " es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblRequerimientoAplicacion.sistemaOperacionalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baseDatos() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblRequerimientoAplicacion.baseDatosColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'baseDatos' de la tabla 'TblRequerimientoAplicacion' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblRequerimientoAplicacion.baseDatosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property softwareClienteAplicacion() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblRequerimientoAplicacion.softwareClienteAplicacionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'softwareClienteAplicacion' de la tabla 'TblRequerimientoAplic"& _ 
                            "acion' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblRequerimientoAplicacion.softwareClienteAplicacionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property softwareRedAplicacion() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblRequerimientoAplicacion.softwareRedAplicacionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'softwareRedAplicacion' de la tabla 'TblRequerimientoAplicacio"& _ 
                            "n' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblRequerimientoAplicacion.softwareRedAplicacionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tipoProcesamiento() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblRequerimientoAplicacion.tipoProcesamientoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'tipoProcesamiento' de la tabla 'TblRequerimientoAplicacion' "& _ 
                            "es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblRequerimientoAplicacion.tipoProcesamientoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property memoriaRam() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblRequerimientoAplicacion.memoriaRamColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'memoriaRam' de la tabla 'TblRequerimientoAplicacion' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblRequerimientoAplicacion.memoriaRamColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property discoDuro() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblRequerimientoAplicacion.discoDuroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'discoDuro' de la tabla 'TblRequerimientoAplicacion' es DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTblRequerimientoAplicacion.discoDuroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property observacion() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblRequerimientoAplicacion.observacionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'observacion' de la tabla 'TblRequerimientoAplicacion' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblRequerimientoAplicacion.observacionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idAplicacion() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblRequerimientoAplicacion.idAplicacionColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idAplicacion' de la tabla 'TblRequerimientoAplicacion' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblRequerimientoAplicacion.idAplicacionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudio() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblRequerimientoAplicacion.idEstudioColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudio' de la tabla 'TblRequerimientoAplicacion' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblRequerimientoAplicacion.idEstudioColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The Is...Null functions test the stored value for DBNull without going through the typed
        ''' getter, so they avoid its StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidRequerimientoNull() As Boolean
            Return Me.IsNull(Me.tableTblRequerimientoAplicacion.idRequerimientoColumn)
        End Function
        
        ''' <summary>
        ''' The Set...Null subs store DBNull.Value. This is the typed way to empty the Integer
        ''' columns, whose properties only accept a non-nullable Integer.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidRequerimientoNull()
            Me(Me.tableTblRequerimientoAplicacion.idRequerimientoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssistemaOperacionalNull() As Boolean
            Return Me.IsNull(Me.tableTblRequerimientoAplicacion.sistemaOperacionalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsistemaOperacionalNull()
            Me(Me.tableTblRequerimientoAplicacion.sistemaOperacionalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsbaseDatosNull() As Boolean
            Return Me.IsNull(Me.tableTblRequerimientoAplicacion.baseDatosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetbaseDatosNull()
            Me(Me.tableTblRequerimientoAplicacion.baseDatosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssoftwareClienteAplicacionNull() As Boolean
            Return Me.IsNull(Me.tableTblRequerimientoAplicacion.softwareClienteAplicacionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsoftwareClienteAplicacionNull()
            Me(Me.tableTblRequerimientoAplicacion.softwareClienteAplicacionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssoftwareRedAplicacionNull() As Boolean
            Return Me.IsNull(Me.tableTblRequerimientoAplicacion.softwareRedAplicacionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsoftwareRedAplicacionNull()
            Me(Me.tableTblRequerimientoAplicacion.softwareRedAplicacionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstipoProcesamientoNull() As Boolean
            Return Me.IsNull(Me.tableTblRequerimientoAplicacion.tipoProcesamientoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettipoProcesamientoNull()
            Me(Me.tableTblRequerimientoAplicacion.tipoProcesamientoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmemoriaRamNull() As Boolean
            Return Me.IsNull(Me.tableTblRequerimientoAplicacion.memoriaRamColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmemoriaRamNull()
            Me(Me.tableTblRequerimientoAplicacion.memoriaRamColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdiscoDuroNull() As Boolean
            Return Me.IsNull(Me.tableTblRequerimientoAplicacion.discoDuroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdiscoDuroNull()
            Me(Me.tableTblRequerimientoAplicacion.discoDuroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsobservacionNull() As Boolean
            Return Me.IsNull(Me.tableTblRequerimientoAplicacion.observacionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetobservacionNull()
            Me(Me.tableTblRequerimientoAplicacion.observacionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidAplicacionNull() As Boolean
            Return Me.IsNull(Me.tableTblRequerimientoAplicacion.idAplicacionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidAplicacionNull()
            Me(Me.tableTblRequerimientoAplicacion.idAplicacionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioNull() As Boolean
            Return Me.IsNull(Me.tableTblRequerimientoAplicacion.idEstudioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioNull()
            Me(Me.tableTblRequerimientoAplicacion.idEstudioColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblRequerimientoAplicacionRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row the event refers to; set once in the constructor and exposed read-only.
        ''' </summary>
        Private eventRow As TblRequerimientoAplicacionRow
        
        ''' <summary>
        ''' What happened to the row, copied from the base DataRowChangeEventArgs; for example Add,
        ''' Change or Delete.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Built by the table's On overrides; both values stay fixed for the life of the object.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblRequerimientoAplicacionRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblRequerimientoAplicacionRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Lets a handler tell an insert from an edit or a deletion, since all four typed events
        ''' share this argument class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
