' Keeps one in-memory table in which each row holds four integer columns, a string, a decimal and
' a boolean, and exposes them through typed properties. The outer DataSet builds the table in
' InitClass when constructed, or rebuilds it from serialized data or XML. InitVars then re-binds
' the cached table field, and the table's cached column fields, by name to whatever the
' collections now hold. Rows come from the table's NewRow, which goes through NewRowFromBuilder,
' so each row is the typed row class and keeps a reference to its table. Base row events are
' re-raised as typed events, and the two schema provider functions add the set's XML schema to a
' schema set unless an equal-looking one is already registered for that namespace.
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsEventoCuentaPUC"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class DsEventoCuentaPUC
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Cached reference to the one typed table. InitVars re-reads it from Tables by name, so it
    ''' becomes Nothing when no table of that name is present, for example after a deserialized
    ''' schema lacked it.
    ''' </summary>
    Private tableTblEventoCuentaPUC As TblEventoCuentaPUCDataTable
    
    ''' <summary>
    ''' Backing value for the SchemaSerializationMode override. It starts as IncludeSchema,
    ''' InitClass sets it again, and Clone copies it to the copy.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        ' BeginInit and EndInit bracket InitClass so the table and its seven columns are set up as
        ' one initialization before the set is used.
        Me.BeginInit
        Me.InitClass
        ' One handler listens to both Tables and Relations. Whenever a table or relation is
        ' removed, SchemaChanged re-runs InitVars so the cached table field does not keep pointing
        ' at a removed table.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        ' The false argument tells the base constructor not to build the schema itself; the code
        ' below decides how to rebuild it from the stream.
        MyBase.New(info, context, false)
        ' For binary data the base has already restored the tables. Only the set's cached field is
        ' re-bound; the table's own deserialization constructor binds its column fields, so
        ' InitVars is called with false.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' For XML-style serialization the schema travels as a string stored under the "XmlSchema"
        ' key.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' With IncludeSchema the schema is first read into a plain DataSet, so the typed table can
        ' be built from the table found there and the set-level settings can be copied across
        ' before merging.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' If the serialized schema has no table of this name, no typed table is added, and
            ' after InitVars the TblEventoCuentaPUC property returns Nothing.
            If (Not (ds.Tables("TblEventoCuentaPUC")) Is Nothing) Then
                ' The table constructor used here copies only table-level settings and adds no
                ' columns, so this table's columns arrive through the Merge below.
                MyBase.Tables.Add(New TblEventoCuentaPUCDataTable(ds.Tables("TblEventoCuentaPUC")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge with MissingSchemaAction.Add creates the columns, and any other tables, that
            ' are missing from this set; preserveChanges false lets the incoming values win.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' Runs after Merge so the table's column fields bind to the columns Merge has just
            ' created; before it they would be Nothing.
            Me.InitVars
        Else
            ' Without IncludeSchema the schema string is read straight into this set rather than
            ' through a temporary copy.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is restored only after the schema exists, since the rows need their tables and
        ' columns in place.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblEventoCuentaPUC() As TblEventoCuentaPUCDataTable
        Get
            Return Me.tableTblEventoCuentaPUC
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
        ' The base Clone copies the structure into a new instance of this type. InitVars then
        ' re-binds that copy's cached table and column fields by name to the tables it actually
        ' holds.
        Dim cln As DsEventoCuentaPUC = CType(MyBase.Clone,DsEventoCuentaPUC)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        ' Returning false stops designer code serialization from writing out the Tables
        ' collection.
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        ' Returning false stops designer code serialization from writing out the Relations
        ' collection.
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset clears the existing tables first; otherwise the typed table added below would
            ' collide with the table InitClass already added under the same name.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' The whole document, schema and data, goes into a temporary plain DataSet, and is
            ' moved into this set with the same table construction and Merge steps as the
            ' deserialization constructor.
            ds.ReadXml(reader)
            If (Not (ds.Tables("TblEventoCuentaPUC")) Is Nothing) Then
                MyBase.Tables.Add(New TblEventoCuentaPUCDataTable(ds.Tables("TblEventoCuentaPUC")))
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
            ' Without an included schema, data is read into the tables this set already has, and
            ' InitVars re-binds the fields afterwards.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Writing leaves the stream positioned at its end, so it is rewound to 0; otherwise
        ' XmlSchema.Read would find no content.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' The lookup is by table name and yields Nothing when no such table exists. The CType cast
        ' expects that table to be the typed class.
        Me.tableTblEventoCuentaPUC = CType(MyBase.Tables("TblEventoCuentaPUC"),TblEventoCuentaPUCDataTable)
        If (initTable = true) Then
            ' The null check covers a set whose schema lacked this table, so the table's InitVars
            ' is only called on an existing table.
            If (Not (Me.tableTblEventoCuentaPUC) Is Nothing) Then
                Me.tableTblEventoCuentaPUC.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        ' Fixes the set name, an empty prefix, the XML namespace and constraint enforcement before
        ' the single table is created and added.
        Me.DataSetName = "DsEventoCuentaPUC"
        Me.Prefix = ""
        ' This namespace is what both schema provider functions use: as the namespace of the any
        ' element and as the fixed value of the namespace attribute.
        Me.Namespace = "http://tempuri.org/DsEventoCuentaPUC.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblEventoCuentaPUC = New TblEventoCuentaPUCDataTable()
        MyBase.Tables.Add(Me.tableTblEventoCuentaPUC)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblEventoCuentaPUC() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        ' Only removals matter, since a removed table must not stay cached. Additions are bound by
        ' the constructors and read paths, which call InitVars themselves.
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DsEventoCuentaPUC = New DsEventoCuentaPUC()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        ' A fresh instance is created only to get the schema and namespace that InitClass sets up.
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' Only when xs already holds schemas for this target namespace is each one compared with
        ' the set's schema, so the same schema is not added twice.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' s1 holds this set's serialized schema once; s2 is reused for each candidate
                ' schema in turn.
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    ' SetLength(0) empties s2 before each candidate is written, so bytes from the
                    ' previous candidate cannot affect the comparison.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Schemas whose serialized lengths differ are skipped without comparing bytes.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' Reads one byte from each stream per pass and stops at the first
                        ' differing pair. If the bytes first differ at offset 40 of a 1200-byte
                        ' stream, s1.Position ends at 41, not 1200, and the candidate is not
                        ' treated as a match.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' When s1 has been read to its end, the schema counts as already
                        ' registered, and the type is returned without adding it again.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' Finally closes both memory streams on every exit, including the early Return
                ' from inside the loop.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' Reached when the namespace was absent from xs or no candidate matched, so the set's
        ' schema is added before returning.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Signature shared by the four typed row events; the argument carries the typed row and the
    ''' row action.
    ''' </summary>
    Public Delegate Sub TblEventoCuentaPUCRowChangeEventHandler(ByVal sender As Object, ByVal e As TblEventoCuentaPUCRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class TblEventoCuentaPUCDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Each column field is assigned when InitClass creates the column and re-bound by name in
        ''' InitVars. A field is Nothing if its column is absent, and the row accessors read through
        ''' these fields.
        ''' </summary>
        Private columnidCuentaEventoOperativo As Global.System.Data.DataColumn
        
        Private columnidEventoOperativo As Global.System.Data.DataColumn
        
        Private columnidCuentaPuc As Global.System.Data.DataColumn
        
        Private columncodigoCuenta As Global.System.Data.DataColumn
        
        Private columnnombreCuenta As Global.System.Data.DataColumn
        
        Private columnvalor As Global.System.Data.DataColumn
        
        Private columnseleccionado As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            ' TableName is set before InitClass, so the columns are added to a table that already
            ' carries its final name.
            Me.TableName = "TblEventoCuentaPUC"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only when the source table differs
            ' from its own DataSet. Otherwise this table keeps following the set it gets added to.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their ToString text, so two culture objects with the same
            ' name count as equal.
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
            ' The base restores columns and rows from the serialized data; InitVars then binds the
            ' column fields to them by name.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idCuentaEventoOperativoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidCuentaEventoOperativo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEventoOperativoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEventoOperativo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idCuentaPucColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidCuentaPuc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property codigoCuentaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncodigoCuenta
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nombreCuentaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreCuenta
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalor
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
                ' Same value as Rows.Count, including rows marked deleted that are still in the
                ' collection.
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblEventoCuentaPUCRow
            Get
                ' The cast holds for rows this table created, since NewRowFromBuilder makes every
                ' row the typed class. An index outside 0 to Count - 1 throws from Rows.
                Return CType(Me.Rows(index),TblEventoCuentaPUCRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Raised from the OnRowChanging override after the base handling; the three events below
        ''' come from the matching overrides in the same way.
        ''' </summary>
        Public Event TblEventoCuentaPUCRowChanging As TblEventoCuentaPUCRowChangeEventHandler
        
        Public Event TblEventoCuentaPUCRowChanged As TblEventoCuentaPUCRowChangeEventHandler
        
        Public Event TblEventoCuentaPUCRowDeleting As TblEventoCuentaPUCRowChangeEventHandler
        
        Public Event TblEventoCuentaPUCRowDeleted As TblEventoCuentaPUCRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblEventoCuentaPUCRow(ByVal row As TblEventoCuentaPUCRow)
            ' The row must come from this table's NewRow or NewTblEventoCuentaPUCRow and not
            ' already be in a table; otherwise Rows.Add throws.
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblEventoCuentaPUCRow(ByVal idCuentaEventoOperativo As Integer, ByVal idEventoOperativo As Integer, ByVal idCuentaPuc As Integer, ByVal codigoCuenta As Integer, ByVal nombreCuenta As String, ByVal valor As Decimal, ByVal seleccionado As Boolean) As TblEventoCuentaPUCRow
            Dim rowTblEventoCuentaPUCRow As TblEventoCuentaPUCRow = CType(Me.NewRow,TblEventoCuentaPUCRow)
            Dim columnValuesArray() As Object = New Object() {idCuentaEventoOperativo, idEventoOperativo, idCuentaPuc, codigoCuenta, nombreCuenta, valor, seleccionado}
            rowTblEventoCuentaPUCRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblEventoCuentaPUCRow)
            Return rowTblEventoCuentaPUCRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            ' Enumerates Rows directly, so callers receive typed rows as Object and must cast
            ' them.
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone copies the structure into an instance from CreateInstance. InitVars
            ' then points the copy's column fields at the copy's own columns.
            Dim cln As TblEventoCuentaPUCDataTable = CType(MyBase.Clone,TblEventoCuentaPUCDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Gives the base a typed empty table with all seven columns, through the parameterless
            ' constructor.
            Return New TblEventoCuentaPUCDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            ' Each lookup is by column name and returns Nothing when that column is missing, as
            ' can happen for a table built with the copy constructor before any Merge.
            Me.columnidCuentaEventoOperativo = MyBase.Columns("idCuentaEventoOperativo")
            Me.columnidEventoOperativo = MyBase.Columns("idEventoOperativo")
            Me.columnidCuentaPuc = MyBase.Columns("idCuentaPuc")
            Me.columncodigoCuenta = MyBase.Columns("codigoCuenta")
            Me.columnnombreCuenta = MyBase.Columns("nombreCuenta")
            Me.columnvalor = MyBase.Columns("valor")
            Me.columnseleccionado = MyBase.Columns("seleccionado")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' The order in which columns are added here is the ItemArray order that
            ' AddTblEventoCuentaPUCRow relies on. No column changes AllowDBNull or gets a default
            ' value, so every column accepts DBNull and starts as DBNull in a new row.
            Me.columnidCuentaEventoOperativo = New Global.System.Data.DataColumn("idCuentaEventoOperativo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCuentaEventoOperativo)
            Me.columnidEventoOperativo = New Global.System.Data.DataColumn("idEventoOperativo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEventoOperativo)
            Me.columnidCuentaPuc = New Global.System.Data.DataColumn("idCuentaPuc", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCuentaPuc)
            Me.columncodigoCuenta = New Global.System.Data.DataColumn("codigoCuenta", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncodigoCuenta)
            Me.columnnombreCuenta = New Global.System.Data.DataColumn("nombreCuenta", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreCuenta)
            Me.columnvalor = New Global.System.Data.DataColumn("valor", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalor)
            Me.columnseleccionado = New Global.System.Data.DataColumn("seleccionado", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseleccionado)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblEventoCuentaPUCRow() As TblEventoCuentaPUCRow
            ' Returns a detached row whose columns all start as DBNull. It still has to be added
            ' with AddTblEventoCuentaPUCRow, and its typed getters throw until the values are set.
            Return CType(Me.NewRow,TblEventoCuentaPUCRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Called by the base NewRow, so every row this table creates is a
            ' TblEventoCuentaPUCRow that caches this table.
            Return New TblEventoCuentaPUCRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Tells the base which row class this table uses, for example when it builds arrays of
            ' rows.
            Return GetType(TblEventoCuentaPUCRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base handling runs first, so RowChanged handlers fire before the typed event.
            ' The check on the hidden event field only skips building the event arguments when
            ' nobody has subscribed.
            MyBase.OnRowChanged(e)
            If (Not (Me.TblEventoCuentaPUCRowChangedEvent) Is Nothing) Then
                RaiseEvent TblEventoCuentaPUCRowChanged(Me, New TblEventoCuentaPUCRowChangeEvent(CType(e.Row,TblEventoCuentaPUCRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Same pattern as OnRowChanged: the base RowChanging comes first, then the typed
            ' Changing event, if anyone subscribed.
            MyBase.OnRowChanging(e)
            If (Not (Me.TblEventoCuentaPUCRowChangingEvent) Is Nothing) Then
                RaiseEvent TblEventoCuentaPUCRowChanging(Me, New TblEventoCuentaPUCRowChangeEvent(CType(e.Row,TblEventoCuentaPUCRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base RowDeleted comes first, then the typed Deleted event with the row and its
            ' action.
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblEventoCuentaPUCRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblEventoCuentaPUCRowDeleted(Me, New TblEventoCuentaPUCRowChangeEvent(CType(e.Row,TblEventoCuentaPUCRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base RowDeleting comes first, then the typed Deleting event, which runs before
            ' the deletion is applied.
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblEventoCuentaPUCRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblEventoCuentaPUCRowDeleting(Me, New TblEventoCuentaPUCRowChangeEvent(CType(e.Row,TblEventoCuentaPUCRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblEventoCuentaPUCRow(ByVal row As TblEventoCuentaPUCRow)
            ' Rows.Remove takes the row out of the collection entirely rather than marking it
            ' deleted as row.Delete would, so no deleted state remains.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsEventoCuentaPUC = New DsEventoCuentaPUC()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue as MaxOccurs lets the first any element repeat without limit.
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
            attribute2.FixedValue = "TblEventoCuentaPUCDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' Registers the whole set's schema, not just this table's, using the same
            ' length-then-byte comparison as GetTypedDataSetSchema to avoid adding it twice.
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
        
        Private Sub TblEventoCuentaPUCDataTable_TblEventoCuentaPUCRowChanging( _
                    ByVal sender As Object, _
                    ByVal e As TblEventoCuentaPUCRowChangeEvent) Handles Me.TblEventoCuentaPUCRowChanging
            
        End Sub
        
        Private Sub TblEventoCuentaPUCDataTable_ColumnChanging( _
                    ByVal sender As Object, _
                    ByVal e As DataColumnChangeEventArgs) Handles MyBase.ColumnChanging
            If (e.Column.ColumnName = Me.idCuentaEventoOperativoColumn.ColumnName) Then
            End If
            
        End Sub
        
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblEventoCuentaPUCRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Set once in the constructor and used by every accessor to find its column object.
        ''' </summary>
        Private tableTblEventoCuentaPUC As TblEventoCuentaPUCDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Me.Table is the table that called NewRowFromBuilder, so the cast holds for rows made
            ' by the typed table.
            Me.tableTblEventoCuentaPUC = CType(Me.Table,TblEventoCuentaPUCDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCuentaEventoOperativo() As Integer
            Get
                Try 
                    ' A DBNull value fails the cast with InvalidCastException, which is rethrown
                    ' as StrongTypingException with the original as inner exception. Callers check
                    ' IsidCuentaEventoOperativoNull first to avoid it.
                    Return CType(Me(Me.tableTblEventoCuentaPUC.idCuentaEventoOperativoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idCuentaEventoOperativo' de la tabla 'TblEventoCuentaPUC' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                ' The value is written through the column indexer, so the table's column and row
                ' change events run as for any DataRow edit.
                Me(Me.tableTblEventoCuentaPUC.idCuentaEventoOperativoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEventoOperativo() As Integer
            Get
                Try 
                    ' Same DBNull handling as idCuentaEventoOperativo; a new row that was never
                    ' assigned this column throws here.
                    Return CType(Me(Me.tableTblEventoCuentaPUC.idEventoOperativoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEventoOperativo' de la tabla 'TblEventoCuentaPUC' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoCuentaPUC.idEventoOperativoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCuentaPuc() As Integer
            Get
                Try 
                    ' Same DBNull handling as the other integer columns; check IsidCuentaPucNull
                    ' first.
                    Return CType(Me(Me.tableTblEventoCuentaPUC.idCuentaPucColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idCuentaPuc' de la tabla 'TblEventoCuentaPUC' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoCuentaPUC.idCuentaPucColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property codigoCuenta() As Integer
            Get
                Try 
                    ' Although the column is called a code, it is typed Integer, so any leading
                    ' zeros are not kept.
                    Return CType(Me(Me.tableTblEventoCuentaPUC.codigoCuentaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'codigoCuenta' de la tabla 'TblEventoCuentaPUC' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoCuentaPUC.codigoCuentaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombreCuenta() As String
            Get
                Try 
                    ' A DBNull string also fails the cast and throws, so an unset name never reads
                    ' back as Nothing or an empty string.
                    Return CType(Me(Me.tableTblEventoCuentaPUC.nombreCuentaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreCuenta' de la tabla 'TblEventoCuentaPUC' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoCuentaPUC.nombreCuentaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valor() As Decimal
            Get
                Try 
                    ' The decimal column also has no default, so a row added without a value
                    ' throws here until the value is set or IsvalorNull is checked first.
                    Return CType(Me(Me.tableTblEventoCuentaPUC.valorColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valor' de la tabla 'TblEventoCuentaPUC' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoCuentaPUC.valorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seleccionado() As Boolean
            Get
                Try 
                    ' A DBNull flag throws instead of reading as False, so callers that treat
                    ' unset as not selected check IsseleccionadoNull first.
                    Return CType(Me(Me.tableTblEventoCuentaPUC.seleccionadoColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'seleccionado' de la tabla 'TblEventoCuentaPUC' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoCuentaPUC.seleccionadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCuentaEventoOperativoNull() As Boolean
            ' Each Is...Null check reads IsNull on the cached column and is the safe test before
            ' the matching getter.
            Return Me.IsNull(Me.tableTblEventoCuentaPUC.idCuentaEventoOperativoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCuentaEventoOperativoNull()
            ' Each Set...Null method stores Convert.DBNull, which every column accepts because
            ' none of them disallows DBNull.
            Me(Me.tableTblEventoCuentaPUC.idCuentaEventoOperativoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEventoOperativoNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoCuentaPUC.idEventoOperativoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEventoOperativoNull()
            Me(Me.tableTblEventoCuentaPUC.idEventoOperativoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCuentaPucNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoCuentaPUC.idCuentaPucColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCuentaPucNull()
            Me(Me.tableTblEventoCuentaPUC.idCuentaPucColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscodigoCuentaNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoCuentaPUC.codigoCuentaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcodigoCuentaNull()
            Me(Me.tableTblEventoCuentaPUC.codigoCuentaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreCuentaNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoCuentaPUC.nombreCuentaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreCuentaNull()
            Me(Me.tableTblEventoCuentaPUC.nombreCuentaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoCuentaPUC.valorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorNull()
            Me(Me.tableTblEventoCuentaPUC.valorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsseleccionadoNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoCuentaPUC.seleccionadoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetseleccionadoNull()
            Me(Me.tableTblEventoCuentaPUC.seleccionadoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblEventoCuentaPUCRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The row and action are set only by the constructor and exposed read-only afterwards.
        ''' </summary>
        Private eventRow As TblEventoCuentaPUCRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblEventoCuentaPUCRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblEventoCuentaPUCRow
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
