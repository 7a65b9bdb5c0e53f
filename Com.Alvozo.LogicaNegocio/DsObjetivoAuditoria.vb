' Keeps one table of audit-objective rows in memory as a typed DataSet: two integer id columns and
' two text columns. The outer class owns a nested table class, a row class and an event-argument
' class. The DataSet constructor builds the table and its columns through InitClass. InitVars
' rebinds the cached table and column fields to whatever the base collections hold after cloning,
' deserialization or removing a table. The XML and binary read paths rebuild the typed table from
' a plain DataSet before merging data into it. Callers read rows through typed properties, which
' throw StrongTypingException when a column holds DBNull.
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
 Global.System.Xml.Serialization.XmlRootAttribute("DsObjetivoAuditoria"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class DsObjetivoAuditoria
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Cached reference to the single typed table. Every path that replaces the base Tables
    ''' collection must call InitVars afterwards, or this field points at a table that is no longer
    ''' in the set, or stays Nothing.
    ''' </summary>
    Private tableTblObjetivoAuditoria As TblObjetivoAuditoriaDataTable
    
    ''' <summary>
    ''' Backing store for the overridden SchemaSerializationMode. IncludeSchema makes serialization
    ''' embed the schema, and the read paths then take the wrap-and-merge branch.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' BeginInit and EndInit bracket the schema building so it counts as one initialization. The
    ''' handlers are attached afterwards, so a later removal of a table or relation refreshes the
    ''' cached field through SchemaChanged.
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
    ''' Serialization constructor. Passing false to the base stops it from building the schema
    ''' itself, so this constructor decides how the schema is restored.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        ' In the binary format the base has already restored the tables. InitVars(false) only
        ' rebinds the table field, because the table's own serialization constructor binds its
        ' column fields.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' In the XML format the schema travels as a string under the key "XmlSchema" and must be
        ' read before any row data.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' With an embedded schema, the schema is first read into a plain DataSet. The table is
        ' wrapped in the typed class so its rows become TblObjetivoAuditoriaRow, the set-level
        ' settings are copied, and Merge with MissingSchemaAction.Add brings in the columns.
        ' InitVars then binds the column fields.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' The table is matched by its exact name. If the schema lacks that name, no typed
            ' table is added, and the TblObjetivoAuditoria property returns Nothing after
            ' InitVars.
            If (Not (ds.Tables("TblObjetivoAuditoria")) Is Nothing) Then
                MyBase.Tables.Add(New TblObjetivoAuditoriaDataTable(ds.Tables("TblObjetivoAuditoria")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge runs after the typed table is in place, so the incoming columns land in it. It
            ' passes false for preserveChanges.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is loaded only after either schema branch has run, so it lands in columns that
        ' already exist.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Returns the cached field, not a lookup. The value is Nothing if the table was removed or
    ''' never restored.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblObjetivoAuditoria() As TblObjetivoAuditoriaDataTable
        Get
            Return Me.tableTblObjetivoAuditoria
        End Get
    End Property
    
    ''' <summary>
    ''' The mode is kept in this class's own field, which is why Clone copies it across explicitly.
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
    ''' Shadows the base Tables property only to hide it from designer serialization. It returns the
    ''' same base collection.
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
    ''' Called by the base DataSet infrastructure to build the schema of a derived set. It repeats
    ''' the constructor's InitClass without attaching the change handlers.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' The base Clone copies the schema. InitVars then points the clone's cached fields at the
    ''' clone's own table and columns instead of leaving them unset, and the mode is copied because
    ''' the base does not carry this field.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DsObjetivoAuditoria = CType(MyBase.Clone,DsObjetivoAuditoria)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Returning false keeps the designer from writing the Tables and Relations contents. The
    ''' schema is rebuilt by InitClass instead.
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
    ''' Reads the XML form. With an embedded schema, Reset first clears everything, including the
    ''' table InitClass made. Schema and data are then read into a plain DataSet and wrapped and
    ''' merged as in the serialization constructor. Otherwise the XML is read straight into the
    ''' existing schema and the fields are rebound.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("TblObjetivoAuditoria")) Is Nothing) Then
                MyBase.Tables.Add(New TblObjetivoAuditoriaDataTable(ds.Tables("TblObjetivoAuditoria")))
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
    
    ''' <summary>
    ''' Writes this set's schema into a memory stream and parses it back as an XmlSchema object.
    ''' Setting Position to 0 is needed, or the reader would start at the end of the stream and find
    ''' nothing.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Full rebind of the table reference and of the table's column references.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' Looks the table up by name in the base collection. A missing table gives Nothing and column
    ''' rebinding is skipped. A table of that name that is not the typed class makes the CType throw
    ''' InvalidCastException. Passing false rebinds only the table reference.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableTblObjetivoAuditoria = CType(MyBase.Tables("TblObjetivoAuditoria"),TblObjetivoAuditoriaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblObjetivoAuditoria) Is Nothing) Then
                Me.tableTblObjetivoAuditoria.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Sets the set-level name, namespace and constraint enforcement, then creates the typed table
    ''' and registers it. The namespace set here is also what both schema provider methods publish.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsObjetivoAuditoria"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsObjetivoAuditoria.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblObjetivoAuditoria = New TblObjetivoAuditoriaDataTable()
        MyBase.Tables.Add(Me.tableTblObjetivoAuditoria)
    End Sub
    
    ''' <summary>
    ''' Returning false keeps the designer from serializing the TblObjetivoAuditoria property.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblObjetivoAuditoria() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Only removals matter. After a table is removed, InitVars looks the name up again and the
    ''' cached field becomes Nothing instead of pointing at the detached table. Additions are
    ''' ignored.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' XmlSchemaProvider hook. It returns a complex type whose sequence holds one wildcard element
    ''' in this set's namespace. It then makes sure the set's schema is in the schema set, adding it
    ''' unless an equal-looking schema for the same target namespace is already there.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DsObjetivoAuditoria = New DsObjetivoAuditoria()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            ' s1 holds this set's schema bytes. s2 is reused for each existing schema in the same
            ' target namespace, truncated by SetLength(0) before every write.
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
                    ' A length mismatch rejects a candidate without a byte scan. When lengths
                    ' match, both streams are rewound and compared byte by byte.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' Each pass advances both streams by one byte. For two 1200-byte schemas
                        ' that first differ at index 299, the loop exits with s1.Position at 300,
                        ' which is not 1200, so the next candidate is tried.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' When the scan has carried s1 to its end, the schema is treated as
                        ' already present, and the type is returned without adding a duplicate.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' Both streams are closed on every exit, including the early Return inside the
                ' loop.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' Reached when no schema exists for the namespace or no candidate matched.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Shared signature of the four typed row events, which carry the row already cast to
    ''' TblObjetivoAuditoriaRow.
    ''' </summary>
    Public Delegate Sub TblObjetivoAuditoriaRowChangeEventHandler(ByVal sender As Object, ByVal e As TblObjetivoAuditoriaRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class TblObjetivoAuditoriaDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached column references that the row properties read through. InitClass fills them on
        ''' fresh construction, and InitVars fills them after cloning or deserialization.
        ''' </summary>
        Private columnidObjetivoAuditoria As Global.System.Data.DataColumn
        
        Private columnidEmpresa As Global.System.Data.DataColumn
        
        Private columndescripcionObjetivoAud As Global.System.Data.DataColumn
        
        Private columndetalleObjetivoAud As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' TableName is set before InitClass because the owning DataSet finds this table by that
        ''' exact name in InitVars and in both read paths.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblObjetivoAuditoria"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Used by the read paths to wrap a table read into a plain DataSet. It copies the name,
        ''' prefix and capacity, but case sensitivity, locale and namespace only where they differ
        ''' from the source's DataSet, so otherwise they follow the owning set. No columns are
        ''' copied, because Merge supplies them. The source table must belong to a DataSet, since
        ''' its DataSet is dereferenced.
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
        ''' The base restores columns and rows, and InitVars then binds the column fields to the
        ''' restored columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Each column accessor returns Nothing until InitClass or InitVars has run.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idObjetivoAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidObjetivoAuditoria
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEmpresa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionObjetivoAudColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionObjetivoAud
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property detalleObjetivoAudColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndetalleObjetivoAud
            End Get
        End Property
        
        ''' <summary>
        ''' Same value as Rows.Count, exposed for typed-collection use.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Positional access into Rows. An out-of-range index throws from the Rows collection. The
        ''' cast relies on NewRowFromBuilder producing typed rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblObjetivoAuditoriaRow
            Get
                Return CType(Me.Rows(index),TblObjetivoAuditoriaRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events are raised by the On... overrides below, and only when a handler
        ''' is attached.
        ''' </summary>
        Public Event TblObjetivoAuditoriaRowChanging As TblObjetivoAuditoriaRowChangeEventHandler
        
        Public Event TblObjetivoAuditoriaRowChanged As TblObjetivoAuditoriaRowChangeEventHandler
        
        Public Event TblObjetivoAuditoriaRowDeleting As TblObjetivoAuditoriaRowChangeEventHandler
        
        Public Event TblObjetivoAuditoriaRowDeleted As TblObjetivoAuditoriaRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row built by NewTblObjetivoAuditoriaRow. A row that already belongs to a table is
        ''' rejected by the Rows collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblObjetivoAuditoriaRow(ByVal row As TblObjetivoAuditoriaRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' ItemArray is positional, so the argument order must match the column order in InitClass.
        ''' AddTblObjetivoAuditoriaRow(5, 2, "a", "b") yields idObjetivoAuditoria 5, idEmpresa 2,
        ''' descripcionObjetivoAud "a" and detalleObjetivoAud "b".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblObjetivoAuditoriaRow(ByVal idObjetivoAuditoria As Integer, ByVal idEmpresa As Integer, ByVal descripcionObjetivoAud As String, ByVal detalleObjetivoAud As String) As TblObjetivoAuditoriaRow
            Dim rowTblObjetivoAuditoriaRow As TblObjetivoAuditoriaRow = CType(Me.NewRow,TblObjetivoAuditoriaRow)
            Dim columnValuesArray() As Object = New Object() {idObjetivoAuditoria, idEmpresa, descripcionObjetivoAud, detalleObjetivoAud}
            rowTblObjetivoAuditoriaRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblObjetivoAuditoriaRow)
            Return rowTblObjetivoAuditoriaRow
        End Function
        
        ''' <summary>
        ''' Enumerates the untyped Rows collection. Items come back as DataRow and need a cast to
        ''' TblObjetivoAuditoriaRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' The base Clone copies the columns. InitVars then points the clone's column fields at its
        ''' own columns rather than at this table's.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblObjetivoAuditoriaDataTable = CType(MyBase.Clone,TblObjetivoAuditoriaDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Lets the base Clone and Copy create a typed instance instead of a plain DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblObjetivoAuditoriaDataTable()
        End Function
        
        ''' <summary>
        ''' Looks up each column by name. A column missing from the base collection leaves its field
        ''' Nothing, and the matching row property then fails when used.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnidObjetivoAuditoria = MyBase.Columns("idObjetivoAuditoria")
            Me.columnidEmpresa = MyBase.Columns("idEmpresa")
            Me.columndescripcionObjetivoAud = MyBase.Columns("descripcionObjetivoAud")
            Me.columndetalleObjetivoAud = MyBase.Columns("detalleObjetivoAud")
        End Sub
        
        ''' <summary>
        ''' The two text columns default to an empty string, so a new row reads "" rather than
        ''' DBNull. The integer columns have no default, so they start as DBNull and their typed
        ''' getters throw until a value is set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnidObjetivoAuditoria = New Global.System.Data.DataColumn("idObjetivoAuditoria", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidObjetivoAuditoria)
            Me.columnidEmpresa = New Global.System.Data.DataColumn("idEmpresa", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEmpresa)
            Me.columndescripcionObjetivoAud = New Global.System.Data.DataColumn("descripcionObjetivoAud", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionObjetivoAud)
            Me.columndetalleObjetivoAud = New Global.System.Data.DataColumn("detalleObjetivoAud", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndetalleObjetivoAud)
            Me.columndescripcionObjetivoAud.DefaultValue = CType("",String)
            Me.columndetalleObjetivoAud.DefaultValue = CType("",String)
        End Sub
        
        ''' <summary>
        ''' The row is created detached. It joins the table only through AddTblObjetivoAuditoriaRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblObjetivoAuditoriaRow() As TblObjetivoAuditoriaRow
            Return CType(Me.NewRow,TblObjetivoAuditoriaRow)
        End Function
        
        ''' <summary>
        ''' Every row the table creates goes through here, so each is a TblObjetivoAuditoriaRow. The
        ''' casts in Item and the event overrides depend on that.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblObjetivoAuditoriaRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblObjetivoAuditoriaRow)
        End Function
        
        ''' <summary>
        ''' The base runs first, so handlers of the plain RowChanged event see the change before the
        ''' typed event. The typed arguments are built only when someone subscribes.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblObjetivoAuditoriaRowChangedEvent) Is Nothing) Then
                RaiseEvent TblObjetivoAuditoriaRowChanged(Me, New TblObjetivoAuditoriaRowChangeEvent(CType(e.Row,TblObjetivoAuditoriaRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern for the changing, deleted and deleting notifications, each forwarding the
        ''' row's DataRowAction unchanged.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblObjetivoAuditoriaRowChangingEvent) Is Nothing) Then
                RaiseEvent TblObjetivoAuditoriaRowChanging(Me, New TblObjetivoAuditoriaRowChangeEvent(CType(e.Row,TblObjetivoAuditoriaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblObjetivoAuditoriaRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblObjetivoAuditoriaRowDeleted(Me, New TblObjetivoAuditoriaRowChangeEvent(CType(e.Row,TblObjetivoAuditoriaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblObjetivoAuditoriaRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblObjetivoAuditoriaRowDeleting(Me, New TblObjetivoAuditoriaRowChangeEvent(CType(e.Row,TblObjetivoAuditoriaRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove takes the row out of the collection rather than leaving it marked Deleted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblObjetivoAuditoriaRow(ByVal row As TblObjetivoAuditoriaRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' XmlSchemaProvider hook for the table alone. The returned type allows any number of XML
        ''' Schema elements followed by one diffgram element. Fixed attributes carry the set's
        ''' namespace and the table type name. The set's schema is then added to the schema set with
        ''' the same byte-comparison check used by GetTypedDataSetSchema.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsObjetivoAuditoria = New DsObjetivoAuditoria()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' Zero to unbounded occurrences from the XML Schema namespace, processed laxly, leave
            ' room for an inline schema.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' Exactly one lax element from the diffgram namespace carries the row data.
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
            attribute2.FixedValue = "TblObjetivoAuditoriaDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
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
        
        Private Sub TblObjetivoAuditoriaDataTable_TblObjetivoAuditoriaRowChanging(ByVal sender As Object, ByVal e As TblObjetivoAuditoriaRowChangeEvent) Handles Me.TblObjetivoAuditoriaRowChanging
        End Sub
        
        Private Sub TblObjetivoAuditoriaDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idObjetivoAuditoriaColumn.ColumnName) Then
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblObjetivoAuditoriaRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Owning typed table, cached at construction so each property reaches its column object
        ''' without a lookup by name.
        ''' </summary>
        Private tableTblObjetivoAuditoria As TblObjetivoAuditoriaDataTable
        
        ''' <summary>
        ''' Only the table's NewRowFromBuilder constructs rows, which guarantees the cast of Table
        ''' to the typed class succeeds.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblObjetivoAuditoria = CType(Me.Table,TblObjetivoAuditoriaDataTable)
        End Sub
        
        ''' <summary>
        ''' A DBNull value cannot be cast to Integer. The resulting InvalidCastException is rethrown
        ''' as StrongTypingException, so callers check IsidObjetivoAuditoriaNull first. The setter
        ''' goes through the DataRow indexer, which raises the column and row change events.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idObjetivoAuditoria() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblObjetivoAuditoria.idObjetivoAuditoriaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idObjetivoAuditoria' de la tabla 'TblObjetivoAuditoria' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblObjetivoAuditoria.idObjetivoAuditoriaColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern as idObjetivoAuditoria. A new row holds DBNull here until set, so reading
        ''' it first throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEmpresa() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblObjetivoAuditoria.idEmpresaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEmpresa' de la tabla 'TblObjetivoAuditoria' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblObjetivoAuditoria.idEmpresaColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads "" on a new row because of the column default. It throws only after
        ''' SetdescripcionObjetivoAudNull or after DBNull arrives from loaded data.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionObjetivoAud() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblObjetivoAuditoria.descripcionObjetivoAudColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionObjetivoAud' de la tabla 'TblObjetivoAuditoria'"& _ 
                            " es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblObjetivoAuditoria.descripcionObjetivoAudColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same rule as descripcionObjetivoAud: "" by default, StrongTypingException once the value
        ''' is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property detalleObjetivoAud() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblObjetivoAuditoria.detalleObjetivoAudColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'detalleObjetivoAud' de la tabla 'TblObjetivoAuditoria' es D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblObjetivoAuditoria.detalleObjetivoAudColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The safe test before reading idObjetivoAuditoria.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidObjetivoAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblObjetivoAuditoria.idObjetivoAuditoriaColumn)
        End Function
        
        ''' <summary>
        ''' Writes DBNull through the indexer, so change events fire. Afterwards the typed getter
        ''' throws until a value is set again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidObjetivoAuditoriaNull()
            Me(Me.tableTblObjetivoAuditoria.idObjetivoAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEmpresaNull() As Boolean
            Return Me.IsNull(Me.tableTblObjetivoAuditoria.idEmpresaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEmpresaNull()
            Me(Me.tableTblObjetivoAuditoria.idEmpresaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionObjetivoAudNull() As Boolean
            Return Me.IsNull(Me.tableTblObjetivoAuditoria.descripcionObjetivoAudColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionObjetivoAudNull()
            Me(Me.tableTblObjetivoAuditoria.descripcionObjetivoAudColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdetalleObjetivoAudNull() As Boolean
            Return Me.IsNull(Me.tableTblObjetivoAuditoria.detalleObjetivoAudColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdetalleObjetivoAudNull()
            Me(Me.tableTblObjetivoAuditoria.detalleObjetivoAudColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblObjetivoAuditoriaRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row and action captured when the event is raised. Both are only readable afterwards.
        ''' </summary>
        Private eventRow As TblObjetivoAuditoriaRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblObjetivoAuditoriaRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblObjetivoAuditoriaRow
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
