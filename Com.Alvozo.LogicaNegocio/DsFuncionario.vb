' Holds one in-memory table, TblFuncionario, with nine columns (three Integer, six String), plus a
' typed row class and a row-change argument class. DsFuncionario builds the table in InitClass and
' caches it in a field. InitVars re-reads that field, and each column field of the table, from the
' base collections by name whenever the schema is rebuilt by deserialization, XML reading, cloning
' or table removal. Every row is created through NewRowFromBuilder, so typed properties can cast
' the stored object and turn a failed cast into StrongTypingException. The table's OnRow overrides
' re-raise the base row events as typed events, and two shared schema methods add the DataSet
' schema to an XmlSchemaSet unless an identical copy is already there.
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
 Global.System.Xml.Serialization.XmlRootAttribute("DsFuncionario"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class DsFuncionario
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Cached typed reference to the single table, read by the TblFuncionario property. InitClass
    ''' creates it, and InitVars re-reads it from the base Tables collection by name after any
    ''' schema rebuild, so it becomes Nothing when no table of that name is present.
    ''' </summary>
    Private tableTblFuncionario As TblFuncionarioDataTable
    
    ''' <summary>
    ''' Backing store for the overridden SchemaSerializationMode. It starts at IncludeSchema,
    ''' InitClass sets the same value, and Clone copies it to the clone; the deserialization paths
    ''' decide their branch from the stream or reader, not from this field.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Builds the default schema inside BeginInit/EndInit, then attaches SchemaChanged so that a
    ''' later removal of the table clears the cached field.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        ' One handler instance serves both collections, so removing either a table or a relation
        ' triggers InitVars.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' Rebuilds the DataSet from serialized data, choosing between a binary payload and an XML
    ''' schema string.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        ' Passing False tells the base constructor not to build the schema itself, because the
        ' branches below do that.
        MyBase.New(info, context, false)
        ' Binary payload: the base constructor has already restored the tables, so only the table
        ' field is rebound. InitVars(False) leaves the table's column fields alone, and the early
        ' Return skips the XML schema handling below.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' Otherwise the schema arrives as an XML string stored under the key XmlSchema; if that
        ' key is absent, GetValue throws and deserialization fails before any table exists.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' With IncludeSchema the string is parsed into a scratch DataSet, so that this instance
        ' can hold its own typed table class rather than a plain DataTable.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' A schema without a TblFuncionario table adds nothing here, and InitVars then leaves
            ' the cached field as Nothing.
            If (Not (ds.Tables("TblFuncionario")) Is Nothing) Then
                ' The Friend constructor copies only table-level settings and creates no columns.
                ' The Merge below adds the columns from the scratch table, and InitVars then binds
                ' the column fields; without the Merge every column property would return Nothing.
                MyBase.Tables.Add(New TblFuncionarioDataTable(ds.Tables("TblFuncionario")))
            End If
            ' DataSet-level settings are taken from the parsed schema so they match what was
            ' serialized.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge with preserveChanges False and MissingSchemaAction.Add copies in every column
            ' and table of the scratch DataSet that this instance lacks; only a schema was read,
            ' so no rows come across here.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            ' ExcludeSchema: the schema string is read straight into this instance.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is loaded only after the schema exists, because the data fills the tables and
        ' columns built above.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        ' Handlers are attached last, after the schema is complete.
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Returns the cached table; it is Nothing after the table was removed or when a deserialized
    ''' schema had no table of that name.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblFuncionario() As TblFuncionarioDataTable
        Get
            Return Me.tableTblFuncionario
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
    
    ''' <summary>
    ''' Shadows the base collection only to hide it from designer serialization; it returns the same
    ''' base collection.
    ''' </summary>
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
    
    ''' <summary>
    ''' Rebuilds the same default schema as the public constructor, but does not attach the
    ''' SchemaChanged handlers.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' After the base Clone, InitVars points the clone's cached fields at the clone's own Tables
    ''' collection, and the serialization mode is copied explicitly.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DsFuncionario = CType(MyBase.Clone,DsFuncionario)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Returning False keeps designer serialization from writing the Tables collection; the same
    ''' holds for Relations below.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Mirrors the deserialization constructor for an XML reader.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        ' Under IncludeSchema, Reset discards the current tables and data so the incoming document
        ' alone defines them. ReadXml on the scratch DataSet reads schema and rows together, so
        ' here the Merge also brings the data across.
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            ' As in the deserialization constructor, the typed table starts without columns and
            ' receives them from the Merge.
            If (Not (ds.Tables("TblFuncionario")) Is Nothing) Then
                MyBase.Tables.Add(New TblFuncionarioDataTable(ds.Tables("TblFuncionario")))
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
            ' Without an inline schema the reader is applied to the existing schema, and InitVars
            ' rebinds the cached table and column fields afterwards.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Produces this DataSet's schema as an XmlSchema object by writing it to memory and parsing it
    ''' back.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinding is required: after writing, the position sits at the end of the stream, and
        ' the reader would otherwise find no content.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Default overload that rebinds both the table field and the table's column fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' The lookup is by table name; an absent table yields Nothing, while a table of that name
        ' that is not a TblFuncionarioDataTable makes the CType throw InvalidCastException.
        Me.tableTblFuncionario = CType(MyBase.Tables("TblFuncionario"),TblFuncionarioDataTable)
        ' The column fields are rebound only when initTable is True and the table exists.
        If (initTable = true) Then
            If (Not (Me.tableTblFuncionario) Is Nothing) Then
                Me.tableTblFuncionario.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Builds the default schema: DataSet name, namespace, enforced constraints, IncludeSchema
    ''' mode, and one new TblFuncionarioDataTable whose own constructor creates its nine columns.
    ''' Both the public constructor and InitializeDerivedDataSet call it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsFuncionario"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsFuncionario.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblFuncionario = New TblFuncionarioDataTable()
        MyBase.Tables.Add(Me.tableTblFuncionario)
    End Sub
    
    ''' <summary>
    ''' Returning False tells designer serialization, which finds ShouldSerialize methods by
    ''' property name, not to write the TblFuncionario property.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblFuncionario() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Only removals matter: after a table or relation is removed, InitVars re-reads the field, so
    ''' removing TblFuncionario leaves the TblFuncionario property returning Nothing. Additions are
    ''' ignored, so a table added later under that name is picked up only when InitVars next runs.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Schema provider named by XmlSchemaProviderAttribute on the class. It returns a complex type
    ''' whose content is a single wildcard in this DataSet's namespace, and adds the DataSet schema
    ''' to xs unless the comparison below finds it already there.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DsFuncionario = New DsFuncionario()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' When xs already holds schemas for the same target namespace, each is serialized and
        ' compared with this one. For example, a second call with the same set finds the schema
        ' added by the first call, whose bytes match, and returns without adding it again.
        If xs.Contains(dsSchema.TargetNamespace) Then
            ' s1 holds this schema's bytes once; s2 is truncated with SetLength(0) and refilled
            ' for each candidate.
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
                    ' A candidate of a different length is ruled out without reading any bytes.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' Both streams advance one byte per test; the loop ends at the first
                        ' unequal pair or when s1 reaches its end, and the check below treats s1
                        ' at its end as a match.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' The Finally closes both streams on the early Return and on exceptions alike.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' No match was found, or the namespace was new, so the schema is added and the same
        ' wildcard type is returned.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Signature shared by the four typed row events of TblFuncionarioDataTable; the argument
    ''' carries the typed row and its DataRowAction.
    ''' </summary>
    Public Delegate Sub TblFuncionarioRowChangeEventHandler(ByVal sender As Object, ByVal e As TblFuncionarioRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class TblFuncionarioDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Column fields: InitClass fills them when the table is built, and InitVars re-reads them
        ''' by column name after cloning or deserialization. The typed row properties reach every
        ''' column through these fields.
        ''' </summary>
        Private columnidFuncionario As Global.System.Data.DataColumn
        
        Private columnidCargo As Global.System.Data.DataColumn
        
        Private columnnombreFuncionario As Global.System.Data.DataColumn
        
        Private columnidEmpresa As Global.System.Data.DataColumn
        
        Private columnnombreEmpresa As Global.System.Data.DataColumn
        
        Private columnnombreCargo As Global.System.Data.DataColumn
        
        Private columnnombreArea As Global.System.Data.DataColumn
        
        Private columndireccionCorreo As Global.System.Data.DataColumn
        
        Private columncodigo As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Builds a complete table: the name is set before InitClass adds the nine columns inside
        ''' BeginInit/EndInit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblFuncionario"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Called by the two XML schema paths of DsFuncionario with a table taken from a scratch
        ''' DataSet. It copies name, prefix and minimum capacity, and copies case sensitivity,
        ''' locale and namespace only where the source differs from its own DataSet, so values that
        ''' merely follow the DataSet stay inherited. No columns are created, and the source must
        ''' belong to a DataSet because table.DataSet is read without a check.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their ToString name, so two culture objects with the same
            ' name count as equal.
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
        ''' The base constructor restores columns and rows from the serialized data, then InitVars
        ''' binds the column fields by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Each column property returns a cached field; it is Nothing if no column of that name
        ''' existed when InitVars last ran.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idFuncionarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidFuncionario
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idCargoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidCargo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nombreFuncionarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreFuncionario
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEmpresa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nombreEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreEmpresa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nombreCargoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreCargo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nombreAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property direccionCorreoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndireccionCorreo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property codigoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncodigo
            End Get
        End Property
        
        ''' <summary>
        ''' Counts every row in the collection, including rows marked Deleted whose changes have not
        ''' been accepted yet.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Typed indexer by position; an index outside 0 to Count - 1 throws from the Rows
        ''' collection, and the cast holds because NewRowFromBuilder makes every row a
        ''' TblFuncionarioRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblFuncionarioRow
            Get
                Return CType(Me.Rows(index),TblFuncionarioRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events are raised by the OnRow overrides below, each after the matching
        ''' base event.
        ''' </summary>
        Public Event TblFuncionarioRowChanging As TblFuncionarioRowChangeEventHandler
        
        Public Event TblFuncionarioRowChanged As TblFuncionarioRowChangeEventHandler
        
        Public Event TblFuncionarioRowDeleting As TblFuncionarioRowChangeEventHandler
        
        Public Event TblFuncionarioRowDeleted As TblFuncionarioRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row that must have been created by this table, for example through
        ''' NewTblFuncionarioRow; Rows.Add rejects a row that already belongs to a table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblFuncionarioRow(ByVal row As TblFuncionarioRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Creates, fills and adds a row in one call. The value array is positional, so it lines up
        ''' with the columns only in the order InitClass creates them: idFuncionario at position 0,
        ''' idCargo at 1, and so on to codigo at 8.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblFuncionarioRow(ByVal idFuncionario As Integer, ByVal idCargo As Integer, ByVal nombreFuncionario As String, ByVal idEmpresa As Integer, ByVal nombreEmpresa As String, ByVal nombreCargo As String, ByVal nombreArea As String, ByVal direccionCorreo As String, ByVal codigo As String) As TblFuncionarioRow
            Dim rowTblFuncionarioRow As TblFuncionarioRow = CType(Me.NewRow,TblFuncionarioRow)
            Dim columnValuesArray() As Object = New Object() {idFuncionario, idCargo, nombreFuncionario, idEmpresa, nombreEmpresa, nombreCargo, nombreArea, direccionCorreo, codigo}
            rowTblFuncionarioRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblFuncionarioRow)
            Return rowTblFuncionarioRow
        End Function
        
        ''' <summary>
        ''' Enumerates Rows, so For Each yields each row typed as Object; cast to TblFuncionarioRow
        ''' to use the typed properties.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' InitVars points the copy's column fields at the copy's own columns once the base Clone
        ''' has built it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblFuncionarioDataTable = CType(MyBase.Clone,TblFuncionarioDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Lets base methods such as Clone create a typed table rather than a plain DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblFuncionarioDataTable()
        End Function
        
        ''' <summary>
        ''' Rebinds the column fields by name; a name missing from Columns sets its field to
        ''' Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnidFuncionario = MyBase.Columns("idFuncionario")
            Me.columnidCargo = MyBase.Columns("idCargo")
            Me.columnnombreFuncionario = MyBase.Columns("nombreFuncionario")
            Me.columnidEmpresa = MyBase.Columns("idEmpresa")
            Me.columnnombreEmpresa = MyBase.Columns("nombreEmpresa")
            Me.columnnombreCargo = MyBase.Columns("nombreCargo")
            Me.columnnombreArea = MyBase.Columns("nombreArea")
            Me.columndireccionCorreo = MyBase.Columns("direccionCorreo")
            Me.columncodigo = MyBase.Columns("codigo")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' Columns are added in the order that the positional value array of
            ' AddTblFuncionarioRow expects.
            Me.columnidFuncionario = New Global.System.Data.DataColumn("idFuncionario", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidFuncionario)
            Me.columnidCargo = New Global.System.Data.DataColumn("idCargo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCargo)
            Me.columnnombreFuncionario = New Global.System.Data.DataColumn("nombreFuncionario", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreFuncionario)
            Me.columnidEmpresa = New Global.System.Data.DataColumn("idEmpresa", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEmpresa)
            Me.columnnombreEmpresa = New Global.System.Data.DataColumn("nombreEmpresa", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreEmpresa)
            Me.columnnombreCargo = New Global.System.Data.DataColumn("nombreCargo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreCargo)
            Me.columnnombreArea = New Global.System.Data.DataColumn("nombreArea", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreArea)
            Me.columndireccionCorreo = New Global.System.Data.DataColumn("direccionCorreo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndireccionCorreo)
            Me.columncodigo = New Global.System.Data.DataColumn("codigo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncodigo)
            ' Four string columns get a default value, so a fresh row returns a String for
            ' nombreEmpresa, nombreCargo, nombreArea and direccionCorreo. Reading idFuncionario,
            ' idCargo, nombreFuncionario, idEmpresa or codigo on it throws StrongTypingException
            ' until a value is set.
            Me.columnnombreEmpresa.DefaultValue = CType("",String)
            Me.columnnombreCargo.DefaultValue = CType("",String)
            Me.columnnombreArea.DefaultValue = CType("",String)
            Me.columndireccionCorreo.DefaultValue = CType("",String)
        End Sub
        
        ''' <summary>
        ''' Returns a detached typed row with the column defaults applied; it joins the table only
        ''' when passed to AddTblFuncionarioRow or Rows.Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblFuncionarioRow() As TblFuncionarioRow
            Return CType(Me.NewRow,TblFuncionarioRow)
        End Function
        
        ''' <summary>
        ''' Every row this table creates goes through here, which is why the casts to
        ''' TblFuncionarioRow in the indexer and event overrides hold.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblFuncionarioRow(builder)
        End Function
        
        ''' <summary>
        ''' Reports the typed row class to the base DataTable, which uses it when it builds arrays
        ''' of rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblFuncionarioRow)
        End Function
        
        ''' <summary>
        ''' Base handlers run first through MyBase.OnRowChanged, then the typed event passes on the
        ''' same row and action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent TblFuncionarioRowChanged(Me, New TblFuncionarioRowChangeEvent(CType(e.Row,TblFuncionarioRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Raised before the change is committed, again with the base RowChanging event first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent TblFuncionarioRowChanging(Me, New TblFuncionarioRowChangeEvent(CType(e.Row,TblFuncionarioRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Fires after a row is deleted; the row's current values can no longer be read through its
        ''' typed properties.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent TblFuncionarioRowDeleted(Me, New TblFuncionarioRowChangeEvent(CType(e.Row,TblFuncionarioRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Fires before deletion, while the row's values are still readable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent TblFuncionarioRowDeleting(Me, New TblFuncionarioRowChangeEvent(CType(e.Row,TblFuncionarioRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Removes the row from the collection at once, unlike Delete on the row, which only marks
        ''' it Deleted until changes are accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblFuncionarioRow(ByVal row As TblFuncionarioRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Schema provider for the table on its own. The returned type allows any number of XML
        ''' Schema elements followed by one diffgram element, and fixes the namespace and
        ''' tableTypeName attributes to identify this table type. The DataSet schema is added to xs
        ''' with the same duplicate check as GetTypedDataSetSchema.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsFuncionario = New DsFuncionario()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is how XmlSchemaAny expresses an unbounded MaxOccurs.
            any1.MaxOccurs = Decimal.MaxValue
            ' Lax processing validates wildcard content only where a declaration for it is
            ' available.
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MinOccurs 1 with the default MaxOccurs of 1 requires the diffgram element exactly
            ' once.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TblFuncionarioDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Same byte comparison as in GetTypedDataSetSchema: an equal-length candidate whose
            ' bytes match up to the end of s1 ends the search without adding a copy.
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
        
        Private Sub TblFuncionarioDataTable_TblFuncionarioRowChanging(ByVal sender As Object, ByVal e As TblFuncionarioRowChangeEvent) Handles Me.TblFuncionarioRowChanging
        End Sub
        
        Private Sub TblFuncionarioDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idFuncionarioColumn.ColumnName) Then
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblFuncionarioRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Owning typed table, cached at construction; every property below finds its column
        ''' through it, so a row reads the columns bound by its table's InitVars.
        ''' </summary>
        Private tableTblFuncionario As TblFuncionarioDataTable
        
        ''' <summary>
        ''' Created through NewRowFromBuilder; the base constructor attaches the row to its table
        ''' before the cast reads Me.Table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblFuncionario = CType(Me.Table,TblFuncionarioDataTable)
        End Sub
        
        ''' <summary>
        ''' A column holding DBNull makes the Integer cast throw InvalidCastException, which is
        ''' rethrown as StrongTypingException with the original as inner exception; call
        ''' IsidFuncionarioNull first when the value may be missing. The setter writes through the
        ''' row indexer, so the table's column change events fire.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idFuncionario() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblFuncionario.idFuncionarioColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idFuncionario' de la tabla 'TblFuncionario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblFuncionario.idFuncionarioColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same cast-and-wrap pattern as idFuncionario; DBNull throws StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCargo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblFuncionario.idCargoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idCargo' de la tabla 'TblFuncionario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblFuncionario.idCargoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A String property still throws on DBNull, because the String cast does not accept it.
        ''' nombreFuncionario has no default, so this happens on any new row until it is set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombreFuncionario() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblFuncionario.nombreFuncionarioColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreFuncionario' de la tabla 'TblFuncionario' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblFuncionario.nombreFuncionarioColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern; idEmpresa has no default, so a new row throws here until it is assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEmpresa() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblFuncionario.idEmpresaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEmpresa' de la tabla 'TblFuncionario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblFuncionario.idEmpresaColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Because of the column default, this throws only after SetnombreEmpresaNull or when
        ''' DBNull was loaded into the row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombreEmpresa() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblFuncionario.nombreEmpresaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreEmpresa' de la tabla 'TblFuncionario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblFuncionario.nombreEmpresaColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Defaulted like nombreEmpresa, so it throws only after an explicit DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombreCargo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblFuncionario.nombreCargoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreCargo' de la tabla 'TblFuncionario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblFuncionario.nombreCargoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Defaulted like nombreEmpresa, so it throws only after an explicit DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombreArea() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblFuncionario.nombreAreaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreArea' de la tabla 'TblFuncionario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblFuncionario.nombreAreaColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Defaulted like nombreEmpresa, so it throws only after an explicit DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property direccionCorreo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblFuncionario.direccionCorreoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'direccionCorreo' de la tabla 'TblFuncionario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblFuncionario.direccionCorreoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' No default, as with nombreFuncionario, so a new row throws here until codigo is
        ''' assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property codigo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblFuncionario.codigoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'codigo' de la tabla 'TblFuncionario' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblFuncionario.codigoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsNull tests the current value without casting, so it is the way to check a column
        ''' before reading its typed property.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidFuncionarioNull() As Boolean
            Return Me.IsNull(Me.tableTblFuncionario.idFuncionarioColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull, after which the typed getter throws until a value is assigned again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidFuncionarioNull()
            Me(Me.tableTblFuncionario.idFuncionarioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCargoNull() As Boolean
            Return Me.IsNull(Me.tableTblFuncionario.idCargoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCargoNull()
            Me(Me.tableTblFuncionario.idCargoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreFuncionarioNull() As Boolean
            Return Me.IsNull(Me.tableTblFuncionario.nombreFuncionarioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreFuncionarioNull()
            Me(Me.tableTblFuncionario.nombreFuncionarioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEmpresaNull() As Boolean
            Return Me.IsNull(Me.tableTblFuncionario.idEmpresaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEmpresaNull()
            Me(Me.tableTblFuncionario.idEmpresaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreEmpresaNull() As Boolean
            Return Me.IsNull(Me.tableTblFuncionario.nombreEmpresaColumn)
        End Function
        
        ''' <summary>
        ''' Replaces the column default with DBNull, so reading nombreEmpresa afterwards throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreEmpresaNull()
            Me(Me.tableTblFuncionario.nombreEmpresaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreCargoNull() As Boolean
            Return Me.IsNull(Me.tableTblFuncionario.nombreCargoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreCargoNull()
            Me(Me.tableTblFuncionario.nombreCargoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblFuncionario.nombreAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreAreaNull()
            Me(Me.tableTblFuncionario.nombreAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdireccionCorreoNull() As Boolean
            Return Me.IsNull(Me.tableTblFuncionario.direccionCorreoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdireccionCorreoNull()
            Me(Me.tableTblFuncionario.direccionCorreoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscodigoNull() As Boolean
            Return Me.IsNull(Me.tableTblFuncionario.codigoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcodigoNull()
            Me(Me.tableTblFuncionario.codigoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblFuncionarioRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row the event refers to; for the Deleted event its current values are no longer
        ''' readable.
        ''' </summary>
        Private eventRow As TblFuncionarioRow
        
        ''' <summary>
        ''' What happened to the row, such as Add, Change or Delete, taken from the base event
        ''' arguments.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Built by the table's OnRow overrides from the base DataRowChangeEventArgs; neither value
        ''' changes after construction.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblFuncionarioRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblFuncionarioRow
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
