' Holds a one-table in-memory data set whose rows pair an integer key with an operative event id,
' a product or service id and a selected flag, all reached through typed accessors. The outer
' DataSet builds the table in InitClass. InitVars re-binds the cached table field, and through it
' the table's cached column fields, after deserialization, cloning or a table removal. Typed rows
' read their columns through those cached column fields on the owning table. Base row-change hooks
' are forwarded as typed events, and two schema-provider functions add the data set schema to an
' XmlSchemaSet unless a byte-identical schema for that namespace is already there.
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsEventoProductoServicio"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DsEventoProductoServicio
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Cached reference to the single typed table. InitClass sets it for new instances and InitVars
    ''' sets it again after the table collection is rebuilt, so code that replaces tables must call
    ''' InitVars or this field points at the old table.
    ''' </summary>
    Private tableTblEventoProductoServicio As TblEventoProductoServicioDataTable
    
    ''' <summary>
    ''' Starts as IncludeSchema. In that mode the deserialization and ReadXmlSerializable paths
    ''' rebuild the typed table from an embedded schema instead of reading the schema straight into
    ''' this set.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        ' BeginInit and EndInit mark the set as initializing while InitClass creates the table and
        ' adds it to the collection.
        Me.BeginInit
        Me.InitClass
        ' One handler serves both the table and relation collections. SchemaChanged acts only on
        ' removals, so removing the table leaves the cached field as Nothing instead of a detached
        ' table.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        ' Passing false tells the base constructor not to build the schema itself, because the
        ' branches below do that.
        MyBase.New(info, context, false)
        ' In binary form the base has already restored the tables, and each typed table's own
        ' serialization constructor has bound its columns. InitVars(false) therefore only re-binds
        ' the table field and skips the column re-binding.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' In XML form the schema text is stored in the serialization info under the "XmlSchema"
        ' key.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' With IncludeSchema the schema is first read into a plain DataSet, so the table can be
        ' re-created as a TblEventoProductoServicioDataTable. If it were read straight into this
        ' set, the table would be an untyped DataTable and the CType in InitVars would throw
        ' InvalidCastException.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' If the schema lacks this table, no typed table is added and the cached field stays
            ' Nothing after InitVars.
            If (Not (ds.Tables("TblEventoProductoServicio")) Is Nothing) Then
                ' The Friend copy constructor copies only the name and settings. The columns
                ' arrive in the Merge below, which fills the typed table because its name matches.
                MyBase.Tables.Add(New TblEventoProductoServicioDataTable(ds.Tables("TblEventoProductoServicio")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge with MissingSchemaAction.Add brings in the columns and any other tables from
            ' the temporary set. The false argument means changes in this set are not preserved
            ' over incoming values.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' Runs after Merge because the column fields can only be bound once the columns exist.
            Me.InitVars
        Else
            ' Otherwise the schema text is read directly into this set.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Loads the row data from the serialization info, so it must run after the schema is in
        ' place, or there would be no columns to receive the values.
        Me.GetSerializationData(info, context)
        ' The handler is attached only after the rebuild, so from here on, removing a table or
        ' relation refreshes the cached field.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblEventoProductoServicio() As TblEventoProductoServicioDataTable
        Get
            ' Returns the cached field instead of looking up the collection, so the result is only
            ' as current as the last InitVars call.
            Return Me.tableTblEventoProductoServicio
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
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        ' After the base copy, InitVars points the clone's cached table and column fields at the
        ' clone's own objects. Without it, they could refer to objects that are not part of the
        ' copy.
        Dim cln As DsEventoProductoServicio = CType(MyBase.Clone,DsEventoProductoServicio)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        ' Reader path used by XML serialization. It makes the same schema-mode decision as the
        ' deserialization constructor, but it reads from an XmlReader.
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset clears the existing tables first. Otherwise adding a second table named
            ' TblEventoProductoServicio would fail with a duplicate name.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' ReadXml loads schema and data into the untyped temporary set. The typed table is
            ' then created from it and filled by the Merge below.
            ds.ReadXml(reader)
            If (Not (ds.Tables("TblEventoProductoServicio")) Is Nothing) Then
                MyBase.Tables.Add(New TblEventoProductoServicioDataTable(ds.Tables("TblEventoProductoServicio")))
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
            ' In the other mode the XML is read into the existing typed table, and InitVars
            ' refreshes the cached fields afterwards.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        ' Produces the set's schema as an XmlSchema object by writing it to memory and parsing it
        ' back.
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinds the stream, because after writing the position sits at the end and the reader
        ' would see no content.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableTblEventoProductoServicio = CType(MyBase.Tables("TblEventoProductoServicio"),TblEventoProductoServicioDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblEventoProductoServicio) Is Nothing) Then
                Me.tableTblEventoProductoServicio.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        ' Fixes the set name, prefix and namespace, turns constraint enforcement on and starts in
        ' IncludeSchema mode. These values come back whenever this method runs.
        Me.DataSetName = "DsEventoProductoServicio"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsEventoProductoServicio.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' The field is assigned before Tables.Add, so the cached reference and the collection hold
        ' the same instance.
        Me.tableTblEventoProductoServicio = New TblEventoProductoServicioDataTable()
        MyBase.Tables.Add(Me.tableTblEventoProductoServicio)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblEventoProductoServicio() As Boolean
        ' Returning false keeps the designer from serializing the table property.
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        ' Only removals matter here. Adds come from InitClass or the rebuild paths, and those set
        ' the field themselves.
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A fresh instance supplies the namespace and the schema. InitClass guarantees that both
        ' are set.
        Dim ds As DsEventoProductoServicio = New DsEventoProductoServicio()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' Only when xs already has schemas for this target namespace is a comparison needed;
        ' otherwise the schema is added directly.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' The candidate schema is serialized once into s1. Each existing schema is then
                ' serialized into s2 for comparison.
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    ' SetLength(0) empties s2 so bytes from the previous schema do not stay
                    ' behind.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Equal length is a cheap first filter. For example, a 100-byte s1 is compared
                    ' byte by byte only against another 100-byte serialization.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' Reads from both streams in step until the end or the first mismatch.
                        ' With 100 identical bytes the position reaches 100, which equals the
                        ' length, so the type is returned without adding anything. A mismatch at
                        ' byte 40 leaves the position at 40, because both reads advance before the
                        ' comparison, and the loop moves on to the next schema.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' The Finally block closes both streams on the early Return as well as after the
                ' loop finishes.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' Reached when no stored schema matched byte for byte, or when the namespace was absent
        ' from xs.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Shared signature for the four typed row events; the handler receives the row and its action.
    ''' </summary>
    Public Delegate Sub TblEventoProductoServicioRowChangeEventHandler(ByVal sender As Object, ByVal e As TblEventoProductoServicioRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class TblEventoProductoServicioDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached column references. InitClass creates them for a new table and InitVars looks them
        ''' up again by name. Every typed row property reads through them.
        ''' </summary>
        Private columnidEventoProductoServicio As Global.System.Data.DataColumn
        
        Private columnidEventoOperativo As Global.System.Data.DataColumn
        
        Private columnidProductoServicio As Global.System.Data.DataColumn
        
        Private columnseleccionado As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblEventoProductoServicio"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their string form, i.e. the culture name.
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
            ' The base constructor restores the columns and rows. InitVars then binds the cached
            ' column fields to them.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEventoProductoServicioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEventoProductoServicio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEventoOperativoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEventoOperativo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idProductoServicioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidProductoServicio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property seleccionadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseleccionado
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                ' Same as Rows.Count; it includes rows marked Deleted but not yet accepted.
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblEventoProductoServicioRow
            Get
                ' The cast succeeds because NewRowFromBuilder makes every row of this table a
                ' TblEventoProductoServicioRow. An out-of-range index throws from the Rows
                ' indexer.
                Return CType(Me.Rows(index),TblEventoProductoServicioRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed counterparts of the base row events. The On... overrides below raise each one only
        ''' when a handler is attached.
        ''' </summary>
        Public Event TblEventoProductoServicioRowChanging As TblEventoProductoServicioRowChangeEventHandler
        
        Public Event TblEventoProductoServicioRowChanged As TblEventoProductoServicioRowChangeEventHandler
        
        Public Event TblEventoProductoServicioRowDeleting As TblEventoProductoServicioRowChangeEventHandler
        
        Public Event TblEventoProductoServicioRowDeleted As TblEventoProductoServicioRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblEventoProductoServicioRow(ByVal row As TblEventoProductoServicioRow)
            ' The row must come from this table's NewRow; a row that already belongs to a table or
            ' comes from another table is rejected by Rows.Add.
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblEventoProductoServicioRow(ByVal idEventoProductoServicio As Integer, ByVal idEventoOperativo As Integer, ByVal idProductoServicio As Integer, ByVal seleccionado As Boolean) As TblEventoProductoServicioRow
            ' The array order must match the column order in InitClass. For example, (5, 12, 30,
            ' True) sets idEventoProductoServicio=5, idEventoOperativo=12, idProductoServicio=30
            ' and seleccionado=True.
            Dim rowTblEventoProductoServicioRow As TblEventoProductoServicioRow = CType(Me.NewRow,TblEventoProductoServicioRow)
            Dim columnValuesArray() As Object = New Object() {idEventoProductoServicio, idEventoOperativo, idProductoServicio, seleccionado}
            ' Values are set while the row is still detached, so the row joins the table complete
            ' and the Add raises one changing and changed pair.
            rowTblEventoProductoServicioRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblEventoProductoServicioRow)
            Return rowTblEventoProductoServicioRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            ' Enumerates Rows, so the items are typed rows returned as Object. Changing Rows
            ' during the enumeration invalidates the enumerator.
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' After the base copies the structure, InitVars binds the clone's column fields to the
            ' columns in its own collection by name.
            Dim cln As TblEventoProductoServicioDataTable = CType(MyBase.Clone,TblEventoProductoServicioDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' The base uses this when copying, so clones and similar copies come back as this
            ' typed table rather than a plain DataTable.
            Return New TblEventoProductoServicioDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            ' Lookups are by column name. A missing name leaves the field as Nothing, and typed
            ' row access to that column then fails.
            Me.columnidEventoProductoServicio = MyBase.Columns("idEventoProductoServicio")
            Me.columnidEventoOperativo = MyBase.Columns("idEventoOperativo")
            Me.columnidProductoServicio = MyBase.Columns("idProductoServicio")
            Me.columnseleccionado = MyBase.Columns("seleccionado")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' No column has a key, a default value or an AllowDBNull restriction, so every column
            ' starts as DBNull until set. MappingType.Element writes each value as a child element
            ' in XML.
            Me.columnidEventoProductoServicio = New Global.System.Data.DataColumn("idEventoProductoServicio", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEventoProductoServicio)
            Me.columnidEventoOperativo = New Global.System.Data.DataColumn("idEventoOperativo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEventoOperativo)
            Me.columnidProductoServicio = New Global.System.Data.DataColumn("idProductoServicio", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidProductoServicio)
            Me.columnseleccionado = New Global.System.Data.DataColumn("seleccionado", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseleccionado)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblEventoProductoServicioRow() As TblEventoProductoServicioRow
            ' The row is detached until it is passed to AddTblEventoProductoServicioRow or
            ' Rows.Add.
            Return CType(Me.NewRow,TblEventoProductoServicioRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' The base calls this for every new row, which is what makes all of this table's rows
            ' typed.
            Return New TblEventoProductoServicioRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblEventoProductoServicioRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base call comes first, so untyped RowChanged handlers run before typed ones. The
            ' Nothing check on the event's backing field avoids building event args when nobody
            ' listens.
            MyBase.OnRowChanged(e)
            If (Not (Me.TblEventoProductoServicioRowChangedEvent) Is Nothing) Then
                RaiseEvent TblEventoProductoServicioRowChanged(Me, New TblEventoProductoServicioRowChangeEvent(CType(e.Row,TblEventoProductoServicioRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Same order as OnRowChanged: the base RowChanging handlers run first, and a handler
            ' that throws stops the typed event and the change.
            MyBase.OnRowChanging(e)
            If (Not (Me.TblEventoProductoServicioRowChangingEvent) Is Nothing) Then
                RaiseEvent TblEventoProductoServicioRowChanging(Me, New TblEventoProductoServicioRowChangeEvent(CType(e.Row,TblEventoProductoServicioRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' After deletion the row data is still in the row, but reading current values of a
            ' Deleted row throws in the base class.
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblEventoProductoServicioRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblEventoProductoServicioRowDeleted(Me, New TblEventoProductoServicioRowChangeEvent(CType(e.Row,TblEventoProductoServicioRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Raised before the row is marked Deleted, so typed handlers can still read its
            ' current values.
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblEventoProductoServicioRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblEventoProductoServicioRowDeleting(Me, New TblEventoProductoServicioRowChangeEvent(CType(e.Row,TblEventoProductoServicioRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblEventoProductoServicioRow(ByVal row As TblEventoProductoServicioRow)
            ' Rows.Remove detaches the row at once instead of marking it Deleted as Delete does,
            ' so it does not stay in the table as a pending deletion.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsEventoProductoServicio = New DsEventoProductoServicio()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is the largest value the occurrence property accepts; it places no
            ' practical upper limit on the count.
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
            attribute2.FixedValue = "TblEventoProductoServicioDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Same duplicate check as in GetTypedDataSetSchema: the schema is not added if an
            ' identical serialization is already in xs.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' Empties s2 before each candidate, as in the data set version.
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Stops at the first differing byte or at the end of s1. Only a full
                            ' run to the end counts as a match.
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
        
        Private Sub TblEventoProductoServicioDataTable_TblEventoProductoServicioRowChanging(ByVal sender As System.Object, ByVal e As TblEventoProductoServicioRowChangeEvent) Handles Me.TblEventoProductoServicioRowChanging
            
        End Sub
        
        Private Sub TblEventoProductoServicioDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idEventoProductoServicioColumn.ColumnName) Then
                
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TblEventoProductoServicioRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Owning typed table, cached at construction. Each property reads its column through this
        ''' table's cached column fields.
        ''' </summary>
        Private tableTblEventoProductoServicio As TblEventoProductoServicioDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The cast holds because rows are created only through the typed table's
            ' NewRowFromBuilder.
            Me.tableTblEventoProductoServicio = CType(Me.Table,TblEventoProductoServicioDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEventoProductoServicio() As Integer
            Get
                Try 
                    ' A DBNull value fails the Integer conversion with InvalidCastException, which
                    ' is rethrown as StrongTypingException with the column named. For example, a
                    ' row added without setting this column throws here, so callers should test
                    ' IsidEventoProductoServicioNull first.
                    Return CType(Me(Me.tableTblEventoProductoServicio.idEventoProductoServicioColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEventoProductoServicio' de la tabla 'TblEventoProductoS"& _ 
                            "ervicio' es DBNull.", e)
                End Try
            End Get
            Set
                ' Writes through the row indexer, so the table's column-change events and type
                ' checks apply. When no edit is open, the change commits at once with RowChanging
                ' and RowChanged.
                Me(Me.tableTblEventoProductoServicio.idEventoProductoServicioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEventoOperativo() As Integer
            Get
                Try 
                    ' Same DBNull rule as idEventoProductoServicio: an unset value throws
                    ' StrongTypingException instead of returning 0.
                    Return CType(Me(Me.tableTblEventoProductoServicio.idEventoOperativoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEventoOperativo' de la tabla 'TblEventoProductoServicio"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoProductoServicio.idEventoOperativoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idProductoServicio() As Integer
            Get
                Try 
                    ' An unset value raises StrongTypingException; check IsidProductoServicioNull
                    ' before reading.
                    Return CType(Me(Me.tableTblEventoProductoServicio.idProductoServicioColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idProductoServicio' de la tabla 'TblEventoProductoServici"& _ 
                            "o' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoProductoServicio.idProductoServicioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seleccionado() As Boolean
            Get
                Try 
                    ' DBNull is not read as False. An unset flag throws StrongTypingException, so
                    ' a DBNull value differs from an explicit False.
                    Return CType(Me(Me.tableTblEventoProductoServicio.seleccionadoColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'seleccionado' de la tabla 'TblEventoProductoServicio' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoProductoServicio.seleccionadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEventoProductoServicioNull() As Boolean
            ' The safe test before reading idEventoProductoServicio, since that getter throws on
            ' DBNull.
            Return Me.IsNull(Me.tableTblEventoProductoServicio.idEventoProductoServicioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEventoProductoServicioNull()
            ' DBNull is accepted because InitClass leaves every column nullable.
            Me(Me.tableTblEventoProductoServicio.idEventoProductoServicioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEventoOperativoNull() As Boolean
            ' Lets callers tell a missing operative event id apart before the typed getter throws.
            Return Me.IsNull(Me.tableTblEventoProductoServicio.idEventoOperativoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEventoOperativoNull()
            Me(Me.tableTblEventoProductoServicio.idEventoOperativoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidProductoServicioNull() As Boolean
            ' Guard for idProductoServicio, whose getter throws on DBNull.
            Return Me.IsNull(Me.tableTblEventoProductoServicio.idProductoServicioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidProductoServicioNull()
            Me(Me.tableTblEventoProductoServicio.idProductoServicioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsseleccionadoNull() As Boolean
            ' Distinguishes an unset flag from False before the typed getter is used.
            Return Me.IsNull(Me.tableTblEventoProductoServicio.seleccionadoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetseleccionadoNull()
            ' Puts the flag back to the unset state that a new row starts in.
            Me(Me.tableTblEventoProductoServicio.seleccionadoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblEventoProductoServicioRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The row and action are captured once at construction and exposed read-only, so handlers
        ''' all see the same values.
        ''' </summary>
        Private eventRow As TblEventoProductoServicioRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblEventoProductoServicioRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblEventoProductoServicioRow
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
