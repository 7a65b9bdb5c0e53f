'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsRangoPerdida"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class DsRangoPerdida
    Inherits Global.System.Data.DataSet
    
    Private tableTblRangoPerdida As TblRangoPerdidaDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Builds a new, empty instance with the fixed schema. The BeginInit and EndInit pair brackets
    ''' schema creation. The two collection handlers are attached only after InitClass has added the
    ''' table, so building the schema itself never reaches SchemaChanged; later removals do, and
    ''' they keep the cached table field in step with the Tables collection.
    ''' </summary>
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
    
    ''' <summary>
    ''' Deserialization constructor. Passing false as the last base argument tells the base class
    ''' not to build the schema for the XML format, so this constructor restores the schema from the
    ''' serialized string. For the binary format, the base constructor has already restored the
    ''' content, so only the cached table field needs re-reading.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        ' Binary path: InitVars(false) re-reads the table reference but skips re-reading the
        ' table's own column fields. Then the same removal handlers as in the public constructor
        ' are attached, and the method returns before any XML schema work.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' XML path: the schema travels as a string under the key "XmlSchema" and must be read
        ' before any row data can be loaded into matching columns.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' With IncludeSchema, the schema is parsed into a throwaway plain DataSet that holds no
        ' rows, and the table with the expected name is rebuilt as the typed table class.
        ' Otherwise the schema string is read straight into this instance.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' If the serialized schema has no table of that name, nothing is added, and InitVars
            ' later leaves the TblRangoPerdida property returning Nothing.
            If (Not (ds.Tables("TblRangoPerdida")) Is Nothing) Then
                ' The Friend table constructor copies only the name and table settings, not
                ' columns, so the typed table is still empty of columns at this point; the Merge
                ' below supplies them.
                MyBase.Tables.Add(New TblRangoPerdidaDataTable(ds.Tables("TblRangoPerdida")))
            End If
            ' Dataset-level settings recorded in the schema are copied explicitly onto this
            ' instance, so it keeps the serialized name, prefix, namespace, locale, case rule and
            ' constraint setting.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merging with MissingSchemaAction.Add creates in this instance every column, table
            ' and constraint of the parsed schema that it lacks, including the columns of the
            ' typed table added above. preserveChanges is false, so incoming values win.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' After the merge the columns exist, so this call binds the cached table field and the
            ' table's column fields to them.
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is loaded only after the schema exists, because each value is placed into a
        ' column by name.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' The typed accessor returns the cached field and does no lookup of its own. It is Nothing
    ''' when the table was removed or was absent from a loaded schema.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblRangoPerdida() As TblRangoPerdidaDataTable
        Get
            Return Me.tableTblRangoPerdida
        End Get
    End Property
    
    ''' <summary>
    ''' Kept in a local field rather than in the base class, which is why Clone copies it across by
    ''' hand. InitClass sets it to IncludeSchema for new instances.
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
    ''' Shadows the base collection only to hide it from designer serialization; the content is the
    ''' base collection itself.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    ''' <summary>
    ''' Same as Tables: returns the base relations unchanged and only changes designer visibility.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    ''' <summary>
    ''' Hook the DataSet base class calls when the schema must be rebuilt from this class's code
    ''' instead of from a serialized schema. It runs the same InitClass as the public constructor.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' The base Clone copies the schema into a new instance of this class. InitVars then makes the
    ''' clone's cached field point at the table in the clone's own Tables collection, not at one it
    ''' no longer holds. SchemaSerializationMode lives in a local field, so it is copied separately.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DsRangoPerdida = CType(MyBase.Clone,DsRangoPerdida)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Returning false keeps the Tables collection out of designer code serialization; the typed
    ''' property exposes the table instead.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Returning false keeps the Relations collection out of designer code serialization. InitClass
    ''' creates no relations.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Reads this dataset from XML when it is deserialized as an IXmlSerializable value. With an
    ''' embedded schema, the whole document, schema and rows, is read into a plain DataSet and
    ''' merged in, the same way as the deserialization constructor. Otherwise the XML is read
    ''' directly into the existing schema.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset removes the table that InitClass created. Without it, adding the rebuilt typed
            ' table under the same name would fail as a duplicate name in the Tables collection.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("TblRangoPerdida")) Is Nothing) Then
                MyBase.Tables.Add(New TblRangoPerdidaDataTable(ds.Tables("TblRangoPerdida")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Unlike the constructor path, the temporary DataSet here holds rows read from the
            ' XML, so Merge brings in both the columns and the data.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            ' Without an embedded schema, the reader's content is loaded into the schema this
            ' instance already has. InitVars re-binds afterwards in case reading changed the
            ' Tables collection.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Produces this dataset's XML schema as an XmlSchema object. The schema is written into a
    ''' memory stream, rewound, and parsed back. Without resetting Position to zero, the reader
    ''' would start at the end of the stream and find nothing.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Convenience overload that also re-binds the table's column fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' Looks the table up by its fixed name. A missing table leaves the field Nothing. A table of
    ''' that name that is not the typed class makes CType throw InvalidCastException. The column
    ''' fields are re-read only when initTable is true and a table was found.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableTblRangoPerdida = CType(MyBase.Tables("TblRangoPerdida"),TblRangoPerdidaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblRangoPerdida) Is Nothing) Then
                Me.tableTblRangoPerdida.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Defines the fixed schema of a new instance: the dataset name, an empty prefix, the XML
    ''' namespace and enforced constraints. It then creates the single typed table and registers it.
    ''' It is called from the public constructor and from InitializeDerivedDataSet.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsRangoPerdida"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsRangoPerdida.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblRangoPerdida = New TblRangoPerdidaDataTable()
        MyBase.Tables.Add(Me.tableTblRangoPerdida)
    End Sub
    
    ''' <summary>
    ''' Returning false keeps the table property out of designer code serialization.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblRangoPerdida() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Runs for changes to both the Tables and the Relations collections. Only removals trigger a
    ''' re-bind, so after the typed table is removed the TblRangoPerdida property returns Nothing
    ''' instead of a table that is no longer in the dataset.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Schema provider named in the class's XmlSchemaProviderAttribute. It returns a complex type
    ''' whose content is a single wildcard element in this dataset's namespace. It also makes sure
    ''' the dataset's full schema is present in xs, adding it only when no byte-identical schema for
    ''' the same target namespace is already registered.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A fresh instance is built only to obtain the schema and namespace defined by InitClass.
        Dim ds As DsRangoPerdida = New DsRangoPerdida()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' Schemas already registered for the same target namespace are compared byte by byte with
        ' this one, so that the same schema is not added twice.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' This dataset's schema is serialized once into s1. Each candidate is written into
                ' s2 after truncating it to zero length, so bytes from a previous, longer
                ' candidate cannot remain.
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Schemas of different lengths cannot be identical, so the byte loop runs only
                    ' when the two lengths match.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' The loop advances both streams while their bytes agree and stops at the
                        ' end of s1 or just past the first mismatch. For two 10-byte streams that
                        ' differ at index 3, the positions stop at 4, which is not 10, so that
                        ' candidate is rejected. For identical streams the position reaches 10.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' Reaching the end of s1 means every byte matched, so the schema is
                        ' already in the set and the type is returned without adding anything.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' The streams are closed on every exit, including the early return from inside the
                ' loop.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' Reached when the namespace is new or no registered schema matched byte for byte.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Handler signature shared by the four typed row events, which carry the typed row and the
    ''' action instead of the base DataRowChangeEventArgs.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub TblRangoPerdidaRowChangeEventHandler(ByVal sender As Object, ByVal e As TblRangoPerdidaRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class TblRangoPerdidaDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached column objects. They are set by InitClass for a new table and re-read by name in
        ''' InitVars after deserialization, cloning or a schema merge. Every row property goes
        ''' through these fields, so a field left Nothing by a missing column makes that property
        ''' unusable.
        ''' </summary>
        Private columnidRango As Global.System.Data.DataColumn
        
        Private columnidEmpresa As Global.System.Data.DataColumn
        
        Private columnvalorInicial As Global.System.Data.DataColumn
        
        Private columnvalorFinal As Global.System.Data.DataColumn
        
        Private columnpuntoMedio As Global.System.Data.DataColumn
        
        Private columnidImpacto As Global.System.Data.DataColumn
        
        Private columntexto As Global.System.Data.DataColumn
        
        Private columnvalorImpacto As Global.System.Data.DataColumn
        
        Private columnvalorInicial_valorFinal As Global.System.Data.DataColumn
        
        Private columnnombreEmpresa As Global.System.Data.DataColumn
        
        Private columnnombreMetodo As Global.System.Data.DataColumn
        
        Private columnvalorInicialS As Global.System.Data.DataColumn
        
        Private columnvalorFinalS As Global.System.Data.DataColumn
        
        Private columnpuntoMedioS As Global.System.Data.DataColumn
        
        Private columndescripcion As Global.System.Data.DataColumn
        
        Private columnidTipoImpacto As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Builds a table with the full fixed column set. The table name is set before InitClass,
        ''' and the column creation is wrapped in BeginInit and EndInit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblRangoPerdida"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Wraps the settings of a table parsed from a schema, without columns. CaseSensitive,
        ''' Locale and Namespace are copied only when they differ from the source's own dataset;
        ''' otherwise this table takes them from the dataset it is added to. The source table must
        ''' belong to a DataSet, since table.DataSet is read without a check. Locales are compared
        ''' by their culture-name strings.
        ''' </summary>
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
        
        ''' <summary>
        ''' The base constructor restores the columns from the serialized data, and InitVars then
        ''' binds the column fields to them by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Each column property returns the cached column object, which callers can use for
        ''' indexing rows, for expressions or for events. Each is Nothing when InitVars found no
        ''' column of that name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idRangoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidRango
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEmpresa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valorInicialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorInicial
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valorFinalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorFinal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property puntoMedioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpuntoMedio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idImpactoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidImpacto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property textoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntexto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valorImpactoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorImpacto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valorInicial_valorFinalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorInicial_valorFinal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nombreEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreEmpresa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nombreMetodoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreMetodo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valorInicialSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorInicialS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valorFinalSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorFinalS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property puntoMedioSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpuntoMedioS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idTipoImpactoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidTipoImpacto
            End Get
        End Property
        
        ''' <summary>
        ''' Counts every entry in Rows. That includes rows marked Deleted that have not yet been
        ''' accepted, because they remain in the collection until AcceptChanges.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Index from 0 to Count minus 1. The cast cannot fail, because NewRowFromBuilder makes
        ''' every row of this table a TblRangoPerdidaRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblRangoPerdidaRow
            Get
                Return CType(Me.Rows(index),TblRangoPerdidaRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events are raised by the OnRow overrides below, after the base class has
        ''' raised its untyped events.
        ''' </summary>
        Public Event TblRangoPerdidaRowChanging As TblRangoPerdidaRowChangeEventHandler
        
        Public Event TblRangoPerdidaRowChanged As TblRangoPerdidaRowChangeEventHandler
        
        Public Event TblRangoPerdidaRowDeleting As TblRangoPerdidaRowChangeEventHandler
        
        Public Event TblRangoPerdidaRowDeleted As TblRangoPerdidaRowChangeEventHandler
        
        ''' <summary>
        ''' The row must have been created by this table, for example with NewTblRangoPerdidaRow,
        ''' and must not already be attached.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblRangoPerdidaRow(ByVal row As TblRangoPerdidaRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Values are assigned by position through ItemArray, in the column order fixed by
        ''' InitClass: three Integers, two more Decimals after valorInicial, and so on. For example,
        ''' passing 0, 100 and 50 as the three Decimal arguments stores them in valorInicial,
        ''' valorFinal and puntoMedio. Reordering columns in InitClass would silently shift these
        ''' values. The row is attached and its change events fire before it is returned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblRangoPerdidaRow(ByVal idRango As Integer, ByVal idEmpresa As Integer, ByVal valorInicial As Decimal, ByVal valorFinal As Decimal, ByVal puntoMedio As Decimal, ByVal idImpacto As Integer, ByVal texto As String, ByVal valorImpacto As Integer, ByVal valorInicial_valorFinal As String, ByVal nombreEmpresa As String, ByVal nombreMetodo As String, ByVal valorInicialS As String, ByVal valorFinalS As String, ByVal puntoMedioS As String, ByVal descripcion As String, ByVal idTipoImpacto As Integer) As TblRangoPerdidaRow
            Dim rowTblRangoPerdidaRow As TblRangoPerdidaRow = CType(Me.NewRow,TblRangoPerdidaRow)
            Dim columnValuesArray() As Object = New Object() {idRango, idEmpresa, valorInicial, valorFinal, puntoMedio, idImpacto, texto, valorImpacto, valorInicial_valorFinal, nombreEmpresa, nombreMetodo, valorInicialS, valorFinalS, puntoMedioS, descripcion, idTipoImpacto}
            rowTblRangoPerdidaRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblRangoPerdidaRow)
            Return rowTblRangoPerdidaRow
        End Function
        
        ''' <summary>
        ''' Enumerates the underlying Rows collection. Items come back as Object, each of them a
        ''' TblRangoPerdidaRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' After the base copy, InitVars points every column field at a column in the clone's own
        ''' Columns collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblRangoPerdidaDataTable = CType(MyBase.Clone,TblRangoPerdidaDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' The base class creates copies through this override, which keeps the copies typed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblRangoPerdidaDataTable()
        End Function
        
        ''' <summary>
        ''' Re-binds each column field by its exact name, which is case-sensitive to the lookup
        ''' rules of the Columns collection. A name absent from the current schema leaves that field
        ''' Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnidRango = Me.Columns("idRango")
            Me.columnidEmpresa = Me.Columns("idEmpresa")
            Me.columnvalorInicial = Me.Columns("valorInicial")
            Me.columnvalorFinal = Me.Columns("valorFinal")
            Me.columnpuntoMedio = Me.Columns("puntoMedio")
            Me.columnidImpacto = Me.Columns("idImpacto")
            Me.columntexto = Me.Columns("texto")
            Me.columnvalorImpacto = Me.Columns("valorImpacto")
            Me.columnvalorInicial_valorFinal = Me.Columns("valorInicial_valorFinal")
            Me.columnnombreEmpresa = Me.Columns("nombreEmpresa")
            Me.columnnombreMetodo = Me.Columns("nombreMetodo")
            Me.columnvalorInicialS = Me.Columns("valorInicialS")
            Me.columnvalorFinalS = Me.Columns("valorFinalS")
            Me.columnpuntoMedioS = Me.Columns("puntoMedioS")
            Me.columndescripcion = Me.Columns("descripcion")
            Me.columnidTipoImpacto = Me.Columns("idTipoImpacto")
        End Sub
        
        ''' <summary>
        ''' Creates the 16 columns of a new table, all mapped as XML child elements, with no
        ''' expressions, keys or unique constraints, so every column accepts DBNull. The order of
        ''' the Add calls fixes the positional order used by AddTblRangoPerdidaRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnidRango = New Global.System.Data.DataColumn("idRango", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnidRango)
            Me.columnidEmpresa = New Global.System.Data.DataColumn("idEmpresa", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnidEmpresa)
            Me.columnvalorInicial = New Global.System.Data.DataColumn("valorInicial", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnvalorInicial)
            Me.columnvalorFinal = New Global.System.Data.DataColumn("valorFinal", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnvalorFinal)
            Me.columnpuntoMedio = New Global.System.Data.DataColumn("puntoMedio", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnpuntoMedio)
            Me.columnidImpacto = New Global.System.Data.DataColumn("idImpacto", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnidImpacto)
            Me.columntexto = New Global.System.Data.DataColumn("texto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columntexto)
            Me.columnvalorImpacto = New Global.System.Data.DataColumn("valorImpacto", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnvalorImpacto)
            Me.columnvalorInicial_valorFinal = New Global.System.Data.DataColumn("valorInicial_valorFinal", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnvalorInicial_valorFinal)
            Me.columnnombreEmpresa = New Global.System.Data.DataColumn("nombreEmpresa", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnnombreEmpresa)
            Me.columnnombreMetodo = New Global.System.Data.DataColumn("nombreMetodo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnnombreMetodo)
            Me.columnvalorInicialS = New Global.System.Data.DataColumn("valorInicialS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnvalorInicialS)
            Me.columnvalorFinalS = New Global.System.Data.DataColumn("valorFinalS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnvalorFinalS)
            Me.columnpuntoMedioS = New Global.System.Data.DataColumn("puntoMedioS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnpuntoMedioS)
            Me.columndescripcion = New Global.System.Data.DataColumn("descripcion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columndescripcion)
            Me.columnidTipoImpacto = New Global.System.Data.DataColumn("idTipoImpacto", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnidTipoImpacto)
            ' Only these five string columns get a default. A row from NewTblRangoPerdidaRow
            ' therefore starts with an empty string in them, while every other column starts as
            ' DBNull. For example, reading nombreEmpresa on a fresh row returns an empty string,
            ' while reading texto throws StrongTypingException.
            Me.columnnombreEmpresa.DefaultValue = CType("",String)
            Me.columnnombreMetodo.DefaultValue = CType("",String)
            Me.columnvalorInicialS.DefaultValue = CType("",String)
            Me.columnvalorFinalS.DefaultValue = CType("",String)
            Me.columnpuntoMedioS.DefaultValue = CType("",String)
        End Sub
        
        ''' <summary>
        ''' Creates a detached row with the table's schema and defaults. It joins the table only
        ''' when passed to AddTblRangoPerdidaRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblRangoPerdidaRow() As TblRangoPerdidaRow
            Return CType(Me.NewRow,TblRangoPerdidaRow)
        End Function
        
        ''' <summary>
        ''' The base class calls this for every row it creates, so every row in this table is the
        ''' typed row class and the casts in Item and in the event overrides hold.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblRangoPerdidaRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base class which row type to use when it builds typed row arrays.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblRangoPerdidaRow)
        End Function
        
        ''' <summary>
        ''' The base notification runs first. The typed event is raised only when at least one
        ''' handler is attached, wrapping the same row and action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblRangoPerdidaRowChangedEvent) Is Nothing) Then
                RaiseEvent TblRangoPerdidaRowChanged(Me, New TblRangoPerdidaRowChangeEvent(CType(e.Row,TblRangoPerdidaRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before a change is applied, so a handler can still throw to stop it. The base
        ''' RowChanging notification runs first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblRangoPerdidaRowChangingEvent) Is Nothing) Then
                RaiseEvent TblRangoPerdidaRowChanging(Me, New TblRangoPerdidaRowChangeEvent(CType(e.Row,TblRangoPerdidaRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Runs after a row has been marked Deleted. The typed event carries that row and the
        ''' Delete action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblRangoPerdidaRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblRangoPerdidaRowDeleted(Me, New TblRangoPerdidaRowChangeEvent(CType(e.Row,TblRangoPerdidaRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Runs before the row is marked Deleted, after the base RowDeleting notification.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblRangoPerdidaRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblRangoPerdidaRowDeleting(Me, New TblRangoPerdidaRowChangeEvent(CType(e.Row,TblRangoPerdidaRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove takes the row out of the collection at once instead of marking it Deleted.
        ''' No pending deletion is left for later change processing, unlike calling Delete on the
        ''' row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblRangoPerdidaRow(ByVal row As TblRangoPerdidaRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Schema provider for the table type alone. Its content is any number of lax elements from
        ''' the XML Schema namespace, followed by exactly one lax diffgram element. Two fixed
        ''' attributes carry the dataset namespace and the table type name. As in
        ''' GetTypedDataSetSchema, the dataset schema is added to xs only when no byte-identical
        ''' schema is already registered.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsRangoPerdida = New DsRangoPerdida()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' A MinOccurs of 0 makes the embedded schema part optional; Decimal.MaxValue as
            ' MaxOccurs means unbounded.
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' A MinOccurs of 1 with the default MaxOccurs of 1 requires exactly one diffgram
            ' element.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TblRangoPerdidaDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' The same byte comparison as in GetTypedDataSetSchema: a length check, then
            ' byte-by-byte reading until a mismatch or the end of s1.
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
            xs.Add(dsSchema)
            Return type
        End Function
        
        Private Sub TblRangoPerdidaDataTable_TblRangoPerdidaRowChanging(ByVal sender As System.Object, ByVal e As TblRangoPerdidaRowChangeEvent) Handles Me.TblRangoPerdidaRowChanging
            
        End Sub
        
        Private Sub TblRangoPerdidaDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idRangoColumn.ColumnName) Then
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblRangoPerdidaRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The typed table that created this row. It is captured once from the row builder, so
        ''' every accessor finds its column objects there even while the row is detached.
        ''' </summary>
        Private tableTblRangoPerdida As TblRangoPerdidaDataTable
        
        ''' <summary>
        ''' Called only from NewRowFromBuilder, because the base class supplies the DataRowBuilder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblRangoPerdida = CType(Me.Table,TblRangoPerdidaDataTable)
        End Sub
        
        ''' <summary>
        ''' The getter converts the stored value to Integer. When the column holds DBNull the
        ''' conversion throws InvalidCastException, which is rethrown as StrongTypingException
        ''' naming the column and table. Check IsidRangoNull first. The setter stores the value
        ''' through the row indexer, which raises the column and row change events.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idRango() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblRangoPerdida.idRangoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idRango' de la tabla 'TblRangoPerdida' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblRangoPerdida.idRangoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same read rule as idRango: DBNull surfaces as StrongTypingException, so use
        ''' IsidEmpresaNull before reading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEmpresa() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblRangoPerdida.idEmpresaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEmpresa' de la tabla 'TblRangoPerdida' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblRangoPerdida.idEmpresaColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Decimal column with no default, so the getter throws on a fresh row until a value is
        ''' assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valorInicial() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblRangoPerdida.valorInicialColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorInicial' de la tabla 'TblRangoPerdida' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblRangoPerdida.valorInicialColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Decimal column. Like valorInicial, it starts as DBNull on a new row and the getter
        ''' throws until it is set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valorFinal() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblRangoPerdida.valorFinalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorFinal' de la tabla 'TblRangoPerdida' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblRangoPerdida.valorFinalColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Decimal column with the same DBNull rule as the other two Decimal columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property puntoMedio() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblRangoPerdida.puntoMedioColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'puntoMedio' de la tabla 'TblRangoPerdida' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblRangoPerdida.puntoMedioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idImpacto() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblRangoPerdida.idImpactoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idImpacto' de la tabla 'TblRangoPerdida' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblRangoPerdida.idImpactoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String column without a default. Unlike the five defaulted string columns, a new row
        ''' holds DBNull here, and the getter throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property texto() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblRangoPerdida.textoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'texto' de la tabla 'TblRangoPerdida' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblRangoPerdida.textoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valorImpacto() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblRangoPerdida.valorImpactoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorImpacto' de la tabla 'TblRangoPerdida' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblRangoPerdida.valorImpactoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String column without a default. The error message is split across two literals but is
        ''' the same text pattern as the other properties.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valorInicial_valorFinal() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblRangoPerdida.valorInicial_valorFinalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorInicial_valorFinal' de la tabla 'TblRangoPerdida' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblRangoPerdida.valorInicial_valorFinalColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Defaults to an empty string, so on a new row this getter returns an empty string rather
        ''' than throwing. It still throws after SetnombreEmpresaNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombreEmpresa() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblRangoPerdida.nombreEmpresaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreEmpresa' de la tabla 'TblRangoPerdida' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblRangoPerdida.nombreEmpresaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombreMetodo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblRangoPerdida.nombreMetodoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreMetodo' de la tabla 'TblRangoPerdida' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblRangoPerdida.nombreMetodoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' One of the five string columns with an empty-string default. It is readable on a fresh
        ''' row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valorInicialS() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblRangoPerdida.valorInicialSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorInicialS' de la tabla 'TblRangoPerdida' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblRangoPerdida.valorInicialSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valorFinalS() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblRangoPerdida.valorFinalSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorFinalS' de la tabla 'TblRangoPerdida' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblRangoPerdida.valorFinalSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property puntoMedioS() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblRangoPerdida.puntoMedioSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'puntoMedioS' de la tabla 'TblRangoPerdida' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblRangoPerdida.puntoMedioSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcion() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblRangoPerdida.descripcionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcion' de la tabla 'TblRangoPerdida' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblRangoPerdida.descripcionColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer column with no default. The getter throws StrongTypingException until a value is
        ''' assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idTipoImpacto() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblRangoPerdida.idTipoImpactoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idTipoImpacto' de la tabla 'TblRangoPerdida' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblRangoPerdida.idTipoImpactoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each Is...Null and Set...Null pair reads or writes DBNull directly. After
        ''' SetidRangoNull, IsidRangoNull returns True and the idRango getter throws
        ''' StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidRangoNull() As Boolean
            Return Me.IsNull(Me.tableTblRangoPerdida.idRangoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidRangoNull()
            Me(Me.tableTblRangoPerdida.idRangoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEmpresaNull() As Boolean
            Return Me.IsNull(Me.tableTblRangoPerdida.idEmpresaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEmpresaNull()
            Me(Me.tableTblRangoPerdida.idEmpresaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorInicialNull() As Boolean
            Return Me.IsNull(Me.tableTblRangoPerdida.valorInicialColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorInicialNull()
            Me(Me.tableTblRangoPerdida.valorInicialColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorFinalNull() As Boolean
            Return Me.IsNull(Me.tableTblRangoPerdida.valorFinalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorFinalNull()
            Me(Me.tableTblRangoPerdida.valorFinalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IspuntoMedioNull() As Boolean
            Return Me.IsNull(Me.tableTblRangoPerdida.puntoMedioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetpuntoMedioNull()
            Me(Me.tableTblRangoPerdida.puntoMedioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidImpactoNull() As Boolean
            Return Me.IsNull(Me.tableTblRangoPerdida.idImpactoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidImpactoNull()
            Me(Me.tableTblRangoPerdida.idImpactoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstextoNull() As Boolean
            Return Me.IsNull(Me.tableTblRangoPerdida.textoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettextoNull()
            Me(Me.tableTblRangoPerdida.textoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorImpactoNull() As Boolean
            Return Me.IsNull(Me.tableTblRangoPerdida.valorImpactoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorImpactoNull()
            Me(Me.tableTblRangoPerdida.valorImpactoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorInicial_valorFinalNull() As Boolean
            Return Me.IsNull(Me.tableTblRangoPerdida.valorInicial_valorFinalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorInicial_valorFinalNull()
            Me(Me.tableTblRangoPerdida.valorInicial_valorFinalColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' An empty string is not DBNull, so this returns False on a freshly created row because of
        ''' the column default.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreEmpresaNull() As Boolean
            Return Me.IsNull(Me.tableTblRangoPerdida.nombreEmpresaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreEmpresaNull()
            Me(Me.tableTblRangoPerdida.nombreEmpresaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreMetodoNull() As Boolean
            Return Me.IsNull(Me.tableTblRangoPerdida.nombreMetodoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreMetodoNull()
            Me(Me.tableTblRangoPerdida.nombreMetodoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorInicialSNull() As Boolean
            Return Me.IsNull(Me.tableTblRangoPerdida.valorInicialSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorInicialSNull()
            Me(Me.tableTblRangoPerdida.valorInicialSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorFinalSNull() As Boolean
            Return Me.IsNull(Me.tableTblRangoPerdida.valorFinalSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorFinalSNull()
            Me(Me.tableTblRangoPerdida.valorFinalSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IspuntoMedioSNull() As Boolean
            Return Me.IsNull(Me.tableTblRangoPerdida.puntoMedioSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetpuntoMedioSNull()
            Me(Me.tableTblRangoPerdida.puntoMedioSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionNull() As Boolean
            Return Me.IsNull(Me.tableTblRangoPerdida.descripcionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionNull()
            Me(Me.tableTblRangoPerdida.descripcionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidTipoImpactoNull() As Boolean
            Return Me.IsNull(Me.tableTblRangoPerdida.idTipoImpactoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidTipoImpactoNull()
            Me(Me.tableTblRangoPerdida.idTipoImpactoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblRangoPerdidaRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Both fields are set once in the constructor and then only read, so the event data cannot
        ''' change while handlers run.
        ''' </summary>
        Private eventRow As TblRangoPerdidaRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Holds the row that the table's override cast from the base event arguments, together
        ''' with the base action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblRangoPerdidaRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' The same row object that is in the table, so handlers that change it change the table's
        ''' data.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblRangoPerdidaRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' The action reported by the base class, for example Add, Change, Delete or Commit,
        ''' depending on which change raised the event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
