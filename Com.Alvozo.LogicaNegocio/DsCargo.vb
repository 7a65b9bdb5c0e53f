'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsCargo"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class DsCargo
    Inherits Global.System.Data.DataSet
    
    Private tableTblCargo As TblCargoDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Builds an empty set holding one TblCargo table. BeginInit and EndInit bracket InitClass, so
    ''' the table and its eleven columns are set up as one initialization step. The handlers are
    ''' attached only after InitClass, so adding the table here does not run SchemaChanged.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        ' One handler serves both the Tables and the Relations collections. It reacts only to
        ' removals, and then rebinds the typed field.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' Restores the set from a SerializationInfo. Passing false as the last base argument stops the
    ''' base from rebuilding tables and rows, because this constructor does that itself. There are
    ''' two paths: binary data, which the base has already restored, and XML data, where the schema
    ''' arrives as a string.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            ' In binary form the base has already recreated the tables, so only the dataset-level
            ' field is rebound. False skips the column rebinding, because the typed table's own
            ' deserialization constructor calls InitVars. The early return skips all XML schema
            ' handling.
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The XML path reads the schema text stored under the key "XmlSchema". A missing key makes
        ' GetValue throw.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' With IncludeSchema, the schema is first loaded into a scratch DataSet. That way TblCargo
        ' can be recreated as a TblCargoDataTable through the Friend copy constructor, not as a
        ' plain DataTable. The dataset-level settings are then copied, and Merge brings over the
        ' columns and any other schema parts.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' If the schema holds no TblCargo table, no typed table is added, and InitVars later
            ' leaves the TblCargo property as Nothing.
            If (Not (ds.Tables("TblCargo")) Is Nothing) Then
                MyBase.Tables.Add(New TblCargoDataTable(ds.Tables("TblCargo")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' The copy constructor adds no columns, so Merge with MissingSchemaAction.Add is what
            ' creates them on the typed table. It also adds any tables the schema has beyond
            ' TblCargo.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' Runs after Merge, because only then do the columns exist for InitVars to bind by
            ' name.
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is read only after the schema is in place, since rows need their columns to
        ' exist. Attaching the handlers last keeps the schema rebuilding above from running
        ' SchemaChanged.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Returns the cached typed table rather than looking it up by name. It can be Nothing after
    ''' deserializing a schema without TblCargo, or after the table is removed from Tables.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblCargo() As TblCargoDataTable
        Get
            Return Me.tableTblCargo
        End Get
    End Property
    
    ''' <summary>
    ''' The stored mode is what the base serialization reads to decide whether the schema travels
    ''' with the data. Clone copies it, because it is not part of the schema.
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
    ''' Shadows the base property only to hide it from designer serialization. It returns the same
    ''' base collection.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    ''' <summary>
    ''' Like Tables, this is hidden from designer serialization and simply returns the base
    ''' Relations collection.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    ''' <summary>
    ''' Hook through which the base DataSet builds the typed schema on an instance it creates
    ''' itself. It repeats the constructor's setup but attaches no SchemaChanged handlers.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' The base Clone copies the schema, without rows, into a new DsCargo, so the cast holds.
    ''' InitVars then points the copy's typed fields at the copy's own table and columns rather than
    ''' leaving them unset.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DsCargo = CType(MyBase.Clone,DsCargo)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Returning false keeps the designer from writing the Tables collection out, since InitClass
    ''' recreates it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Relations are likewise left out of designer serialization.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' XML read path used when the set is deserialized as IXmlSerializable. It mirrors the XML
    ''' branch of the serialization constructor, but ReadXml brings the data along with the schema.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset clears the table that the constructor already created. Without it, adding the
            ' rebuilt TblCargo would fail, because the Tables collection would already contain a
            ' table with that name.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ' The scratch set takes both the schema and the rows. Merge then carries the rows into
            ' the typed table after the dataset properties are copied.
            ds.ReadXml(reader)
            If (Not (ds.Tables("TblCargo")) Is Nothing) Then
                MyBase.Tables.Add(New TblCargoDataTable(ds.Tables("TblCargo")))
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
            ' In any mode other than IncludeSchema, the XML is read straight into this instance,
            ' keeping the existing typed table. InitVars then rebinds the fields.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Produces the schema as an XmlSchema object by writing it to memory and parsing it back.
    ''' Position must be reset to 0, because the writer leaves the stream at its end and the reader
    ''' would otherwise see no input. With no validation handler, a schema error throws.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Shorthand that rebinds both the typed table field and the table's column fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' Looks up TblCargo by name. A missing table gives Nothing, while a table of that name that is
    ''' not a TblCargoDataTable makes the cast throw. Only the binary deserialization path passes
    ''' False, because that table has already bound its own columns.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableTblCargo = CType(MyBase.Tables("TblCargo"),TblCargoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblCargo) Is Nothing) Then
                Me.tableTblCargo.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Sets the dataset name and namespace, which appear in the XML schema. The namespace becomes
    ''' the TargetNamespace that both schema providers below use to look for an identical schema. It
    ''' then creates and adds the one typed table.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsCargo"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsCargo.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblCargo = New TblCargoDataTable
        MyBase.Tables.Add(Me.tableTblCargo)
    End Sub
    
    ''' <summary>
    ''' Keeps the designer from persisting the TblCargo property.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblCargo() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Only removals matter. Removing TblCargo makes InitVars set the field to Nothing, so the
    ''' property never returns a table detached from this set. Additions are ignored, because the
    ''' add paths shown above call InitVars themselves.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Schema provider named in the class's XmlSchemaProvider attribute. It returns a type whose
    ''' content is any element in the dataset's namespace. It adds the full dataset schema to the
    ''' set unless a byte-identical schema for that namespace is already there.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DsCargo = New DsCargo
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        ' A throwaway DsCargo is built only to obtain its schema.
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' Candidate schemas with the same target namespace are compared as serialized bytes. For
        ' example, if s1 is 1200 bytes and a candidate is 1180, the candidate is skipped without
        ' reading. If both are 1200 bytes, they are compared byte by byte.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    ' SetLength(0) empties s2, so each candidate is written onto a clean stream
                    ' instead of after the previous one's bytes.
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' The loop has no body. The condition reads one byte from each stream per
                        ' pass and stops at the first mismatch, leaving s1's position short of its
                        ' length.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' Reaching the end of s1 means every byte matched, so the schema is
                        ' already present and is not added again.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' Runs on both the early return and the fall-through, so both streams are closed
                ' either way.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' Reached when no schema for the namespace exists or none matched byte for byte.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Signature shared by the four typed row events of TblCargoDataTable.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub TblCargoRowChangeEventHandler(ByVal sender As Object, ByVal e As TblCargoRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class TblCargoDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached column references used by the typed row properties. InitClass sets them when a
        ''' new table is built, and InitVars sets them when the columns come from elsewhere (merge,
        ''' clone or deserialization).
        ''' </summary>
        Private columnidCargo As Global.System.Data.DataColumn
        
        Private columnidArea As Global.System.Data.DataColumn
        
        Private columnnombreCargo As Global.System.Data.DataColumn
        
        Private columndescripcionCargo As Global.System.Data.DataColumn
        
        Private columnidEmpresa As Global.System.Data.DataColumn
        
        Private columnnombreArea As Global.System.Data.DataColumn
        
        Private columncodigo As Global.System.Data.DataColumn
        
        Private columnnombreEmpresa As Global.System.Data.DataColumn
        
        Private columnidCargoSupervisor As Global.System.Data.DataColumn
        
        Private columnidCargoEjecutor As Global.System.Data.DataColumn
        
        Private columnseleccionado As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Builds the table with its eleven columns. TableName is set before InitClass, so the
        ''' table already has its name when its columns are added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblCargo"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies table-level settings only, with no columns and no rows. The source table must
        ''' belong to a DataSet, because its DataSet is read unconditionally.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only when the source table overrides
            ' its DataSet. For example, a table with CaseSensitive True in a set with False gets
            ' True here, while matching values are left to be inherited from whatever DataSet this
            ' table joins.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their names as strings, not as objects.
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
        ''' The base restores the columns from serialized data, and InitVars then binds the cached
        ''' fields to them by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Each column property returns its cached field, which is Nothing until InitClass or
        ''' InitVars has run.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idCargoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidCargo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nombreCargoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreCargo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionCargoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionCargo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEmpresa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nombreAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property codigoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncodigo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nombreEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreEmpresa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idCargoSupervisorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidCargoSupervisor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idCargoEjecutorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidCargoEjecutor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property seleccionadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseleccionado
            End Get
        End Property
        
        ''' <summary>
        ''' Same as Rows.Count, so it also counts rows marked deleted until changes are accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' The cast holds because every row is created through NewRowFromBuilder. An index outside
        ''' 0 to Count - 1 throws from the Rows collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblCargoRow
            Get
                Return CType(Me.Rows(index),TblCargoRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events are raised from the On* overrides below, after the base DataTable
        ''' events.
        ''' </summary>
        Public Event TblCargoRowChanging As TblCargoRowChangeEventHandler
        
        Public Event TblCargoRowChanged As TblCargoRowChangeEventHandler
        
        Public Event TblCargoRowDeleting As TblCargoRowChangeEventHandler
        
        Public Event TblCargoRowDeleted As TblCargoRowChangeEventHandler
        
        ''' <summary>
        ''' The row must come from this table's NewTblCargoRow and not yet be attached. A row from
        ''' another table, or one already added, is rejected by Rows.Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblCargoRow(ByVal row As TblCargoRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Values are assigned by position through ItemArray, so their order must match the column
        ''' order in InitClass. For example, AddTblCargoRow(5, 2, ...) puts 5 in idCargo and 2 in
        ''' idArea. Because all eleven values are given, the empty-string defaults of nombreEmpresa
        ''' and seleccionado are overwritten.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblCargoRow( _
                    ByVal idCargo As Integer,  _
                    ByVal idArea As Integer,  _
                    ByVal nombreCargo As String,  _
                    ByVal descripcionCargo As String,  _
                    ByVal idEmpresa As Integer,  _
                    ByVal nombreArea As String,  _
                    ByVal codigo As String,  _
                    ByVal nombreEmpresa As String,  _
                    ByVal idCargoSupervisor As Integer,  _
                    ByVal idCargoEjecutor As Integer,  _
                    ByVal seleccionado As String) As TblCargoRow
            Dim rowTblCargoRow As TblCargoRow = CType(Me.NewRow,TblCargoRow)
            Dim columnValuesArray() As Object = New Object() {idCargo, idArea, nombreCargo, descripcionCargo, idEmpresa, nombreArea, codigo, nombreEmpresa, idCargoSupervisor, idCargoEjecutor, seleccionado}
            rowTblCargoRow.ItemArray = columnValuesArray
            ' Adding the row raises RowChanging and RowChanged with action Add, which reach the
            ' typed events.
            Me.Rows.Add(rowTblCargoRow)
            Return rowTblCargoRow
        End Function
        
        ''' <summary>
        ''' Enumerates the same rows as Rows, including those marked deleted. Each item is a
        ''' TblCargoRow typed as Object.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' The base Clone builds the copy through CreateInstance. InitVars then rebinds the copy's
        ''' column fields by name to its own columns, so its typed rows do not read through this
        ''' table's column objects.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblCargoDataTable = CType(MyBase.Clone,TblCargoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Makes the base create TblCargoDataTable instances when it clones or copies this table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblCargoDataTable
        End Function
        
        ''' <summary>
        ''' Binds by column name, so renaming a column in InitClass requires the same change here. A
        ''' missing name leaves its field Nothing, and the matching typed row property then fails.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnidCargo = MyBase.Columns("idCargo")
            Me.columnidArea = MyBase.Columns("idArea")
            Me.columnnombreCargo = MyBase.Columns("nombreCargo")
            Me.columndescripcionCargo = MyBase.Columns("descripcionCargo")
            Me.columnidEmpresa = MyBase.Columns("idEmpresa")
            Me.columnnombreArea = MyBase.Columns("nombreArea")
            Me.columncodigo = MyBase.Columns("codigo")
            Me.columnnombreEmpresa = MyBase.Columns("nombreEmpresa")
            Me.columnidCargoSupervisor = MyBase.Columns("idCargoSupervisor")
            Me.columnidCargoEjecutor = MyBase.Columns("idCargoEjecutor")
            Me.columnseleccionado = MyBase.Columns("seleccionado")
        End Sub
        
        ''' <summary>
        ''' The order of the Columns.Add calls fixes each column's ordinal, which AddTblCargoRow
        ''' depends on. Columns with no default start as DBNull in new rows, so their typed getters
        ''' throw until a value is set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnidCargo = New Global.System.Data.DataColumn("idCargo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCargo)
            Me.columnidArea = New Global.System.Data.DataColumn("idArea", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidArea)
            Me.columnnombreCargo = New Global.System.Data.DataColumn("nombreCargo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreCargo)
            Me.columndescripcionCargo = New Global.System.Data.DataColumn("descripcionCargo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionCargo)
            Me.columnidEmpresa = New Global.System.Data.DataColumn("idEmpresa", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEmpresa)
            Me.columnnombreArea = New Global.System.Data.DataColumn("nombreArea", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreArea)
            Me.columncodigo = New Global.System.Data.DataColumn("codigo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncodigo)
            Me.columnnombreEmpresa = New Global.System.Data.DataColumn("nombreEmpresa", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreEmpresa)
            Me.columnidCargoSupervisor = New Global.System.Data.DataColumn("idCargoSupervisor", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCargoSupervisor)
            Me.columnidCargoEjecutor = New Global.System.Data.DataColumn("idCargoEjecutor", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCargoEjecutor)
            Me.columnseleccionado = New Global.System.Data.DataColumn("seleccionado", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseleccionado)
            ' Only these two columns get an empty-string default. New rows therefore read "" for
            ' nombreEmpresa and seleccionado instead of throwing.
            Me.columnnombreEmpresa.DefaultValue = CType("",String)
            Me.columnseleccionado.DefaultValue = CType("",String)
        End Sub
        
        ''' <summary>
        ''' The returned row is detached. It belongs to no collection until it is passed to
        ''' AddTblCargoRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblCargoRow() As TblCargoRow
            Return CType(Me.NewRow,TblCargoRow)
        End Function
        
        ''' <summary>
        ''' This override is why NewRow returns TblCargoRow objects, which makes the casts in
        ''' NewTblCargoRow, Item and the event overrides valid.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblCargoRow(builder)
        End Function
        
        ''' <summary>
        ''' Reports the row class to the base table, matching what NewRowFromBuilder creates.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblCargoRow)
        End Function
        
        ''' <summary>
        ''' The base runs first, so RowChanged subscribers are notified before typed ones. The check
        ''' on the event's backing field avoids building the event-argument object when no typed
        ''' handler is attached.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblCargoRowChangedEvent) Is Nothing) Then
                RaiseEvent TblCargoRowChanged(Me, New TblCargoRowChangeEvent(CType(e.Row,TblCargoRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Same order as OnRowChanged. An exception from a typed RowChanging handler propagates out
        ''' of the change that triggered it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblCargoRowChangingEvent) Is Nothing) Then
                RaiseEvent TblCargoRowChanging(Me, New TblCargoRowChangeEvent(CType(e.Row,TblCargoRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised after deletion. The row is still passed, but its current values can no longer be
        ''' read through the typed properties.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblCargoRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblCargoRowDeleted(Me, New TblCargoRowChangeEvent(CType(e.Row,TblCargoRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before deletion, while the row's values can still be read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblCargoRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblCargoRowDeleting(Me, New TblCargoRowChangeEvent(CType(e.Row,TblCargoRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove takes the row out of the table entirely rather than marking it deleted, so
        ''' the removal does not show up as a pending change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblCargoRow(ByVal row As TblCargoRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Table-level schema provider. Its type describes a sequence of zero or more elements from
        ''' the XML Schema namespace followed by one required diffgram element, with two fixed
        ''' attributes naming the dataset namespace and the table type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DsCargo = New DsCargo
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue serves as an unbounded MaxOccurs.
            any1.MaxOccurs = Decimal.MaxValue
            ' Lax processing validates those elements only where a matching declaration is
            ' available.
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            ' The fixed namespace value comes from a fresh DsCargo, so it always matches the
            ' namespace that InitClass sets.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TblCargoDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Same byte-for-byte duplicate check as GetTypedDataSetSchema. The dataset schema is
            ' added only when no identical one exists for its namespace.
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
            xs.Add(dsSchema)
            Return type
        End Function
        
        Private Sub TblCargoDataTable_TblCargoRowChanging(ByVal sender As Object, ByVal e As TblCargoRowChangeEvent) Handles Me.TblCargoRowChanging
            
        End Sub
        
        Private Sub TblCargoDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idCargoColumn.ColumnName) Then
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblCargoRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The owning table is cached once at construction, so every property reads its columns
        ''' through that table's cached column fields.
        ''' </summary>
        Private tableTblCargo As TblCargoDataTable
        
        ''' <summary>
        ''' Rows are built only by the table's NewRowFromBuilder, so Me.Table is always a
        ''' TblCargoDataTable and the cast holds.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblCargo = CType(Me.Table,TblCargoDataTable)
        End Sub
        
        ''' <summary>
        ''' A DBNull value makes the Integer cast throw InvalidCastException, which is rethrown as
        ''' StrongTypingException with a message naming the column. Check IsidCargoNull before
        ''' reading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCargo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblCargo.idCargoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idCargo' de la tabla 'TblCargo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCargo.idCargoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern as idCargo: a DBNull idArea throws StrongTypingException, so check
        ''' IsidAreaNull before reading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idArea() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblCargo.idAreaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idArea' de la tabla 'TblCargo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCargo.idAreaColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A DBNull string also fails the cast, so this getter throws rather than returning Nothing
        ''' or "".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombreCargo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblCargo.nombreCargoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreCargo' de la tabla 'TblCargo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCargo.nombreCargoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike the other properties, this getter returns String.Empty for DBNull instead of
        ''' throwing. A caller cannot tell a null value from an empty one here and must use
        ''' IsdescripcionCargoNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionCargo() As String
            Get
                If Me.IsdescripcionCargoNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableTblCargo.descripcionCargoColumn),String)
                End If
            End Get
            Set
                Me(Me.tableTblCargo.descripcionCargoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Throws StrongTypingException while idEmpresa holds DBNull, which is the state of every
        ''' new row until it is set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEmpresa() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblCargo.idEmpresaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEmpresa' de la tabla 'TblCargo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCargo.idEmpresaColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Throws while nombreArea is DBNull, since that column has no default.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombreArea() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblCargo.nombreAreaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreArea' de la tabla 'TblCargo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCargo.nombreAreaColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Throws while codigo is DBNull, since that column has no default.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property codigo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblCargo.codigoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'codigo' de la tabla 'TblCargo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCargo.codigoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' New rows start with "" here because of the column default, so this getter throws only
        ''' after SetnombreEmpresaNull or after DBNull is loaded into the column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombreEmpresa() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblCargo.nombreEmpresaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreEmpresa' de la tabla 'TblCargo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCargo.nombreEmpresaColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Throws StrongTypingException while idCargoSupervisor is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCargoSupervisor() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblCargo.idCargoSupervisorColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idCargoSupervisor' de la tabla 'TblCargo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCargo.idCargoSupervisorColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Throws StrongTypingException while idCargoEjecutor is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCargoEjecutor() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblCargo.idCargoEjecutorColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idCargoEjecutor' de la tabla 'TblCargo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCargo.idCargoEjecutorColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like nombreEmpresa, this starts as "" in new rows. It throws only once DBNull has been
        ''' stored, for example through SetseleccionadoNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seleccionado() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblCargo.seleccionadoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'seleccionado' de la tabla 'TblCargo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCargo.seleccionadoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each Is…Null function tests the cached column through DataRow.IsNull. It is the guard to
        ''' use before reading a typed property that throws on DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCargoNull() As Boolean
            Return Me.IsNull(Me.tableTblCargo.idCargoColumn)
        End Function
        
        ''' <summary>
        ''' Storing DBNull succeeds because the columns keep the default of allowing nulls.
        ''' Afterwards the idCargo getter throws until a value is assigned again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCargoNull()
            Me(Me.tableTblCargo.idCargoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblCargo.idAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidAreaNull()
            Me(Me.tableTblCargo.idAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreCargoNull() As Boolean
            Return Me.IsNull(Me.tableTblCargo.nombreCargoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreCargoNull()
            Me(Me.tableTblCargo.nombreCargoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionCargoNull() As Boolean
            Return Me.IsNull(Me.tableTblCargo.descripcionCargoColumn)
        End Function
        
        ''' <summary>
        ''' After this, the descripcionCargo getter returns "" rather than throwing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionCargoNull()
            Me(Me.tableTblCargo.descripcionCargoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEmpresaNull() As Boolean
            Return Me.IsNull(Me.tableTblCargo.idEmpresaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEmpresaNull()
            Me(Me.tableTblCargo.idEmpresaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblCargo.nombreAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreAreaNull()
            Me(Me.tableTblCargo.nombreAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscodigoNull() As Boolean
            Return Me.IsNull(Me.tableTblCargo.codigoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcodigoNull()
            Me(Me.tableTblCargo.codigoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreEmpresaNull() As Boolean
            Return Me.IsNull(Me.tableTblCargo.nombreEmpresaColumn)
        End Function
        
        ''' <summary>
        ''' Replaces the empty-string default with DBNull, after which the nombreEmpresa getter
        ''' throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreEmpresaNull()
            Me(Me.tableTblCargo.nombreEmpresaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCargoSupervisorNull() As Boolean
            Return Me.IsNull(Me.tableTblCargo.idCargoSupervisorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCargoSupervisorNull()
            Me(Me.tableTblCargo.idCargoSupervisorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCargoEjecutorNull() As Boolean
            Return Me.IsNull(Me.tableTblCargo.idCargoEjecutorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCargoEjecutorNull()
            Me(Me.tableTblCargo.idCargoEjecutorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsseleccionadoNull() As Boolean
            Return Me.IsNull(Me.tableTblCargo.seleccionadoColumn)
        End Function
        
        ''' <summary>
        ''' Replaces the empty-string default with DBNull, after which the seleccionado getter
        ''' throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetseleccionadoNull()
            Me(Me.tableTblCargo.seleccionadoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblCargoRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row and action are captured when the table raises the event, and neither can change
        ''' afterwards.
        ''' </summary>
        Private eventRow As TblCargoRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblCargoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' For Deleted events this is a row whose current values can no longer be read. Use Action
        ''' to tell Add, Change, Delete and the other row actions apart.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblCargoRow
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
