' A DataSet subclass that carries one table, TblTipoEmpresa, whose rows hold an Integer
' idTipoEmpresa and a String nombreTipoEmpresa. It exposes them through typed table, row and
' event-argument classes nested inside it. The set's tableTblTipoEmpresa field and the table's two
' column fields are cached references. InitVars rebinds them by name after every path that
' rebuilds the schema: deserialization, XML reading, cloning and removal from Tables. Rows are
' created through NewRowFromBuilder, so the indexer and the typed events can cast without checks,
' and the two shared schema methods add the set's XSD to an XmlSchemaSet unless a byte-identical
' schema is already there.
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsTipoEmpresa"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class DsTipoEmpresa
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Cached typed reference to the table in MyBase.Tables; set by InitClass, rebound by InitVars,
    ''' and Nothing once no table of that name remains in the collection.
    ''' </summary>
    Private tableTblTipoEmpresa As TblTipoEmpresaDataTable
    
    ''' <summary>
    ''' Backs the overridden SchemaSerializationMode property; because the value lives only in this
    ''' field, Clone copies it explicitly.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        ' BeginInit/EndInit bracket InitClass so the table and its columns are added as one
        ' initialization.
        Me.BeginInit
        Me.InitClass
        ' Handlers are attached only after InitClass has added the table; SchemaChanged reacts
        ' only to removals, so the Add inside InitClass never reaches it.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        ' The third argument is False, so schema construction is left to the branches below, which
        ' choose between binary and XML restoration.
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            ' Binary payload: only the set's field is rebound (False skips the table's own
            ' InitVars) and the handlers are attached, then the method returns without reading the
            ' XmlSchema entry.
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' On the XML path the schema arrives as a string under the key XmlSchema and feeds
        ' whichever branch follows.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' With IncludeSchema the schema is loaded into a throwaway DataSet and merged in, so
        ' TblTipoEmpresa is recreated as the typed class; otherwise the schema is read directly
        ' into this set.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("TblTipoEmpresa")) Is Nothing) Then
                ' The copy constructor takes only table-level settings, not columns; the Merge
                ' below adds the columns because it uses MissingSchemaAction.Add.
                MyBase.Tables.Add(New TblTipoEmpresaDataTable(ds.Tables("TblTipoEmpresa")))
            End If
            ' Set-level properties come from the incoming schema, so a round trip keeps the
            ' sender's name, prefix, namespace, locale, case sensitivity and constraint setting.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' InitVars must follow Merge, because the column fields can be bound by name only once
            ' Merge has added the columns.
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is loaded after the schema is in place, and the handlers are attached last so
        ' later removals rebind the cached field.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Returns the cached field rather than a fresh lookup, so it reflects the last InitVars; after
    ''' the table is removed it returns Nothing.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblTipoEmpresa() As TblTipoEmpresaDataTable
        Get
            Return Me.tableTblTipoEmpresa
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
    ''' Shadows the base collection only to mark it Hidden for designer serialization; it returns
    ''' the same object as MyBase.Tables.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    ''' <summary>
    ''' Same pattern as Tables, for the relations collection, which InitClass leaves empty.
    ''' </summary>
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
        ' InitVars rebinds the clone's cached field by name to the table inside the clone's own
        ' collection, and the serialization mode is copied from this instance's field.
        Dim cln As DsTipoEmpresa = CType(MyBase.Clone,DsTipoEmpresa)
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
        ' Mirrors the deserialization constructor: with IncludeSchema the whole document is read
        ' into a plain DataSet and merged in; otherwise ReadXml fills this set directly and
        ' InitVars rebinds the fields.
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset empties the set first; without it, adding a second table named TblTipoEmpresa
            ' would fail as a duplicate name.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("TblTipoEmpresa")) Is Nothing) Then
                MyBase.Tables.Add(New TblTipoEmpresaDataTable(ds.Tables("TblTipoEmpresa")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge with preserveChanges False and MissingSchemaAction.Add brings in both the
            ' columns and the rows read from the reader.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        ' The schema is written to memory and parsed back, because XmlSchema.Read needs a reader
        ' over the serialized text.
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinds to the start; without it the reader would begin at the end of the written schema
        ' and find nothing.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' If no table has that name, the field becomes Nothing and the check below skips the
        ' table's InitVars; a table of that name that is not the typed class would make the cast
        ' throw.
        Me.tableTblTipoEmpresa = CType(MyBase.Tables("TblTipoEmpresa"),TblTipoEmpresaDataTable)
        ' False is passed only on the binary deserialization path.
        If (initTable = true) Then
            If (Not (Me.tableTblTipoEmpresa) Is Nothing) Then
                Me.tableTblTipoEmpresa.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        ' DataSetName and Namespace are what the schema methods read when they build their
        ' wildcard and the namespace attribute.
        Me.DataSetName = "DsTipoEmpresa"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsTipoEmpresa.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' Every instance built by the public constructor or InitializeDerivedDataSet starts with
        ' the typed table and its two columns.
        Me.tableTblTipoEmpresa = New TblTipoEmpresaDataTable()
        MyBase.Tables.Add(Me.tableTblTipoEmpresa)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblTipoEmpresa() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        ' Only removals matter: after a table or relation is removed, InitVars looks the table up
        ' again, so the field becomes Nothing instead of pointing at a detached table. Adds are
        ' ignored, so a table added later is picked up only by another InitVars call.
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A throwaway instance supplies the namespace and schema.
        Dim ds As DsTipoEmpresa = New DsTipoEmpresa()
        ' The returned complex type is a sequence with one wildcard element limited to the set's
        ' namespace; the real schema goes into xs separately.
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' When xs already holds schemas for this target namespace, each is compared with dsSchema
        ' byte for byte; an identical one means the schema is already registered, so nothing is
        ' added.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    ' s2 is reused for every candidate, so it is truncated before each write.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Streams of different length cannot match, so the byte loop runs only when
                    ' lengths are equal and stops at the end or at the first mismatch.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' s1.ReadByte runs before s2.ReadByte and both advance even on a mismatch,
                        ' so a mismatch at the 10th byte of two 400-byte streams leaves
                        ' s1.Position at 10, and the end test below fails.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' Reaching the end of s1 means every byte matched.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' Both streams are closed on every exit, including the early Return from inside
                ' the loop.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' Reached when xs has no schema for the namespace or none matched byte for byte.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Signature shared by the four typed row events; the argument carries the typed row and its
    ''' DataRowAction.
    ''' </summary>
    Public Delegate Sub TblTipoEmpresaRowChangeEventHandler(ByVal sender As Object, ByVal e As TblTipoEmpresaRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class TblTipoEmpresaDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached column references used by the typed row accessors; assigned in InitClass and
        ''' rebound by name in InitVars.
        ''' </summary>
        Private columnidTipoEmpresa As Global.System.Data.DataColumn
        
        Private columnnombreTipoEmpresa As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            ' The name must match the string the set uses in its lookups by name, or InitVars and
            ' the deserialization paths would not find this table.
            Me.TableName = "TblTipoEmpresa"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only when the source table differs
            ' from its own DataSet, so a table that inherited them keeps inheriting from this set;
            ' Locale is compared by its string form.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied unconditionally.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The base constructor restores columns and rows, and InitVars then binds the column
            ' fields to them by name.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idTipoEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidTipoEmpresa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nombreTipoEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreTipoEmpresa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblTipoEmpresaRow
            Get
                Return CType(Me.Rows(index),TblTipoEmpresaRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed versions of RowChanging, RowChanged, RowDeleting and RowDeleted, raised by the
        ''' On... overrides below after the base events.
        ''' </summary>
        Public Event TblTipoEmpresaRowChanging As TblTipoEmpresaRowChangeEventHandler
        
        Public Event TblTipoEmpresaRowChanged As TblTipoEmpresaRowChangeEventHandler
        
        Public Event TblTipoEmpresaRowDeleting As TblTipoEmpresaRowChangeEventHandler
        
        Public Event TblTipoEmpresaRowDeleted As TblTipoEmpresaRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblTipoEmpresaRow(ByVal row As TblTipoEmpresaRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblTipoEmpresaRow(ByVal idTipoEmpresa As Integer, ByVal nombreTipoEmpresa As String) As TblTipoEmpresaRow
            Dim rowTblTipoEmpresaRow As TblTipoEmpresaRow = CType(Me.NewRow,TblTipoEmpresaRow)
            Dim columnValuesArray() As Object = New Object() {idTipoEmpresa, nombreTipoEmpresa}
            rowTblTipoEmpresaRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblTipoEmpresaRow)
            Return rowTblTipoEmpresaRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The clone's column fields are rebound by name so they refer to the clone's columns,
            ' not this table's.
            Dim cln As TblTipoEmpresaDataTable = CType(MyBase.Clone,TblTipoEmpresaDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Gives base operations that need a new table of this type, such as Clone, an instance
            ' of the typed class.
            Return New TblTipoEmpresaDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            ' A lookup by name returns Nothing for an absent column instead of throwing.
            Me.columnidTipoEmpresa = MyBase.Columns("idTipoEmpresa")
            Me.columnnombreTipoEmpresa = MyBase.Columns("nombreTipoEmpresa")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' Both columns have no expression and map to XML elements; no key, uniqueness or
            ' non-null rule is set, so duplicate ids and DBNull values are accepted, and the row
            ' class offers Is...Null methods to test for them.
            Me.columnidTipoEmpresa = New Global.System.Data.DataColumn("idTipoEmpresa", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidTipoEmpresa)
            Me.columnnombreTipoEmpresa = New Global.System.Data.DataColumn("nombreTipoEmpresa", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreTipoEmpresa)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblTipoEmpresaRow() As TblTipoEmpresaRow
            ' NewRow goes through NewRowFromBuilder, so the cast succeeds; the row stays detached
            ' until it is added.
            Return CType(Me.NewRow,TblTipoEmpresaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Every row this table creates is of the typed class, which the indexer and the event
            ' overrides rely on for their casts.
            Return New TblTipoEmpresaRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Reports the typed row class to the base table.
            Return GetType(TblTipoEmpresaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base handler runs first; the typed event is raised only when a handler is
            ' attached, so no argument object is built otherwise. The three overrides below follow
            ' the same order.
            MyBase.OnRowChanged(e)
            If (Not (Me.TblTipoEmpresaRowChangedEvent) Is Nothing) Then
                RaiseEvent TblTipoEmpresaRowChanged(Me, New TblTipoEmpresaRowChangeEvent(CType(e.Row,TblTipoEmpresaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblTipoEmpresaRowChangingEvent) Is Nothing) Then
                RaiseEvent TblTipoEmpresaRowChanging(Me, New TblTipoEmpresaRowChangeEvent(CType(e.Row,TblTipoEmpresaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblTipoEmpresaRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblTipoEmpresaRowDeleted(Me, New TblTipoEmpresaRowChangeEvent(CType(e.Row,TblTipoEmpresaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblTipoEmpresaRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblTipoEmpresaRowDeleting(Me, New TblTipoEmpresaRowChangeEvent(CType(e.Row,TblTipoEmpresaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblTipoEmpresaRow(ByVal row As TblTipoEmpresaRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            ' Describes diffgram-shaped content: any number of elements from the XSD namespace (an
            ' inline schema), then at least one element from the diffgram namespace, both checked
            ' laxly.
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsTipoEmpresa = New DsTipoEmpresa()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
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
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            ' Fixed attributes name the owning set's namespace and this table's type name.
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TblTipoEmpresaDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' Adds the whole set's schema to xs, using the same byte-for-byte duplicate check as
            ' GetTypedDataSetSchema.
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
        
        Private Sub TblTipoEmpresaDataTable_TblTipoEmpresaRowChanging(ByVal sender As Object, ByVal e As TblTipoEmpresaRowChangeEvent) Handles Me.TblTipoEmpresaRowChanging
        End Sub
        
        Private Sub TblTipoEmpresaDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idTipoEmpresaColumn.ColumnName) Then
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblTipoEmpresaRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Owning table, cached once at construction so the accessors reach the column fields
        ''' without casting on every call.
        ''' </summary>
        Private tableTblTipoEmpresa As TblTipoEmpresaDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Me.Table is already set by the builder, and for rows from NewRowFromBuilder it is a
            ' TblTipoEmpresaDataTable.
            Me.tableTblTipoEmpresa = CType(Me.Table,TblTipoEmpresaDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idTipoEmpresa() As Integer
            Get
                Try 
                    ' Casting DBNull to Integer throws InvalidCastException, which is rethrown as
                    ' StrongTypingException with the original as inner exception; check
                    ' IsidTipoEmpresaNull first when the column may be empty.
                    Return CType(Me(Me.tableTblTipoEmpresa.idTipoEmpresaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idTipoEmpresa' de la tabla 'TblTipoEmpresa' es DBNull.", e)
                End Try
            End Get
            Set
                ' Writes through the row indexer, so the table's column and row change events
                ' fire.
                Me(Me.tableTblTipoEmpresa.idTipoEmpresaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombreTipoEmpresa() As String
            Get
                Try 
                    ' A DBNull string also fails the cast, so the getter throws rather than
                    ' returning Nothing.
                    Return CType(Me(Me.tableTblTipoEmpresa.nombreTipoEmpresaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreTipoEmpresa' de la tabla 'TblTipoEmpresa' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblTipoEmpresa.nombreTipoEmpresaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidTipoEmpresaNull() As Boolean
            ' Tests for DBNull without reading the value, so it cannot throw the way the getter
            ' does.
            Return Me.IsNull(Me.tableTblTipoEmpresa.idTipoEmpresaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidTipoEmpresaNull()
            ' Storing DBNull is the only way to empty this column, since the Integer setter cannot
            ' take a null.
            Me(Me.tableTblTipoEmpresa.idTipoEmpresaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreTipoEmpresaNull() As Boolean
            Return Me.IsNull(Me.tableTblTipoEmpresa.nombreTipoEmpresaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreTipoEmpresaNull()
            Me(Me.tableTblTipoEmpresa.nombreTipoEmpresaColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblTipoEmpresaRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row and action are fixed at construction and exposed read-only.
        ''' </summary>
        Private eventRow As TblTipoEmpresaRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblTipoEmpresaRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblTipoEmpresaRow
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
