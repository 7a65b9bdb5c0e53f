' Holds one table of rows, each with three integer columns and two string columns, and gives typed
' access to its columns, rows and row events. The outer DataSet class builds the table in
' InitClass and keeps a cached reference to it, which InitVars rebinds after cloning,
' deserialization, XML reading and the removal of any table or relation. The nested table class
' likewise caches its five column objects, makes NewRow return typed rows, and re-raises each row
' change or delete as a typed event. Row properties read and write through the cached columns and
' turn a DBNull read into a StrongTypingException. Two shared schema-provider methods give XML
' serialization a schema type and add the DataSet's schema to the caller's set unless an identical
' one is already present.
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsActividadCritica"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class DsActividadCritica
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Cached typed reference to the table named "TblActividadCritica" in Tables; InitVars
    ''' reassigns it, so it is Nothing whenever no table of that name is present.
    ''' </summary>
    Private tableTblActividadCritica As TblActividadCriticaDataTable
    
    ''' <summary>
    ''' Backing store for the overridden SchemaSerializationMode; Clone copies it by hand because
    ''' the base clone does not know about this field.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Builds the schema inside BeginInit/EndInit, then hooks SchemaChanged to both collections so
    ''' that a later removal of a table or relation re-runs InitVars and the cached field never
    ''' points at a table the DataSet no longer holds.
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
    ''' Deserializing constructor; passing false to the base constructor means no schema is built
    ''' there, and the branches below restore it either from the binary payload or from the XML
    ''' schema string stored under "XmlSchema".
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        ' In binary form the tables come back as typed table objects whose own deserializing
        ' constructor rebinds their columns, so only the cached table field is rebound here
        ' (InitVars(false) skips the column step) and the handlers are attached before returning.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' With IncludeSchema the schema is first loaded into a plain DataSet, and the typed table
        ' is added before Merge so that Merge fills that typed table instead of creating a plain
        ' DataTable under the same name.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("TblActividadCritica")) Is Nothing) Then
                ' The Friend table constructor copies only table-level settings, not columns; the
                ' columns arrive through the Merge below, with MissingSchemaAction.Add also
                ' bringing in any other tables from the stream.
                MyBase.Tables.Add(New TblActividadCriticaDataTable(ds.Tables("TblActividadCritica")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' Rebinds the table and its five column fields now that Merge has created the columns.
            Me.InitVars
        Else
            ' With ExcludeSchema the schema is read straight into this instance, which still holds
            ' the table InitClass created.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Loads the row data only after the schema is in place, since the data is read against the
        ' tables and columns built above.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Returns the cached field, so after the table is removed from Tables this yields Nothing
    ''' rather than throwing.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblActividadCritica() As TblActividadCriticaDataTable
        Get
            Return Me.tableTblActividadCritica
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
    ''' Shadows the base property only to hide it from designer serialization; it returns the same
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
    ''' Hook through which the base DataSet asks a derived class to build its schema; it repeats
    ''' what the public constructor does, without attaching the removal handlers.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' The cloned instance's tables are not the objects this instance's fields point to, so the
    ''' clone's cached fields must be rebound through its own InitVars before it is returned.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DsActividadCritica = CType(MyBase.Clone,DsActividadCritica)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Returning false here and in ShouldSerializeRelations keeps designers from writing out the
    ''' collections, which InitClass rebuilds on construction.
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
    ''' Reads this DataSet from XML; with IncludeSchema, Reset clears the table InitClass created,
    ''' and then the same add-typed-table-then-Merge sequence as the deserializing constructor
    ''' rebuilds it from the schema and data in the reader.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("TblActividadCritica")) Is Nothing) Then
                MyBase.Tables.Add(New TblActividadCriticaDataTable(ds.Tables("TblActividadCritica")))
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
            ' InitVars then refreshes the cached references.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Produces the DataSet's schema as an XmlSchema object by writing it to a memory stream and
    ''' parsing it back; resetting Position to 0 is needed because the write leaves the stream at
    ''' its end.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Full rebind, including the table's column fields; used after Clone, Merge, ReadXml and
    ''' removals.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' Looks the table up by name and casts it to the typed class, so a table of that name must be
    ''' a TblActividadCriticaDataTable or the cast throws; the column rebind is skipped when
    ''' initTable is False or when the table is absent.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableTblActividadCritica = CType(MyBase.Tables("TblActividadCritica"),TblActividadCriticaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblActividadCritica) Is Nothing) Then
                Me.tableTblActividadCritica.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Sets the DataSet's name, XML namespace and constraint enforcement, then creates the single
    ''' typed table and adds it; every constructor path that builds a fresh schema goes through
    ''' here.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsActividadCritica"
        Me.Prefix = ""
        ' This namespace is copied into the xs:any element and the fixed "namespace" attribute of
        ' the schema types the two shared provider methods return.
        Me.Namespace = "http://tempuri.org/DsActividadCritica.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblActividadCritica = New TblActividadCriticaDataTable()
        MyBase.Tables.Add(Me.tableTblActividadCritica)
    End Sub
    
    ''' <summary>
    ''' Keeps designers from persisting the typed table property separately from the schema that
    ''' InitClass rebuilds.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblActividadCritica() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Reacts only to Remove; adding a table or relation does not refresh the cached field. For
    ''' example, Tables.Remove("TblActividadCritica") triggers InitVars, which sets the field to
    ''' Nothing.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Schema provider named by the XmlSchemaProvider attribute on the class: it returns a complex
    ''' type whose content is any element from the DataSet's namespace, and registers the DataSet's
    ''' full schema in the caller's set.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DsActividadCritica = New DsActividadCritica()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' Only when the set already has schemas for this target namespace is a duplicate check
        ' needed; otherwise the schema is added directly below.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' Serializes this DataSet's schema once into s1; each candidate schema already in
                ' the set is written into s2, cleared with SetLength(0) on every pass, so the two
                ' byte streams can be compared.
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Streams of different lengths are skipped without reading; for equal lengths
                    ' both are rewound and compared byte by byte.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' Reads byte pairs until s1 is exhausted or a pair differs; reaching the
                        ' end of s1 is taken as a match.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            ' A matching schema is already registered, so the type is returned
                            ' without adding the same schema to the set a second time.
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' Runs on both the early return and normal completion, so both memory streams are
                ' closed on every path out of the Try.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' No byte-identical schema was found under this namespace (or the namespace was absent),
        ' so the schema is added before the type is returned.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Signature of the four typed row events; the handler receives the table as sender and a
    ''' TblActividadCriticaRowChangeEvent carrying the typed row and its DataRowAction.
    ''' </summary>
    Public Delegate Sub TblActividadCriticaRowChangeEventHandler(ByVal sender As Object, ByVal e As TblActividadCriticaRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class TblActividadCriticaDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached column objects set by InitClass when the table is built and re-looked-up by name
        ''' in InitVars after cloning or deserialization; the typed row properties read through
        ''' these fields.
        ''' </summary>
        Private columnidActividadCritica As Global.System.Data.DataColumn
        
        Private columnidEmpresa As Global.System.Data.DataColumn
        
        Private columndescripcionActividad As Global.System.Data.DataColumn
        
        Private columndetalleActividad As Global.System.Data.DataColumn
        
        Private columnidUsuario As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblActividadCritica"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only where the source table overrides
            ' its DataSet's value, so otherwise this table keeps taking them from the DataSet it
            ' joins; Locale is compared through its ToString name.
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
            ' The base constructor restores columns and rows from the stream, after which InitVars
            ' points the cached column fields at the restored columns.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idActividadCriticaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidActividadCritica
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEmpresa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionActividadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionActividad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property detalleActividadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndetalleActividad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idUsuarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidUsuario
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                ' Same value as Rows.Count, including rows marked Deleted that have not yet been
                ' accepted.
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblActividadCriticaRow
            Get
                Return CType(Me.Rows(index),TblActividadCriticaRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Raised by OnRowChanging after the base ColumnChanging-style RowChanging event; the same
        ''' pattern applies to the other three events below.
        ''' </summary>
        Public Event TblActividadCriticaRowChanging As TblActividadCriticaRowChangeEventHandler
        
        Public Event TblActividadCriticaRowChanged As TblActividadCriticaRowChangeEventHandler
        
        Public Event TblActividadCriticaRowDeleting As TblActividadCriticaRowChangeEventHandler
        
        Public Event TblActividadCriticaRowDeleted As TblActividadCriticaRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblActividadCriticaRow(ByVal row As TblActividadCriticaRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds a typed row and fills it in one step through ItemArray, so the argument order
        ''' must match the column order from InitClass; for example (7, 3, "a", "b", 12) sets
        ''' idActividadCritica=7, idEmpresa=3, descripcionActividad="a", detalleActividad="b",
        ''' idUsuario=12.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblActividadCriticaRow(ByVal idActividadCritica As Integer, ByVal idEmpresa As Integer, ByVal descripcionActividad As String, ByVal detalleActividad As String, ByVal idUsuario As Integer) As TblActividadCriticaRow
            Dim rowTblActividadCriticaRow As TblActividadCriticaRow = CType(Me.NewRow,TblActividadCriticaRow)
            Dim columnValuesArray() As Object = New Object() {idActividadCritica, idEmpresa, descripcionActividad, detalleActividad, idUsuario}
            rowTblActividadCriticaRow.ItemArray = columnValuesArray
            ' Adding the row raises RowChanging and RowChanged with action Add, which the
            ' overrides below also raise as typed events.
            Me.Rows.Add(rowTblActividadCriticaRow)
            Return rowTblActividadCriticaRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblActividadCriticaDataTable = CType(MyBase.Clone,TblActividadCriticaDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblActividadCriticaDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnidActividadCritica = MyBase.Columns("idActividadCritica")
            Me.columnidEmpresa = MyBase.Columns("idEmpresa")
            Me.columndescripcionActividad = MyBase.Columns("descripcionActividad")
            Me.columndetalleActividad = MyBase.Columns("detalleActividad")
            Me.columnidUsuario = MyBase.Columns("idUsuario")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' Integer columns get no default, so a new row holds DBNull in idActividadCritica,
            ' idEmpresa and idUsuario until they are set, and reading them before then throws
            ' StrongTypingException.
            Me.columnidActividadCritica = New Global.System.Data.DataColumn("idActividadCritica", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidActividadCritica)
            Me.columnidEmpresa = New Global.System.Data.DataColumn("idEmpresa", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEmpresa)
            Me.columndescripcionActividad = New Global.System.Data.DataColumn("descripcionActividad", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionActividad)
            Me.columndetalleActividad = New Global.System.Data.DataColumn("detalleActividad", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndetalleActividad)
            Me.columnidUsuario = New Global.System.Data.DataColumn("idUsuario", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidUsuario)
            ' The two string columns default to a zero-length string, so in a fresh row their
            ' getters return that value instead of throwing on DBNull.
            Me.columndescripcionActividad.DefaultValue = CType("",String)
            Me.columndetalleActividad.DefaultValue = CType("",String)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblActividadCriticaRow() As TblActividadCriticaRow
            Return CType(Me.NewRow,TblActividadCriticaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblActividadCriticaRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblActividadCriticaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent TblActividadCriticaRowChanged(Me, New TblActividadCriticaRowChangeEvent(CType(e.Row,TblActividadCriticaRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent TblActividadCriticaRowChanging(Me, New TblActividadCriticaRowChangeEvent(CType(e.Row,TblActividadCriticaRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent TblActividadCriticaRowDeleted(Me, New TblActividadCriticaRowChangeEvent(CType(e.Row,TblActividadCriticaRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent TblActividadCriticaRowDeleting(Me, New TblActividadCriticaRowChangeEvent(CType(e.Row,TblActividadCriticaRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblActividadCriticaRow(ByVal row As TblActividadCriticaRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsActividadCritica = New DsActividadCritica()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue on MaxOccurs is how XmlSchemaParticle expresses an unbounded count.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            ' Two fixed attributes tell a reader which DataSet namespace and which table type name
            ' this schema type belongs to.
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TblActividadCriticaDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' From here on the duplicate check is the same as in GetTypedDataSetSchema: the full
            ' DataSet schema is added to the set unless a byte-identical one is already registered
            ' under its namespace.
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
                            
                            ' Stops at the end of s1 or at the first differing byte pair; reaching
                            ' the end of s1 is taken as a match.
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
            ' Reached when no identical schema was found, so the DataSet schema joins the caller's
            ' set.
            xs.Add(dsSchema)
            Return type
        End Function
        
        Private Sub TblActividadCriticaDataTable_TblActividadCriticaRowChanging(ByVal sender As Object, ByVal e As TblActividadCriticaRowChangeEvent) Handles Me.TblActividadCriticaRowChanging
        End Sub
        
        Private Sub TblActividadCriticaDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idActividadCriticaColumn.ColumnName) Then
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblActividadCriticaRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed owning table, cached so that each property can reach its column object without
        ''' casting Me.Table on every access.
        ''' </summary>
        Private tableTblActividadCritica As TblActividadCriticaDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblActividadCritica = CType(Me.Table,TblActividadCriticaDataTable)
        End Sub
        
        ''' <summary>
        ''' Reading a DBNull value makes the conversion throw InvalidCastException, which is
        ''' rethrown as StrongTypingException with the original as inner exception; call
        ''' IsidActividadCriticaNull first to avoid it. The other four properties follow the same
        ''' pattern.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idActividadCritica() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadCritica.idActividadCriticaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idActividadCritica' de la tabla 'TblActividadCritica' es D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                ' Writes through the row indexer, which checks the value against the column type
                ' and raises ColumnChanging and ColumnChanged.
                Me(Me.tableTblActividadCritica.idActividadCriticaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEmpresa() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadCritica.idEmpresaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEmpresa' de la tabla 'TblActividadCritica' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblActividadCritica.idEmpresaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionActividad() As String
            Get
                Try 
                    ' The String getter also throws on DBNull, so a row whose description was set
                    ' null with SetdescripcionActividadNull must be checked with
                    ' IsdescripcionActividadNull before reading.
                    Return CType(Me(Me.tableTblActividadCritica.descripcionActividadColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionActividad' de la tabla 'TblActividadCritica' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblActividadCritica.descripcionActividadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property detalleActividad() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadCritica.detalleActividadColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'detalleActividad' de la tabla 'TblActividadCritica' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblActividadCritica.detalleActividadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idUsuario() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblActividadCritica.idUsuarioColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idUsuario' de la tabla 'TblActividadCritica' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblActividadCritica.idUsuarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidActividadCriticaNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadCritica.idActividadCriticaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidActividadCriticaNull()
            ' Stores DBNull, after which the idActividadCritica getter throws until a new value is
            ' set; each Set...Null method below behaves the same for its own column.
            Me(Me.tableTblActividadCritica.idActividadCriticaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEmpresaNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadCritica.idEmpresaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEmpresaNull()
            Me(Me.tableTblActividadCritica.idEmpresaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionActividadNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadCritica.descripcionActividadColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionActividadNull()
            Me(Me.tableTblActividadCritica.descripcionActividadColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdetalleActividadNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadCritica.detalleActividadColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdetalleActividadNull()
            Me(Me.tableTblActividadCritica.detalleActividadColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidUsuarioNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadCritica.idUsuarioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidUsuarioNull()
            Me(Me.tableTblActividadCritica.idUsuarioColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblActividadCriticaRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row and action are fixed at construction and exposed read-only, so one instance
        ''' describes exactly one change.
        ''' </summary>
        Private eventRow As TblActividadCriticaRow
        
        ''' <summary>
        ''' Holds the DataRowAction from the base event, for example Add, Change or Delete.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblActividadCriticaRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblActividadCriticaRow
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
