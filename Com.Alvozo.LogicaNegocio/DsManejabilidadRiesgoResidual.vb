'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
 Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.ToolboxItem(True), _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 Global.System.Xml.Serialization.XmlRootAttribute("DsManejabilidadRiesgoResidual"), _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")> _
Public Class DsManejabilidadRiesgoResidual
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Cached reference to the typed table; InitVars re-reads it by name from Tables, so it becomes
    ''' Nothing once that table is removed or is absent from a deserialized schema.
    ''' </summary>
    Private tableTblManejabilidadRiesgoResidual As TblManejabilidadRiesgoResidualDataTable

    ''' <summary>
    ''' Backing field for the SchemaSerializationMode override; it starts as IncludeSchema, so by
    ''' default the schema travels with the data when serialized.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        ' BeginInit and EndInit bracket the build so the DataSet finishes initialization only
        ' after InitClass has added the table and its columns.
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        ' SchemaChanged is attached only after InitClass has added the table; from then on,
        ' removing a table or relation re-runs InitVars so the cached table field does not keep
        ' pointing at a detached table.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        ' False asks the base not to build the schema, because this constructor rebuilds it below
        ' from the serialized schema string.
        MyBase.New(info, context, False)
        ' For binary serialization the base already holds the tables, so InitVars(False) only
        ' re-points the table field and skips re-reading the column fields.
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The schema arrives as an XSD string under the "XmlSchema" entry; both branches below
        ' parse it from that string.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        ' With IncludeSchema the schema is first loaded into a plain DataSet, then used to rebuild
        ' this typed DataSet so the table becomes a TblManejabilidadRiesgoResidualDataTable rather
        ' than a plain DataTable.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' If the schema has no table of that name, no typed table is added; Merge may still
            ' bring in other tables, and InitVars then leaves the table field as Nothing.
            If (Not (ds.Tables("TblManejabilidadRiesgoResidual")) Is Nothing) Then
                ' The Friend table constructor copies only the name, prefix, capacity and the
                ' differing locale, case or namespace settings, not columns; the Merge below
                ' supplies the columns through MissingSchemaAction.Add.
                MyBase.Tables.Add(New TblManejabilidadRiesgoResidualDataTable(ds.Tables("TblManejabilidadRiesgoResidual")))
            End If
            ' DataSet-level settings are copied from the parsed schema so the typed DataSet keeps
            ' the serialized name, namespace, locale, case sensitivity and constraint setting.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge with preserveChanges False and MissingSchemaAction.Add adds any columns,
            ' tables or relations missing here; InitVars must follow so the column fields are
            ' bound to the merged columns.
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            ' With ExcludeSchema the schema is read straight onto this instance instead of going
            ' through a temporary DataSet.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Rows are restored only after the schema is in place, since the data needs the columns to
        ' exist.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    ''' <summary>
    ''' Typed access to the single table; it can return Nothing if the table was removed or was not
    ''' in a deserialized schema.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property TblManejabilidadRiesgoResidual() As TblManejabilidadRiesgoResidualDataTable
        Get
            Return Me.tableTblManejabilidadRiesgoResidual
        End Get
    End Property

    ''' <summary>
    ''' Stores the mode in its own field so Clone can copy it to the new instance and serialization
    ''' can read it back.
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
    ''' Shadowed only to mark the collection Hidden for designer serialization; it still returns the
    ''' base collection unchanged.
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
    ''' Rebuilds the typed schema from scratch through InitClass inside BeginInit and EndInit,
    ''' giving the base class the same structure a new instance gets.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        ' The base clone copies the schema into a new instance of this type; InitVars then binds
        ' the clone's fields to the clone's own table and columns instead of leaving them on the
        ' source's objects.
        Dim cln As DsManejabilidadRiesgoResidual = CType(MyBase.Clone, DsManejabilidadRiesgoResidual)
        cln.InitVars()
        ' The serialization mode is copied explicitly so the clone serializes the same way as the
        ' original.
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    ''' <summary>
    ''' Returning False keeps the designer from persisting the Tables collection; the table is
    ''' recreated by InitClass instead.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Same as ShouldSerializeTables: relations are not persisted by the designer.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        ' Reads this DataSet from XML; with IncludeSchema, Reset clears current tables and
        ' relations so the schema and data read from the reader replace them completely.
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset()
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' The whole XML, schema and rows, is read into a plain DataSet first; the typed table
            ' is then rebuilt from it the same way as in the deserialization constructor.
            ds.ReadXml(reader)
            If (Not (ds.Tables("TblManejabilidadRiesgoResidual")) Is Nothing) Then
                MyBase.Tables.Add(New TblManejabilidadRiesgoResidualDataTable(ds.Tables("TblManejabilidadRiesgoResidual")))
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
            ' Without an embedded schema the XML is read into the existing typed schema, and
            ' InitVars re-binds the fields afterwards.
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        ' Builds an XmlSchema object by writing this DataSet's XSD into memory and parsing it
        ' back.
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinding is required; otherwise the reader would start at the end of the stream written
        ' just above and find no schema.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        ' Parameterless form re-binds both the table field and the table's column fields.
        Me.InitVars(True)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' CType on Nothing yields Nothing when no table has this name; a table of this name that
        ' is not the typed class would make the cast throw InvalidCastException.
        Me.tableTblManejabilidadRiesgoResidual = CType(MyBase.Tables("TblManejabilidadRiesgoResidual"), TblManejabilidadRiesgoResidualDataTable)
        ' initTable False skips re-binding the columns, which the binary deserialization path
        ' relies on.
        If (initTable = True) Then
            If (Not (Me.tableTblManejabilidadRiesgoResidual) Is Nothing) Then
                Me.tableTblManejabilidadRiesgoResidual.InitVars()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        ' Sets the DataSet name and namespace used in XML output; GetTypedDataSetSchema and
        ' GetTypedTableSchema both read this namespace from a new instance.
        Me.DataSetName = "DsManejabilidadRiesgoResidual"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsManejabilidadRiesgoResidual.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' Creates the typed table, whose own constructor defines the four columns, and registers
        ' it as this DataSet's only table.
        Me.tableTblManejabilidadRiesgoResidual = New TblManejabilidadRiesgoResidualDataTable()
        MyBase.Tables.Add(Me.tableTblManejabilidadRiesgoResidual)
    End Sub

    ''' <summary>
    ''' False stops the designer from persisting the table property separately from the DataSet.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeTblManejabilidadRiesgoResidual() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        ' Only removals matter: after a removal the cached field may point at a table no longer in
        ' the collection, and InitVars re-reads it, typically to Nothing.
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Schema provider named in the class's XmlSchemaProvider attribute; it returns a complex type
    ''' holding one xs:any in the DataSet namespace and makes sure the DataSet's own schema is in
    ''' the set xs.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DsManejabilidadRiesgoResidual = New DsManejabilidadRiesgoResidual()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        ' The schema comes from a throwaway instance, since this method is shared and has no
        ' instance of its own.
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' If the set already has schemas for this target namespace, each is compared with this one
        ' so the same schema is not added twice.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' s1 holds this DataSet's serialized schema; each candidate from the set is
                ' written into s2 for comparison.
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                    ' SetLength(0) clears the previous candidate's bytes so s2 holds only the
                    ' current schema.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Byte comparison runs only when the lengths match; for example a 900-byte
                    ' candidate against an 850-byte s1 is skipped at once.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0

                        ' Bytes are read pairwise until s1 is exhausted or a pair differs; each
                        ' ReadByte advances its stream even on the pair that differs.
                        Do While ((s1.Position <> s1.Length) _
                                    AndAlso (s1.ReadByte = s2.ReadByte))


                        Loop
                        ' Reaching the end of s1 is treated as a match, so the type is returned
                        ' without adding the schema again.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If

                Loop
            Finally
                ' The Finally block closes both streams on every exit, including the early Return
                ' inside the loop.
                If (Not (s1) Is Nothing) Then
                    s1.Close()
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close()
                End If
            End Try
        End If
        ' Reached when the namespace is new to the set or no candidate matched, so this DataSet's
        ' schema is added.
        xs.Add(dsSchema)
        Return type
    End Function

    ''' <summary>
    ''' Signature shared by the four typed row events, carrying the typed row and the DataRowAction.
    ''' </summary>
    Public Delegate Sub TblManejabilidadRiesgoResidualRowChangeEventHandler(ByVal sender As Object, ByVal e As TblManejabilidadRiesgoResidualRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Public Class TblManejabilidadRiesgoResidualDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' Column fields are set by InitClass on construction and re-read by name in InitVars after
        ''' cloning or deserialization.
        ''' </summary>
        Private columnidManejabilidad As Global.System.Data.DataColumn

        Private columnidDescripcion As Global.System.Data.DataColumn

        Private columnidEmpresa As Global.System.Data.DataColumn

        Private columnManejabilidad As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            ' Table name is set before InitClass, so the DataSet's lookups by
            ' "TblManejabilidadRiesgoResidual" in InitVars find this table.
            MyBase.New()
            Me.TableName = "TblManejabilidadRiesgoResidual"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only where the source table differs
            ' from its DataSet, so otherwise the new table keeps taking these values from the
            ' DataSet it joins.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by culture name; for example "es-ES" against "en-US" copies the
            ' table's locale, while equal names leave it inherited.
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
            ' The base restores the columns and rows; InitVars then binds the column fields to
            ' them by name.
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idManejabilidadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidManejabilidad
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idDescripcionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidDescripcion
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEmpresa
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ManejabilidadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnManejabilidad
            End Get
        End Property

        ''' <summary>
        ''' Counts every entry in Rows, which includes rows marked Deleted until changes are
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
        ''' Casts the row at the index to the typed row; an index out of range throws from the Rows
        ''' collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblManejabilidadRiesgoResidualRow
            Get
                Return CType(Me.Rows(index), TblManejabilidadRiesgoResidualRow)
            End Get
        End Property

        ''' <summary>
        ''' Typed events raised by the OnRow overrides below after the base DataTable events.
        ''' </summary>
        Public Event TblManejabilidadRiesgoResidualRowChanging As TblManejabilidadRiesgoResidualRowChangeEventHandler

        Public Event TblManejabilidadRiesgoResidualRowChanged As TblManejabilidadRiesgoResidualRowChangeEventHandler

        Public Event TblManejabilidadRiesgoResidualRowDeleting As TblManejabilidadRiesgoResidualRowChangeEventHandler

        Public Event TblManejabilidadRiesgoResidualRowDeleted As TblManejabilidadRiesgoResidualRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddTblManejabilidadRiesgoResidualRow(ByVal row As TblManejabilidadRiesgoResidualRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Creates, fills and adds a row in one call; for example (1, 4, 2, "X") sets
        ''' idManejabilidad=1, idDescripcion=4, idEmpresa=2 and Manejabilidad="X", because ItemArray
        ''' takes values in column order.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddTblManejabilidadRiesgoResidualRow(ByVal idManejabilidad As Integer, ByVal idDescripcion As Integer, ByVal idEmpresa As Integer, ByVal Manejabilidad As String) As TblManejabilidadRiesgoResidualRow
            Dim rowTblManejabilidadRiesgoResidualRow As TblManejabilidadRiesgoResidualRow = CType(Me.NewRow, TblManejabilidadRiesgoResidualRow)
            Dim columnValuesArray() As Object = New Object() {idManejabilidad, idDescripcion, idEmpresa, Manejabilidad}
            rowTblManejabilidadRiesgoResidualRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblManejabilidadRiesgoResidualRow)
            Return rowTblManejabilidadRiesgoResidualRow
        End Function

        ''' <summary>
        ''' Enumerates the raw Rows collection; each item is a TblManejabilidadRiesgoResidualRow
        ''' typed as Object, so callers cast as needed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base clone copies the column structure; InitVars binds the clone's column fields
            ' to its own columns rather than the source's.
            Dim cln As TblManejabilidadRiesgoResidualDataTable = CType(MyBase.Clone, TblManejabilidadRiesgoResidualDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Lets the base DataTable create copies of this same typed class rather than a plain
            ' DataTable.
            Return New TblManejabilidadRiesgoResidualDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            ' Lookups by name return Nothing when a column is missing, in which case the matching
            ' row accessors fail on use.
            Me.columnidManejabilidad = MyBase.Columns("idManejabilidad")
            Me.columnidDescripcion = MyBase.Columns("idDescripcion")
            Me.columnidEmpresa = MyBase.Columns("idEmpresa")
            Me.columnManejabilidad = MyBase.Columns("Manejabilidad")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            ' Each column maps to a child element in XML; no key or uniqueness constraint is set,
            ' so duplicate idManejabilidad values are accepted.
            Me.columnidManejabilidad = New Global.System.Data.DataColumn("idManejabilidad", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidManejabilidad)
            Me.columnidDescripcion = New Global.System.Data.DataColumn("idDescripcion", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidDescripcion)
            Me.columnidEmpresa = New Global.System.Data.DataColumn("idEmpresa", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEmpresa)
            Me.columnManejabilidad = New Global.System.Data.DataColumn("Manejabilidad", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnManejabilidad)
            ' The empty-string default means new rows read Manejabilidad as "" instead of DBNull;
            ' the three Integer columns have no default and start as DBNull.
            Me.columnManejabilidad.DefaultValue = CType("", String)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewTblManejabilidadRiesgoResidualRow() As TblManejabilidadRiesgoResidualRow
            ' NewRow goes through NewRowFromBuilder, so the result is already typed; it is
            ' detached until passed to AddTblManejabilidadRiesgoResidualRow.
            Return CType(Me.NewRow, TblManejabilidadRiesgoResidualRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Factory the base DataTable calls for every new row, making all rows of this table
            ' the typed row class.
            Return New TblManejabilidadRiesgoResidualRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Tells the base DataTable which row class this table creates.
            Return GetType(TblManejabilidadRiesgoResidualRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base handler runs first, so plain RowChanged subscribers see the change before
            ' typed subscribers; the typed event arguments are created only when a handler is
            ' attached.
            MyBase.OnRowChanged(e)
            If (Not (Me.TblManejabilidadRiesgoResidualRowChangedEvent) Is Nothing) Then
                RaiseEvent TblManejabilidadRiesgoResidualRowChanged(Me, New TblManejabilidadRiesgoResidualRowChangeEvent(CType(e.Row, TblManejabilidadRiesgoResidualRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Same pattern as OnRowChanged, for the notification before a row change is committed.
            MyBase.OnRowChanging(e)
            If (Not (Me.TblManejabilidadRiesgoResidualRowChangingEvent) Is Nothing) Then
                RaiseEvent TblManejabilidadRiesgoResidualRowChanging(Me, New TblManejabilidadRiesgoResidualRowChangeEvent(CType(e.Row, TblManejabilidadRiesgoResidualRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Same pattern for after a row is deleted; the row is still passed to handlers in the
            ' typed arguments.
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblManejabilidadRiesgoResidualRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblManejabilidadRiesgoResidualRowDeleted(Me, New TblManejabilidadRiesgoResidualRowChangeEvent(CType(e.Row, TblManejabilidadRiesgoResidualRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Same pattern for before a row is deleted.
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblManejabilidadRiesgoResidualRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblManejabilidadRiesgoResidualRowDeleting(Me, New TblManejabilidadRiesgoResidualRowChangeEvent(CType(e.Row, TblManejabilidadRiesgoResidualRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveTblManejabilidadRiesgoResidualRow(ByVal row As TblManejabilidadRiesgoResidualRow)
            ' Rows.Remove takes the row out of the collection at once instead of only marking it
            ' Deleted.
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A full DataSet instance is built only to read its namespace and schema.
            Dim ds As DsManejabilidadRiesgoResidual = New DsManejabilidadRiesgoResidual()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' MinOccurs 0 with MaxOccurs Decimal.MaxValue makes the schema part optional and
            ' unbounded.
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MinOccurs 1 with the default MaxOccurs requires exactly one diffgram element
            ' carrying the rows.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TblManejabilidadRiesgoResidualDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' As in GetTypedDataSetSchema, the DataSet schema is added to xs unless a candidate
            ' under the same target namespace compares equal byte by byte.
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
            ' Added only when no existing schema in the set matched.
            xs.Add(dsSchema)
            Return type
        End Function

        Private Sub TblManejabilidadRiesgoResidualDataTable_TblManejabilidadRiesgoResidualRowChanging(ByVal sender As Object, ByVal e As TblManejabilidadRiesgoResidualRowChangeEvent) Handles Me.TblManejabilidadRiesgoResidualRowChanging
        End Sub

        Private Sub TblManejabilidadRiesgoResidualDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idManejabilidadColumn.ColumnName) Then
            End If
        End Sub

    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class TblManejabilidadRiesgoResidualRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Typed reference to the owning table, used to reach its column objects without looking
        ''' them up by name.
        ''' </summary>
        Private tableTblManejabilidadRiesgoResidual As TblManejabilidadRiesgoResidualDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The row builder has already attached the row to its table, so Table is set and cast
            ' here; rows of this class are created only through the typed table.
            Me.tableTblManejabilidadRiesgoResidual = CType(Me.Table, TblManejabilidadRiesgoResidualDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idManejabilidad() As Integer
            Get
                Try
                    ' A DBNull value fails the Integer cast and is rethrown as
                    ' StrongTypingException; callers check IsidManejabilidadNull first when the
                    ' column may be empty.
                    Return CType(Me(Me.tableTblManejabilidadRiesgoResidual.idManejabilidadColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idManejabilidad' de la tabla 'TblManejabilidadRiesgoResidua" & _
                            "l' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                ' The setter stores the value through the column indexer, so column change events
                ' and row state tracking apply.
                Me(Me.tableTblManejabilidadRiesgoResidual.idManejabilidadColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idDescripcion() As Integer
            Get
                Try
                    ' Same DBNull handling as idManejabilidad; idDescripcion starts as DBNull on
                    ' new rows because the column has no default.
                    Return CType(Me(Me.tableTblManejabilidadRiesgoResidual.idDescripcionColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idDescripcion' de la tabla 'TblManejabilidadRiesgoResidua" & _
                            "l' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblManejabilidadRiesgoResidual.idDescripcionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idEmpresa() As Integer
            Get
                Try
                    ' Same DBNull handling; idEmpresa also has no default and throws until set.
                    Return CType(Me(Me.tableTblManejabilidadRiesgoResidual.idEmpresaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEmpresa' de la tabla 'TblManejabilidadRiesgoResidual' es" & _
                            " DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblManejabilidadRiesgoResidual.idEmpresaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Manejabilidad() As String
            Get
                Try
                    ' DBNull does not cast to String, so reading after SetManejabilidadNull
                    ' throws; a new row reads "" because of the column default.
                    Return CType(Me(Me.tableTblManejabilidadRiesgoResidual.ManejabilidadColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Manejabilidad' de la tabla 'TblManejabilidadRiesgoResidual" & _
                            "' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblManejabilidadRiesgoResidual.ManejabilidadColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidManejabilidadNull() As Boolean
            ' Null checks use the column object, so they keep working after InitVars re-binds the
            ' columns.
            Return Me.IsNull(Me.tableTblManejabilidadRiesgoResidual.idManejabilidadColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidManejabilidadNull()
            ' Stores DBNull, after which the typed getter for this column throws until a value is
            ' set again.
            Me(Me.tableTblManejabilidadRiesgoResidual.idManejabilidadColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidDescripcionNull() As Boolean
            ' True when idDescripcion holds DBNull, the state of every new row until it is
            ' assigned.
            Return Me.IsNull(Me.tableTblManejabilidadRiesgoResidual.idDescripcionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidDescripcionNull()
            ' Puts idDescripcion back to DBNull.
            Me(Me.tableTblManejabilidadRiesgoResidual.idDescripcionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidEmpresaNull() As Boolean
            ' True when idEmpresa holds DBNull.
            Return Me.IsNull(Me.tableTblManejabilidadRiesgoResidual.idEmpresaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidEmpresaNull()
            ' Puts idEmpresa back to DBNull.
            Me(Me.tableTblManejabilidadRiesgoResidual.idEmpresaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsManejabilidadNull() As Boolean
            ' Returns False for new rows, since Manejabilidad defaults to an empty string.
            Return Me.IsNull(Me.tableTblManejabilidadRiesgoResidual.ManejabilidadColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetManejabilidadNull()
            ' Replaces the value, including the "" default, with DBNull.
            Me(Me.tableTblManejabilidadRiesgoResidual.ManejabilidadColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class TblManejabilidadRiesgoResidualRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Row and action are fixed in the constructor and exposed read-only, so handlers cannot
        ''' swap them.
        ''' </summary>
        Private eventRow As TblManejabilidadRiesgoResidualRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As TblManejabilidadRiesgoResidualRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As TblManejabilidadRiesgoResidualRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' The DataRowAction passed by the base event, such as Add, Change or Delete.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
