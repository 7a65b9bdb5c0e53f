'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsAreaAuditoria"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class DsAreaAuditoria
    Inherits Global.System.Data.DataSet
    
    Private tableTblAreaAuditoria As TblAreaAuditoriaDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Runs InitClass between BeginInit and EndInit, so the dataset has its one table before it is
    ''' used. It then attaches SchemaChanged to both the Tables and Relations collections, so later
    ''' removals keep the cached table field up to date.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        ' The same handler serves both collections. It reacts only to Remove actions, so adding
        ' the table in InitClass would not trigger it in any case.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' Rebuilds the dataset from a SerializationInfo. Passing false to the base constructor stops
    ''' it from building the schema, so the steps below decide how the table is recreated. Binary
    ''' payloads take the first branch; XML payloads take the rest.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            ' In the binary case the base has already restored the tables, and the typed table's
            ' own serialization constructor has already called its InitVars. InitVars(False)
            ' therefore only rebinds the dataset's table field.
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The schema travels as an XML string under the "XmlSchema" entry, and both branches below
        ' parse it from that string.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' Parses the schema into a plain DataSet first. The typed table is then added under the
        ' same name, so Merge (which matches tables by name) fills that typed instance instead of
        ' creating a plain DataTable. MissingSchemaAction.Add brings in the columns, and any other
        ' tables from ds.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("TblAreaAuditoria")) Is Nothing) Then
                ' The Friend constructor copies only the table name and a few settings, not
                ' columns. The columns arrive through the Merge below.
                MyBase.Tables.Add(New TblAreaAuditoriaDataTable(ds.Tables("TblAreaAuditoria")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' Called after Merge so that the column fields bind to the columns Merge has just
            ' created.
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Loads the serialized row data. It must come after the schema steps above, because the
        ' rows need their tables and columns to exist.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Returns the cached field rather than looking the table up. It is Nothing if no table named
    ''' "TblAreaAuditoria" was present after deserialization, or if that table was removed.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblAreaAuditoria() As TblAreaAuditoriaDataTable
        Get
            Return Me.tableTblAreaAuditoria
        End Get
    End Property
    
    ''' <summary>
    ''' Backed by _schemaSerializationMode so the mode can be set and read. Clone copies it across
    ''' to the new instance.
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
    ''' Shadows the base property only to mark it Hidden for designer serialization. It returns the
    ''' same base collection unchanged.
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
    ''' Rebuilds the fixed schema through InitClass, bracketed by BeginInit and EndInit in the same
    ''' way as the public constructor.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' After the base clone, InitVars points the clone's field at the clone's own table and
    ''' columns, so the clone does not share references with this instance. The serialization mode
    ''' is copied explicitly.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DsAreaAuditoria = CType(MyBase.Clone,DsAreaAuditoria)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Returning False, together with ShouldSerializeRelations, keeps designer code generation from
    ''' writing out the collections that InitClass already builds.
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
    ''' Reads the XML form. With IncludeSchema, Reset first clears the current tables; without it,
    ''' adding a second table named "TblAreaAuditoria" would throw a duplicate-name error. The
    ''' reader is then loaded into a plain DataSet, and it is merged into this instance the same way
    ''' as in the deserialization constructor.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("TblAreaAuditoria")) Is Nothing) Then
                MyBase.Tables.Add(New TblAreaAuditoriaDataTable(ds.Tables("TblAreaAuditoria")))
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
            ' Without an embedded schema, the XML is read straight into this instance, and
            ' InitVars then rebinds the table and its columns.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Produces the dataset's schema as an XmlSchema object. WriteXmlSchema writes into memory, and
    ''' then the stream is parsed back.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinds the stream after writing. Without this, XmlSchema.Read would start at the end
        ' and find no content.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' Looks the table up by name. The lookup yields Nothing when the table is absent. CType throws
    ''' InvalidCastException if a table with that name exists but is not a
    ''' TblAreaAuditoriaDataTable.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableTblAreaAuditoria = CType(MyBase.Tables("TblAreaAuditoria"),TblAreaAuditoriaDataTable)
        ' Column fields are rebound only when initTable is True. The binary deserialization path
        ' passes False because the table has already rebound itself.
        If (initTable = true) Then
            If (Not (Me.tableTblAreaAuditoria) Is Nothing) Then
                Me.tableTblAreaAuditoria.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Sets the dataset name, prefix and namespace, then creates the only table. This namespace is
    ''' what GetTypedDataSetSchema and GetTypedTableSchema write into the schemas they return.
    ''' EnforceConstraints is True, although the table defines no keys.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsAreaAuditoria"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsAreaAuditoria.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblAreaAuditoria = New TblAreaAuditoriaDataTable()
        MyBase.Tables.Add(Me.tableTblAreaAuditoria)
    End Sub
    
    ''' <summary>
    ''' Returning False keeps designer serialization from persisting the table property's contents.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblAreaAuditoria() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' On a Remove from Tables or Relations, InitVars rereads the table by name. If the typed table
    ''' itself was removed, the field becomes Nothing instead of pointing at a detached table. Add
    ''' and Refresh actions are ignored.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Shared schema provider named in the class's XmlSchemaProviderAttribute. It returns a complex
    ''' type whose only particle is an xs:any in the dataset namespace. It also adds the dataset's
    ''' full schema to xs, unless xs already holds a byte-identical schema for the same target
    ''' namespace.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DsAreaAuditoria = New DsAreaAuditoria()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace 
        sequence.Items.Add(any)
        type.Particle = sequence
        ' A throwaway instance is built only to obtain the schema text. No data from any caller's
        ' dataset is involved.
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' s1 holds this dataset's serialized schema once. Each candidate schema in xs for
                ' the same namespace is then written into s2 and compared with it.
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    ' Truncates s2 so that each candidate starts from an empty stream. Without
                    ' this, a shorter schema would keep trailing bytes from the previous one.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Equal lengths are required before the byte walk. Example: s1 and s2 are both
                    ' 500 bytes long and first differ at offset 120. The loop reads that pair and
                    ' stops with s1.Position at 121, which is not 500, so the next candidate is
                    ' tried.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' s1 reached its end only if every byte matched. The schema is then
                        ' already in xs, so the type is returned without adding a duplicate.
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
        ' Reached when xs has nothing for the namespace, or when no candidate matched byte for
        ' byte. The schema is then added before returning.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Signature shared by the table's four typed row events, which pass a
    ''' TblAreaAuditoriaRowChangeEvent.
    ''' </summary>
    Public Delegate Sub TblAreaAuditoriaRowChangeEventHandler(ByVal sender As Object, ByVal e As TblAreaAuditoriaRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class TblAreaAuditoriaDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' The seven column fields are filled by InitClass for new tables, and by InitVars (lookup
        ''' by name) after cloning or deserialization. A field stays Nothing if its column is
        ''' missing.
        ''' </summary>
        Private columnidAreaAuditoria As Global.System.Data.DataColumn
        
        Private columnidArea As Global.System.Data.DataColumn
        
        Private columnidPlanAuditoria As Global.System.Data.DataColumn
        
        Private columnidProteccionEmpresaAuditoria As Global.System.Data.DataColumn
        
        Private columnproteccionExistenteAuditoria As Global.System.Data.DataColumn
        
        Private columnriesgoResidualAuditoria As Global.System.Data.DataColumn
        
        Private columnnombreArea As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' TableName is set before InitClass, so the name is in place when the columns are created.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblAreaAuditoria"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Builds an empty typed shell from a schema-only table; columns and rows are left to a
        ''' later Merge. Case sensitivity, locale and namespace are copied only when they differ
        ''' from the source's dataset, so equal values stay inherited from the dataset the new table
        ''' joins. The source table must belong to a DataSet, because that DataSet is read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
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
        ''' The base constructor restores columns and rows from the serialized data. InitVars then
        ''' binds the column fields to the restored columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' The column accessors return the cached fields. Row properties use these to index values
        ''' without looking columns up by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idAreaAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidAreaAuditoria
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idPlanAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidPlanAuditoria
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idProteccionEmpresaAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidProteccionEmpresaAuditoria
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property proteccionExistenteAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnproteccionExistenteAuditoria
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property riesgoResidualAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnriesgoResidualAuditoria
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nombreAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreArea
            End Get
        End Property
        
        ''' <summary>
        ''' Equals Rows.Count, which still includes rows in the Deleted state until changes are
        ''' accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Casts the row at that position. An out-of-range index throws from the Rows collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblAreaAuditoriaRow
            Get
                Return CType(Me.Rows(index),TblAreaAuditoriaRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events are raised from the OnRow overrides below, after the base handling
        ''' has run.
        ''' </summary>
        Public Event TblAreaAuditoriaRowChanging As TblAreaAuditoriaRowChangeEventHandler
        
        Public Event TblAreaAuditoriaRowChanged As TblAreaAuditoriaRowChangeEventHandler
        
        Public Event TblAreaAuditoriaRowDeleting As TblAreaAuditoriaRowChangeEventHandler
        
        Public Event TblAreaAuditoriaRowDeleted As TblAreaAuditoriaRowChangeEventHandler
        
        ''' <summary>
        ''' The row must come from this table's NewRow or NewTblAreaAuditoriaRow and not already be
        ''' in a table. Otherwise Rows.Add throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblAreaAuditoriaRow(ByVal row As TblAreaAuditoriaRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds a row from values given in column order. Because ItemArray assigns by position,
        ''' this array order must match the order in which InitClass adds columns. Example: the
        ''' fifth value goes to proteccionExistenteAuditoria because that column is the fifth one
        ''' added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblAreaAuditoriaRow(ByVal idAreaAuditoria As Integer, ByVal idArea As Integer, ByVal idPlanAuditoria As Integer, ByVal idProteccionEmpresaAuditoria As Integer, ByVal proteccionExistenteAuditoria As Decimal, ByVal riesgoResidualAuditoria As Decimal, ByVal nombreArea As String) As TblAreaAuditoriaRow
            Dim rowTblAreaAuditoriaRow As TblAreaAuditoriaRow = CType(Me.NewRow,TblAreaAuditoriaRow)
            Dim columnValuesArray() As Object = New Object() {idAreaAuditoria, idArea, idPlanAuditoria, idProteccionEmpresaAuditoria, proteccionExistenteAuditoria, riesgoResidualAuditoria, nombreArea}
            rowTblAreaAuditoriaRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblAreaAuditoriaRow)
            Return rowTblAreaAuditoriaRow
        End Function
        
        ''' <summary>
        ''' Enumerates Rows, so each item comes back as Object. Callers cast it to
        ''' TblAreaAuditoriaRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' The base clone copies the columns but not these fields. InitVars rebinds them to the
        ''' clone's own columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblAreaAuditoriaDataTable = CType(MyBase.Clone,TblAreaAuditoriaDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Makes base operations that create a new table instance produce this typed class instead
        ''' of a plain DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblAreaAuditoriaDataTable()
        End Function
        
        ''' <summary>
        ''' Each column is looked up by name. If any column is missing, its field is left Nothing,
        ''' and the row property and Is/Set methods that use it will fail.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnidAreaAuditoria = MyBase.Columns("idAreaAuditoria")
            Me.columnidArea = MyBase.Columns("idArea")
            Me.columnidPlanAuditoria = MyBase.Columns("idPlanAuditoria")
            Me.columnidProteccionEmpresaAuditoria = MyBase.Columns("idProteccionEmpresaAuditoria")
            Me.columnproteccionExistenteAuditoria = MyBase.Columns("proteccionExistenteAuditoria")
            Me.columnriesgoResidualAuditoria = MyBase.Columns("riesgoResidualAuditoria")
            Me.columnnombreArea = MyBase.Columns("nombreArea")
        End Sub
        
        ''' <summary>
        ''' Adds the columns in the order that AddTblAreaAuditoriaRow relies on. No primary key or
        ''' unique constraint is defined, so duplicate id values are accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnidAreaAuditoria = New Global.System.Data.DataColumn("idAreaAuditoria", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidAreaAuditoria)
            Me.columnidArea = New Global.System.Data.DataColumn("idArea", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidArea)
            Me.columnidPlanAuditoria = New Global.System.Data.DataColumn("idPlanAuditoria", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidPlanAuditoria)
            Me.columnidProteccionEmpresaAuditoria = New Global.System.Data.DataColumn("idProteccionEmpresaAuditoria", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidProteccionEmpresaAuditoria)
            Me.columnproteccionExistenteAuditoria = New Global.System.Data.DataColumn("proteccionExistenteAuditoria", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnproteccionExistenteAuditoria)
            Me.columnriesgoResidualAuditoria = New Global.System.Data.DataColumn("riesgoResidualAuditoria", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnriesgoResidualAuditoria)
            Me.columnnombreArea = New Global.System.Data.DataColumn("nombreArea", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreArea)
            ' Only nombreArea has a default. New rows therefore start with "" there, while the
            ' other six columns start as DBNull and their getters throw until a value is set.
            Me.columnnombreArea.DefaultValue = CType("",String)
        End Sub
        
        ''' <summary>
        ''' Returns a detached row with the defaults applied. It joins the table only through
        ''' AddTblAreaAuditoriaRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblAreaAuditoriaRow() As TblAreaAuditoriaRow
            Return CType(Me.NewRow,TblAreaAuditoriaRow)
        End Function
        
        ''' <summary>
        ''' This override is why NewRow yields TblAreaAuditoriaRow instances, so the casts in
        ''' NewTblAreaAuditoriaRow and AddTblAreaAuditoriaRow succeed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblAreaAuditoriaRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblAreaAuditoriaRow)
        End Function
        
        ''' <summary>
        ''' Base handling runs first. The typed event is raised only when at least one handler is
        ''' attached; TblAreaAuditoriaRowChangedEvent is the event's hidden backing delegate. The
        ''' same pattern applies in the three overrides below.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblAreaAuditoriaRowChangedEvent) Is Nothing) Then
                RaiseEvent TblAreaAuditoriaRowChanged(Me, New TblAreaAuditoriaRowChangeEvent(CType(e.Row,TblAreaAuditoriaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblAreaAuditoriaRowChangingEvent) Is Nothing) Then
                RaiseEvent TblAreaAuditoriaRowChanging(Me, New TblAreaAuditoriaRowChangeEvent(CType(e.Row,TblAreaAuditoriaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblAreaAuditoriaRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblAreaAuditoriaRowDeleted(Me, New TblAreaAuditoriaRowChangeEvent(CType(e.Row,TblAreaAuditoriaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblAreaAuditoriaRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblAreaAuditoriaRowDeleting(Me, New TblAreaAuditoriaRowChangeEvent(CType(e.Row,TblAreaAuditoriaRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove takes the row out of the collection right away instead of marking it
        ''' Deleted. The row then does not appear among pending deletions.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblAreaAuditoriaRow(ByVal row As TblAreaAuditoriaRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Shared schema provider for the table on its own. The sequence accepts any number of XML
        ''' Schema elements (MaxOccurs Decimal.MaxValue standing for unbounded), followed by one
        ''' diffgram element. Two fixed attributes carry the dataset namespace and the table type
        ''' name. The dataset schema is added to xs with the same byte-for-byte duplicate check as
        ''' GetTypedDataSetSchema.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsAreaAuditoria = New DsAreaAuditoria()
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
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TblAreaAuditoriaDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Only schemas already registered under the same target namespace are compared. When a
            ' serialized copy matches exactly, xs is left unchanged.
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
        
        Private Sub TblAreaAuditoriaDataTable_TblAreaAuditoriaRowChanging(ByVal sender As Object, ByVal e As TblAreaAuditoriaRowChangeEvent) Handles Me.TblAreaAuditoriaRowChanging
        End Sub
        
        Private Sub TblAreaAuditoriaDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idAreaAuditoriaColumn.ColumnName) Then
            End If
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblAreaAuditoriaRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Cached when the row is built, so each property reaches its column without casting Table
        ''' every time.
        ''' </summary>
        Private tableTblAreaAuditoria As TblAreaAuditoriaDataTable
        
        ''' <summary>
        ''' Created only through the table's NewRowFromBuilder, which is what ties the row to a
        ''' TblAreaAuditoriaDataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblAreaAuditoria = CType(Me.Table,TblAreaAuditoriaDataTable)
        End Sub
        
        ''' <summary>
        ''' Reading a DBNull value makes CType throw InvalidCastException, which is rethrown as
        ''' StrongTypingException naming the column and table, with the cast error as the inner
        ''' exception. Call IsidAreaAuditoriaNull first when the value may be missing. The other
        ''' typed properties follow the same pattern.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idAreaAuditoria() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAreaAuditoria.idAreaAuditoriaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idAreaAuditoria' de la tabla 'TblAreaAuditoria' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                ' The setter accepts only an Integer, so DBNull can be stored only through
                ' SetidAreaAuditoriaNull.
                Me(Me.tableTblAreaAuditoria.idAreaAuditoriaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idArea() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAreaAuditoria.idAreaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idArea' de la tabla 'TblAreaAuditoria' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAreaAuditoria.idAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idPlanAuditoria() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAreaAuditoria.idPlanAuditoriaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idPlanAuditoria' de la tabla 'TblAreaAuditoria' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAreaAuditoria.idPlanAuditoriaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idProteccionEmpresaAuditoria() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAreaAuditoria.idProteccionEmpresaAuditoriaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idProteccionEmpresaAuditoria' de la tabla 'TblAreaAu"& _ 
                            "ditoria' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAreaAuditoria.idProteccionEmpresaAuditoriaColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern as the other typed properties, but the cast is to Decimal. The getter
        ''' throws StrongTypingException when the value is DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property proteccionExistenteAuditoria() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblAreaAuditoria.proteccionExistenteAuditoriaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'proteccionExistenteAuditoria' de la tabla 'TblAreaAudi"& _ 
                            "toria' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAreaAuditoria.proteccionExistenteAuditoriaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property riesgoResidualAuditoria() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblAreaAuditoria.riesgoResidualAuditoriaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'riesgoResidualAuditoria' de la tabla 'TblAreaAuditoria"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAreaAuditoria.riesgoResidualAuditoriaColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' New rows default to "", so this getter works until the value is set to DBNull or a
        ''' DBNull is loaded from data.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombreArea() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblAreaAuditoria.nombreAreaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreArea' de la tabla 'TblAreaAuditoria' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAreaAuditoria.nombreAreaColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each Is...Null method checks its column for DBNull through the cached column. It is the
        ''' guard to use before the matching typed getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidAreaAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaAuditoria.idAreaAuditoriaColumn)
        End Function
        
        ''' <summary>
        ''' Each Set...Null method writes DBNull.Value. After this, the matching typed getter throws
        ''' StrongTypingException until a real value is assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidAreaAuditoriaNull()
            Me(Me.tableTblAreaAuditoria.idAreaAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaAuditoria.idAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidAreaNull()
            Me(Me.tableTblAreaAuditoria.idAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidPlanAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaAuditoria.idPlanAuditoriaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidPlanAuditoriaNull()
            Me(Me.tableTblAreaAuditoria.idPlanAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidProteccionEmpresaAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaAuditoria.idProteccionEmpresaAuditoriaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidProteccionEmpresaAuditoriaNull()
            Me(Me.tableTblAreaAuditoria.idProteccionEmpresaAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsproteccionExistenteAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaAuditoria.proteccionExistenteAuditoriaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetproteccionExistenteAuditoriaNull()
            Me(Me.tableTblAreaAuditoria.proteccionExistenteAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsriesgoResidualAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaAuditoria.riesgoResidualAuditoriaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetriesgoResidualAuditoriaNull()
            Me(Me.tableTblAreaAuditoria.riesgoResidualAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaAuditoria.nombreAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreAreaNull()
            Me(Me.tableTblAreaAuditoria.nombreAreaColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblAreaAuditoriaRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The row and action are captured once in the constructor and exposed read-only, so
        ''' handlers cannot swap the row they receive.
        ''' </summary>
        Private eventRow As TblAreaAuditoriaRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' The action is passed through from the base change arguments, for example Add, Change or
        ''' Delete.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblAreaAuditoriaRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblAreaAuditoriaRow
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
