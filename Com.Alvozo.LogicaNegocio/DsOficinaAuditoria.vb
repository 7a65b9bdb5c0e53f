' Holds one in-memory table of sixteen typed columns (eight Integer, two Decimal, four Boolean,
' two String) in a DataSet subclass. Row properties, column properties and typed events sit on top
' of the base ADO.NET classes. The dataset keeps a field pointing at its table, the table keeps
' one field per column, and each row caches its table so its properties can reach cells through
' those column fields. Clone, ReadXmlSerializable, table removal and schema-included
' deserialization call InitVars afterwards so these cached fields follow the live objects. Two
' shared schema providers build XML schema types and add the dataset schema to a schema set unless
' an identical copy is already there.
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.ToolboxItem(True), _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 Global.System.Xml.Serialization.XmlRootAttribute("DsOficinaAuditoria"), _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
Public Class DsOficinaAuditoria
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the single typed table. InitClass sets it, and InitVars re-reads it by
    ''' the name TblOficinaAuditoria. After that table is removed, SchemaChanged calls InitVars, the
    ''' lookup finds nothing, and the field becomes Nothing. Callers of the TblOficinaAuditoria
    ''' property must be ready for that case.
    ''' </summary>
    Private tableTblOficinaAuditoria As TblOficinaAuditoriaDataTable

    ''' <summary>
    ''' Backing field for the overridden SchemaSerializationMode. It starts as IncludeSchema, so
    ''' serialized output carries the full schema, and the reading side rebuilds the typed table
    ''' from that schema rather than expecting it to exist already.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        ' BeginInit and EndInit wrap the schema setup so the table and column additions made in
        ' InitClass count as one initialization step.
        Me.BeginInit()
        Me.InitClass()
        ' The handler is attached only after InitClass has added the table, so that addition never
        ' reaches SchemaChanged. From here on, removing a table or relation makes SchemaChanged
        ' re-run InitVars and refresh the cached table field.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        ' Passing False tells the base not to build the schema from info by itself. The branches
        ' below decide how the schema is restored, depending on whether the payload is binary or
        ' XML.
        MyBase.New(info, context, False)
        ' With binary data the base has already restored the tables, so InitVars(False) only binds
        ' the dataset's table field and leaves the column fields as the table's own initialization
        ' set them. The handlers are attached before the early Return so this path also reacts to
        ' later removals.
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' For XML-based serialization the schema travels as a string under the key XmlSchema; both
        ' branches below parse that string.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' The schema is first parsed into a plain DataSet so that its table can be wrapped in
            ' the typed class before any columns or data arrive.
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("TblOficinaAuditoria")) Is Nothing) Then
                ' The Friend constructor copies only table-level settings, not columns. Adding
                ' this empty typed table before Merge makes the merged columns and rows land in it
                ' instead of in a new untyped table with the same name. If the schema has no such
                ' table, nothing is added, and the field is Nothing after InitVars.
                MyBase.Tables.Add(New TblOficinaAuditoriaDataTable(ds.Tables("TblOficinaAuditoria")))
            End If
            ' Dataset-level settings are copied from the parsed schema so the rebuilt instance
            ' matches the sender's name, namespace, locale, case rule and constraint enforcement.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add lets Merge create every column the typed table still lacks,
            ' which for the freshly wrapped table is all of them. With preserveChanges False,
            ' incoming values replace any current ones.
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            ' This must run after Merge, because only now do the columns exist. InitVars binds the
            ' dataset field and, through its default overload, every column field of the table.
            Me.InitVars()
        Else
            ' In the other mode the schema string is applied straight to this instance, without
            ' the wrap-and-merge step.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Loads the row data from info into the tables set up above. It has to follow the schema
        ' steps, because rows need their columns to exist first.
        Me.GetSerializationData(info, context)
        ' The handlers are attached last so the table additions made during deserialization do not
        ' trigger SchemaChanged.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property TblOficinaAuditoria() As TblOficinaAuditoriaDataTable
        Get
            ' Returns the cached field instead of looking the table up, so the value is only as
            ' current as the last InitClass or InitVars call. It is Nothing after the table is
            ' removed, or when deserialized XML contained no table of that name.
            Return Me.tableTblOficinaAuditoria
        End Get
    End Property

    ''' <summary>
    ''' Overridden so the mode lives in the private field. Clone copies that field to the clone
    ''' explicitly, and InitClass resets it to IncludeSchema on every fresh construction.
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
    ''' Tables and Relations are re-exposed with Hidden designer visibility. They return the base
    ''' collections unchanged, so adding or removing through them still fires the CollectionChanged
    ''' events handled by SchemaChanged.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overloads ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overloads ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    ''' <summary>
    ''' Repeats the parameterless constructor's schema setup for the base to call. Unlike that
    ''' constructor, it does not attach the SchemaChanged handlers.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        ' The base Clone produces an instance of this same type with the same schema and no rows,
        ' which is why the cast holds. InitVars then rebinds the clone's table and column fields
        ' to the clone's own objects; without it they would still point at this instance's table.
        Dim cln As DsOficinaAuditoria = CType(MyBase.Clone, DsOficinaAuditoria)
        cln.InitVars()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        ' Returning False here, and in ShouldSerializeRelations, keeps designers from writing the
        ' collections out; the table is rebuilt by InitClass instead.
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        ' Follows the same steps as the XML branch of the serialization constructor, but it reads
        ' a whole document (schema plus data) from the reader instead of a schema string.
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset removes all tables and relations first, so the table InitClass created is gone
            ' and the one added below is the only table with that name. Without Reset, Tables.Add
            ' would throw for a duplicate name. The removal also fires SchemaChanged, which
            ' briefly sets the field to Nothing.
            Me.Reset()
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' ds.ReadXml loads schema and data together into a plain DataSet, from which the typed
            ' table is then wrapped and merged.
            ds.ReadXml(reader)
            If (Not (ds.Tables("TblOficinaAuditoria")) Is Nothing) Then
                MyBase.Tables.Add(New TblOficinaAuditoriaDataTable(ds.Tables("TblOficinaAuditoria")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            ' In the other mode the reader goes directly into this instance. InitVars then rebinds
            ' the fields to whatever tables and columns now exist.
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        ' Writes the current schema of this dataset into memory and parses it back as an XmlSchema
        ' object. The schema reflects the present tables, so column changes appear here.
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinding is required: after writing, the stream sits at its end, and the reader would
        ' find no content.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        ' The default overload refreshes both the dataset's table field and every column field of
        ' that table.
        Me.InitVars(True)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' Looks the table up by name. A missing table gives Nothing, while a table of that name
        ' that is not the typed class makes this CType throw InvalidCastException.
        Me.tableTblOficinaAuditoria = CType(MyBase.Tables("TblOficinaAuditoria"), TblOficinaAuditoriaDataTable)
        ' initTable False is used by the binary deserialization path, which leaves the column
        ' fields as the table already has them.
        If (initTable = True) Then
            If (Not (Me.tableTblOficinaAuditoria) Is Nothing) Then
                Me.tableTblOficinaAuditoria.InitVars()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        ' Fixes the dataset name, namespace, constraint enforcement and serialization mode before
        ' the table exists. These are the values the XML schema paths and GetTypedDataSetSchema
        ' later read back.
        Me.DataSetName = "DsOficinaAuditoria"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsOficinaAuditoria.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' Creates the table with its sixteen columns and adds it. The dataset field is assigned
        ' directly here rather than through InitVars.
        Me.tableTblOficinaAuditoria = New TblOficinaAuditoriaDataTable()
        MyBase.Tables.Add(Me.tableTblOficinaAuditoria)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeTblOficinaAuditoria() As Boolean
        ' Returns False so designers do not serialize the table property separately from the
        ' dataset.
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        ' Only removals are handled. A removed table would leave the cached field pointing at an
        ' object no longer in Tables, so InitVars re-reads it and gets Nothing. Additions are
        ' ignored, so a table added by hand later is not picked up until something calls InitVars.
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A throwaway instance supplies the namespace and the current schema. The returned complex
        ' type is a sequence holding one xs:any restricted to that namespace, leaving the content
        ' to the dataset schema added to xs below.
        Dim ds As DsOficinaAuditoria = New DsOficinaAuditoria()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' The dataset schema is added to the set at most once per identical copy. When the set
        ' already holds schemas for the same target namespace, each one is written out and
        ' compared byte by byte with this one.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                    ' SetLength(0) empties s2 between candidates, so each comparison sees only the
                    ' current candidate's bytes and not leftovers from a longer previous one.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Bytes are compared only when lengths are equal; for example, a 480-byte
                    ' candidate against a 500-byte dataset schema is skipped at once.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0

                        ' Reads one byte from each stream per step and stops at the first
                        ' differing pair or at the end of s1. For two 500-byte writes that agree
                        ' throughout, s1.Position ends at 500.
                        Do While ((s1.Position <> s1.Length) _
                                    AndAlso (s1.ReadByte = s2.ReadByte))


                        Loop
                        ' Reaching the end of s1 is taken as a match, so the method returns the
                        ' type without adding a second copy. The Finally block still closes both
                        ' streams on this early return.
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
        ' Reached when the namespace was absent from the set or no candidate compared equal; the
        ' dataset schema is then added before the type is returned.
        xs.Add(dsSchema)
        Return type
    End Function

    ''' <summary>
    ''' Signature shared by the four typed row events. The argument carries the typed row and the
    ''' DataRowAction reported by the base event.
    ''' </summary>
    Public Delegate Sub TblOficinaAuditoriaRowChangeEventHandler(ByVal sender As Object, ByVal e As TblOficinaAuditoriaRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Public Class TblOficinaAuditoriaDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' The sixteen column fields are created by InitClass and re-read by name in InitVars after
        ''' cloning or deserialization. Row properties reach cells through them, so a field that is
        ''' not rebound would refer to another table's column or be Nothing.
        ''' </summary>
        Private columnidOficinaAuditoria As Global.System.Data.DataColumn

        Private columnidArea As Global.System.Data.DataColumn

        Private columnidOficina As Global.System.Data.DataColumn

        Private columnidPlanAuditoria As Global.System.Data.DataColumn

        Private columntipoAuditoria As Global.System.Data.DataColumn

        Private columnidProteccionEmpresaAuditoria As Global.System.Data.DataColumn

        Private columnproteccionExistenteAuditoria As Global.System.Data.DataColumn

        Private columnriesgoResidualAuditoria As Global.System.Data.DataColumn

        Private columnseleccionImprimir As Global.System.Data.DataColumn

        Private columnseleccionTodo As Global.System.Data.DataColumn

        Private columnopcionAuditoria As Global.System.Data.DataColumn

        Private columnidEmpresa As Global.System.Data.DataColumn

        Private columnnombreArea As Global.System.Data.DataColumn

        Private columnnombreOficina As Global.System.Data.DataColumn

        Private columnrespondida As Global.System.Data.DataColumn

        Private columncreadaPorUsuario As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            ' TableName is set before InitClass. This is the name that the dataset's InitVars and
            ' the XML paths use to find the table.
            MyBase.New()
            Me.TableName = "TblOficinaAuditoria"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            ' Case sensitivity, locale and namespace are copied only where the source table
            ' overrides its dataset's value. Otherwise the typed table keeps inheriting them from
            ' whichever dataset it joins.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their string form, so two distinct CultureInfo objects with
            ' the same culture name count as equal and nothing is copied.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The base restores columns and rows from info; InitVars then binds the column fields
            ' to those restored columns by name.
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idOficinaAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidOficinaAuditoria
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidArea
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idOficinaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidOficina
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idPlanAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidPlanAuditoria
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property tipoAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntipoAuditoria
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idProteccionEmpresaAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidProteccionEmpresaAuditoria
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property proteccionExistenteAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnproteccionExistenteAuditoria
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property riesgoResidualAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnriesgoResidualAuditoria
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property seleccionImprimirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseleccionImprimir
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property seleccionTodoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseleccionTodo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property opcionAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnopcionAuditoria
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEmpresa
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property nombreAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreArea
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property nombreOficinaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreOficina
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property respondidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrespondida
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property creadaPorUsuarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncreadaPorUsuario
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                ' Counts every entry in Rows, including rows marked Deleted, which stay in the
                ' collection until AcceptChanges.
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Default Public ReadOnly Property Item(ByVal index As Integer) As TblOficinaAuditoriaRow
            Get
                ' Rows(index) throws for an index outside 0 to Count minus 1. The cast holds for
                ' rows this table builds, because NewRowFromBuilder makes each of them a
                ' TblOficinaAuditoriaRow.
                Return CType(Me.Rows(index), TblOficinaAuditoriaRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed counterparts of the base row events, raised by the On-overrides below after the
        ''' base event has fired.
        ''' </summary>
        Public Event TblOficinaAuditoriaRowChanging As TblOficinaAuditoriaRowChangeEventHandler

        Public Event TblOficinaAuditoriaRowChanged As TblOficinaAuditoriaRowChangeEventHandler

        Public Event TblOficinaAuditoriaRowDeleting As TblOficinaAuditoriaRowChangeEventHandler

        Public Event TblOficinaAuditoriaRowDeleted As TblOficinaAuditoriaRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddTblOficinaAuditoriaRow(ByVal row As TblOficinaAuditoriaRow)
            ' Takes a row made by NewTblOficinaAuditoriaRow; Rows.Add throws if the row already
            ' belongs to a table.
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddTblOficinaAuditoriaRow(ByVal idOficinaAuditoria As Integer, ByVal idArea As Integer, ByVal idOficina As Integer, ByVal idPlanAuditoria As Integer, ByVal tipoAuditoria As Integer, ByVal idProteccionEmpresaAuditoria As Integer, ByVal proteccionExistenteAuditoria As Decimal, ByVal riesgoResidualAuditoria As Decimal, ByVal seleccionImprimir As Boolean, ByVal seleccionTodo As Boolean, ByVal opcionAuditoria As Integer, ByVal idEmpresa As Integer, ByVal nombreArea As String, ByVal nombreOficina As String, ByVal respondida As Boolean, ByVal creadaPorUsuario As Boolean) As TblOficinaAuditoriaRow
            ' NewRow returns a detached typed row holding the column defaults: empty strings in
            ' the two name columns and DBNull in the rest.
            Dim rowTblOficinaAuditoriaRow As TblOficinaAuditoriaRow = CType(Me.NewRow, TblOficinaAuditoriaRow)
            ' Values are placed by position, so this array's order must match the column order in
            ' InitClass. For example, the seventh value, proteccionExistenteAuditoria, lands in
            ' the seventh column, which is Decimal. Reordering columns in InitClass without
            ' updating this line would shift every value.
            Dim columnValuesArray() As Object = New Object() {idOficinaAuditoria, idArea, idOficina, idPlanAuditoria, tipoAuditoria, idProteccionEmpresaAuditoria, proteccionExistenteAuditoria, riesgoResidualAuditoria, seleccionImprimir, seleccionTodo, opcionAuditoria, idEmpresa, nombreArea, nombreOficina, respondida, creadaPorUsuario}
            rowTblOficinaAuditoriaRow.ItemArray = columnValuesArray
            ' Adding raises RowChanging and RowChanged with action Add, which reach the typed
            ' events through the overrides below.
            Me.Rows.Add(rowTblOficinaAuditoriaRow)
            Return rowTblOficinaAuditoriaRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            ' Lets For Each run over the table directly. Items come back as Object and need a cast
            ' to TblOficinaAuditoriaRow.
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblOficinaAuditoriaDataTable = CType(MyBase.Clone, TblOficinaAuditoriaDataTable)
            ' Rebinds the clone's column fields to its own columns; without this they would still
            ' name this table's columns.
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' The base calls this when it needs a new instance of the same type, so cloned and
            ' copied tables stay typed.
            Return New TblOficinaAuditoriaDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            ' Each lookup is by name and returns Nothing for a column absent from the current
            ' schema, for example when a merged schema lacked it. The matching row property then
            ' fails when used.
            Me.columnidOficinaAuditoria = MyBase.Columns("idOficinaAuditoria")
            Me.columnidArea = MyBase.Columns("idArea")
            Me.columnidOficina = MyBase.Columns("idOficina")
            Me.columnidPlanAuditoria = MyBase.Columns("idPlanAuditoria")
            Me.columntipoAuditoria = MyBase.Columns("tipoAuditoria")
            Me.columnidProteccionEmpresaAuditoria = MyBase.Columns("idProteccionEmpresaAuditoria")
            Me.columnproteccionExistenteAuditoria = MyBase.Columns("proteccionExistenteAuditoria")
            Me.columnriesgoResidualAuditoria = MyBase.Columns("riesgoResidualAuditoria")
            Me.columnseleccionImprimir = MyBase.Columns("seleccionImprimir")
            Me.columnseleccionTodo = MyBase.Columns("seleccionTodo")
            Me.columnopcionAuditoria = MyBase.Columns("opcionAuditoria")
            Me.columnidEmpresa = MyBase.Columns("idEmpresa")
            Me.columnnombreArea = MyBase.Columns("nombreArea")
            Me.columnnombreOficina = MyBase.Columns("nombreOficina")
            Me.columnrespondida = MyBase.Columns("respondida")
            Me.columncreadaPorUsuario = MyBase.Columns("creadaPorUsuario")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            ' Each column uses MappingType.Element, so in XML its value is written as a child
            ' element named after the column. AllowDBNull keeps its default of True, so any cell
            ' can hold DBNull.
            Me.columnidOficinaAuditoria = New Global.System.Data.DataColumn("idOficinaAuditoria", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidOficinaAuditoria)
            Me.columnidArea = New Global.System.Data.DataColumn("idArea", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidArea)
            Me.columnidOficina = New Global.System.Data.DataColumn("idOficina", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidOficina)
            Me.columnidPlanAuditoria = New Global.System.Data.DataColumn("idPlanAuditoria", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidPlanAuditoria)
            Me.columntipoAuditoria = New Global.System.Data.DataColumn("tipoAuditoria", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntipoAuditoria)
            Me.columnidProteccionEmpresaAuditoria = New Global.System.Data.DataColumn("idProteccionEmpresaAuditoria", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidProteccionEmpresaAuditoria)
            Me.columnproteccionExistenteAuditoria = New Global.System.Data.DataColumn("proteccionExistenteAuditoria", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnproteccionExistenteAuditoria)
            Me.columnriesgoResidualAuditoria = New Global.System.Data.DataColumn("riesgoResidualAuditoria", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnriesgoResidualAuditoria)
            Me.columnseleccionImprimir = New Global.System.Data.DataColumn("seleccionImprimir", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseleccionImprimir)
            Me.columnseleccionTodo = New Global.System.Data.DataColumn("seleccionTodo", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseleccionTodo)
            Me.columnopcionAuditoria = New Global.System.Data.DataColumn("opcionAuditoria", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnopcionAuditoria)
            Me.columnidEmpresa = New Global.System.Data.DataColumn("idEmpresa", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEmpresa)
            Me.columnnombreArea = New Global.System.Data.DataColumn("nombreArea", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreArea)
            Me.columnnombreOficina = New Global.System.Data.DataColumn("nombreOficina", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreOficina)
            Me.columnrespondida = New Global.System.Data.DataColumn("respondida", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrespondida)
            Me.columncreadaPorUsuario = New Global.System.Data.DataColumn("creadaPorUsuario", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncreadaPorUsuario)
            ' Only the two String columns get a default. New rows therefore start with an empty
            ' string there, while the other fourteen columns start as DBNull and their getters
            ' throw until a value is set.
            Me.columnnombreArea.DefaultValue = CType("", String)
            Me.columnnombreOficina.DefaultValue = CType("", String)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewTblOficinaAuditoriaRow() As TblOficinaAuditoriaRow
            ' Same as NewRow, plus the cast. The row stays detached until it is passed to
            ' AddTblOficinaAuditoriaRow or Rows.Add.
            Return CType(Me.NewRow, TblOficinaAuditoriaRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' The base calls this to build each row, which is what lets the typed row casts
            ' elsewhere in the table succeed.
            Return New TblOficinaAuditoriaRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Reports the typed row class to the base DataTable.
            Return GetType(TblOficinaAuditoriaRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base event fires first; the typed event is raised only when a handler exists.
            ' TblOficinaAuditoriaRowChangedEvent is the hidden backing field that VB creates for
            ' the event.
            MyBase.OnRowChanged(e)
            If (Not (Me.TblOficinaAuditoriaRowChangedEvent) Is Nothing) Then
                RaiseEvent TblOficinaAuditoriaRowChanged(Me, New TblOficinaAuditoriaRowChangeEvent(CType(e.Row, TblOficinaAuditoriaRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Raised before the change is applied. An exception thrown by a handler propagates out
            ' of the Add or edit call that caused it.
            MyBase.OnRowChanging(e)
            If (Not (Me.TblOficinaAuditoriaRowChangingEvent) Is Nothing) Then
                RaiseEvent TblOficinaAuditoriaRowChanging(Me, New TblOficinaAuditoriaRowChangeEvent(CType(e.Row, TblOficinaAuditoriaRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Raised after the row has been marked Deleted. Reading its current values in a
            ' handler then throws, because a deleted row has no current version.
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblOficinaAuditoriaRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblOficinaAuditoriaRowDeleted(Me, New TblOficinaAuditoriaRowChangeEvent(CType(e.Row, TblOficinaAuditoriaRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Raised before deletion, while the row's values can still be read.
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblOficinaAuditoriaRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblOficinaAuditoriaRowDeleting(Me, New TblOficinaAuditoriaRowChangeEvent(CType(e.Row, TblOficinaAuditoriaRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveTblOficinaAuditoriaRow(ByVal row As TblOficinaAuditoriaRow)
            ' Rows.Remove drops the row from the table instead of marking it Deleted, so no
            ' pending deletion remains for a later update. row.Delete is the call that keeps one.
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            ' Describes the table when it is serialized on its own. The schema is a sequence of
            ' XML Schema content, any number of times, followed by one diffgram element, plus
            ' fixed attributes naming the dataset namespace and the typed table class.
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsOficinaAuditoria = New DsOficinaAuditoria()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is how the schema object model represents an unbounded maxOccurs.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' any2 sets no MaxOccurs, so it keeps the default of one; with MinOccurs 1, the
            ' diffgram element appears exactly once.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TblOficinaAuditoriaDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' From here the steps match GetTypedDataSetSchema. The dataset schema is compared byte
            ' by byte with the set's schemas for its target namespace and added only when no equal
            ' one is found.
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

                            ' When each byte of, for example, a 300-byte write matches its
                            ' candidate, s1.Position ends at 300, and the check below returns
                            ' early without adding the schema.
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

        Private Sub TblOficinaAuditoriaDataTable_TblOficinaAuditoriaRowChanging(ByVal sender As Object, ByVal e As TblOficinaAuditoriaRowChangeEvent) Handles Me.TblOficinaAuditoriaRowChanging

        End Sub

        Private Sub TblOficinaAuditoriaDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idOficinaAuditoriaColumn.ColumnName) Then
            End If
        End Sub

    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class TblOficinaAuditoriaRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The row's typed table, captured when the row is built. Each property reads its column
        ''' field through it.
        ''' </summary>
        Private tableTblOficinaAuditoria As TblOficinaAuditoriaDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The row builder has already attached the row to its table, so this cast holds for
            ' rows created by NewRowFromBuilder.
            Me.tableTblOficinaAuditoria = CType(Me.Table, TblOficinaAuditoriaDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idOficinaAuditoria() As Integer
            Get
                ' A DBNull cell makes the cast throw InvalidCastException, which is rethrown as
                ' StrongTypingException with a message naming the column and the table. Calling
                ' IsidOficinaAuditoriaNull first avoids this. The same pattern repeats in each
                ' property below.
                Try
                    Return CType(Me(Me.tableTblOficinaAuditoria.idOficinaAuditoriaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idOficinaAuditoria' de la tabla 'TblOficinaAuditoria' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                ' Writing through the indexer raises ColumnChanging and, for a row already in the
                ' table, RowChanging and RowChanged with action Change. The value must suit the
                ' column's Integer type.
                Me(Me.tableTblOficinaAuditoria.idOficinaAuditoriaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idArea() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblOficinaAuditoria.idAreaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idArea' de la tabla 'TblOficinaAuditoria' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblOficinaAuditoria.idAreaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idOficina() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblOficinaAuditoria.idOficinaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idOficina' de la tabla 'TblOficinaAuditoria' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblOficinaAuditoria.idOficinaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idPlanAuditoria() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblOficinaAuditoria.idPlanAuditoriaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idPlanAuditoria' de la tabla 'TblOficinaAuditoria' es" & _
                            " DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblOficinaAuditoria.idPlanAuditoriaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property tipoAuditoria() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblOficinaAuditoria.tipoAuditoriaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'tipoAuditoria' de la tabla 'TblOficinaAuditoria' es DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblOficinaAuditoria.tipoAuditoriaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idProteccionEmpresaAuditoria() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblOficinaAuditoria.idProteccionEmpresaAuditoriaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idProteccionEmpresaAuditoria' de la tabla 'TblOficinaAu" & _
                            "ditoria' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblOficinaAuditoria.idProteccionEmpresaAuditoriaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property proteccionExistenteAuditoria() As Decimal
            Get
                Try
                    ' Decimal columns follow the same rule: a DBNull cell, the state of every new
                    ' row here, throws until a value is assigned.
                    Return CType(Me(Me.tableTblOficinaAuditoria.proteccionExistenteAuditoriaColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'proteccionExistenteAuditoria' de la tabla 'TblOficinaAud" & _
                            "itoria' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTblOficinaAuditoria.proteccionExistenteAuditoriaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property riesgoResidualAuditoria() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTblOficinaAuditoria.riesgoResidualAuditoriaColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'riesgoResidualAuditoria' de la tabla 'TblOficinaAuditoria" & _
                            "' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTblOficinaAuditoria.riesgoResidualAuditoriaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property seleccionImprimir() As Boolean
            Get
                Try
                    ' The Boolean getters also throw on DBNull rather than returning False, so a
                    ' new row must have its four flags set, or checked with the Is...Null
                    ' functions, before being read.
                    Return CType(Me(Me.tableTblOficinaAuditoria.seleccionImprimirColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'seleccionImprimir' de la tabla 'TblOficinaAuditoria' es " & _
                            "DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTblOficinaAuditoria.seleccionImprimirColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property seleccionTodo() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTblOficinaAuditoria.seleccionTodoColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'seleccionTodo' de la tabla 'TblOficinaAuditoria' es DBN" & _
                            "ull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTblOficinaAuditoria.seleccionTodoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property opcionAuditoria() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblOficinaAuditoria.opcionAuditoriaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'opcionAuditoria' de la tabla 'TblOficinaAuditoria' es DB" & _
                            "Null.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblOficinaAuditoria.opcionAuditoriaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idEmpresa() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblOficinaAuditoria.idEmpresaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEmpresa' de la tabla 'TblOficinaAuditoria' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblOficinaAuditoria.idEmpresaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property nombreArea() As String
            Get
                Try
                    ' For the two name columns the exception only arises after SetnombreAreaNull
                    ' or SetnombreOficinaNull, or when loaded data holds DBNull, because new rows
                    ' start with the empty string.
                    Return CType(Me(Me.tableTblOficinaAuditoria.nombreAreaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreArea' de la tabla 'TblOficinaAuditoria' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblOficinaAuditoria.nombreAreaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property nombreOficina() As String
            Get
                Try
                    Return CType(Me(Me.tableTblOficinaAuditoria.nombreOficinaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreOficina' de la tabla 'TblOficinaAuditoria' es DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblOficinaAuditoria.nombreOficinaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property respondida() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTblOficinaAuditoria.respondidaColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'respondida' de la tabla 'TblOficinaAuditoria' es DBNull" & _
                            ".", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTblOficinaAuditoria.respondidaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property creadaPorUsuario() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTblOficinaAuditoria.creadaPorUsuarioColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'creadaPorUsuario' de la tabla 'TblOficinaAuditoria' es D" & _
                            "BNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTblOficinaAuditoria.creadaPorUsuarioColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidOficinaAuditoriaNull() As Boolean
            ' Each Is...Null function checks a cell before its property is read. Each paired
            ' Set...Null function stores DBNull, which the table accepts since every column allows
            ' nulls.
            Return Me.IsNull(Me.tableTblOficinaAuditoria.idOficinaAuditoriaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidOficinaAuditoriaNull()
            ' After this call the matching getter throws StrongTypingException until a value is
            ' assigned again. Convert.DBNull is the same object as DBNull.Value.
            Me(Me.tableTblOficinaAuditoria.idOficinaAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblOficinaAuditoria.idAreaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidAreaNull()
            Me(Me.tableTblOficinaAuditoria.idAreaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidOficinaNull() As Boolean
            Return Me.IsNull(Me.tableTblOficinaAuditoria.idOficinaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidOficinaNull()
            Me(Me.tableTblOficinaAuditoria.idOficinaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidPlanAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblOficinaAuditoria.idPlanAuditoriaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidPlanAuditoriaNull()
            Me(Me.tableTblOficinaAuditoria.idPlanAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IstipoAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblOficinaAuditoria.tipoAuditoriaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SettipoAuditoriaNull()
            Me(Me.tableTblOficinaAuditoria.tipoAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidProteccionEmpresaAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblOficinaAuditoria.idProteccionEmpresaAuditoriaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidProteccionEmpresaAuditoriaNull()
            Me(Me.tableTblOficinaAuditoria.idProteccionEmpresaAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsproteccionExistenteAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblOficinaAuditoria.proteccionExistenteAuditoriaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetproteccionExistenteAuditoriaNull()
            Me(Me.tableTblOficinaAuditoria.proteccionExistenteAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsriesgoResidualAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblOficinaAuditoria.riesgoResidualAuditoriaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetriesgoResidualAuditoriaNull()
            Me(Me.tableTblOficinaAuditoria.riesgoResidualAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsseleccionImprimirNull() As Boolean
            Return Me.IsNull(Me.tableTblOficinaAuditoria.seleccionImprimirColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetseleccionImprimirNull()
            Me(Me.tableTblOficinaAuditoria.seleccionImprimirColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsseleccionTodoNull() As Boolean
            Return Me.IsNull(Me.tableTblOficinaAuditoria.seleccionTodoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetseleccionTodoNull()
            Me(Me.tableTblOficinaAuditoria.seleccionTodoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsopcionAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblOficinaAuditoria.opcionAuditoriaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetopcionAuditoriaNull()
            Me(Me.tableTblOficinaAuditoria.opcionAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidEmpresaNull() As Boolean
            Return Me.IsNull(Me.tableTblOficinaAuditoria.idEmpresaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidEmpresaNull()
            Me(Me.tableTblOficinaAuditoria.idEmpresaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsnombreAreaNull() As Boolean
            ' Returns False for a new row, because the column default is the empty string rather
            ' than DBNull.
            Return Me.IsNull(Me.tableTblOficinaAuditoria.nombreAreaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetnombreAreaNull()
            Me(Me.tableTblOficinaAuditoria.nombreAreaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsnombreOficinaNull() As Boolean
            Return Me.IsNull(Me.tableTblOficinaAuditoria.nombreOficinaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetnombreOficinaNull()
            Me(Me.tableTblOficinaAuditoria.nombreOficinaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsrespondidaNull() As Boolean
            Return Me.IsNull(Me.tableTblOficinaAuditoria.respondidaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetrespondidaNull()
            Me(Me.tableTblOficinaAuditoria.respondidaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscreadaPorUsuarioNull() As Boolean
            Return Me.IsNull(Me.tableTblOficinaAuditoria.creadaPorUsuarioColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcreadaPorUsuarioNull()
            Me(Me.tableTblOficinaAuditoria.creadaPorUsuarioColumn) = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class TblOficinaAuditoriaRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Row and action are captured when the event is raised. The row is the live object in the
        ''' table, so a handler that keeps it sees later changes as well.
        ''' </summary>
        Private eventRow As TblOficinaAuditoriaRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As TblOficinaAuditoriaRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            ' The action reflects the base event, for example Add, Change or Delete, so one
            ' handler can tell these cases apart.
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As TblOficinaAuditoriaRow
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
