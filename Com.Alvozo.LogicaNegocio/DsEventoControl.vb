' Defines a DataSet that holds one table of six columns (four Integer, two Boolean), along with a
' row class whose properties are typed and an event-args class for row changes. The public
' constructors call InitClass, which builds the table and its columns directly. The
' deserialization paths and XML reads instead rebuild the table from a schema and then call
' InitVars to rebind the cached table and column references. Row properties read through those
' cached column references on their owning table, so InitVars must run whenever the table or its
' columns are replaced. The static schema-provider methods add this dataset's schema to a caller's
' XmlSchemaSet unless an equal serialized schema is already stored under the same namespace.
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsEventoControl"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class DsEventoControl
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Cached reference to the table named "TblEventoControl" in MyBase.Tables. InitClass sets it,
    ''' and InitVars refreshes it. It becomes Nothing when no table of that name is present, for
    ''' example after the table is removed.
    ''' </summary>
    Private tableTblEventoControl As TblEventoControlDataTable
    
    ''' <summary>
    ''' Starts as IncludeSchema. The SchemaSerializationMode override reads and writes only this
    ''' field, and Clone copies it onto the clone.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Builds the table inside BeginInit/EndInit. The CollectionChanged handlers are attached after
    ''' the table is added, so later removals of tables or relations keep the cached field in step.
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
    ''' Deserialization constructor. The False argument asks the base not to build the schema
    ''' itself, so this body restores it along one of two paths before the row data is loaded.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        ' In binary format the base constructor has already restored the tables, so only the table
        ' field is rebound; passing False skips rebinding the column fields.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The schema travels as a string under the key "XmlSchema". It is parsed either into a
        ' scratch DataSet or directly into this one, depending on the serialization mode.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' The typed table is added only if the scratch schema contains a table with this name;
            ' otherwise the InitVars call below leaves tableTblEventoControl as Nothing.
            If (Not (ds.Tables("TblEventoControl")) Is Nothing) Then
                ' The copy constructor brings over only table-level settings such as name, prefix
                ' and locale, so the new typed table starts with no columns.
                MyBase.Tables.Add(New TblEventoControlDataTable(ds.Tables("TblEventoControl")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge with MissingSchemaAction.Add copies the columns of the scratch table into the
            ' empty typed table. InitVars must follow, so the cached column fields point at these
            ' merged columns.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is read only after the schema is in place, because rows need their columns to
        ' exist first.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Returns the cached field rather than looking the table up by name. The value is Nothing if
    ''' the table is absent or has been removed.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblEventoControl() As TblEventoControlDataTable
        Get
            Return Me.tableTblEventoControl
        End Get
    End Property
    
    ''' <summary>
    ''' The value set here is what Clone copies across to the clone.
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
    ''' Passes through to the base collection unchanged. The attribute only hides it from designer
    ''' serialization, since InitClass rebuilds the table at construction.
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
    ''' Base-class hook that rebuilds the table and columns through InitClass, as the default
    ''' constructor does, inside BeginInit/EndInit.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' The base Clone copies the schema into a new instance. InitVars then rebinds the clone's
    ''' table and column fields to whatever table the clone holds under the expected name, and the
    ''' serialization mode is copied separately because it is kept in a private field.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DsEventoControl = CType(MyBase.Clone,DsEventoControl)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Returning False keeps the Tables collection out of design-time serialization, since the
    ''' constructor recreates its contents.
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
    ''' Read side of XML serialization. When the incoming XML carries its own schema, the table is
    ''' rebuilt from a scratch DataSet, just as in the deserialization constructor; otherwise the
    ''' XML is read straight into this instance.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset clears the existing tables first, so the table added below does not clash with
            ' the one InitClass created.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ' ReadXml on the scratch DataSet loads both schema and rows. The later Merge therefore
            ' carries the rows into this instance as well as the columns.
            ds.ReadXml(reader)
            If (Not (ds.Tables("TblEventoControl")) Is Nothing) Then
                MyBase.Tables.Add(New TblEventoControlDataTable(ds.Tables("TblEventoControl")))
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
            ' Without an inline schema the existing typed table receives the data. InitVars still
            ' runs in case reading changed the table or columns.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Produces an XmlSchema object by writing this dataset's schema to a memory stream and parsing
    ''' it back.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' The write leaves the stream positioned at its end. Rewinding to 0 lets XmlSchema.Read
        ' see the content instead of an empty stream.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Rebinds both the table field and, through the table's own InitVars, its column fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' Looks the table up by name. If a table of that name exists but is not a
    ''' TblEventoControlDataTable, the CType cast throws InvalidCastException. If the table is
    ''' missing, the field becomes Nothing and no column binding happens.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableTblEventoControl = CType(MyBase.Tables("TblEventoControl"),TblEventoControlDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblEventoControl) Is Nothing) Then
                Me.tableTblEventoControl.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Sets the dataset name and namespace used in XML output and in GetTypedDataSetSchema, turns
    ''' on constraint enforcement, and creates and registers the single table.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsEventoControl"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsEventoControl.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblEventoControl = New TblEventoControlDataTable
        MyBase.Tables.Add(Me.tableTblEventoControl)
    End Sub
    
    ''' <summary>
    ''' Returning False keeps the table property out of design-time serialization.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblEventoControl() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Reacts only to Remove actions. After a table is removed, InitVars sets the field to Nothing
    ''' instead of leaving it pointing at a detached table; Add and Refresh actions are ignored.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Schema provider for XML serialization of the dataset. It returns a complex type whose
    ''' content is a single xs:any restricted to this dataset's namespace, and it makes sure the
    ''' dataset's own schema is present in xs.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DsEventoControl = New DsEventoControl
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        ' Creating a DsEventoControl here runs InitClass, so ds.Namespace holds the namespace that
        ' InitClass set.
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' Schemas already stored under the same target namespace are compared against this one by
        ' their serialized bytes, so an equal copy is not added twice.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    ' s2 is truncated before each candidate is written, so bytes from an earlier,
                    ' longer candidate cannot linger in the stream.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Schemas whose serialized lengths differ are skipped without any byte
                    ' comparison.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' Reads one byte from each stream per step and stops at the first unequal
                        ' pair or when s1 runs out. Because AndAlso short-circuits, no byte is
                        ' read once s1 is exhausted.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' Only a comparison that leaves s1 at its end returns early, with the
                        ' schema set left as it was.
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
        ' Reached when the namespace is absent from xs or no stored schema compared equal, so the
        ' dataset schema is added.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Signature shared by the four typed row events on TblEventoControlDataTable.
    ''' </summary>
    Public Delegate Sub TblEventoControlRowChangeEventHandler(ByVal sender As Object, ByVal e As TblEventoControlRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblEventoControlDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached column references; this and the five fields below follow the same pattern.
        ''' InitClass sets them when it creates the columns, and InitVars rebinds them by name when
        ''' the columns came from elsewhere. Row properties index through them, so they must match
        ''' the columns currently in the table.
        ''' </summary>
        Private columnidEventoControl As Global.System.Data.DataColumn
        
        Private columnidEventoOperativo As Global.System.Data.DataColumn
        
        Private columnidControl As Global.System.Data.DataColumn
        
        Private columnseleccionControl As Global.System.Data.DataColumn
        
        Private columncumpleControles As Global.System.Data.DataColumn
        
        Private columnidAmenaza As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' TableName is set before InitClass and must stay "TblEventoControl", because the
        ''' dataset's InitVars finds the table by that name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblEventoControl"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies only table-level settings from a table that belongs to a DataSet, because
        ''' table.DataSet is dereferenced. Columns and rows are not copied; callers merge them in
        ''' afterwards.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are set only when the source table overrides its
            ' dataset's value. Otherwise this table keeps inheriting from whichever dataset it
            ' joins. Locales are compared by their culture names, so es-ES against en-US counts as
            ' a difference and is copied.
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
        
        ''' <summary>
        ''' The base constructor restores columns and rows from the serialized data, and InitVars
        ''' then binds the column fields to those restored columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEventoControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEventoControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEventoOperativoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEventoOperativo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property seleccionControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseleccionControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cumpleControlesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncumpleControles
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidAmenaza
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Indexes Rows and casts the result to the typed row. An out-of-range index fails inside
        ''' Rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblEventoControlRow
            Get
                Return CType(Me.Rows(index),TblEventoControlRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events are raised only from the On* overrides below, after the base class
        ''' has raised its untyped events.
        ''' </summary>
        Public Event TblEventoControlRowChanging As TblEventoControlRowChangeEventHandler
        
        Public Event TblEventoControlRowChanged As TblEventoControlRowChangeEventHandler
        
        Public Event TblEventoControlRowDeleting As TblEventoControlRowChangeEventHandler
        
        Public Event TblEventoControlRowDeleted As TblEventoControlRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblEventoControlRow(ByVal row As TblEventoControlRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' The array order must match the column order set in InitClass. For example, (1, 5, 7,
        ''' True, False, 3) gives idEventoControl 1, idEventoOperativo 5, idControl 7,
        ''' seleccionControl True, cumpleControles False and idAmenaza 3. The row is added at once,
        ''' so the change events fire before the row is returned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblEventoControlRow(ByVal idEventoControl As Integer, ByVal idEventoOperativo As Integer, ByVal idControl As Integer, ByVal seleccionControl As Boolean, ByVal cumpleControles As Boolean, ByVal idAmenaza As Integer) As TblEventoControlRow
            Dim rowTblEventoControlRow As TblEventoControlRow = CType(Me.NewRow,TblEventoControlRow)
            Dim columnValuesArray() As Object = New Object() {idEventoControl, idEventoOperativo, idControl, seleccionControl, cumpleControles, idAmenaza}
            rowTblEventoControlRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblEventoControlRow)
            Return rowTblEventoControlRow
        End Function
        
        ''' <summary>
        ''' Enumerates Rows directly. Every item is a TblEventoControlRow, because NewRowFromBuilder
        ''' creates all rows, so a typed For Each variable casts without error.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' The base Clone copies the column schema through CreateInstance. InitVars then points the
        ''' clone's fields at the clone's own columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblEventoControlDataTable = CType(MyBase.Clone,TblEventoControlDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Lets base operations that need a fresh instance, such as Clone, produce this typed table
        ''' instead of a plain DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblEventoControlDataTable
        End Function
        
        ''' <summary>
        ''' Looks each column up by name. A missing name leaves that field Nothing, so any row
        ''' accessor for that column gets Nothing as its column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnidEventoControl = MyBase.Columns("idEventoControl")
            Me.columnidEventoOperativo = MyBase.Columns("idEventoOperativo")
            Me.columnidControl = MyBase.Columns("idControl")
            Me.columnseleccionControl = MyBase.Columns("seleccionControl")
            Me.columncumpleControles = MyBase.Columns("cumpleControles")
            Me.columnidAmenaza = MyBase.Columns("idAmenaza")
        End Sub
        
        ''' <summary>
        ''' Each column has no expression and is mapped as an XML child element. The order of the
        ''' Add calls fixes the ItemArray order that AddTblEventoControlRow relies on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnidEventoControl = New Global.System.Data.DataColumn("idEventoControl", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEventoControl)
            Me.columnidEventoOperativo = New Global.System.Data.DataColumn("idEventoOperativo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEventoOperativo)
            Me.columnidControl = New Global.System.Data.DataColumn("idControl", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidControl)
            Me.columnseleccionControl = New Global.System.Data.DataColumn("seleccionControl", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseleccionControl)
            Me.columncumpleControles = New Global.System.Data.DataColumn("cumpleControles", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncumpleControles)
            Me.columnidAmenaza = New Global.System.Data.DataColumn("idAmenaza", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidAmenaza)
        End Sub
        
        ''' <summary>
        ''' Returns a detached row with this table's columns. It joins Rows only when passed to
        ''' AddTblEventoControlRow or Rows.Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblEventoControlRow() As TblEventoControlRow
            Return CType(Me.NewRow,TblEventoControlRow)
        End Function
        
        ''' <summary>
        ''' Makes every row created through NewRow a TblEventoControlRow. The casts in Item,
        ''' NewTblEventoControlRow and the event overrides depend on this.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblEventoControlRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblEventoControlRow)
        End Function
        
        ''' <summary>
        ''' The base handler runs first, so untyped RowChanged subscribers see the change before
        ''' typed ones. The typed event args are built only when at least one typed handler is
        ''' attached.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblEventoControlRowChangedEvent) Is Nothing) Then
                RaiseEvent TblEventoControlRowChanged(Me, New TblEventoControlRowChangeEvent(CType(e.Row,TblEventoControlRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Follows the same order as OnRowChanged. A handler that throws here stops the pending
        ''' change, as with the base RowChanging event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblEventoControlRowChangingEvent) Is Nothing) Then
                RaiseEvent TblEventoControlRowChanging(Me, New TblEventoControlRowChangeEvent(CType(e.Row,TblEventoControlRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised after a row is marked Deleted, with the row wrapped in the typed args.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblEventoControlRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblEventoControlRowDeleted(Me, New TblEventoControlRowChangeEvent(CType(e.Row,TblEventoControlRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before the deletion takes effect, after the base RowDeleting subscribers have
        ''' run.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblEventoControlRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblEventoControlRowDeleting(Me, New TblEventoControlRowChangeEvent(CType(e.Row,TblEventoControlRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove takes the row out of the table entirely instead of marking it Deleted, so no
        ''' deleted row remains for later change tracking.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblEventoControlRow(ByVal row As TblEventoControlRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Schema provider for the table on its own. It describes a sequence of an optional,
        ''' repeatable lax xs:any in the XML Schema namespace for an inline schema, followed by one
        ''' required lax xs:any in the diffgram namespace for the data.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DsEventoControl = New DsEventoControl
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MaxOccurs is left at its default, so the diffgram element must occur exactly once.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            ' The fixed attributes record the dataset namespace and the table class name. The
            ' namespace value comes from the dataset created above, whose InitClass set it.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TblEventoControlDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' The dataset schema is added to xs using the same byte-comparison check as
            ' GetTypedDataSetSchema, so an equal schema already stored under the namespace is not
            ' added again.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
            ' Reached when no stored schema under the namespace compared equal.
            xs.Add(dsSchema)
            Return type
        End Function
        
        Private Sub TblEventoControlDataTable_TblEventoControlRowChanging(ByVal sender As Object, ByVal e As TblEventoControlRowChangeEvent) Handles Me.TblEventoControlRowChanging
        End Sub
        
        Private Sub TblEventoControlDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idEventoControlColumn.ColumnName) Then
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblEventoControlRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Owning table, cast once in the constructor so each property can reach its cached column
        ''' without a lookup.
        ''' </summary>
        Private tableTblEventoControl As TblEventoControlDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblEventoControl = CType(Me.Table,TblEventoControlDataTable)
        End Sub
        
        ''' <summary>
        ''' A DBNull value fails the Integer CType with InvalidCastException, which is rethrown as
        ''' StrongTypingException carrying a Spanish message that says the column is DBNull. Call
        ''' IsidEventoControlNull first when the value may be missing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEventoControl() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoControl.idEventoControlColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEventoControl' de la tabla 'TblEventoControl' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoControl.idEventoControlColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same DBNull-to-StrongTypingException getter pattern as idEventoControl.
        ''' Assigning through the setter raises the table's column and row change events.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEventoOperativo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoControl.idEventoOperativoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEventoOperativo' de la tabla 'TblEventoControl' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoControl.idEventoOperativoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idControl() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoControl.idControlColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idControl' de la tabla 'TblEventoControl' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoControl.idControlColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern for a Boolean column: a DBNull value throws StrongTypingException instead
        ''' of returning False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seleccionControl() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoControl.seleccionControlColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'seleccionControl' de la tabla 'TblEventoControl' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoControl.seleccionControlColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the same pattern; check IscumpleControlesNull before reading when the value may
        ''' be missing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cumpleControles() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoControl.cumpleControlesColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'cumpleControles' de la tabla 'TblEventoControl' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoControl.cumpleControlesColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the same pattern as the other Integer columns; IsidAmenazaNull guards the
        ''' getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idAmenaza() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoControl.idAmenazaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idAmenaza' de la tabla 'TblEventoControl' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoControl.idAmenazaColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' True when the stored value is DBNull, which is the case where the idEventoControl getter
        ''' would throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEventoControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoControl.idEventoControlColumn)
        End Function
        
        ''' <summary>
        ''' Writes DBNull, which is allowed because InitClass leaves AllowDBNull at its default. A
        ''' read through the property afterwards throws StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEventoControlNull()
            Me(Me.tableTblEventoControl.idEventoControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the idEventoOperativo getter, in the same way.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEventoOperativoNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoControl.idEventoOperativoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEventoOperativoNull()
            Me(Me.tableTblEventoControl.idEventoOperativoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoControl.idControlColumn)
        End Function
        
        ''' <summary>
        ''' Clears idControl to DBNull; IsidControlNull then returns True.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidControlNull()
            Me(Me.tableTblEventoControl.idControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsseleccionControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoControl.seleccionControlColumn)
        End Function
        
        ''' <summary>
        ''' After this call, seleccionControl reads throw instead of returning a Boolean.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetseleccionControlNull()
            Me(Me.tableTblEventoControl.seleccionControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscumpleControlesNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoControl.cumpleControlesColumn)
        End Function
        
        ''' <summary>
        ''' Clears cumpleControles the same way SetseleccionControlNull clears its column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcumpleControlesNull()
            Me(Me.tableTblEventoControl.cumpleControlesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoControl.idAmenazaColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in idAmenaza, and IsidAmenazaNull then reports True.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidAmenazaNull()
            Me(Me.tableTblEventoControl.idAmenazaColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblEventoControlRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row and action are fixed at construction and exposed read-only, so handlers cannot swap
        ''' the row they receive.
        ''' </summary>
        Private eventRow As TblEventoControlRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' The table's On* overrides build these args from the base event's row, cast to the typed
        ''' row, and its DataRowAction, such as Add, Change or Delete.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblEventoControlRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblEventoControlRow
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
