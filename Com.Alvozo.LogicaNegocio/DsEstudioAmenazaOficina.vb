'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsEstudioAmenazaOficina"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class DsEstudioAmenazaOficina
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the one typed table. InitVars refreshes it from MyBase.Tables by name,
    ''' and it becomes Nothing when no table of that name is in the set. The
    ''' TblEstudioAmenazaOficina property then returns Nothing.
    ''' </summary>
    Private tableTblEstudioAmenazaOficina As TblEstudioAmenazaOficinaDataTable

    ''' <summary>
    ''' Backing store for the overridden SchemaSerializationMode property. The base class does not
    ''' read this private field, so Clone copies the value to the copy explicitly.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    ''' <summary>
    ''' Builds an empty dataset holding its single typed table. InitClass runs between BeginInit and
    ''' EndInit, and SchemaChanged is attached only afterwards, so adding the table during InitClass
    ''' never reaches the handler.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        ' BeginInit and EndInit bracket the schema setup so the table and its columns are added as
        ' one initialization step.
        Me.BeginInit()
        Me.InitClass()
        ' One handler instance serves both the table collection and the relation collection. It
        ' reacts only to removals, which are the changes that can leave the cached table field
        ' pointing at a table no longer in the set.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    ''' <summary>
    ''' Deserialization path. The False passed to the base constructor stops the base from building
    ''' the schema itself, so this constructor restores it one of two ways, depending on how the
    ''' data was written.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, False)
        ' Binary form: the base has already restored the tables, and the typed table's own
        ' serialization constructor bound its columns. InitVars(False) therefore only re-caches
        ' the table reference and skips the table's InitVars.
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' In the XML form the schema travels as a string under the "XmlSchema" key. It is read
        ' before the mode check because both branches below need it.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        ' IncludeSchema: the schema is parsed into a scratch DataSet first, so the table can be
        ' recreated as the typed class rather than as a plain DataTable.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("TblEstudioAmenazaOficina")) Is Nothing) Then
                ' The typed table built here copies only table-level settings, and its columns
                ' arrive through the Merge below. If the schema holds no table of this name, none
                ' is added, and InitVars later leaves the cached field as Nothing.
                MyBase.Tables.Add(New TblEstudioAmenazaOficinaDataTable(ds.Tables("TblEstudioAmenazaOficina")))
            End If
            ' The dataset-level settings are copied before the Merge. The typed table's
            ' constructor kept only the values that differed from the scratch dataset, so it now
            ' inherits the same values from this instance.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge with MissingSchemaAction.Add creates whatever columns the typed table lacks
            ' and brings over the rest of the scratch schema. Passing False for preserveChanges
            ' lets incoming values take precedence.
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            ' The columns exist only after the Merge. Binding the column fields here, and not
            ' earlier, is what gives the row properties non-Nothing columns.
            Me.InitVars()
        Else
            ' ExcludeSchema: the schema string is read directly into this instance instead of
            ' through a scratch dataset.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is loaded only after the schema is in place, because rows need their columns to
        ' exist first.
        Me.GetSerializationData(info, context)
        ' Handlers are attached last, as in the public constructor, so later removals from either
        ' collection re-run InitVars.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    ''' <summary>
    ''' Typed entry point to the table. It returns the cached field, so it reflects the most recent
    ''' InitVars call rather than doing a fresh lookup.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property TblEstudioAmenazaOficina() As TblEstudioAmenazaOficinaDataTable
        Get
            Return Me.tableTblEstudioAmenazaOficina
        End Get
    End Property

    ''' <summary>
    ''' Overridden so the mode lives in the local field. The field starts at IncludeSchema, and
    ''' InitClass sets IncludeSchema again.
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
    ''' Shadows the base property only to hide it from designer serialization. It returns the same
    ''' collection object as MyBase.Tables.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    ''' <summary>
    ''' Like Tables, this is hidden from designer serialization. The collection returned is the base
    ''' one, so removals made through it still raise CollectionChanged and reach SchemaChanged.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds the typed schema with the same BeginInit, InitClass, EndInit sequence as the public
    ''' constructor, but without attaching SchemaChanged.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    ''' <summary>
    ''' The base Clone copies structure but not rows. InitVars then points the clone's cached table
    ''' and column fields at the clone's own objects. The serialization mode is copied by hand
    ''' because it lives in a private field.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DsEstudioAmenazaOficina = CType(MyBase.Clone(), DsEstudioAmenazaOficina)
        cln.InitVars()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    ''' <summary>
    ''' Returning False here and in ShouldSerializeRelations keeps the designer from writing out the
    ''' tables and relations, since InitClass recreates them.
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
    ''' Reads the dataset from XML. With an inline schema it resets this instance, reads schema and
    ''' data into a scratch DataSet, recreates the table as the typed class and merges. Otherwise it
    ''' reads straight into the existing typed table.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset empties the set, so the cached table field may refer to a table no longer in
            ' it until InitVars runs at the end of this branch.
            Me.Reset()
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' Unlike the deserialization constructor, ReadXml here loads rows as well as schema,
            ' so the Merge below carries the data into the typed table.
            ds.ReadXml(reader)
            If (Not (ds.Tables("TblEstudioAmenazaOficina")) Is Nothing) Then
                MyBase.Tables.Add(New TblEstudioAmenazaOficinaDataTable(ds.Tables("TblEstudioAmenazaOficina")))
            End If
            ' As in the deserialization constructor, the dataset settings are copied before the
            ' Merge so the typed table inherits the values it chose not to override.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            ' Rebinds the table reference and its fourteen column fields to the objects the Merge
            ' produced.
            Me.InitVars()
        Else
            ' Without an inline schema, the existing typed table and its columns receive the data.
            ' InitVars afterwards re-binds the cached fields by name, in case the read added or
            ' replaced columns.
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Produces this dataset's XSD as an XmlSchema object. The schema is written to a memory
    ''' stream, the stream is rewound to position 0 so the reader starts at the beginning rather
    ''' than the end, and the schema is parsed back.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    ''' <summary>
    ''' Shorthand that re-binds both the table reference and the table's own column fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    ''' <summary>
    ''' The cast throws InvalidCastException if a table of this name exists but is a plain
    ''' DataTable, and yields Nothing if no such table exists. Passing False for initTable suits
    ''' callers whose table has already bound its own columns.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableTblEstudioAmenazaOficina = CType(MyBase.Tables("TblEstudioAmenazaOficina"), TblEstudioAmenazaOficinaDataTable)
        If (initTable = True) Then
            If (Not (Me.tableTblEstudioAmenazaOficina) Is Nothing) Then
                Me.tableTblEstudioAmenazaOficina.InitVars()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the dataset identity and creates the one typed table. The table's own InitClass creates
    ''' its fourteen columns. The other table-creating paths in this class rebuild the table from a
    ''' read schema instead.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "DsEstudioAmenazaOficina"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsEstudioAmenazaOficina.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblEstudioAmenazaOficina = New TblEstudioAmenazaOficinaDataTable()
        MyBase.Tables.Add(Me.tableTblEstudioAmenazaOficina)
    End Sub

    ''' <summary>
    ''' Returns False so the designer does not persist the table property, which InitClass
    ''' recreates.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeTblEstudioAmenazaOficina() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Only Remove is handled, because after a removal the cached reference may point at a table
    ''' that has left the set. Each Tables.Add in this class is followed by its own explicit
    ''' InitVars call.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Schema provider for XML serialization. It returns a complex type holding a single xs:any in
    ''' the dataset's namespace. It also makes sure the dataset's XSD is in the given set, adding it
    ''' unless a byte-identical copy is already there.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DsEstudioAmenazaOficina = New DsEstudioAmenazaOficina()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        ' A throwaway instance supplies the schema, since this Shared method has no dataset of its
        ' own.
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' The set may already hold schemas for this namespace. Each one is written out and
        ' compared byte by byte with this schema, so the same schema is not added twice.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                    ' s2 is reused across iterations, so it is truncated before each candidate
                    ' schema is written into it.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Streams of different lengths cannot match, so the byte loop runs only for
                    ' candidates of equal length.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0

                        ' Each test reads one byte from each stream. For two 120-byte schemas
                        ' whose 40th bytes differ, the loop stops with s1.Position at 40, short of
                        ' 120, so that candidate is rejected. A full match leaves Position at 120.
                        Do While ((s1.Position <> s1.Length) _
                                    AndAlso (s1.ReadByte = s2.ReadByte))


                        Loop
                        If (s1.Position = s1.Length) Then
                            ' An identical schema is already registered, so the set is left
                            ' unchanged.
                            Return type
                        End If
                    End If

                Loop
            Finally
                ' The streams are closed on every exit from the Try, including the early Return
                ' above and any exception thrown while writing a schema.
                If (Not (s1) Is Nothing) Then
                    s1.Close()
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close()
                End If
            End Try
        End If
        ' Reached when the set holds no schema for this namespace, or when no candidate matched
        ' byte for byte.
        xs.Add(dsSchema)
        Return type
    End Function

    ''' <summary>
    ''' Signature shared by the four typed row events. The argument carries the typed row and the
    ''' DataRowAction.
    ''' </summary>
    Public Delegate Sub TblEstudioAmenazaOficinaRowChangeEventHandler(ByVal sender As Object, ByVal e As TblEstudioAmenazaOficinaRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class TblEstudioAmenazaOficinaDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' The column references are cached so the row properties index by DataColumn object rather
        ''' than by name. InitClass creates them, and InitVars re-binds them by name after cloning,
        ''' merging or deserialization.
        ''' </summary>
        Private columnidEstudioAmenazaOficina As Global.System.Data.DataColumn

        Private columnidEstudioAmenaza As Global.System.Data.DataColumn

        Private columnidEstudioOficina As Global.System.Data.DataColumn

        Private columnidEstudioAmenazaArea As Global.System.Data.DataColumn

        Private columnidProteccionEmpresaMonitoreo As Global.System.Data.DataColumn

        ''' <summary>
        ''' Decimal-typed, as is riesgoResidualMonitoreo. Of the fourteen columns, eight are
        ''' Integer, two Boolean and two String.
        ''' </summary>
        Private columnproteccionExistenteMonitoreo As Global.System.Data.DataColumn

        Private columnriesgoResidualMonitoreo As Global.System.Data.DataColumn

        Private columnrespondida As Global.System.Data.DataColumn

        Private columnidAmenaza As Global.System.Data.DataColumn

        Private columndescripcionAmenaza As Global.System.Data.DataColumn

        Private columnidEstudioAmenazaAuditoria As Global.System.Data.DataColumn

        Private columndescripcionRiesgo As Global.System.Data.DataColumn

        Private columntieneHallazgo As Global.System.Data.DataColumn

        Private columnidEstudioOficinaAuditoria As Global.System.Data.DataColumn

        ''' <summary>
        ''' TableName is set before InitClass. It must stay equal to the name the dataset's InitVars
        ''' looks up, or that lookup returns Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "TblEstudioAmenazaOficina"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Used when restoring from a schema. It copies table-level settings from an untyped table
        ''' but no columns or rows, which the later Merge supplies. The source table must belong to
        ''' a DataSet, because its settings are compared with that dataset's.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            ' Case sensitivity, locale and namespace are copied only where the source table
            ' overrides its dataset. Otherwise this table inherits them from the dataset it is
            ' added to.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their string form, so two cultures with the same name count
            ' as equal.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied unconditionally, with no comparison against
            ' the dataset.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        ''' <summary>
        ''' The base restores the columns from the serialized data, and InitVars then binds the
        ''' cached fields to them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        ''' <summary>
        ''' Each column accessor returns the cached column. It is Nothing if InitVars ran on a table
        ''' that lacks a column of that name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idEstudioAmenazaOficinaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioAmenazaOficina
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idEstudioAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioAmenaza
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idEstudioOficinaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioOficina
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idEstudioAmenazaAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioAmenazaArea
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idProteccionEmpresaMonitoreoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidProteccionEmpresaMonitoreo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property proteccionExistenteMonitoreoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnproteccionExistenteMonitoreo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property riesgoResidualMonitoreoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnriesgoResidualMonitoreo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property respondidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrespondida
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidAmenaza
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property descripcionAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionAmenaza
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idEstudioAmenazaAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioAmenazaAuditoria
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property descripcionRiesgoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionRiesgo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property tieneHallazgoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntieneHallazgo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idEstudioOficinaAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioOficinaAuditoria
            End Get
        End Property

        ''' <summary>
        ''' Counts every row in Rows, including rows marked deleted that have not yet been accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Typed indexer over Rows. An index outside 0 to Count - 1 throws IndexOutOfRangeException
        ''' from the row collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblEstudioAmenazaOficinaRow
            Get
                Return CType(Me.Rows(index), TblEstudioAmenazaOficinaRow)
            End Get
        End Property

        ''' <summary>
        ''' The four typed events are raised by the OnRowChanging, OnRowChanged, OnRowDeleting and
        ''' OnRowDeleted overrides below, each time after the base handler has run.
        ''' </summary>
        Public Event TblEstudioAmenazaOficinaRowChanging As TblEstudioAmenazaOficinaRowChangeEventHandler

        Public Event TblEstudioAmenazaOficinaRowChanged As TblEstudioAmenazaOficinaRowChangeEventHandler

        Public Event TblEstudioAmenazaOficinaRowDeleting As TblEstudioAmenazaOficinaRowChangeEventHandler

        Public Event TblEstudioAmenazaOficinaRowDeleted As TblEstudioAmenazaOficinaRowChangeEventHandler

        ''' <summary>
        ''' Adds a row made by NewTblEstudioAmenazaOficinaRow. The row collection rejects a row that
        ''' belongs to another table or has already been added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddTblEstudioAmenazaOficinaRow(ByVal row As TblEstudioAmenazaOficinaRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Values are placed by position, so their order must match the column order created in
        ''' InitClass. For example, the sixth argument, proteccionExistenteMonitoreo, lands in the
        ''' sixth column, which is Decimal. Reordering the columns in InitClass without reordering
        ''' this array would shift every value after the change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddTblEstudioAmenazaOficinaRow( _
                    ByVal idEstudioAmenazaOficina As Integer, _
                    ByVal idEstudioAmenaza As Integer, _
                    ByVal idEstudioOficina As Integer, _
                    ByVal idEstudioAmenazaArea As Integer, _
                    ByVal idProteccionEmpresaMonitoreo As Integer, _
                    ByVal proteccionExistenteMonitoreo As Decimal, _
                    ByVal riesgoResidualMonitoreo As Decimal, _
                    ByVal respondida As Boolean, _
                    ByVal idAmenaza As Integer, _
                    ByVal descripcionAmenaza As String, _
                    ByVal idEstudioAmenazaAuditoria As Integer, _
                    ByVal descripcionRiesgo As String, _
                    ByVal tieneHallazgo As Boolean, _
                    ByVal idEstudioOficinaAuditoria As Integer) As TblEstudioAmenazaOficinaRow
            Dim rowTblEstudioAmenazaOficinaRow As TblEstudioAmenazaOficinaRow = CType(Me.NewRow, TblEstudioAmenazaOficinaRow)
            Dim columnValuesArray() As Object = New Object() {idEstudioAmenazaOficina, idEstudioAmenaza, idEstudioOficina, idEstudioAmenazaArea, idProteccionEmpresaMonitoreo, proteccionExistenteMonitoreo, riesgoResidualMonitoreo, respondida, idAmenaza, descripcionAmenaza, idEstudioAmenazaAuditoria, descripcionRiesgo, tieneHallazgo, idEstudioOficinaAuditoria}
            ' ItemArray is filled while the row is still detached, so Rows.Add sees the complete
            ' row when it raises the change events.
            rowTblEstudioAmenazaOficinaRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblEstudioAmenazaOficinaRow)
            Return rowTblEstudioAmenazaOficinaRow
        End Function

        ''' <summary>
        ''' Enumerates the row collection as plain objects. A For Each loop with a
        ''' TblEstudioAmenazaOficinaRow loop variable casts each item.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' The base Clone builds the copy through CreateInstance. InitVars then re-binds the
        ''' clone's cached fields, by name, to the columns the copy ends up with.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblEstudioAmenazaOficinaDataTable = CType(MyBase.Clone, TblEstudioAmenazaOficinaDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Lets base operations such as Clone construct this typed class, which is what makes the
        ''' cast in Clone succeed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblEstudioAmenazaOficinaDataTable()
        End Function

        ''' <summary>
        ''' Re-binds every column field by name, and a name not present yields Nothing. This is
        ''' needed whenever columns were created by something other than InitClass, such as a Merge
        ''' or deserialization.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnidEstudioAmenazaOficina = MyBase.Columns("idEstudioAmenazaOficina")
            Me.columnidEstudioAmenaza = MyBase.Columns("idEstudioAmenaza")
            Me.columnidEstudioOficina = MyBase.Columns("idEstudioOficina")
            Me.columnidEstudioAmenazaArea = MyBase.Columns("idEstudioAmenazaArea")
            Me.columnidProteccionEmpresaMonitoreo = MyBase.Columns("idProteccionEmpresaMonitoreo")
            Me.columnproteccionExistenteMonitoreo = MyBase.Columns("proteccionExistenteMonitoreo")
            Me.columnriesgoResidualMonitoreo = MyBase.Columns("riesgoResidualMonitoreo")
            Me.columnrespondida = MyBase.Columns("respondida")
            Me.columnidAmenaza = MyBase.Columns("idAmenaza")
            Me.columndescripcionAmenaza = MyBase.Columns("descripcionAmenaza")
            Me.columnidEstudioAmenazaAuditoria = MyBase.Columns("idEstudioAmenazaAuditoria")
            Me.columndescripcionRiesgo = MyBase.Columns("descripcionRiesgo")
            Me.columntieneHallazgo = MyBase.Columns("tieneHallazgo")
            Me.columnidEstudioOficinaAuditoria = MyBase.Columns("idEstudioOficinaAuditoria")
        End Sub

        ''' <summary>
        ''' Creates the fourteen columns in a fixed order, which is the positional order
        ''' AddTblEstudioAmenazaOficinaRow and ItemArray expect. No key or uniqueness constraint is
        ''' declared, and the columns keep the default of allowing DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            ' MappingType.Element makes each column appear as a child element, not an attribute,
            ' in XML output.
            Me.columnidEstudioAmenazaOficina = New Global.System.Data.DataColumn("idEstudioAmenazaOficina", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioAmenazaOficina)
            Me.columnidEstudioAmenaza = New Global.System.Data.DataColumn("idEstudioAmenaza", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioAmenaza)
            Me.columnidEstudioOficina = New Global.System.Data.DataColumn("idEstudioOficina", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioOficina)
            Me.columnidEstudioAmenazaArea = New Global.System.Data.DataColumn("idEstudioAmenazaArea", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioAmenazaArea)
            Me.columnidProteccionEmpresaMonitoreo = New Global.System.Data.DataColumn("idProteccionEmpresaMonitoreo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidProteccionEmpresaMonitoreo)
            Me.columnproteccionExistenteMonitoreo = New Global.System.Data.DataColumn("proteccionExistenteMonitoreo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnproteccionExistenteMonitoreo)
            Me.columnriesgoResidualMonitoreo = New Global.System.Data.DataColumn("riesgoResidualMonitoreo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnriesgoResidualMonitoreo)
            Me.columnrespondida = New Global.System.Data.DataColumn("respondida", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrespondida)
            Me.columnidAmenaza = New Global.System.Data.DataColumn("idAmenaza", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidAmenaza)
            Me.columndescripcionAmenaza = New Global.System.Data.DataColumn("descripcionAmenaza", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionAmenaza)
            Me.columnidEstudioAmenazaAuditoria = New Global.System.Data.DataColumn("idEstudioAmenazaAuditoria", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioAmenazaAuditoria)
            Me.columndescripcionRiesgo = New Global.System.Data.DataColumn("descripcionRiesgo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionRiesgo)
            Me.columntieneHallazgo = New Global.System.Data.DataColumn("tieneHallazgo", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntieneHallazgo)
            Me.columnidEstudioOficinaAuditoria = New Global.System.Data.DataColumn("idEstudioOficinaAuditoria", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioOficinaAuditoria)
            ' This is the only default value in the table. New rows get an empty string for
            ' descripcionRiesgo, while every other column starts as DBNull and throws from its
            ' typed getter until it is assigned.
            Me.columndescripcionRiesgo.DefaultValue = CType("", String)
        End Sub

        ''' <summary>
        ''' Returns a detached typed row that shares this table's schema. It is not in Rows until
        ''' passed to AddTblEstudioAmenazaOficinaRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewTblEstudioAmenazaOficinaRow() As TblEstudioAmenazaOficinaRow
            Return CType(Me.NewRow, TblEstudioAmenazaOficinaRow)
        End Function

        ''' <summary>
        ''' Makes NewRow build TblEstudioAmenazaOficinaRow instances, which the casts in the
        ''' indexer, in NewTblEstudioAmenazaOficinaRow and in the event overrides rely on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblEstudioAmenazaOficinaRow(builder)
        End Function

        ''' <summary>
        ''' Reports the typed row class to the base, which uses it when it creates row arrays.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblEstudioAmenazaOficinaRow)
        End Function

        ''' <summary>
        ''' Base handlers run first. The typed event is raised only when it has subscribers, which
        ''' is checked through the event's backing field.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblEstudioAmenazaOficinaRowChangedEvent) Is Nothing) Then
                RaiseEvent TblEstudioAmenazaOficinaRowChanged(Me, New TblEstudioAmenazaOficinaRowChangeEvent(CType(e.Row, TblEstudioAmenazaOficinaRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Same pattern as OnRowChanged, but this runs before the change is applied, so subscribers
        ''' see the row as it was.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblEstudioAmenazaOficinaRowChangingEvent) Is Nothing) Then
                RaiseEvent TblEstudioAmenazaOficinaRowChanging(Me, New TblEstudioAmenazaOficinaRowChangeEvent(CType(e.Row, TblEstudioAmenazaOficinaRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Raised after a row is marked deleted. Reading the row's current values in a handler then
        ''' throws, because a deleted row has no current version.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblEstudioAmenazaOficinaRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblEstudioAmenazaOficinaRowDeleted(Me, New TblEstudioAmenazaOficinaRowChangeEvent(CType(e.Row, TblEstudioAmenazaOficinaRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Raised before the delete takes effect, so handlers can still read the row's values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblEstudioAmenazaOficinaRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblEstudioAmenazaOficinaRowDeleting(Me, New TblEstudioAmenazaOficinaRowChangeEvent(CType(e.Row, TblEstudioAmenazaOficinaRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Rows.Remove takes the row out at once instead of marking it deleted, so no pending
        ''' delete is kept for it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveTblEstudioAmenazaOficinaRow(ByVal row As TblEstudioAmenazaOficinaRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Schema provider for the table type. It returns two lax wildcards, one for XML Schema
        ''' content (zero or more) and one for diffgram content (at least one), plus fixed
        ''' attributes naming the dataset namespace and the table type. The dataset schema is added
        ''' to the set using the same byte comparison as GetTypedDataSetSchema.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsEstudioAmenazaOficina = New DsEstudioAmenazaOficina()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is how an unbounded maxOccurs is expressed on an XmlSchemaParticle.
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
            attribute2.FixedValue = "TblEstudioAmenazaOficinaDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' The schema registered in the set is the whole dataset's schema, taken from a
            ' throwaway dataset, not a schema for this table alone.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Same duplicate check as in GetTypedDataSetSchema: equal length first, then byte for
            ' byte. The Finally block closes both streams on every exit.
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
            xs.Add(dsSchema)
            Return type
        End Function

        Private Sub TblEstudioAmenazaOficinaDataTable_TblEstudioAmenazaOficinaRowChanging(ByVal sender As Object, ByVal e As TblEstudioAmenazaOficinaRowChangeEvent) Handles Me.TblEstudioAmenazaOficinaRowChanging

        End Sub

        Private Sub TblEstudioAmenazaOficinaDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idEstudioAmenazaOficinaColumn.ColumnName) Then
            End If
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class TblEstudioAmenazaOficinaRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The owning typed table, cached at construction, so each property reaches its column
        ''' through the table's column accessors.
        ''' </summary>
        Private tableTblEstudioAmenazaOficina As TblEstudioAmenazaOficinaDataTable

        ''' <summary>
        ''' Reached through NewRowFromBuilder. The cast succeeds because that override belongs to
        ''' the typed table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblEstudioAmenazaOficina = CType(Me.Table, TblEstudioAmenazaOficinaDataTable)
        End Sub

        ''' <summary>
        ''' Every typed getter below follows this pattern. A DBNull value fails the cast with
        ''' InvalidCastException, which is rethrown as StrongTypingException with the original as
        ''' the inner exception. Other exceptions, such as those from reading a deleted row, pass
        ''' through unchanged. Setters assign through the indexer, which raises ColumnChanging and
        ''' ColumnChanged.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idEstudioAmenazaOficina() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenazaOficina.idEstudioAmenazaOficinaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioAmenazaOficina' de la tabla 'TblEstudioAmenazaOficina' e" & _
                            "s DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenazaOficina.idEstudioAmenazaOficinaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idEstudioAmenaza() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenazaOficina.idEstudioAmenazaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioAmenaza' de la tabla 'TblEstudioAmenazaOficina' es DBN" & _
                            "ull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenazaOficina.idEstudioAmenazaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idEstudioOficina() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenazaOficina.idEstudioOficinaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioOficina' de la tabla 'TblEstudioAmenazaOficina' es DBN" & _
                            "ull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenazaOficina.idEstudioOficinaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idEstudioAmenazaArea() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenazaOficina.idEstudioAmenazaAreaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioAmenazaArea' de la tabla 'TblEstudioAmenazaOficina' e" & _
                            "s DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenazaOficina.idEstudioAmenazaAreaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idProteccionEmpresaMonitoreo() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenazaOficina.idProteccionEmpresaMonitoreoColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idProteccionEmpresaMonitoreo' de la tabla 'TblEstudioAmenazaOf" & _
                            "icina' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenazaOficina.idProteccionEmpresaMonitoreoColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' A DBNull value cannot convert to Decimal, so call IsproteccionExistenteMonitoreoNull
        ''' first whenever the column may be empty.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property proteccionExistenteMonitoreo() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenazaOficina.proteccionExistenteMonitoreoColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'proteccionExistenteMonitoreo' de la tabla 'TblEstudioAmenazaOf" & _
                            "icina' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTblEstudioAmenazaOficina.proteccionExistenteMonitoreoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property riesgoResidualMonitoreo() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenazaOficina.riesgoResidualMonitoreoColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'riesgoResidualMonitoreo' de la tabla 'TblEstudioAmenazaOficina" & _
                            "' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTblEstudioAmenazaOficina.riesgoResidualMonitoreoColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' A DBNull value throws here rather than reading as False, so call IsrespondidaNull first
        ''' to tell an unset answer from a false one.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property respondida() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenazaOficina.respondidaColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'respondida' de la tabla 'TblEstudioAmenazaOficina' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTblEstudioAmenazaOficina.respondidaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idAmenaza() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenazaOficina.idAmenazaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idAmenaza' de la tabla 'TblEstudioAmenazaOficina' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenazaOficina.idAmenazaColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' This String getter throws on DBNull just like the value-type getters, so an unset value
        ''' does not read as Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property descripcionAmenaza() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenazaOficina.descripcionAmenazaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionAmenaza' de la tabla 'TblEstudioAmenazaOficina' es " & _
                            "DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenazaOficina.descripcionAmenazaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idEstudioAmenazaAuditoria() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenazaOficina.idEstudioAmenazaAuditoriaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioAmenazaAuditoria' de la tabla 'TblEstudioAmenazaOficina' e" & _
                            "s DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenazaOficina.idEstudioAmenazaAuditoriaColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Because InitClass gives this column a default, a freshly made row reads without an
        ''' exception here. After SetdescripcionRiesgoNull it throws like the other getters.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property descripcionRiesgo() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenazaOficina.descripcionRiesgoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionRiesgo' de la tabla 'TblEstudioAmenazaOficina' es DB" & _
                            "Null.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenazaOficina.descripcionRiesgoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property tieneHallazgo() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenazaOficina.tieneHallazgoColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'tieneHallazgo' de la tabla 'TblEstudioAmenazaOficina' es DBNull" & _
                            ".", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTblEstudioAmenazaOficina.tieneHallazgoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idEstudioOficinaAuditoria() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenazaOficina.idEstudioOficinaAuditoriaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioOficinaAuditoria' de la tabla 'TblEstudioAmenazaOficin" & _
                            "a' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenazaOficina.idEstudioOficinaAuditoriaColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Each Is...Null function tests its column with DataRow.IsNull. This is the way to check a
        ''' column before reading its typed property.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidEstudioAmenazaOficinaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaOficina.idEstudioAmenazaOficinaColumn)
        End Function

        ''' <summary>
        ''' Each Set...Null method stores DBNull, so the matching getter throws until a new value is
        ''' assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidEstudioAmenazaOficinaNull()
            Me(Me.tableTblEstudioAmenazaOficina.idEstudioAmenazaOficinaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidEstudioAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaOficina.idEstudioAmenazaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidEstudioAmenazaNull()
            Me(Me.tableTblEstudioAmenazaOficina.idEstudioAmenazaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidEstudioOficinaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaOficina.idEstudioOficinaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidEstudioOficinaNull()
            Me(Me.tableTblEstudioAmenazaOficina.idEstudioOficinaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidEstudioAmenazaAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaOficina.idEstudioAmenazaAreaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidEstudioAmenazaAreaNull()
            Me(Me.tableTblEstudioAmenazaOficina.idEstudioAmenazaAreaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidProteccionEmpresaMonitoreoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaOficina.idProteccionEmpresaMonitoreoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidProteccionEmpresaMonitoreoNull()
            Me(Me.tableTblEstudioAmenazaOficina.idProteccionEmpresaMonitoreoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsproteccionExistenteMonitoreoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaOficina.proteccionExistenteMonitoreoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetproteccionExistenteMonitoreoNull()
            Me(Me.tableTblEstudioAmenazaOficina.proteccionExistenteMonitoreoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsriesgoResidualMonitoreoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaOficina.riesgoResidualMonitoreoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetriesgoResidualMonitoreoNull()
            Me(Me.tableTblEstudioAmenazaOficina.riesgoResidualMonitoreoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsrespondidaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaOficina.respondidaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetrespondidaNull()
            Me(Me.tableTblEstudioAmenazaOficina.respondidaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaOficina.idAmenazaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidAmenazaNull()
            Me(Me.tableTblEstudioAmenazaOficina.idAmenazaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdescripcionAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaOficina.descripcionAmenazaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdescripcionAmenazaNull()
            Me(Me.tableTblEstudioAmenazaOficina.descripcionAmenazaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidEstudioAmenazaAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaOficina.idEstudioAmenazaAuditoriaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidEstudioAmenazaAuditoriaNull()
            Me(Me.tableTblEstudioAmenazaOficina.idEstudioAmenazaAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdescripcionRiesgoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaOficina.descripcionRiesgoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdescripcionRiesgoNull()
            Me(Me.tableTblEstudioAmenazaOficina.descripcionRiesgoColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Boolean columns have no typed way to hold "unknown" other than DBNull, so this check is
        ''' what separates an unset flag from False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IstieneHallazgoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaOficina.tieneHallazgoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SettieneHallazgoNull()
            Me(Me.tableTblEstudioAmenazaOficina.tieneHallazgoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidEstudioOficinaAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaOficina.idEstudioOficinaAuditoriaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidEstudioOficinaAuditoriaNull()
            Me(Me.tableTblEstudioAmenazaOficina.idEstudioOficinaAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class TblEstudioAmenazaOficinaRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Row and action are captured when the event is raised and cannot be changed afterwards.
        ''' </summary>
        Private eventRow As TblEstudioAmenazaOficinaRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As TblEstudioAmenazaOficinaRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As TblEstudioAmenazaOficinaRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Tells handlers which change raised the event, such as Add, Change or Delete, as reported
        ''' by the base event arguments.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

End Class
