'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.ToolboxItem(True), _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 Global.System.Xml.Serialization.XmlRootAttribute("DsFactorImpactado"), _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
Public Class DsFactorImpactado
    Inherits Global.System.Data.DataSet

    Private tableTblFactorImpactado As TblFactorImpactadoDataTable

    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        ' BeginInit and EndInit bracket InitClass, so the set name, namespace, constraint setting
        ' and the typed table are all set up as one initialization step before any change handlers
        ' are attached.
        Me.BeginInit()
        Me.InitClass()
        ' One handler is attached to both Tables and Relations. Removing a table or relation then
        ' re-runs InitVars, so the cached table field never keeps pointing at a table that has
        ' left the set.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        ' Passing False to the base constructor leaves the schema to be built here, from the
        ' serialized data, rather than by the base class.
        MyBase.New(info, context, False)
        ' With binary serialization the base constructor has already restored the tables, so only
        ' the cached field is re-read. InitVars(False) skips rebinding the table's column fields.
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' For XML-based serialization the schema is stored as a single string under the
        ' "XmlSchema" key; the row data is read separately by GetSerializationData below.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        ' With IncludeSchema the schema is first read into a scratch untyped DataSet. This lets
        ' the table named "TblFactorImpactado" be re-created as the typed
        ' TblFactorImpactadoDataTable before the merge; reading the schema straight into this set
        ' would create a plain table.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' If the incoming schema has no table of that name, none is added, and after InitVars
            ' the TblFactorImpactado property returns Nothing.
            If (Not (ds.Tables("TblFactorImpactado")) Is Nothing) Then
                ' The copy constructor copies only table-level settings (name, case sensitivity,
                ' locale, namespace, prefix, capacity). The columns arrive through the Merge
                ' below.
                MyBase.Tables.Add(New TblFactorImpactadoDataTable(ds.Tables("TblFactorImpactado")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add lets Merge create the typed table's columns, plus any
            ' further tables from the scratch set. False means preserveChanges is off.
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            ' Runs after Merge because only then do the columns exist for the table's column
            ' fields to bind to.
            Me.InitVars()
        Else
            ' In ExcludeSchema mode the schema string is read directly into this set, with no
            ' typed re-creation step.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is loaded only after the schema is in place, since rows can only be filled into
        ' existing columns.
        Me.GetSerializationData(info, context)
        ' As in the public constructor, attaching this handler keeps the cached table field in
        ' step with later table or relation removals.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property TblFactorImpactado() As TblFactorImpactadoDataTable
        Get
            ' Can be Nothing when the set was deserialized from a schema that had no
            ' "TblFactorImpactado" table, or after that table was removed.
            Return Me.tableTblFactorImpactado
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

    ''' <summary>
    ''' Shadowed only to mark the collection Hidden for designer serialization; it returns the same
    ''' base collection.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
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

    ''' <summary>
    ''' Rebuilds the fixed schema through InitClass when the base DataSet asks the derived class to
    ''' initialize itself.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        ' The base Clone copies the schema into a new instance of this type. InitVars then binds
        ' the clone's cached fields to its own table and columns, so its typed properties do not
        ' refer to this set's table.
        Dim cln As DsFactorImpactado = CType(MyBase.Clone, DsFactorImpactado)
        cln.InitVars()
        ' Copies the mode explicitly, so the clone serializes its schema the same way this set
        ' does.
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    ''' <summary>
    ''' Returning False here and in ShouldSerializeRelations keeps the designer from persisting
    ''' tables and relations one by one; InitClass rebuilds the structure instead.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        ' This is the XML counterpart of the deserializing constructor. Reset removes the existing
        ' tables, which fires SchemaChanged and leaves the cached field Nothing. The typed table
        ' can then be re-added under the same name without a clash, and InitVars rebinds at the
        ' end.
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset()
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' Reading the whole document, with its inline schema and data, into a scratch set
            ' first gives the table definition from which the typed table is built.
            ds.ReadXml(reader)
            If (Not (ds.Tables("TblFactorImpactado")) Is Nothing) Then
                MyBase.Tables.Add(New TblFactorImpactadoDataTable(ds.Tables("TblFactorImpactado")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge brings in both the columns and the rows read above; with
            ' MissingSchemaAction.Add, any extra tables in the document are added as plain tables.
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            ' Without an included schema, the XML is read into the existing typed schema. InitVars
            ' then refreshes the cached fields.
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        ' The schema is written to an in-memory stream and parsed back into an XmlSchema object.
        ' Resetting Position to 0 is needed; otherwise the reader would start at the end of the
        ' stream and find nothing.
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        ' A Nothing encoding makes XmlTextWriter write UTF-8.
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' A missing table yields Nothing, since lookup by name returns Nothing when absent. A
        ' table of that name that is a plain DataTable rather than the typed class makes the cast
        ' throw InvalidCastException.
        Me.tableTblFactorImpactado = CType(MyBase.Tables("TblFactorImpactado"), TblFactorImpactadoDataTable)
        If (initTable = True) Then
            If (Not (Me.tableTblFactorImpactado) Is Nothing) Then
                Me.tableTblFactorImpactado.InitVars()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "DsFactorImpactado"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsFactorImpactado.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblFactorImpactado = New TblFactorImpactadoDataTable()
        MyBase.Tables.Add(Me.tableTblFactorImpactado)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeTblFactorImpactado() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DsFactorImpactado = New DsFactorImpactado()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' When xs already holds schemas for the same target namespace, each is serialized and
        ' compared byte for byte with this set's schema. An identical match means nothing needs to
        ' be added.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Try
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                    ' SetLength(0) empties s2 before each candidate is written, so the length
                    ' check and the byte comparison see only the current schema.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Equal length is a cheap first test; bytes are compared only when the lengths
                    ' match.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0

                        ' Both streams advance together while their bytes agree. For example, two
                        ' 120-byte streams that differ at byte 40 stop with s1.Position 41, not
                        ' 120, and the next schema is tried.
                        Do While ((s1.Position <> s1.Length) _
                                    AndAlso (s1.ReadByte = s2.ReadByte))


                        Loop
                        ' Reaching the end of s1 means every byte matched, so the schema is
                        ' already registered and xs is left unchanged.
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
        ' Reached when no registered schema is byte-identical, including when a different schema
        ' shares the namespace. In that case this schema is added alongside it.
        xs.Add(dsSchema)
        Return type
    End Function

    ''' <summary>
    ''' Signature shared by the table's four typed row events. The argument carries the row already
    ''' cast to TblFactorImpactadoRow.
    ''' </summary>
    Public Delegate Sub TblFactorImpactadoRowChangeEventHandler(ByVal sender As Object, ByVal e As TblFactorImpactadoRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class TblFactorImpactadoDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' The three column fields are filled by InitClass for a new table and by InitVars after
        ''' clone, deserialization or merge. In those later paths a field is Nothing if no column of
        ''' that name exists.
        ''' </summary>
        Private columnidFactorI As Global.System.Data.DataColumn

        Private columnnombreFactorI As Global.System.Data.DataColumn

        Private columnidEmpresa As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            ' The name is set before InitClass so the table already carries the name that the
            ' set's lookups and InitVars search for.
            Me.TableName = "TblFactorImpactado"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            ' This copy constructor does not call InitClass, so it creates no columns; they are
            ' expected to come from the later Merge.
            MyBase.New()
            Me.TableName = table.TableName
            ' A setting is copied only where the source table differs from its DataSet, so
            ' settings the table merely inherited keep following its new parent set. The source
            ' table must belong to a DataSet, since table.DataSet is dereferenced.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their ToString text, that is, by culture name.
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
            MyBase.New(info, context)
            ' The base constructor restores the columns from the serialized data; InitVars then
            ' binds the column fields to them by name.
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idFactorIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidFactorI
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property nombreFactorIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreFactorI
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEmpresa
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                ' Rows.Count includes rows that are marked Deleted but not yet removed by
                ' AcceptChanges.
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblFactorImpactadoRow
            Get
                ' The cast holds because NewRowFromBuilder makes every row of this table a
                ' TblFactorImpactadoRow. An index outside 0 to Count - 1 throws from Rows.
                Return CType(Me.Rows(index), TblFactorImpactadoRow)
            End Get
        End Property

        ''' <summary>
        ''' This event and the three below are raised from the OnRow* overrides, after the base
        ''' DataTable events.
        ''' </summary>
        Public Event TblFactorImpactadoRowChanging As TblFactorImpactadoRowChangeEventHandler

        Public Event TblFactorImpactadoRowChanged As TblFactorImpactadoRowChangeEventHandler

        Public Event TblFactorImpactadoRowDeleting As TblFactorImpactadoRowChangeEventHandler

        Public Event TblFactorImpactadoRowDeleted As TblFactorImpactadoRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddTblFactorImpactadoRow(ByVal row As TblFactorImpactadoRow)
            ' The row must come from this table's NewTblFactorImpactadoRow; adding a row that
            ' already belongs to a table throws.
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddTblFactorImpactadoRow(ByVal idFactorI As Integer, ByVal nombreFactorI As String, ByVal idEmpresa As Integer) As TblFactorImpactadoRow
            Dim rowTblFactorImpactadoRow As TblFactorImpactadoRow = CType(Me.NewRow, TblFactorImpactadoRow)
            ' Values are assigned by position, in the column order set by InitClass. For example,
            ' AddTblFactorImpactadoRow(5, "abc", 2) gives idFactorI 5, nombreFactorI "abc" and
            ' idEmpresa 2.
            Dim columnValuesArray() As Object = New Object() {idFactorI, nombreFactorI, idEmpresa}
            ' Setting ItemArray before Rows.Add fills the detached row in one step; it is then
            ' added and raises the row events once.
            rowTblFactorImpactadoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblFactorImpactadoRow)
            Return rowTblFactorImpactadoRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            ' Enumerates the rows as Object, including those marked Deleted; callers must cast
            ' each item to TblFactorImpactadoRow.
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone builds the copy through CreateInstance. InitVars then binds the
            ' clone's column fields to its own columns.
            Dim cln As TblFactorImpactadoDataTable = CType(MyBase.Clone, TblFactorImpactadoDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Lets the base Clone and Copy produce this typed class rather than a plain DataTable.
            Return New TblFactorImpactadoDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            ' Columns are looked up by name. A missing column leaves its field Nothing, and the
            ' matching row property then fails on that column.
            Me.columnidFactorI = MyBase.Columns("idFactorI")
            Me.columnnombreFactorI = MyBase.Columns("nombreFactorI")
            Me.columnidEmpresa = MyBase.Columns("idEmpresa")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            ' All three columns have no default expression and map to XML elements. No key, unique
            ' or AllowDBNull rule is set, so duplicate values and DBNull are accepted.
            Me.columnidFactorI = New Global.System.Data.DataColumn("idFactorI", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidFactorI)
            Me.columnnombreFactorI = New Global.System.Data.DataColumn("nombreFactorI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreFactorI)
            Me.columnidEmpresa = New Global.System.Data.DataColumn("idEmpresa", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEmpresa)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewTblFactorImpactadoRow() As TblFactorImpactadoRow
            ' NewRow returns a detached row; it joins the table only through
            ' AddTblFactorImpactadoRow or Rows.Add.
            Return CType(Me.NewRow, TblFactorImpactadoRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Every row the table creates passes through here, which is why casts to
            ' TblFactorImpactadoRow elsewhere succeed.
            Return New TblFactorImpactadoRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblFactorImpactadoRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base runs first, so handlers on the standard RowChanged event see the change
            ' before typed subscribers. Checking the event field avoids building the argument
            ' object when no one listens.
            MyBase.OnRowChanged(e)
            If (Not (Me.TblFactorImpactadoRowChangedEvent) Is Nothing) Then
                RaiseEvent TblFactorImpactadoRowChanged(Me, New TblFactorImpactadoRowChangeEvent(CType(e.Row, TblFactorImpactadoRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Same pattern as OnRowChanged: the base RowChanging runs first, then the typed event,
            ' but only if it has subscribers.
            MyBase.OnRowChanging(e)
            If (Not (Me.TblFactorImpactadoRowChangingEvent) Is Nothing) Then
                RaiseEvent TblFactorImpactadoRowChanging(Me, New TblFactorImpactadoRowChangeEvent(CType(e.Row, TblFactorImpactadoRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Fires after a row has been marked Deleted; the row stays in Rows until changes are
            ' accepted.
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblFactorImpactadoRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblFactorImpactadoRowDeleted(Me, New TblFactorImpactadoRowChangeEvent(CType(e.Row, TblFactorImpactadoRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Fires before the row is marked Deleted; the base handlers run before the typed
            ' event.
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblFactorImpactadoRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblFactorImpactadoRowDeleting(Me, New TblFactorImpactadoRowChangeEvent(CType(e.Row, TblFactorImpactadoRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveTblFactorImpactadoRow(ByVal row As TblFactorImpactadoRow)
            ' Rows.Remove detaches the row entirely instead of marking it Deleted, so no pending
            ' delete is left for later change tracking.
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsFactorImpactado = New DsFactorImpactado()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' MinOccurs 0 with MaxOccurs Decimal.MaxValue allows zero or unboundedly many schema
            ' elements, while the diffgram part below must appear at least once.
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            ' Lax processing validates content only where a matching schema is known and otherwise
            ' accepts it.
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' The fixed namespace value is taken from a fresh DsFactorImpactado, so it always
            ' matches what InitClass sets.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TblFactorImpactadoDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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

        Private Sub TblFactorImpactadoDataTable_TblFactorImpactadoRowChanging(ByVal sender As Object, ByVal e As TblFactorImpactadoRowChangeEvent) Handles Me.TblFactorImpactadoRowChanging

        End Sub

        Private Sub TblFactorImpactadoDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idFactorIColumn.ColumnName) Then
            End If
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class TblFactorImpactadoRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The typed table is captured once when the row is built, so the properties below do not
        ''' need to cast Table on each access.
        ''' </summary>
        Private tableTblFactorImpactado As TblFactorImpactadoDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' A DataRowBuilder exists only while the table creates a row, so this constructor runs
            ' only through NewRowFromBuilder.
            Me.tableTblFactorImpactado = CType(Me.Table, TblFactorImpactadoDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idFactorI() As Integer
            Get
                Try
                    ' A DBNull value makes CType throw InvalidCastException, which is re-thrown as
                    ' StrongTypingException with the original as its inner exception. Calling
                    ' IsidFactorINull first avoids this.
                    Return CType(Me(Me.tableTblFactorImpactado.idFactorIColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idFactorI' de la tabla 'TblFactorImpactado' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                ' Goes through the DataRow indexer, so the table's ColumnChanging and
                ' ColumnChanged events fire for this column.
                Me(Me.tableTblFactorImpactado.idFactorIColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property nombreFactorI() As String
            Get
                Try
                    ' Converting DBNull to String also throws InvalidCastException, so a null name
                    ' surfaces as StrongTypingException rather than Nothing.
                    Return CType(Me(Me.tableTblFactorImpactado.nombreFactorIColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreFactorI' de la tabla 'TblFactorImpactado' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Assigning Nothing stores a null reference rather than DBNull;
                ' SetnombreFactorINull stores DBNull.
                Me(Me.tableTblFactorImpactado.nombreFactorIColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idEmpresa() As Integer
            Get
                Try
                    ' Same DBNull rule as idFactorI: check IsidEmpresaNull before reading.
                    Return CType(Me(Me.tableTblFactorImpactado.idEmpresaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEmpresa' de la tabla 'TblFactorImpactado' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblFactorImpactado.idEmpresaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidFactorINull() As Boolean
            ' True only when the stored value is DBNull, which is what makes the idFactorI getter
            ' throw.
            Return Me.IsNull(Me.tableTblFactorImpactado.idFactorIColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidFactorINull()
            ' This is the only way to store DBNull through the typed API, because the setter
            ' accepts only Integer.
            Me(Me.tableTblFactorImpactado.idFactorIColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsnombreFactorINull() As Boolean
            Return Me.IsNull(Me.tableTblFactorImpactado.nombreFactorIColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetnombreFactorINull()
            Me(Me.tableTblFactorImpactado.nombreFactorIColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidEmpresaNull() As Boolean
            Return Me.IsNull(Me.tableTblFactorImpactado.idEmpresaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidEmpresaNull()
            ' After this, reading idEmpresa throws StrongTypingException until a value is set
            ' again.
            Me(Me.tableTblFactorImpactado.idEmpresaColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class TblFactorImpactadoRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Set once in the constructor and only read afterwards, like eventAction.
        ''' </summary>
        Private eventRow As TblFactorImpactadoRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As TblFactorImpactadoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As TblFactorImpactadoRow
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
