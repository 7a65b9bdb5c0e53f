' Holds one in-memory table of rows, each with four integer ids and two decimal values, and keeps
' typed access to it working through construction, cloning, binary serialization and XML
' serialization. The outer DataSet owns the table and caches it in a field. InitVars re-reads that
' field from the Tables collection by name, and the table caches its six columns the same way.
' Each row reads and writes through those cached columns. Paths that rebuild the schema, such as
' Clone and ReadXmlSerializable, then call InitVars so the cached fields point at the new objects.
' Two shared methods publish the XML schema into a schema set, adding it only when no
' byte-identical schema with the same target namespace is already present.
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.ToolboxItem(True), _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 Global.System.Xml.Serialization.XmlRootAttribute("DsOficinaCategoriaBcp"), _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
Public Class DsOficinaCategoriaBcp
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' The single typed table. InitClass creates it and InitVars re-fetches it by the name
    ''' TblOficinaCategoriaBcp. It becomes Nothing when no table of that name is in Tables. If a
    ''' table of that name exists but is not of the typed class, the cast in InitVars throws.
    ''' </summary>
    Private tableTblOficinaCategoriaBcp As TblOficinaCategoriaBcpDataTable

    ''' <summary>
    ''' Backing store for the overridden SchemaSerializationMode. It starts at IncludeSchema and
    ''' InitClass sets it again. Clone copies it explicitly because the base class cannot reach this
    ''' private field.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    ''' <summary>
    ''' Builds the schema inside BeginInit/EndInit. It subscribes SchemaChanged to the table and
    ''' relation collections only after InitClass has added the table, so later removals refresh the
    ''' cached field.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    ''' <summary>
    ''' Deserialization constructor. The base is told not to build the schema itself, so this
    ''' constructor restores it. The binary format keeps the tables the base already rebuilt. Other
    ''' formats read a schema string and then load the rows with GetSerializationData.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, False)
        ' For binary data the typed table objects already exist, so InitVars(False) only re-binds
        ' the table field. The table's own deserialization constructor has already bound its
        ' columns.
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            ' Returns early, because the schema-string and data loading below apply only to the
            ' non-binary formats.
            Return
        End If
        ' The schema text is read from the XmlSchema entry before the mode is checked, since both
        ' branches below need it.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        ' With IncludeSchema, the stored schema is parsed into a plain DataSet first. Only the
        ' matching table is then re-created as the typed class.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("TblOficinaCategoriaBcp")) Is Nothing) Then
                ' Creates the typed table as an empty shell that copies table-level settings only.
                ' Its columns arrive in the Merge below.
                MyBase.Tables.Add(New TblOficinaCategoriaBcpDataTable(ds.Tables("TblOficinaCategoriaBcp")))
            End If
            ' This instance takes the name, prefix, namespace, locale, case rule and constraint
            ' setting stored with the data, rather than the values InitClass would set.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge with MissingSchemaAction.Add adds the columns to the typed shell and copies
            ' any other tables. It must come before InitVars, which looks columns up by name and
            ' would find none in the empty shell.
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            ' Without the included-schema mode, the stored schema text is read straight into this
            ' instance instead of through a temporary DataSet.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Loads the serialized row data into the schema defined above.
        Me.GetSerializationData(info, context)
        ' Handlers are attached after restoring, as in the public constructor, so later removals
        ' from either collection refresh the cached table field.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    ''' <summary>
    ''' Typed access to the only table. It returns Nothing if that table was removed from Tables;
    ''' see SchemaChanged.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property TblOficinaCategoriaBcp() As TblOficinaCategoriaBcpDataTable
        Get
            Return Me.tableTblOficinaCategoriaBcp
        End Get
    End Property

    ''' <summary>
    ''' Overridden so the value lives in this class's own field. The deserialization constructor
    ''' takes the mode from the serialized data, not from this property.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.BrowsableAttribute(True), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As Global.System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    ''' <summary>
    ''' Shadowed only to hide the collection from designer serialization. It returns the same base
    ''' collection.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    ''' <summary>
    ''' Same as Tables, for relations. InitClass defines no relations, so this collection starts
    ''' empty.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    ''' <summary>
    ''' Base hook that builds the schema on an existing instance. It runs the same InitClass as the
    ''' public constructor but does not attach the SchemaChanged handlers.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    ''' <summary>
    ''' The base clone copies structure, not rows.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DsOficinaCategoriaBcp = CType(MyBase.Clone, DsOficinaCategoriaBcp)
        ' InitVars re-binds the copy's table field and column fields, so its typed accessors refer
        ' to the copy's own table and columns.
        cln.InitVars()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    ''' <summary>
    ''' Returning False here and in ShouldSerializeRelations keeps designers from serializing the
    ''' collections. The typed table is built by the class itself.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Reads this DataSet from XML in place of the base implementation. With an included schema, it
    ''' rebuilds the typed table the same way as the deserialization constructor, but from a DataSet
    ''' that has read the whole XML, schema and rows.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset removes the table created by InitClass. Without it, adding the typed table
            ' below would fail because its name is already taken.
            Me.Reset()
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("TblOficinaCategoriaBcp")) Is Nothing) Then
                MyBase.Tables.Add(New TblOficinaCategoriaBcpDataTable(ds.Tables("TblOficinaCategoriaBcp")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge copies the temporary set's rows and the columns the typed shell lacks.
            ' InitVars must follow so the cached fields point at those columns.
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            ' Without an included schema, the XML is read against the schema already in this
            ' instance, and then the typed fields are re-bound.
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Serializes the current schema to an in-memory stream and parses it back as an XmlSchema
    ''' object, which the two schema providers hand to the serializer.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinds the stream. Reading from the write position would find no content to parse.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' Looks the table up by name. If none exists, the field becomes Nothing. When initTable is
        ' True, the column fields are refreshed only if a table was found.
        Me.tableTblOficinaCategoriaBcp = CType(MyBase.Tables("TblOficinaCategoriaBcp"), TblOficinaCategoriaBcpDataTable)
        If (initTable = True) Then
            If (Not (Me.tableTblOficinaCategoriaBcp) Is Nothing) Then
                Me.tableTblOficinaCategoriaBcp.InitVars()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "DsOficinaCategoriaBcp"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsOficinaCategoriaBcp.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblOficinaCategoriaBcp = New TblOficinaCategoriaBcpDataTable()
        MyBase.Tables.Add(Me.tableTblOficinaCategoriaBcp)
    End Sub

    ''' <summary>
    ''' Under the component-model ShouldSerialize naming rule, returning False makes designers skip
    ''' the TblOficinaCategoriaBcp property.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeTblOficinaCategoriaBcp() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Only removals are handled. After a table or relation is removed, InitVars re-fetches the
    ''' table by name, which sets the field to Nothing if the typed table itself was removed.
    ''' Additions are ignored, so a table added later is not bound until InitVars runs again.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Schema provider named in the XmlSchemaProviderAttribute on the class. It describes the
    ''' DataSet to the XML serializer as a sequence holding one wildcard element in the dataset's
    ''' namespace. It also makes sure the full dataset schema is present in the schema set.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DsOficinaCategoriaBcp = New DsOficinaCategoriaBcp()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        ' A fresh instance is built only to produce the schema, so the result depends only on
        ' InitClass and not on any caller's data.
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' If the set already holds schemas under this target namespace, each one is compared byte
        ' for byte with this schema so that a duplicate is not added.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' The dataset schema is written once into s1 and reused as the reference for every
                ' candidate.
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                    ' SetLength(0) empties s2 before each candidate, so s2 holds only the current
                    ' schema's bytes.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Schemas of different lengths cannot be identical, so the byte loop runs only
                    ' when the lengths match.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0

                        ' Reads both streams in step until s1 ends or two bytes differ. For two
                        ' 10-byte schemas that differ at index 4, both ReadByte calls there
                        ' advance Position to 5. The loop stops, 5 is not 10, and the next
                        ' candidate is tried.
                        Do While ((s1.Position <> s1.Length) _
                                    AndAlso (s1.ReadByte = s2.ReadByte))


                        Loop
                        ' Position equal to Length means every byte matched, so the schema is
                        ' already in the set and the type is returned without adding it.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If

                Loop
            Finally
                ' Both streams are closed whether the loop returns early, finishes or throws.
                If (Not (s1) Is Nothing) Then
                    s1.Close()
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close()
                End If
            End Try
        End If
        ' Reached when the namespace is absent or no candidate matched, so the schema is added to
        ' the set.
        xs.Add(dsSchema)
        Return type
    End Function

    ''' <summary>
    ''' Signature shared by the table's four typed row events.
    ''' </summary>
    Public Delegate Sub TblOficinaCategoriaBcpRowChangeEventHandler(ByVal sender As Object, ByVal e As TblOficinaCategoriaBcpRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class TblOficinaCategoriaBcpDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Cached references to the six columns. InitClass creates them, and InitVars re-fetches
        ''' them by name after the schema is rebuilt. A name missing from Columns leaves its field
        ''' Nothing.
        ''' </summary>
        Private columnidOficinaCategoriaBcp As Global.System.Data.DataColumn

        Private columnidCategoriaBcp As Global.System.Data.DataColumn

        Private columnidOficinaMonitoreoBcp As Global.System.Data.DataColumn

        Private columnidArea As Global.System.Data.DataColumn

        Private columncumplimiento As Global.System.Data.DataColumn

        Private columnporcentajeCumplimiento As Global.System.Data.DataColumn

        ''' <summary>
        ''' Builds a new table named TblOficinaCategoriaBcp with the six columns, inside
        ''' BeginInit/EndInit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "TblOficinaCategoriaBcp"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Creates an empty typed table that copies the settings of a table read from a schema, for
        ''' use while rebuilding the dataset. It adds no columns, because the caller's Merge
        ''' supplies them. CaseSensitive, Locale and Namespace are copied only where the source
        ''' differs from its own DataSet; otherwise they follow the DataSet this table joins. The
        ''' source must belong to a DataSet, or reading table.DataSet fails.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their name strings, not as objects.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are always copied, with no comparison against the
            ' DataSet.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        ''' <summary>
        ''' The base restores columns and rows from the serialized data, and then InitVars binds the
        ''' column fields to them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        ''' <summary>
        ''' Each column accessor returns a cached field. The row properties go through these
        ''' accessors, so a field left Nothing breaks every read or write of that column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idOficinaCategoriaBcpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidOficinaCategoriaBcp
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idCategoriaBcpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidCategoriaBcp
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idOficinaMonitoreoBcpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidOficinaMonitoreoBcp
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidArea
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property cumplimientoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncumplimiento
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property porcentajeCumplimientoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnporcentajeCumplimiento
            End Get
        End Property

        ''' <summary>
        ''' Counts every entry in Rows, which includes rows marked Deleted until their changes are
        ''' accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Indexes into Rows and casts the result to the typed row. An index outside 0 to Count
        ''' minus 1 throws from the Rows collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblOficinaCategoriaBcpRow
            Get
                Return CType(Me.Rows(index), TblOficinaCategoriaBcpRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed versions of the row events. The On... overrides below raise them after the base
        ''' events, with the row cast to the typed class.
        ''' </summary>
        Public Event TblOficinaCategoriaBcpRowChanging As TblOficinaCategoriaBcpRowChangeEventHandler

        Public Event TblOficinaCategoriaBcpRowChanged As TblOficinaCategoriaBcpRowChangeEventHandler

        Public Event TblOficinaCategoriaBcpRowDeleting As TblOficinaCategoriaBcpRowChangeEventHandler

        Public Event TblOficinaCategoriaBcpRowDeleted As TblOficinaCategoriaBcpRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddTblOficinaCategoriaBcpRow(ByVal row As TblOficinaCategoriaBcpRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Creates, fills and adds a row in one step, and returns it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddTblOficinaCategoriaBcpRow(ByVal idOficinaCategoriaBcp As Integer, ByVal idCategoriaBcp As Integer, ByVal idOficinaMonitoreoBcp As Integer, ByVal idArea As Integer, ByVal cumplimiento As Decimal, ByVal porcentajeCumplimiento As Decimal) As TblOficinaCategoriaBcpRow
            Dim rowTblOficinaCategoriaBcpRow As TblOficinaCategoriaBcpRow = CType(Me.NewRow, TblOficinaCategoriaBcpRow)
            ' Values are assigned by position, so this order must match the column order in
            ' InitClass. For example, (1, 2, 3, 4, 10.5, 87.5) sets idOficinaCategoriaBcp to 1,
            ' idArea to 4, cumplimiento to 10.5 and porcentajeCumplimiento to 87.5.
            Dim columnValuesArray() As Object = New Object() {idOficinaCategoriaBcp, idCategoriaBcp, idOficinaMonitoreoBcp, idArea, cumplimiento, porcentajeCumplimiento}
            rowTblOficinaCategoriaBcpRow.ItemArray = columnValuesArray
            ' Adding raises RowChanging and RowChanged with the Add action, so the typed events
            ' fire here as well.
            Me.Rows.Add(rowTblOficinaCategoriaBcpRow)
            Return rowTblOficinaCategoriaBcpRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base copy is created through CreateInstance, so it is of this class. InitVars
            ' then binds its column fields to the copy's columns by name.
            Dim cln As TblOficinaCategoriaBcpDataTable = CType(MyBase.Clone, TblOficinaCategoriaBcpDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblOficinaCategoriaBcpDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnidOficinaCategoriaBcp = MyBase.Columns("idOficinaCategoriaBcp")
            Me.columnidCategoriaBcp = MyBase.Columns("idCategoriaBcp")
            Me.columnidOficinaMonitoreoBcp = MyBase.Columns("idOficinaMonitoreoBcp")
            Me.columnidArea = MyBase.Columns("idArea")
            Me.columncumplimiento = MyBase.Columns("cumplimiento")
            Me.columnporcentajeCumplimiento = MyBase.Columns("porcentajeCumplimiento")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnidOficinaCategoriaBcp = New Global.System.Data.DataColumn("idOficinaCategoriaBcp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidOficinaCategoriaBcp)
            Me.columnidCategoriaBcp = New Global.System.Data.DataColumn("idCategoriaBcp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCategoriaBcp)
            Me.columnidOficinaMonitoreoBcp = New Global.System.Data.DataColumn("idOficinaMonitoreoBcp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidOficinaMonitoreoBcp)
            Me.columnidArea = New Global.System.Data.DataColumn("idArea", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidArea)
            Me.columncumplimiento = New Global.System.Data.DataColumn("cumplimiento", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncumplimiento)
            Me.columnporcentajeCumplimiento = New Global.System.Data.DataColumn("porcentajeCumplimiento", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnporcentajeCumplimiento)
        End Sub

        ''' <summary>
        ''' Returns a detached row of the typed class. It is not in the table until added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewTblOficinaCategoriaBcpRow() As TblOficinaCategoriaBcpRow
            Return CType(Me.NewRow, TblOficinaCategoriaBcpRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblOficinaCategoriaBcpRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblOficinaCategoriaBcpRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblOficinaCategoriaBcpRowChangedEvent) Is Nothing) Then
                RaiseEvent TblOficinaCategoriaBcpRowChanged(Me, New TblOficinaCategoriaBcpRowChangeEvent(CType(e.Row, TblOficinaCategoriaBcpRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblOficinaCategoriaBcpRowChangingEvent) Is Nothing) Then
                RaiseEvent TblOficinaCategoriaBcpRowChanging(Me, New TblOficinaCategoriaBcpRowChangeEvent(CType(e.Row, TblOficinaCategoriaBcpRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblOficinaCategoriaBcpRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblOficinaCategoriaBcpRowDeleted(Me, New TblOficinaCategoriaBcpRowChangeEvent(CType(e.Row, TblOficinaCategoriaBcpRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblOficinaCategoriaBcpRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblOficinaCategoriaBcpRowDeleting(Me, New TblOficinaCategoriaBcpRowChangeEvent(CType(e.Row, TblOficinaCategoriaBcpRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveTblOficinaCategoriaBcpRow(ByVal row As TblOficinaCategoriaBcpRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Schema provider for the table on its own. It describes the element as an optional,
        ''' unbounded run of XML Schema content followed by one diffgram element, both processed
        ''' laxly. It also fixes two attributes that carry the dataset namespace and this table's
        ''' class name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A dataset instance is needed both for its namespace and to produce the full schema
            ' added to the set below.
            Dim ds As DsOficinaCategoriaBcp = New DsOficinaCategoriaBcp()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is how an unbounded maxOccurs is expressed on a schema particle.
            any1.MaxOccurs = Decimal.MaxValue
            ' Lax processing validates content only where a schema for it is known and accepts the
            ' rest as is.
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
            attribute2.FixedValue = "TblOficinaCategoriaBcpDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' The dataset schema goes through the same duplicate check as in
            ' GetTypedDataSetSchema: same namespace, equal length and equal bytes, after which the
            ' type is returned without adding.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
                    End If
                End Try
            End If
            ' Adds the schema when no identical one was found under its namespace.
            xs.Add(dsSchema)
            Return type
        End Function

        Private Sub TblOficinaCategoriaBcpDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idOficinaCategoriaBcpColumn.ColumnName) Then
            End If

        End Sub

        Private Sub TblOficinaCategoriaBcpDataTable_TblOficinaCategoriaBcpRowChanging(ByVal sender As Object, ByVal e As TblOficinaCategoriaBcpRowChangeEvent) Handles Me.TblOficinaCategoriaBcpRowChanging

        End Sub

    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class TblOficinaCategoriaBcpRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The owning table, cast once when the row is built, so each accessor reaches its column
        ''' without a further cast.
        ''' </summary>
        Private tableTblOficinaCategoriaBcp As TblOficinaCategoriaBcpDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblOficinaCategoriaBcp = CType(Me.Table, TblOficinaCategoriaBcpDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idOficinaCategoriaBcp() As Integer
            Get
                ' Casting DBNull to Integer raises InvalidCastException. It is rethrown as
                ' StrongTypingException with a message naming the column and table and saying the
                ' value is DBNull. Call IsidOficinaCategoriaBcpNull first when the value may be
                ' missing. The other five getters behave the same way.
                Try
                    Return CType(Me(Me.tableTblOficinaCategoriaBcp.idOficinaCategoriaBcpColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idOficinaCategoriaBcp' de la tabla 'TblOficinaCategoriaBcp' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                ' Assigning through the row indexer raises the column and row change events,
                ' including the typed ones, and marks an unchanged row as Modified.
                Me(Me.tableTblOficinaCategoriaBcp.idOficinaCategoriaBcpColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idCategoriaBcp() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblOficinaCategoriaBcp.idCategoriaBcpColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idCategoriaBcp' de la tabla 'TblOficinaCategoriaBcp' es DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblOficinaCategoriaBcp.idCategoriaBcpColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idOficinaMonitoreoBcp() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblOficinaCategoriaBcp.idOficinaMonitoreoBcpColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idOficinaMonitoreoBcp' de la tabla 'TblOficinaCategoriaBcp' e" & _
                            "s DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblOficinaCategoriaBcp.idOficinaMonitoreoBcpColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idArea() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblOficinaCategoriaBcp.idAreaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idArea' de la tabla 'TblOficinaCategoriaBcp' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblOficinaCategoriaBcp.idAreaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property cumplimiento() As Decimal
            Get
                Try
                    ' The Decimal columns follow the same rule: a DBNull value makes the cast fail
                    ' and the getter throw.
                    Return CType(Me(Me.tableTblOficinaCategoriaBcp.cumplimientoColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'cumplimiento' de la tabla 'TblOficinaCategoriaBcp' es DBNull" & _
                            ".", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTblOficinaCategoriaBcp.cumplimientoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property porcentajeCumplimiento() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTblOficinaCategoriaBcp.porcentajeCumplimientoColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'porcentajeCumplimiento' de la tabla 'TblOficinaCategoriaBcp'" & _
                            " es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTblOficinaCategoriaBcp.porcentajeCumplimientoColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' The Is...Null and Set...Null pairs let callers test or clear a column without going
        ''' through the getters, which throw on DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidOficinaCategoriaBcpNull() As Boolean
            Return Me.IsNull(Me.tableTblOficinaCategoriaBcp.idOficinaCategoriaBcpColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidOficinaCategoriaBcpNull()
            ' Convert.DBNull is DBNull.Value, so afterwards the column tests as null and its
            ' getter throws until a value is set.
            Me(Me.tableTblOficinaCategoriaBcp.idOficinaCategoriaBcpColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidCategoriaBcpNull() As Boolean
            Return Me.IsNull(Me.tableTblOficinaCategoriaBcp.idCategoriaBcpColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidCategoriaBcpNull()
            Me(Me.tableTblOficinaCategoriaBcp.idCategoriaBcpColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidOficinaMonitoreoBcpNull() As Boolean
            Return Me.IsNull(Me.tableTblOficinaCategoriaBcp.idOficinaMonitoreoBcpColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidOficinaMonitoreoBcpNull()
            Me(Me.tableTblOficinaCategoriaBcp.idOficinaMonitoreoBcpColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblOficinaCategoriaBcp.idAreaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidAreaNull()
            Me(Me.tableTblOficinaCategoriaBcp.idAreaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscumplimientoNull() As Boolean
            Return Me.IsNull(Me.tableTblOficinaCategoriaBcp.cumplimientoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcumplimientoNull()
            Me(Me.tableTblOficinaCategoriaBcp.cumplimientoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsporcentajeCumplimientoNull() As Boolean
            Return Me.IsNull(Me.tableTblOficinaCategoriaBcp.porcentajeCumplimientoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetporcentajeCumplimientoNull()
            Me(Me.tableTblOficinaCategoriaBcp.porcentajeCumplimientoColumn) = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class TblOficinaCategoriaBcpRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' The row and action are fixed in the constructor, and the two properties only read them.
        ''' </summary>
        Private eventRow As TblOficinaCategoriaBcpRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As TblOficinaCategoriaBcpRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As TblOficinaCategoriaBcpRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property

    End Class

End Class
