' Holds an in-memory DataSet with one table whose rows carry six typed columns: three integer ids,
' a description string, a selected flag and a decimal value. The outer class builds that table
' when constructed. It keeps a cached reference to the table and refreshes it after cloning, after
' deserialization and whenever a table or relation is removed. The table class caches its column
' objects, creates every row as the typed row class and re-raises row events with typed arguments.
' Rows read and write through those cached columns, so they must be bound before rows are used.
' Two shared functions publish the XML schema into an XmlSchemaSet.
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
 Global.System.Xml.Serialization.XmlRootAttribute("DsEstudioAmenazaActivo"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class DsEstudioAmenazaActivo
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Cached reference to the single typed table. InitClass sets it on construction, and InitVars
    ''' looks it up again by name after cloning, deserialization or a removal. When no table of that
    ''' name exists, it is Nothing.
    ''' </summary>
    Private tableTblEstudioAmenazaActivo As TblEstudioAmenazaActivoDataTable
    
    ''' <summary>
    ''' Backing value for SchemaSerializationMode. It defaults to IncludeSchema, and that mode makes
    ''' deserialization rebuild the typed table from the schema stored in the stream.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' BeginInit and EndInit bracket InitClass so the table is added as part of initialization. One
    ''' SchemaChanged handler then watches both Tables and Relations, so removing either kind of
    ''' object rebinds the cached table field.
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
    ''' Deserialization constructor. The binary path only rebinds fields. Every other path reads the
    ''' schema string stored under "XmlSchema" and rebuilds the typed table before the row data is
    ''' loaded.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        ' The third argument is False, so the base constructor does not build the schema itself;
        ' the code below does it in a way that yields the typed table class.
        MyBase.New(info, context, false)
        ' In binary form the base has already restored the tables, and the typed table's own
        ' serialization constructor has bound its columns. InitVars(False) therefore only needs to
        ' reset the dataset's table field.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' For IncludeSchema, the stored schema is parsed into a temporary plain DataSet. Its table
        ' is wrapped in the typed table class, which copies only the name and properties and no
        ' columns. Merge with MissingSchemaAction.Add then brings the columns into that typed
        ' table. Finally, InitVars binds the cached column fields.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("TblEstudioAmenazaActivo")) Is Nothing) Then
                MyBase.Tables.Add(New TblEstudioAmenazaActivoDataTable(ds.Tables("TblEstudioAmenazaActivo")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            ' Dataset-level settings are copied before Merge so that the merged content is handled
            ' under the same case, locale and constraint rules as the source.
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is loaded only after the schema exists, so the rows land in the typed table and
        ' are built as typed rows.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblEstudioAmenazaActivo() As TblEstudioAmenazaActivoDataTable
        Get
            Return Me.tableTblEstudioAmenazaActivo
        End Get
    End Property
    
    ''' <summary>
    ''' The value is kept in a field so that Clone can copy it onto the new instance.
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
    ''' Shadows the base collection only to hide it from designer serialization; it returns the same
    ''' collection.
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
    ''' Builds the same one-table schema as the public constructor, but does not attach the
    ''' SchemaChanged handler.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' After the base clones the structure, InitVars makes the copy's cached table and column
    ''' fields refer to the copy's own objects, so typed access on the clone does not reach into
    ''' this instance.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DsEstudioAmenazaActivo = CType(MyBase.Clone,DsEstudioAmenazaActivo)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Returning False keeps the designer from writing out the tables, because InitClass recreates
    ''' them at construction.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Returning False keeps the designer from writing out relations; InitClass defines none.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' XML read path. With IncludeSchema, Reset clears the current contents, and ReadXml loads
    ''' schema and data into a temporary DataSet. The typed table is rebuilt as in the
    ''' deserialization constructor, and Merge copies the rows in. Otherwise, the XML is read
    ''' straight into this instance, and InitVars rebinds fields afterward.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("TblEstudioAmenazaActivo")) Is Nothing) Then
                MyBase.Tables.Add(New TblEstudioAmenazaActivoDataTable(ds.Tables("TblEstudioAmenazaActivo")))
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
    ''' Writes this dataset's schema into a memory stream, then parses it back as an XmlSchema
    ''' object. Nothing as the writer encoding means the default encoding is used.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' The writer leaves the stream at its end, so it must be rewound before the reader can see
        ' any schema text.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Rebinds the table field and also the table's column fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' With initTable False, only the dataset's table field is reset. That suits callers whose
    ''' table has already bound its own columns. The CType cast requires that a table of that name,
    ''' if present, is the typed table class.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableTblEstudioAmenazaActivo = CType(MyBase.Tables("TblEstudioAmenazaActivo"),TblEstudioAmenazaActivoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblEstudioAmenazaActivo) Is Nothing) Then
                Me.tableTblEstudioAmenazaActivo.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Sets the dataset name, namespace and constraint enforcement, then creates and adds the
    ''' single table. The namespace set here is what GetTypedDataSetSchema and GetTypedTableSchema
    ''' expose.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsEstudioAmenazaActivo"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsEstudioAmenazaActivo.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblEstudioAmenazaActivo = New TblEstudioAmenazaActivoDataTable()
        MyBase.Tables.Add(Me.tableTblEstudioAmenazaActivo)
    End Sub
    
    ''' <summary>
    ''' Returning False keeps the designer from persisting this property's contents.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblEstudioAmenazaActivo() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Reacts only to Remove actions. After the table is removed, the lookup in InitVars finds
    ''' nothing, so the TblEstudioAmenazaActivo property returns Nothing rather than a detached
    ''' table.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Schema provider for XML serialization. It returns a complex type with one xs:any element in
    ''' this dataset's namespace. It adds the full dataset schema to xs unless a schema already
    ''' registered for the same target namespace passes the byte comparison below.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DsEstudioAmenazaActivo = New DsEstudioAmenazaActivo()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' The comparison runs only when the set already holds a schema for this target namespace;
        ' otherwise the schema is added directly.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' Our schema is written once to s1. Each registered schema is written to s2, which
                ' SetLength(0) empties first.
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Schemas of different lengths are skipped without a byte scan. Equal lengths
                    ' are compared byte by byte from position 0. For example, with two 900-byte
                    ' streams that first differ at index 40, the loop reads that byte and stops at
                    ' position 41. Since 41 is not 900, the next schema is tried.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' The scan reached the end of s1, so the type is returned without adding
                        ' our schema again.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' Both streams are closed whether the loop returns early or finishes.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' Reached when no registered schema matched, or when none existed for the namespace.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Signature shared by the four typed row events; the argument carries the row and its
    ''' DataRowAction.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub TblEstudioAmenazaActivoRowChangeEventHandler(ByVal sender As Object, ByVal e As TblEstudioAmenazaActivoRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class TblEstudioAmenazaActivoDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Column fields for the six columns. InitClass fills them for a new table, and InitVars
        ''' fills them by name for a cloned or deserialized one. A column missing by name leaves its
        ''' field Nothing, and the row accessors for it then fail.
        ''' </summary>
        Private columnidEstudioAmenaza As Global.System.Data.DataColumn
        
        Private columnidActivo As Global.System.Data.DataColumn
        
        Private columnidEstudioAmenazaActivo As Global.System.Data.DataColumn
        
        Private columndescripcionActivo As Global.System.Data.DataColumn
        
        Private columnseleccionado As Global.System.Data.DataColumn
        
        Private columnvalorActivo As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' TableName is set before InitClass. It must match the name that the dataset's InitVars
        ''' looks up, or the dataset's table field would be Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblEstudioAmenazaActivo"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Used while rebuilding from a schema. It copies the table name, prefix and minimum
        ''' capacity. Case sensitivity, locale and namespace are copied only where they differ from
        ''' the source's dataset, so matching values stay inherited. No columns are created; Merge
        ''' adds them later. The source table must belong to a DataSet, because its DataSet is read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their ToString names, not by reference.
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
        ''' The base restores columns and rows from the serialized data; InitVars then binds the
        ''' column fields to those restored columns by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioAmenaza
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idActivoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidActivo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioAmenazaActivoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioAmenazaActivo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionActivoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionActivo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property seleccionadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseleccionado
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valorActivoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorActivo
            End Get
        End Property
        
        ''' <summary>
        ''' Same as Rows.Count, so rows marked Deleted but not yet accepted are counted too.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Every row in this table is the typed class because of NewRowFromBuilder, so the cast
        ''' holds. An out-of-range index throws from Rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblEstudioAmenazaActivoRow
            Get
                Return CType(Me.Rows(index),TblEstudioAmenazaActivoRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events are raised only after the matching base handler runs, and only
        ''' when at least one handler is attached.
        ''' </summary>
        Public Event TblEstudioAmenazaActivoRowChanging As TblEstudioAmenazaActivoRowChangeEventHandler
        
        Public Event TblEstudioAmenazaActivoRowChanged As TblEstudioAmenazaActivoRowChangeEventHandler
        
        Public Event TblEstudioAmenazaActivoRowDeleting As TblEstudioAmenazaActivoRowChangeEventHandler
        
        Public Event TblEstudioAmenazaActivoRowDeleted As TblEstudioAmenazaActivoRowChangeEventHandler
        
        ''' <summary>
        ''' The row must have been created by this table, for example through
        ''' NewTblEstudioAmenazaActivoRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblEstudioAmenazaActivoRow(ByVal row As TblEstudioAmenazaActivoRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' The array order must match the column order in InitClass. For example, (3, 12, 40,
        ''' "Servidor", True, 1500.5D) sets idEstudioAmenaza=3, idActivo=12,
        ''' idEstudioAmenazaActivo=40, descripcionActivo="Servidor", seleccionado=True and
        ''' valorActivo=1500.5. The row is then added and returned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblEstudioAmenazaActivoRow( _
                    ByVal idEstudioAmenaza As Integer,  _
                    ByVal idActivo As Integer,  _
                    ByVal idEstudioAmenazaActivo As Integer,  _
                    ByVal descripcionActivo As String,  _
                    ByVal seleccionado As Boolean,  _
                    ByVal valorActivo As Decimal) As TblEstudioAmenazaActivoRow
            Dim rowTblEstudioAmenazaActivoRow As TblEstudioAmenazaActivoRow = CType(Me.NewRow,TblEstudioAmenazaActivoRow)
            Dim columnValuesArray() As Object = New Object() {idEstudioAmenaza, idActivo, idEstudioAmenazaActivo, descripcionActivo, seleccionado, valorActivo}
            rowTblEstudioAmenazaActivoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblEstudioAmenazaActivoRow)
            Return rowTblEstudioAmenazaActivoRow
        End Function
        
        ''' <summary>
        ''' Enumerates Rows, so For Each over the table yields the typed rows, typed as Object.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' Rebinds the copy's column fields so they refer to the copy's columns rather than to this
        ''' table's.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblEstudioAmenazaActivoDataTable = CType(MyBase.Clone,TblEstudioAmenazaActivoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Lets base operations that create a new instance produce this typed table instead of a
        ''' plain DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblEstudioAmenazaActivoDataTable()
        End Function
        
        ''' <summary>
        ''' Looks up each column by name. It is needed whenever the columns were created by someone
        ''' other than InitClass, such as a clone, Merge or deserialization.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnidEstudioAmenaza = MyBase.Columns("idEstudioAmenaza")
            Me.columnidActivo = MyBase.Columns("idActivo")
            Me.columnidEstudioAmenazaActivo = MyBase.Columns("idEstudioAmenazaActivo")
            Me.columndescripcionActivo = MyBase.Columns("descripcionActivo")
            Me.columnseleccionado = MyBase.Columns("seleccionado")
            Me.columnvalorActivo = MyBase.Columns("valorActivo")
        End Sub
        
        ''' <summary>
        ''' The add order fixes each column's position, and therefore the value order expected by
        ''' AddTblEstudioAmenazaActivoRow. No column sets AllowDBNull, so all six accept DBNull by
        ''' default.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnidEstudioAmenaza = New Global.System.Data.DataColumn("idEstudioAmenaza", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioAmenaza)
            Me.columnidActivo = New Global.System.Data.DataColumn("idActivo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidActivo)
            Me.columnidEstudioAmenazaActivo = New Global.System.Data.DataColumn("idEstudioAmenazaActivo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioAmenazaActivo)
            Me.columndescripcionActivo = New Global.System.Data.DataColumn("descripcionActivo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionActivo)
            Me.columnseleccionado = New Global.System.Data.DataColumn("seleccionado", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseleccionado)
            Me.columnvalorActivo = New Global.System.Data.DataColumn("valorActivo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorActivo)
        End Sub
        
        ''' <summary>
        ''' The returned row is detached until it is passed to AddTblEstudioAmenazaActivoRow or
        ''' Rows.Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblEstudioAmenazaActivoRow() As TblEstudioAmenazaActivoRow
            Return CType(Me.NewRow,TblEstudioAmenazaActivoRow)
        End Function
        
        ''' <summary>
        ''' Every row this table creates, whether by NewRow, loading or merging, is built as the
        ''' typed row class. That is what makes the casts in Item and the event handlers valid.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblEstudioAmenazaActivoRow(builder)
        End Function
        
        ''' <summary>
        ''' Reports the typed row class to the base DataTable as this table's row type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblEstudioAmenazaActivoRow)
        End Function
        
        ''' <summary>
        ''' The base event fires first. The typed event then wraps the same row and action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblEstudioAmenazaActivoRowChangedEvent) Is Nothing) Then
                RaiseEvent TblEstudioAmenazaActivoRowChanged(Me, New TblEstudioAmenazaActivoRowChangeEvent(CType(e.Row,TblEstudioAmenazaActivoRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Runs before the change is applied. An exception thrown from a typed handler propagates
        ''' out of the change, just as one from a base handler would.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblEstudioAmenazaActivoRowChangingEvent) Is Nothing) Then
                RaiseEvent TblEstudioAmenazaActivoRowChanging(Me, New TblEstudioAmenazaActivoRowChangeEvent(CType(e.Row,TblEstudioAmenazaActivoRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised after a row is marked Deleted. Reading its current values then throws, because a
        ''' deleted row has no current version.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblEstudioAmenazaActivoRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblEstudioAmenazaActivoRowDeleted(Me, New TblEstudioAmenazaActivoRowChangeEvent(CType(e.Row,TblEstudioAmenazaActivoRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before a row is marked Deleted, while its values are still readable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblEstudioAmenazaActivoRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblEstudioAmenazaActivoRowDeleting(Me, New TblEstudioAmenazaActivoRowChangeEvent(CType(e.Row,TblEstudioAmenazaActivoRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove deletes the row and accepts that change, so no Deleted row remains to be
        ''' sent in a later update. Use the row's Delete method when the deletion must be tracked.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblEstudioAmenazaActivoRow(ByVal row As TblEstudioAmenazaActivoRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Schema provider used when the table is serialized on its own. The returned type allows
        ''' any number of XML Schema elements, followed by exactly one diffgram element, and has two
        ''' fixed attributes: the dataset namespace and the table type name. The full dataset schema
        ''' is then added to xs under the same length-and-byte comparison rule as
        ''' GetTypedDataSetSchema.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsEstudioAmenazaActivo = New DsEstudioAmenazaActivo()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' MinOccurs 0 and MaxOccurs Decimal.MaxValue make the inline schema element optional
            ' and unbounded.
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MinOccurs 1 with no MaxOccurs set requires exactly one diffgram element.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TblEstudioAmenazaActivoDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' A new dataset instance is created only so that its schema can be produced with the
            ' table in place.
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
        
        Private Sub TblEstudioAmenazaActivoDataTable_TblEstudioAmenazaActivoRowChanging(ByVal sender As Object, ByVal e As TblEstudioAmenazaActivoRowChangeEvent) Handles Me.TblEstudioAmenazaActivoRowChanging
        End Sub
        
        Private Sub TblEstudioAmenazaActivoDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idEstudioAmenazaActivoColumn.ColumnName) Then
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblEstudioAmenazaActivoRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Owning table, cast once when the row is built. Every accessor below reads its column
        ''' objects, so the table's column fields must already be bound.
        ''' </summary>
        Private tableTblEstudioAmenazaActivo As TblEstudioAmenazaActivoDataTable
        
        ''' <summary>
        ''' Rows are built only through the table's NewRowFromBuilder, so the Table cast always has
        ''' the typed class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblEstudioAmenazaActivo = CType(Me.Table,TblEstudioAmenazaActivoDataTable)
        End Sub
        
        ''' <summary>
        ''' A DBNull value cannot be cast to Integer. The resulting InvalidCastException is rethrown
        ''' as StrongTypingException with a message naming the column. Callers should test
        ''' IsidEstudioAmenazaNull first. The setter stores the boxed value and raises the table's
        ''' column-change events.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioAmenaza() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaActivo.idEstudioAmenazaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioAmenaza' de la tabla 'TblEstudioAmenazaActivo' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaActivo.idEstudioAmenazaColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Getter throws StrongTypingException when the column holds DBNull; check IsidActivoNull
        ''' first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idActivo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaActivo.idActivoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idActivo' de la tabla 'TblEstudioAmenazaActivo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaActivo.idActivoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Getter throws StrongTypingException when the column holds DBNull; check
        ''' IsidEstudioAmenazaActivoNull first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioAmenazaActivo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaActivo.idEstudioAmenazaActivoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioAmenazaActivo' de la tabla 'TblEstudioAmenazaActivo'"& _ 
                            " es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaActivo.idEstudioAmenazaActivoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A DBNull description also fails the String conversion, so callers should test
        ''' IsdescripcionActivoNull rather than expect Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionActivo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaActivo.descripcionActivoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionActivo' de la tabla 'TblEstudioAmenazaActivo' es D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaActivo.descripcionActivoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Getter throws StrongTypingException on DBNull, so an unset flag does not read as False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seleccionado() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaActivo.seleccionadoColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'seleccionado' de la tabla 'TblEstudioAmenazaActivo' es DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaActivo.seleccionadoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Getter throws StrongTypingException on DBNull, so an unset value does not read as 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valorActivo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaActivo.valorActivoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorActivo' de la tabla 'TblEstudioAmenazaActivo' es DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaActivo.valorActivoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' True when the column holds DBNull. This is the only way to read the column without
        ''' risking StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaActivo.idEstudioAmenazaColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull, which the column accepts because it keeps the default AllowDBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioAmenazaNull()
            Me(Me.tableTblEstudioAmenazaActivo.idEstudioAmenazaColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when idActivo holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidActivoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaActivo.idActivoColumn)
        End Function
        
        ''' <summary>
        ''' Clears idActivo to DBNull; a later read of the idActivo property then throws until a
        ''' value is set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidActivoNull()
            Me(Me.tableTblEstudioAmenazaActivo.idActivoColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when idEstudioAmenazaActivo holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioAmenazaActivoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaActivo.idEstudioAmenazaActivoColumn)
        End Function
        
        ''' <summary>
        ''' Clears idEstudioAmenazaActivo to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioAmenazaActivoNull()
            Me(Me.tableTblEstudioAmenazaActivo.idEstudioAmenazaActivoColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when descripcionActivo holds DBNull, as opposed to an empty string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionActivoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaActivo.descripcionActivoColumn)
        End Function
        
        ''' <summary>
        ''' Clears descripcionActivo to DBNull rather than to an empty string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionActivoNull()
            Me(Me.tableTblEstudioAmenazaActivo.descripcionActivoColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when seleccionado holds DBNull, which is distinct from False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsseleccionadoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaActivo.seleccionadoColumn)
        End Function
        
        ''' <summary>
        ''' Clears seleccionado to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetseleccionadoNull()
            Me(Me.tableTblEstudioAmenazaActivo.seleccionadoColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when valorActivo holds DBNull, which is distinct from 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorActivoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaActivo.valorActivoColumn)
        End Function
        
        ''' <summary>
        ''' Clears valorActivo to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorActivoNull()
            Me(Me.tableTblEstudioAmenazaActivo.valorActivoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblEstudioAmenazaActivoRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row the event refers to, already cast to the typed class by the raising table.
        ''' </summary>
        Private eventRow As TblEstudioAmenazaActivoRow
        
        ''' <summary>
        ''' Action reported by the base DataTable event, such as Add, Change or Delete, passed
        ''' through unchanged.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Built by the table's On* overrides from the base event arguments.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblEstudioAmenazaActivoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblEstudioAmenazaActivoRow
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
