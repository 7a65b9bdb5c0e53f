' Holds one table of seven columns (six typed scalars plus a comment string) in memory, with typed
' access to each row value and typed row events. The outer DataSet builds its fixed schema at
' construction, rebuilds it when deserialized from binary or XML, and publishes it to XML schema
' sets. The nested table keeps a field for each column, and row accessors read those fields.
' Whenever the set's tables are rebuilt, replaced or removed, the InitVars calls re-point the
' cached table and column fields at the live objects. Code that reaches a column through a stale
' field would otherwise work on an object no longer in the set.
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.ToolboxItem(True), _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 Global.System.Xml.Serialization.XmlRootAttribute("DsFactorImpactadoEstudioAmenaza"), _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")> _
Public Class DsFactorImpactadoEstudioAmenaza
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the typed table inside MyBase.Tables; InitVars re-reads it by name, so
    ''' it is Nothing when no table of that name exists.
    ''' </summary>
    Private tableTblFactorImpactadoEstudioAmenaza As TblFactorImpactadoEstudioAmenazaDataTable

    ''' <summary>
    ''' Kept here rather than in the base class, which is why Clone copies it across by hand.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        ' BeginInit/EndInit bracket InitClass so the table and its columns are added as one
        ' initialization step.
        Me.BeginInit()
        Me.InitClass()
        ' One handler serves both collections; SchemaChanged re-runs InitVars when a table or
        ' relation is removed, keeping the cached table field from pointing at a detached table.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        ' The False argument tells the base not to build the schema itself; each branch below
        ' supplies it instead.
        MyBase.New(info, context, False)
        If (Me.IsBinarySerialized(info, context) = True) Then
            ' Binary payloads have already rebuilt tables and columns in the base constructor, so
            ' only the set-level field is re-bound here; False skips the table-level InitVars.
            Me.InitVars(False)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The schema travels as an XSD string under the "XmlSchema" key and is read before any row
        ' data.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' The schema is parsed into a plain DataSet first, so that the known table can be
            ' re-created as the typed class before rows arrive.
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("TblFactorImpactadoEstudioAmenaza")) Is Nothing) Then
                ' The typed table made from the parsed one copies only table-level settings and
                ' has no columns yet; Merge below adds the columns with MissingSchemaAction.Add,
                ' and InitVars then binds the column fields.
                MyBase.Tables.Add(New TblFactorImpactadoEstudioAmenazaDataTable(ds.Tables("TblFactorImpactadoEstudioAmenaza")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge runs after the settings are copied so the merged schema lands in a set whose
            ' name, namespace, locale and case rules already match the source.
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            ' Must follow Merge: before it the typed table has no columns and the column fields
            ' would all be Nothing.
            Me.InitVars()
        Else
            ' With the schema excluded, the XSD is applied directly to this instance, with no
            ' intermediate set.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is loaded only after one of the branches above has put the schema in place.
        Me.GetSerializationData(info, context)
        ' Handlers are attached last, so tables added during deserialization do not trigger
        ' InitVars mid-build.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property TblFactorImpactadoEstudioAmenaza() As TblFactorImpactadoEstudioAmenazaDataTable
        Get
            ' Nothing only if the table was removed from Tables or the loaded schema lacked it.
            Return Me.tableTblFactorImpactadoEstudioAmenaza
        End Get
    End Property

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

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            ' Shadowed only to hide the collection from designer serialization; it returns the
            ' same base collection.
            Return MyBase.Tables
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        ' The base Clone copies the schema into a new instance of this type, but the cached fields
        ' are not set on it, so InitVars re-binds them to the clone's own table and columns.
        Dim cln As DsFactorImpactadoEstudioAmenaza = CType(MyBase.Clone, DsFactorImpactadoEstudioAmenaza)
        cln.InitVars()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        ' False keeps the designer from writing out the table collection, since InitClass always
        ' recreates it.
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        ' Reads one XML stream that carries both the schema and the data, as in the IncludeSchema
        ' mode.
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset clears the table InitClass created, so the one read from XML is not added
            ' beside a duplicate of the same name.
            Me.Reset()
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' The whole XML document, schema and rows, is first read into a plain DataSet, then
            ' merged in as in the deserialization constructor.
            ds.ReadXml(reader)
            If (Not (ds.Tables("TblFactorImpactadoEstudioAmenaza")) Is Nothing) Then
                MyBase.Tables.Add(New TblFactorImpactadoEstudioAmenazaDataTable(ds.Tables("TblFactorImpactadoEstudioAmenaza")))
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
            ' Without an inline schema the XML is read against the schema this instance already
            ' has, and InitVars re-binds in case reading replaced objects.
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        ' The schema is round-tripped through a memory stream to turn this set's schema into an
        ' XmlSchema object.
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinding is required; the writer leaves the position at the end, and reading from there
        ' would find no content.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' Lookup is by table name; a table of that name that is not of the typed class would make
        ' this cast throw.
        Me.tableTblFactorImpactadoEstudioAmenaza = CType(MyBase.Tables("TblFactorImpactadoEstudioAmenaza"), TblFactorImpactadoEstudioAmenazaDataTable)
        If (initTable = True) Then
            ' Guards the case where the table was removed, when there are no columns to bind.
            If (Not (Me.tableTblFactorImpactadoEstudioAmenaza) Is Nothing) Then
                Me.tableTblFactorImpactadoEstudioAmenaza.InitVars()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        ' These set-level values are what the XML schema and serialized output carry for this set.
        Me.DataSetName = "DsFactorImpactadoEstudioAmenaza"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsFactorImpactadoEstudioAmenaza.xsd"
        ' Checked constraints on; InitClass declares no keys or relations, so only rules from a
        ' merged or loaded schema can apply.
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' The field and the Tables entry refer to the same object, the invariant InitVars later
        ' restores.
        Me.tableTblFactorImpactadoEstudioAmenaza = New TblFactorImpactadoEstudioAmenazaDataTable()
        MyBase.Tables.Add(Me.tableTblFactorImpactadoEstudioAmenaza)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeTblFactorImpactadoEstudioAmenaza() As Boolean
        ' Keeps the designer from persisting the table property, which InitClass always supplies.
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        ' Only removals matter: a remove can leave the cached field pointing at a table no longer
        ' in the set, while an add is handled by the code that adds.
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A throwaway instance supplies the namespace and the full schema.
        Dim ds As DsFactorImpactadoEstudioAmenaza = New DsFactorImpactadoEstudioAmenaza()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' If xs already holds schemas for the same target namespace, each is written out and
        ' compared with this set's schema so an equal one is reused instead of added again.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' s1 is written once; s2 is cleared with SetLength(0) and refilled for each
                ' candidate schema.
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Schemas whose serialized lengths differ are skipped without a byte
                    ' comparison.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0

                        ' Reads both streams in step and stops at the end of s1 or at the first
                        ' pair of bytes that differ.
                        Do While ((s1.Position <> s1.Length) _
                                    AndAlso (s1.ReadByte = s2.ReadByte))


                        Loop
                        ' Reaching the end of s1 counts as a match; the type is returned and xs is
                        ' left unchanged.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If

                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    ' The Finally closes both streams on every path, including the early Return
                    ' inside the loop.
                    s1.Close()
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close()
                End If
            End Try
        End If
        ' Reached when no stored schema compared equal, or none existed for the namespace.
        xs.Add(dsSchema)
        Return type
    End Function

    ''' <summary>
    ''' Signature shared by the four typed row events, whose argument carries the typed row and the
    ''' action.
    ''' </summary>
    Public Delegate Sub TblFactorImpactadoEstudioAmenazaRowChangeEventHandler(ByVal sender As Object, ByVal e As TblFactorImpactadoEstudioAmenazaRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Public Class TblFactorImpactadoEstudioAmenazaDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' One field per column, set by InitClass on normal construction and by InitVars whenever
        ''' the columns may have been replaced.
        ''' </summary>
        Private columnidFactorImpactadoEstudioAmenaza As Global.System.Data.DataColumn

        Private columnidEstudioAmenaza As Global.System.Data.DataColumn

        Private columnidFactorI As Global.System.Data.DataColumn

        Private columnidImpactoEmpresa As Global.System.Data.DataColumn

        Private columncomentario As Global.System.Data.DataColumn

        Private columnseleccionado As Global.System.Data.DataColumn

        Private columnidMonitoreo As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            ' The name set here is the key that the set's InitVars and the XML paths use to find
            ' this table.
            Me.TableName = "TblFactorImpactadoEstudioAmenaza"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            ' Copy constructor for the deserialization and XML-read paths; it needs a source table
            ' that belongs to a DataSet, since it reads table.DataSet.
            Me.TableName = table.TableName
            ' Case sensitivity is copied only when it differs from the set's, so a table that
            ' inherited the set's value keeps inheriting.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their text form; for example, a table culture of es-CO in a
            ' set of en-US differs and is copied.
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
            ' The base restores columns and rows from the payload; InitVars then binds the column
            ' fields by name.
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idFactorImpactadoEstudioAmenazaColumn() As Global.System.Data.DataColumn
            Get
                ' Returned as-is; it can be Nothing if no column of this name exists when InitVars
                ' runs.
                Return Me.columnidFactorImpactadoEstudioAmenaza
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idEstudioAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioAmenaza
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idFactorIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidFactorI
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idImpactoEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidImpactoEmpresa
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property comentarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncomentario
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property seleccionadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseleccionado
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idMonitoreoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidMonitoreo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                ' Counts every row in the collection, including rows marked Deleted that are not
                ' yet accepted.
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblFactorImpactadoEstudioAmenazaRow
            Get
                ' Index runs from 0 to Count-1; the cast holds because NewRowFromBuilder makes
                ' every row of this table a typed row.
                Return CType(Me.Rows(index), TblFactorImpactadoEstudioAmenazaRow)
            End Get
        End Property

        ''' <summary>
        ''' Raised from the OnRow overrides below, after the matching base event has run.
        ''' </summary>
        Public Event TblFactorImpactadoEstudioAmenazaRowChanging As TblFactorImpactadoEstudioAmenazaRowChangeEventHandler

        Public Event TblFactorImpactadoEstudioAmenazaRowChanged As TblFactorImpactadoEstudioAmenazaRowChangeEventHandler

        Public Event TblFactorImpactadoEstudioAmenazaRowDeleting As TblFactorImpactadoEstudioAmenazaRowChangeEventHandler

        Public Event TblFactorImpactadoEstudioAmenazaRowDeleted As TblFactorImpactadoEstudioAmenazaRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddTblFactorImpactadoEstudioAmenazaRow(ByVal row As TblFactorImpactadoEstudioAmenazaRow)
            ' The row must come from NewTblFactorImpactadoEstudioAmenazaRow of this table;
            ' Rows.Add rejects a row that belongs to another table.
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddTblFactorImpactadoEstudioAmenazaRow(ByVal idFactorImpactadoEstudioAmenaza As Integer, ByVal idEstudioAmenaza As Integer, ByVal idFactorI As Integer, ByVal idImpactoEmpresa As Integer, ByVal comentario As String, ByVal seleccionado As Boolean, ByVal idMonitoreo As Integer) As TblFactorImpactadoEstudioAmenazaRow
            Dim rowTblFactorImpactadoEstudioAmenazaRow As TblFactorImpactadoEstudioAmenazaRow = CType(Me.NewRow, TblFactorImpactadoEstudioAmenazaRow)
            ' Array order must follow the column order in InitClass; for example, (1, 10, 3, 2,
            ' "x", True, 5) gives idFactorI = 3, seleccionado = True and idMonitoreo = 5.
            Dim columnValuesArray() As Object = New Object() {idFactorImpactadoEstudioAmenaza, idEstudioAmenaza, idFactorI, idImpactoEmpresa, comentario, seleccionado, idMonitoreo}
            ' Assigning ItemArray converts each value to its column type before the row is
            ' attached.
            rowTblFactorImpactadoEstudioAmenazaRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblFactorImpactadoEstudioAmenazaRow)
            Return rowTblFactorImpactadoEstudioAmenazaRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            ' Enumerates rows as plain objects, so For Each callers cast each one to
            ' TblFactorImpactadoEstudioAmenazaRow.
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone builds the copy through CreateInstance, so the cast succeeds;
            ' InitVars then binds the copy's column fields, which are not set on a clone.
            Dim cln As TblFactorImpactadoEstudioAmenazaDataTable = CType(MyBase.Clone, TblFactorImpactadoEstudioAmenazaDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Returning this type, not a plain DataTable, is what lets Clone and the base copy
            ' paths keep the typed class.
            Return New TblFactorImpactadoEstudioAmenazaDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            ' Each lookup is by exact column name; a missing column leaves its field Nothing, and
            ' the row accessors for it then fail.
            Me.columnidFactorImpactadoEstudioAmenaza = MyBase.Columns("idFactorImpactadoEstudioAmenaza")
            Me.columnidEstudioAmenaza = MyBase.Columns("idEstudioAmenaza")
            Me.columnidFactorI = MyBase.Columns("idFactorI")
            Me.columnidImpactoEmpresa = MyBase.Columns("idImpactoEmpresa")
            Me.columncomentario = MyBase.Columns("comentario")
            Me.columnseleccionado = MyBase.Columns("seleccionado")
            Me.columnidMonitoreo = MyBase.Columns("idMonitoreo")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            ' No default values, keys or null rules are set, so every column starts as DBNull and
            ' accepts DBNull; Element mapping writes each as a child element in XML.
            Me.columnidFactorImpactadoEstudioAmenaza = New Global.System.Data.DataColumn("idFactorImpactadoEstudioAmenaza", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidFactorImpactadoEstudioAmenaza)
            Me.columnidEstudioAmenaza = New Global.System.Data.DataColumn("idEstudioAmenaza", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioAmenaza)
            Me.columnidFactorI = New Global.System.Data.DataColumn("idFactorI", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidFactorI)
            Me.columnidImpactoEmpresa = New Global.System.Data.DataColumn("idImpactoEmpresa", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidImpactoEmpresa)
            Me.columncomentario = New Global.System.Data.DataColumn("comentario", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncomentario)
            Me.columnseleccionado = New Global.System.Data.DataColumn("seleccionado", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseleccionado)
            Me.columnidMonitoreo = New Global.System.Data.DataColumn("idMonitoreo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidMonitoreo)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewTblFactorImpactadoEstudioAmenazaRow() As TblFactorImpactadoEstudioAmenazaRow
            ' The row is created detached; it joins the table only through
            ' AddTblFactorImpactadoEstudioAmenazaRow or Rows.Add.
            Return CType(Me.NewRow, TblFactorImpactadoEstudioAmenazaRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' The base row factory calls this, so every row of this table, however created, is a
            ' TblFactorImpactadoEstudioAmenazaRow.
            Return New TblFactorImpactadoEstudioAmenazaRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Tells the base which row type to use when it creates row arrays.
            Return GetType(TblFactorImpactadoEstudioAmenazaRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base handler runs first, so plain RowChanged subscribers see the change before
            ' typed subscribers.
            MyBase.OnRowChanged(e)
            ' The check skips building the event argument when nobody has subscribed.
            If (Not (Me.TblFactorImpactadoEstudioAmenazaRowChangedEvent) Is Nothing) Then
                RaiseEvent TblFactorImpactadoEstudioAmenazaRowChanged(Me, New TblFactorImpactadoEstudioAmenazaRowChangeEvent(CType(e.Row, TblFactorImpactadoEstudioAmenazaRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Runs before the change is committed; an exception thrown by a subscriber here stops
            ' the change.
            MyBase.OnRowChanging(e)
            If (Not (Me.TblFactorImpactadoEstudioAmenazaRowChangingEvent) Is Nothing) Then
                RaiseEvent TblFactorImpactadoEstudioAmenazaRowChanging(Me, New TblFactorImpactadoEstudioAmenazaRowChangeEvent(CType(e.Row, TblFactorImpactadoEstudioAmenazaRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' By the time this runs the row is in Deleted state, so its current column values can
            ' no longer be read through the typed properties.
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblFactorImpactadoEstudioAmenazaRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblFactorImpactadoEstudioAmenazaRowDeleted(Me, New TblFactorImpactadoEstudioAmenazaRowChangeEvent(CType(e.Row, TblFactorImpactadoEstudioAmenazaRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblFactorImpactadoEstudioAmenazaRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblFactorImpactadoEstudioAmenazaRowDeleting(Me, New TblFactorImpactadoEstudioAmenazaRowChangeEvent(CType(e.Row, TblFactorImpactadoEstudioAmenazaRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveTblFactorImpactadoEstudioAmenazaRow(ByVal row As TblFactorImpactadoEstudioAmenazaRow)
            ' Takes the row out of the collection entirely, unlike row.Delete, which only marks it
            ' Deleted and keeps it for change tracking.
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsFactorImpactadoEstudioAmenaza = New DsFactorImpactadoEstudioAmenaza()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' Lax processing validates these wildcard elements only when a schema for them is
            ' available.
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
            ' Fixed attributes record the set's namespace and the typed table's class name for
            ' readers of the schema.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TblFactorImpactadoEstudioAmenazaDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' The same reuse check as in GetTypedDataSetSchema: the whole set's schema is added to
            ' xs unless an equal one for its namespace is already there.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' s1 holds this set's schema; each stored schema in turn is written into the
                    ' cleared s2 for comparison.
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
                            ' Reaching the end of s1 after the byte loop counts as equal, so the
                            ' stored schema is reused.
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
            ' Reached when nothing compared equal; the full set schema is added so the table type
            ' can resolve against it.
            xs.Add(dsSchema)
            Return type
        End Function

        Private Sub TblFactorImpactadoEstudioAmenazaDataTable_TblFactorImpactadoEstudioAmenazaRowChanging(ByVal sender As System.Object, ByVal e As TblFactorImpactadoEstudioAmenazaRowChangeEvent) Handles Me.TblFactorImpactadoEstudioAmenazaRowChanging

        End Sub

        Private Sub TblFactorImpactadoEstudioAmenazaDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idFactorImpactadoEstudioAmenazaColumn.ColumnName) Then
            End If
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class TblFactorImpactadoEstudioAmenazaRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The owning typed table, cached at construction so each accessor reaches its column
        ''' without casting Table again.
        ''' </summary>
        Private tableTblFactorImpactadoEstudioAmenaza As TblFactorImpactadoEstudioAmenazaDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The cast holds because only this table's NewRowFromBuilder creates this row class.
            Me.tableTblFactorImpactadoEstudioAmenaza = CType(Me.Table, TblFactorImpactadoEstudioAmenazaDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idFactorImpactadoEstudioAmenaza() As Integer
            Get
                Try
                    ' A DBNull value cannot be converted to Integer, so the cast throws
                    ' InvalidCastException; call IsidFactorImpactadoEstudioAmenazaNull first to
                    ' avoid it.
                    Return CType(Me(Me.tableTblFactorImpactadoEstudioAmenaza.idFactorImpactadoEstudioAmenazaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    ' Rethrown as StrongTypingException with the original as the inner exception;
                    ' the message says the column value is DBNull.
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idFactorImpactadoEstudioAmenaza' de la tabla 'TblFactorIm" & _
                            "pactadoEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                ' Assigning a value replaces any DBNull; SetidFactorImpactadoEstudioAmenazaNull is
                ' the way back to DBNull.
                Me(Me.tableTblFactorImpactadoEstudioAmenaza.idFactorImpactadoEstudioAmenazaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idEstudioAmenaza() As Integer
            Get
                Try
                    ' Same rule as every typed getter here: a DBNull cell makes the cast fail, so
                    ' check IsidEstudioAmenazaNull first.
                    Return CType(Me(Me.tableTblFactorImpactadoEstudioAmenaza.idEstudioAmenazaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioAmenaza' de la tabla 'TblFactorImpactadoEstudioAm" & _
                            "enaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblFactorImpactadoEstudioAmenaza.idEstudioAmenazaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idFactorI() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblFactorImpactadoEstudioAmenaza.idFactorIColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idFactorI' de la tabla 'TblFactorImpactadoEstudioAmenaza'" & _
                            " es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                ' Writing through the column object goes through the table's ColumnChanging and
                ' RowChanging events.
                Me(Me.tableTblFactorImpactadoEstudioAmenaza.idFactorIColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idImpactoEmpresa() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblFactorImpactadoEstudioAmenaza.idImpactoEmpresaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idImpactoEmpresa' de la tabla 'TblFactorImpactadoEstudioA" & _
                            "menaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblFactorImpactadoEstudioAmenaza.idImpactoEmpresaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property comentario() As String
            Get
                Try
                    ' Callers should check IscomentarioNull before reading, as the getter does not
                    ' turn a null cell into an empty string.
                    Return CType(Me(Me.tableTblFactorImpactadoEstudioAmenaza.comentarioColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'comentario' de la tabla 'TblFactorImpactadoEstudioAmenaz" & _
                            "a' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblFactorImpactadoEstudioAmenaza.comentarioColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property seleccionado() As Boolean
            Get
                Try
                    ' An unset seleccionado is DBNull, not False, so a DBNull cell is reported
                    ' through StrongTypingException.
                    Return CType(Me(Me.tableTblFactorImpactadoEstudioAmenaza.seleccionadoColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'seleccionado' de la tabla 'TblFactorImpactadoEstudioAmen" & _
                            "aza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTblFactorImpactadoEstudioAmenaza.seleccionadoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idMonitoreo() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblFactorImpactadoEstudioAmenaza.idMonitoreoColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idMonitoreo' de la tabla 'TblFactorImpactadoEstudioAmenaz" & _
                            "a' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblFactorImpactadoEstudioAmenaza.idMonitoreoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidFactorImpactadoEstudioAmenazaNull() As Boolean
            ' True for a new row until this column is assigned, since InitClass declares no
            ' default values.
            Return Me.IsNull(Me.tableTblFactorImpactadoEstudioAmenaza.idFactorImpactadoEstudioAmenazaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidFactorImpactadoEstudioAmenazaNull()
            ' DBNull marks the cell as empty; the matching getter throws until a value is assigned
            ' again.
            Me(Me.tableTblFactorImpactadoEstudioAmenaza.idFactorImpactadoEstudioAmenazaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidEstudioAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblFactorImpactadoEstudioAmenaza.idEstudioAmenazaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidEstudioAmenazaNull()
            Me(Me.tableTblFactorImpactadoEstudioAmenaza.idEstudioAmenazaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidFactorINull() As Boolean
            Return Me.IsNull(Me.tableTblFactorImpactadoEstudioAmenaza.idFactorIColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidFactorINull()
            Me(Me.tableTblFactorImpactadoEstudioAmenaza.idFactorIColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidImpactoEmpresaNull() As Boolean
            Return Me.IsNull(Me.tableTblFactorImpactadoEstudioAmenaza.idImpactoEmpresaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidImpactoEmpresaNull()
            Me(Me.tableTblFactorImpactadoEstudioAmenaza.idImpactoEmpresaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscomentarioNull() As Boolean
            Return Me.IsNull(Me.tableTblFactorImpactadoEstudioAmenaza.comentarioColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcomentarioNull()
            Me(Me.tableTblFactorImpactadoEstudioAmenaza.comentarioColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsseleccionadoNull() As Boolean
            ' Distinguishes an unset seleccionado from one explicitly set to False.
            Return Me.IsNull(Me.tableTblFactorImpactadoEstudioAmenaza.seleccionadoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetseleccionadoNull()
            Me(Me.tableTblFactorImpactadoEstudioAmenaza.seleccionadoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidMonitoreoNull() As Boolean
            Return Me.IsNull(Me.tableTblFactorImpactadoEstudioAmenaza.idMonitoreoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidMonitoreoNull()
            ' Allowed because no column in InitClass forbids DBNull.
            Me(Me.tableTblFactorImpactadoEstudioAmenaza.idMonitoreoColumn) = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class TblFactorImpactadoEstudioAmenazaRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As TblFactorImpactadoEstudioAmenazaRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As TblFactorImpactadoEstudioAmenazaRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            ' Row and action are stored as passed; the row is the table's live row, not a copy.
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As TblFactorImpactadoEstudioAmenazaRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                ' For example, Add for a new row, Change for an edited one, Delete for a deleted
                ' one, as reported by the base event.
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
