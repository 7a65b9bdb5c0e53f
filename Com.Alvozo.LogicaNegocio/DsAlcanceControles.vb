' Holds one in-memory table, TblControlAmenazaObjetivo, whose 19 typed columns combine ids,
' descriptions, totals, an efficiency id, a control class and a state, with typed access to rows,
' columns and row events. The outer DataSet creates or rebuilds that table and keeps a cached
' reference to it. The table keeps one cached DataColumn per column, and each row reads and writes
' its values through those references. After any schema reload, clone or deserialization, the
' cached references must be bound again by name through the InitVars methods.
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsAlcanceControles"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class DsAlcanceControles
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Cached reference to the one typed table. InitClass sets it on construction, and InitVars
    ''' binds it again by name after cloning, deserializing, reading XML or removing a table; it is
    ''' Nothing while no table of that name is present.
    ''' </summary>
    Private tableTblControlAmenazaObjetivo As TblControlAmenazaObjetivoDataTable
    
    ''' <summary>
    ''' Backing field for the overridden SchemaSerializationMode property. Clone copies it
    ''' explicitly, because it lives on this class rather than in the schema the base class copies.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        ' The order matters. BeginInit and EndInit bracket InitClass so the table and its columns
        ' are added as one initialization. The collection handlers are attached only after
        ' InitClass, so building the schema does not fire SchemaChanged.
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        ' The same handler watches both the table and relation collections; SchemaChanged acts
        ' only on removals.
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        ' Passing false makes the base constructor skip rebuilding the schema, because the
        ' branches below rebuild it themselves in the typed form.
        MyBase.New(info, context, false)
        ' In the binary format the base class has already restored the tables. Only the cached
        ' field needs binding, and InitVars(False) skips the table's own InitVars because the
        ' table's deserialization constructor already ran it.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' In the XML path the schema travels as a string under the "XmlSchema" key and is parsed
        ' before any row data is loaded.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' With IncludeSchema, the schema is read into a plain DataSet first, so the known table
        ' can be wrapped in the typed class before the rest is merged in.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' The typed table is added only when the incoming schema has a table of that name;
            ' otherwise the cached field stays Nothing after InitVars.
            If (Not (ds.Tables("TblControlAmenazaObjetivo")) Is Nothing) Then
                ' The wrapping constructor copies only table-level settings such as name,
                ' namespace and capacity. Its columns arrive through the Merge below, which adds
                ' missing schema.
                MyBase.Tables.Add(New TblControlAmenazaObjetivoDataTable(ds.Tables("TblControlAmenazaObjetivo")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add brings over the columns and any tables other than the typed
            ' one. With preserveChanges set to False, incoming values take precedence over
            ' existing ones.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' Binds the cached field to the typed table that was just added and lets that table
            ' bind its column fields to the merged columns.
            Me.InitVars
        Else
            ' Without an included schema, the stream's schema is read straight into this instance,
            ' with no typed wrapping step.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Loads the row data only after the schema is in place in either branch, since rows need
        ' their columns to exist.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblControlAmenazaObjetivo() As TblControlAmenazaObjetivoDataTable
        Get
            ' Returns the cached reference rather than looking the table up by name each time, so
            ' it reflects the last InitVars call.
            Return Me.tableTblControlAmenazaObjetivo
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
            ' Only stores the mode; it takes effect when this DataSet is next serialized.
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            ' Shadows the base property only to hide it from designer serialization through the
            ' attribute; it returns the same collection.
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            ' Like Tables, it is shadowed only to change designer serialization visibility, and it
            ' returns the base collection unchanged.
            Return MyBase.Relations
        End Get
    End Property
    
    ''' <summary>
    ''' Called by the base class when it needs a fresh schema for this typed DataSet, and it repeats
    ''' the constructor's initialization without attaching the change handlers.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        ' The base Clone copies the schema into a new instance of this type. The cached table
        ' field must then be bound to the cloned table, not left pointing at this instance's
        ' table.
        Dim cln As DsAlcanceControles = CType(MyBase.Clone,DsAlcanceControles)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        ' Returning False stops the designer from writing the Tables collection as property
        ' content; the typed property exposes the table instead.
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        ' Relations is excluded from designer serialization on the same terms as Tables.
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        ' Called when this DataSet is read as XML. The mode is detected from the reader itself, so
        ' the branch follows the incoming document and not this instance's own setting.
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset clears all tables, relations and data first, so the incoming schema replaces
            ' the current one rather than being merged into it.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' ReadXml on the plain DataSet reads both the inline schema and the rows, so the Merge
            ' below brings in data as well as structure.
            ds.ReadXml(reader)
            If (Not (ds.Tables("TblControlAmenazaObjetivo")) Is Nothing) Then
                MyBase.Tables.Add(New TblControlAmenazaObjetivoDataTable(ds.Tables("TblControlAmenazaObjetivo")))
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
            ' Without an included schema, the XML is read straight into this instance's existing
            ' typed table, and the cached references are bound again afterwards.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        ' Writes this DataSet's schema to memory and parses it back, turning the live schema into
        ' an XmlSchema object.
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinds the stream; without this the reader would start at the end of what was written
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
        ' Looks the table up by its fixed name. If no table has that name the lookup gives
        ' Nothing, and the field becomes Nothing.
        Me.tableTblControlAmenazaObjetivo = CType(MyBase.Tables("TblControlAmenazaObjetivo"),TblControlAmenazaObjetivoDataTable)
        ' When initTable is False only the dataset-level reference is bound, because the caller
        ' knows the table has bound its own columns already.
        If (initTable = true) Then
            If (Not (Me.tableTblControlAmenazaObjetivo) Is Nothing) Then
                Me.tableTblControlAmenazaObjetivo.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsAlcanceControles"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsAlcanceControles.xsd"
        ' With EnforceConstraints set to True, any constraints later added to the table are
        ' checked as rows change.
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' Creating the table runs its own InitClass, so the table arrives with all 19 columns
        ' already defined.
        Me.tableTblControlAmenazaObjetivo = New TblControlAmenazaObjetivoDataTable()
        MyBase.Tables.Add(Me.tableTblControlAmenazaObjetivo)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblControlAmenazaObjetivo() As Boolean
        ' Keeps the designer from serializing the table property; the table is rebuilt by
        ' InitClass instead.
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        ' Only removals matter. Removing the typed table would leave the cached field pointing at
        ' a table outside this DataSet, and InitVars sets it to Nothing.
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Supplies the XML schema type for this class when it is exposed through XML serialization.
    ''' The returned complex type accepts any element in this DataSet's namespace, and the full
    ''' DataSet schema is added to the schema set.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A throwaway instance is built only to read its namespace and serialized schema.
        Dim ds As DsAlcanceControles = New DsAlcanceControles()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        ' The DataSet's full schema, which is added to the shared set unless an identical one is
        ' already there.
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' Several typed types can share a schema set, so before adding anything the code checks
        ' whether a schema for the same target namespace is already registered.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' The new schema is serialized once into s1. Each registered schema for that
                ' namespace is serialized in turn into s2, which SetLength(0) empties for every
                ' candidate.
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Schemas of different byte lengths cannot be identical, so only those of
                    ' equal length go to the byte comparison.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' Reads both streams one byte at a time while the bytes agree. If s1
                        ' reaches its end, the loop treats the two as the same, and the existing
                        ' schema is kept instead of being added again.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' Closes both memory streams on every exit, including the early Return from inside
                ' the loop.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' Reached when no schema for the namespace is registered or none matched byte for byte. In
        ' the second case another schema with the same target namespace is added.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Signature shared by the four typed row events; the argument carries the typed row and the
    ''' DataRowAction.
    ''' </summary>
    Public Delegate Sub TblControlAmenazaObjetivoRowChangeEventHandler(ByVal sender As Object, ByVal e As TblControlAmenazaObjetivoRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class TblControlAmenazaObjetivoDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Each column field is set by InitClass when the table is built and bound again by name in
        ''' InitVars after cloning or deserializing. A column name that does not match makes the
        ''' field, and every accessor using it, return Nothing.
        ''' </summary>
        Private columnidControl As Global.System.Data.DataColumn
        
        Private columndescripcionControl As Global.System.Data.DataColumn
        
        Private columntotalAmenazas As Global.System.Data.DataColumn
        
        Private columntotalObjetivos As Global.System.Data.DataColumn
        
        Private columnidAmenaza As Global.System.Data.DataColumn
        
        Private columndescripcionAmenaza As Global.System.Data.DataColumn
        
        Private columnidObjetivo As Global.System.Data.DataColumn
        
        Private columndescripcionObjetivo As Global.System.Data.DataColumn
        
        Private columntotalRiesgos As Global.System.Data.DataColumn
        
        Private columntotalEscenarios As Global.System.Data.DataColumn
        
        Private columnidEscenario As Global.System.Data.DataColumn
        
        Private columndescripcionEscenario As Global.System.Data.DataColumn
        
        Private columnidCategoriaRiesgo As Global.System.Data.DataColumn
        
        Private columndescripcionCategoria As Global.System.Data.DataColumn
        
        Private columnidEficiencia As Global.System.Data.DataColumn
        
        Private columnclaseControl As Global.System.Data.DataColumn
        
        Private columnidEstudioControl As Global.System.Data.DataColumn
        
        Private columnidEstudio As Global.System.Data.DataColumn
        
        Private columnestado As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblControlAmenazaObjetivo"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' Case sensitivity, locale and namespace are set only where the source table overrides
            ' its DataSet's value, so unset values stay inherited from whichever DataSet this
            ' table joins.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their string form. For example, a table using es-ES inside a
            ' DataSet using en-US would have es-ES set here.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied without any comparison.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The base constructor restores columns and rows from the serialized data, and
            ' InitVars then binds the column fields to those restored columns.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idControlColumn() As Global.System.Data.DataColumn
            Get
                ' Each column accessor returns the cached reference, so it is Nothing until
                ' InitClass or InitVars has run.
                Return Me.columnidControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionControlColumn() As Global.System.Data.DataColumn
            Get
                ' Cached reference to the description column, the only column given a default
                ' value in InitClass.
                Return Me.columndescripcionControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property totalAmenazasColumn() As Global.System.Data.DataColumn
            Get
                ' Integer column read by the totalAmenazas row property.
                Return Me.columntotalAmenazas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property totalObjetivosColumn() As Global.System.Data.DataColumn
            Get
                ' Integer column read by the totalObjetivos row property.
                Return Me.columntotalObjetivos
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idAmenazaColumn() As Global.System.Data.DataColumn
            Get
                ' Integer column at position 4 of the ItemArray.
                Return Me.columnidAmenaza
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionAmenazaColumn() As Global.System.Data.DataColumn
            Get
                ' String column at position 5 of the ItemArray.
                Return Me.columndescripcionAmenaza
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idObjetivoColumn() As Global.System.Data.DataColumn
            Get
                ' Integer column at position 6 of the ItemArray.
                Return Me.columnidObjetivo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionObjetivoColumn() As Global.System.Data.DataColumn
            Get
                ' String column at position 7 of the ItemArray.
                Return Me.columndescripcionObjetivo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property totalRiesgosColumn() As Global.System.Data.DataColumn
            Get
                ' Integer column at position 8 of the ItemArray.
                Return Me.columntotalRiesgos
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property totalEscenariosColumn() As Global.System.Data.DataColumn
            Get
                ' Integer column at position 9 of the ItemArray.
                Return Me.columntotalEscenarios
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEscenarioColumn() As Global.System.Data.DataColumn
            Get
                ' Integer column at position 10 of the ItemArray.
                Return Me.columnidEscenario
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionEscenarioColumn() As Global.System.Data.DataColumn
            Get
                ' String column at position 11 of the ItemArray.
                Return Me.columndescripcionEscenario
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idCategoriaRiesgoColumn() As Global.System.Data.DataColumn
            Get
                ' Integer column at position 12 of the ItemArray.
                Return Me.columnidCategoriaRiesgo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionCategoriaColumn() As Global.System.Data.DataColumn
            Get
                ' String column at position 13 of the ItemArray.
                Return Me.columndescripcionCategoria
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEficienciaColumn() As Global.System.Data.DataColumn
            Get
                ' Integer column at position 14 of the ItemArray.
                Return Me.columnidEficiencia
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property claseControlColumn() As Global.System.Data.DataColumn
            Get
                ' String column at position 15 of the ItemArray.
                Return Me.columnclaseControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioControlColumn() As Global.System.Data.DataColumn
            Get
                ' Integer column at position 16 of the ItemArray.
                Return Me.columnidEstudioControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioColumn() As Global.System.Data.DataColumn
            Get
                ' Integer column at position 17 of the ItemArray.
                Return Me.columnidEstudio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property estadoColumn() As Global.System.Data.DataColumn
            Get
                ' String column at the last position, 18, of the ItemArray.
                Return Me.columnestado
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                ' Counts every row in the collection, including rows marked Deleted but not yet
                ' accepted, since Rows keeps them until AcceptChanges.
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblControlAmenazaObjetivoRow
            Get
                ' Casts the base row to the typed row. An index outside 0 to Count - 1 throws from
                ' the Rows indexer before the cast is reached.
                Return CType(Me.Rows(index),TblControlAmenazaObjetivoRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Raised from OnRowChanging before a row change is committed; handlers receive the typed
        ''' row.
        ''' </summary>
        Public Event TblControlAmenazaObjetivoRowChanging As TblControlAmenazaObjetivoRowChangeEventHandler
        
        ''' <summary>
        ''' Raised from OnRowChanged after a change has been applied.
        ''' </summary>
        Public Event TblControlAmenazaObjetivoRowChanged As TblControlAmenazaObjetivoRowChangeEventHandler
        
        ''' <summary>
        ''' Raised from OnRowDeleting before a row is marked deleted.
        ''' </summary>
        Public Event TblControlAmenazaObjetivoRowDeleting As TblControlAmenazaObjetivoRowChangeEventHandler
        
        ''' <summary>
        ''' Raised from OnRowDeleted after the row is marked deleted.
        ''' </summary>
        Public Event TblControlAmenazaObjetivoRowDeleted As TblControlAmenazaObjetivoRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblControlAmenazaObjetivoRow(ByVal row As TblControlAmenazaObjetivoRow)
            ' Adds a row already created by this table's NewTblControlAmenazaObjetivoRow; a row
            ' belonging to another table is rejected by the Rows collection.
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblControlAmenazaObjetivoRow( _
                    ByVal idControl As Integer,  _
                    ByVal descripcionControl As String,  _
                    ByVal totalAmenazas As Integer,  _
                    ByVal totalObjetivos As Integer,  _
                    ByVal idAmenaza As Integer,  _
                    ByVal descripcionAmenaza As String,  _
                    ByVal idObjetivo As Integer,  _
                    ByVal descripcionObjetivo As String,  _
                    ByVal totalRiesgos As Integer,  _
                    ByVal totalEscenarios As Integer,  _
                    ByVal idEscenario As Integer,  _
                    ByVal descripcionEscenario As String,  _
                    ByVal idCategoriaRiesgo As Integer,  _
                    ByVal descripcionCategoria As String,  _
                    ByVal idEficiencia As Integer,  _
                    ByVal claseControl As String,  _
                    ByVal idEstudioControl As Integer,  _
                    ByVal idEstudio As Integer,  _
                    ByVal estado As String) As TblControlAmenazaObjetivoRow
            ' NewRow goes through NewRowFromBuilder, so the cast to the typed row always succeeds
            ' for rows this table creates.
            Dim rowTblControlAmenazaObjetivoRow As TblControlAmenazaObjetivoRow = CType(Me.NewRow,TblControlAmenazaObjetivoRow)
            ' The array order must match the column order in InitClass, with idControl at index 0
            ' and estado at index 18. Reordering either list would silently put values in the
            ' wrong columns or fail the Integer conversion.
            Dim columnValuesArray() As Object = New Object() {idControl, descripcionControl, totalAmenazas, totalObjetivos, idAmenaza, descripcionAmenaza, idObjetivo, descripcionObjetivo, totalRiesgos, totalEscenarios, idEscenario, descripcionEscenario, idCategoriaRiesgo, descripcionCategoria, idEficiencia, claseControl, idEstudioControl, idEstudio, estado}
            ' Setting ItemArray converts each value to its column's type and fires column-change
            ' events before the row is attached.
            rowTblControlAmenazaObjetivoRow.ItemArray = columnValuesArray
            ' Adding the row fires RowChanging and RowChanged with the Add action, which also
            ' raises the typed events when handlers are attached.
            Me.Rows.Add(rowTblControlAmenazaObjetivoRow)
            Return rowTblControlAmenazaObjetivoRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            ' Enumerates the underlying Rows collection, so each item is a typed row but arrives
            ' typed as Object.
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone copies the schema with no rows into a new instance made by
            ' CreateInstance. The column fields must then be bound to the clone's own columns.
            Dim cln As TblControlAmenazaObjetivoDataTable = CType(MyBase.Clone,TblControlAmenazaObjetivoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Lets the base class create copies, for example in Clone or Copy, as this typed class
            ' rather than a plain DataTable.
            Return New TblControlAmenazaObjetivoDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            ' Binds each field by column name. A name that does not exist gives Nothing, and every
            ' row accessor for that column then fails.
            Me.columnidControl = MyBase.Columns("idControl")
            Me.columndescripcionControl = MyBase.Columns("descripcionControl")
            Me.columntotalAmenazas = MyBase.Columns("totalAmenazas")
            Me.columntotalObjetivos = MyBase.Columns("totalObjetivos")
            Me.columnidAmenaza = MyBase.Columns("idAmenaza")
            Me.columndescripcionAmenaza = MyBase.Columns("descripcionAmenaza")
            Me.columnidObjetivo = MyBase.Columns("idObjetivo")
            Me.columndescripcionObjetivo = MyBase.Columns("descripcionObjetivo")
            Me.columntotalRiesgos = MyBase.Columns("totalRiesgos")
            Me.columntotalEscenarios = MyBase.Columns("totalEscenarios")
            Me.columnidEscenario = MyBase.Columns("idEscenario")
            Me.columndescripcionEscenario = MyBase.Columns("descripcionEscenario")
            Me.columnidCategoriaRiesgo = MyBase.Columns("idCategoriaRiesgo")
            Me.columndescripcionCategoria = MyBase.Columns("descripcionCategoria")
            Me.columnidEficiencia = MyBase.Columns("idEficiencia")
            Me.columnclaseControl = MyBase.Columns("claseControl")
            Me.columnidEstudioControl = MyBase.Columns("idEstudioControl")
            Me.columnidEstudio = MyBase.Columns("idEstudio")
            Me.columnestado = MyBase.Columns("estado")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' Each column is created with its name, type, no expression and Element mapping, so it
            ' is written as a child element in XML. The order of these Add calls fixes the
            ' ItemArray positions AddTblControlAmenazaObjetivoRow relies on.
            Me.columnidControl = New Global.System.Data.DataColumn("idControl", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidControl)
            Me.columndescripcionControl = New Global.System.Data.DataColumn("descripcionControl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionControl)
            Me.columntotalAmenazas = New Global.System.Data.DataColumn("totalAmenazas", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntotalAmenazas)
            Me.columntotalObjetivos = New Global.System.Data.DataColumn("totalObjetivos", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntotalObjetivos)
            Me.columnidAmenaza = New Global.System.Data.DataColumn("idAmenaza", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidAmenaza)
            Me.columndescripcionAmenaza = New Global.System.Data.DataColumn("descripcionAmenaza", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionAmenaza)
            Me.columnidObjetivo = New Global.System.Data.DataColumn("idObjetivo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidObjetivo)
            Me.columndescripcionObjetivo = New Global.System.Data.DataColumn("descripcionObjetivo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionObjetivo)
            Me.columntotalRiesgos = New Global.System.Data.DataColumn("totalRiesgos", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntotalRiesgos)
            Me.columntotalEscenarios = New Global.System.Data.DataColumn("totalEscenarios", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntotalEscenarios)
            Me.columnidEscenario = New Global.System.Data.DataColumn("idEscenario", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEscenario)
            Me.columndescripcionEscenario = New Global.System.Data.DataColumn("descripcionEscenario", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionEscenario)
            Me.columnidCategoriaRiesgo = New Global.System.Data.DataColumn("idCategoriaRiesgo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCategoriaRiesgo)
            Me.columndescripcionCategoria = New Global.System.Data.DataColumn("descripcionCategoria", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionCategoria)
            Me.columnidEficiencia = New Global.System.Data.DataColumn("idEficiencia", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEficiencia)
            Me.columnclaseControl = New Global.System.Data.DataColumn("claseControl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnclaseControl)
            Me.columnidEstudioControl = New Global.System.Data.DataColumn("idEstudioControl", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioControl)
            Me.columnidEstudio = New Global.System.Data.DataColumn("idEstudio", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudio)
            Me.columnestado = New Global.System.Data.DataColumn("estado", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnestado)
            ' Gives descripcionControl a default value, so rows from NewRow start with that value
            ' in this column rather than DBNull; all other columns start as DBNull.
            Me.columndescripcionControl.DefaultValue = CType("",String)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblControlAmenazaObjetivoRow() As TblControlAmenazaObjetivoRow
            ' Returns a detached typed row using the defaults above. It joins the table only when
            ' passed to AddTblControlAmenazaObjetivoRow.
            Return CType(Me.NewRow,TblControlAmenazaObjetivoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Overriding this makes every row the table creates, including those loaded by Merge
            ' or ReadXml, an instance of the typed row class.
            Return New TblControlAmenazaObjetivoRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Tells the base class which row type to use when it builds typed row arrays, for
            ' example in Select.
            Return GetType(TblControlAmenazaObjetivoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base handler runs first, so the untyped RowChanged event fires before the typed
            ' one.
            MyBase.OnRowChanged(e)
            ' The typed event is raised only when a handler is attached, which avoids building
            ' event arguments no one would read.
            If (Not (Me.TblControlAmenazaObjetivoRowChangedEvent) Is Nothing) Then
                RaiseEvent TblControlAmenazaObjetivoRowChanged(Me, New TblControlAmenazaObjetivoRowChangeEvent(CType(e.Row,TblControlAmenazaObjetivoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Runs the base handler, and then the typed event only if a handler is attached; an
            ' exception thrown by either stops the change.
            MyBase.OnRowChanging(e)
            If (Not (Me.TblControlAmenazaObjetivoRowChangingEvent) Is Nothing) Then
                RaiseEvent TblControlAmenazaObjetivoRowChanging(Me, New TblControlAmenazaObjetivoRowChangeEvent(CType(e.Row,TblControlAmenazaObjetivoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' As with the other overrides, the untyped event fires first, then the typed event
            ' when handlers exist.
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblControlAmenazaObjetivoRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblControlAmenazaObjetivoRowDeleted(Me, New TblControlAmenazaObjetivoRowChangeEvent(CType(e.Row,TblControlAmenazaObjetivoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The row is not yet marked deleted when this typed event fires, so handlers can still
            ' read its current values.
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblControlAmenazaObjetivoRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblControlAmenazaObjetivoRowDeleting(Me, New TblControlAmenazaObjetivoRowChangeEvent(CType(e.Row,TblControlAmenazaObjetivoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblControlAmenazaObjetivoRow(ByVal row As TblControlAmenazaObjetivoRow)
            ' Removes the row from the collection at once rather than marking it Deleted, so no
            ' deletion is recorded in the row's state.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsAlcanceControles = New DsAlcanceControles()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The first wildcard admits inline XML Schema elements, zero to unbounded, validated
            ' only where a definition exists, because of Lax processing.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The second wildcard requires at least one element from the diffgram namespace, which
            ' carries the row data.
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' The fixed attribute values tie the type to this DataSet's namespace and this table
            ' class.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TblControlAmenazaObjetivoDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' The DataSet's schema is checked against the schema set and added to it, in the same
            ' way as in GetTypedDataSetSchema.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' Serializes the new schema once into s1, then compares each registered schema
                    ' for the same namespace against it after writing that schema into the emptied
                    ' s2.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Byte-by-byte comparison of streams of equal length. If s1 reaches
                            ' its end, the existing schema counts as the same one, and the type is
                            ' returned without adding anything.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' Both streams are closed on every exit path, including the Return inside the
                    ' loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when the namespace is new to the set or no registered schema matched, and
            ' the DataSet schema is then added.
            xs.Add(dsSchema)
            Return type
        End Function
        
        Private Sub TblControlAmenazaObjetivoDataTable_TblControlAmenazaObjetivoRowChanging(ByVal sender As Object, ByVal e As TblControlAmenazaObjetivoRowChangeEvent) Handles Me.TblControlAmenazaObjetivoRowChanging

        End Sub

        Private Sub TblControlAmenazaObjetivoDataTable_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If e.Column.ColumnName = Me.idControlColumn.ColumnName Then
            End If
        End Sub

    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TblControlAmenazaObjetivoRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Owning table, cached once at construction so every accessor reaches the column
        ''' references without casting Table again.
        ''' </summary>
        Private tableTblControlAmenazaObjetivo As TblControlAmenazaObjetivoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The builder comes from the table's NewRowFromBuilder, so Table is always the typed
            ' table here.
            Me.tableTblControlAmenazaObjetivo = CType(Me.Table,TblControlAmenazaObjetivoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idControl() As Integer
            Get
                Try 
                    ' Reading a DBNull value makes the Integer cast throw InvalidCastException.
                    ' That is rethrown as StrongTypingException naming the column, so call
                    ' IsidControlNull first when the value may be missing.
                    Return CType(Me(Me.tableTblControlAmenazaObjetivo.idControlColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idControl' de la tabla 'TblControlAmenazaObjetivo' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                ' Writing through the DataRow indexer fires ColumnChanging and ColumnChanged, and,
                ' outside an explicit edit, RowChanging and RowChanged as well.
                Me(Me.tableTblControlAmenazaObjetivo.idControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionControl() As String
            Get
                Try 
                    ' For a new row this returns the column default, not an error. Only an
                    ' explicitly stored DBNull throws, wrapped as StrongTypingException.
                    Return CType(Me(Me.tableTblControlAmenazaObjetivo.descripcionControlColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionControl' de la tabla 'TblControlAmenazaObjetivo"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the string as given; passing Nothing stores DBNull in the column.
                Me(Me.tableTblControlAmenazaObjetivo.descripcionControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property totalAmenazas() As Integer
            Get
                Try 
                    ' A DBNull value fails the Integer cast and is reported as
                    ' StrongTypingException, with the original exception kept as the inner one.
                    Return CType(Me(Me.tableTblControlAmenazaObjetivo.totalAmenazasColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'totalAmenazas' de la tabla 'TblControlAmenazaObjetivo' es D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                ' Integer values cannot carry DBNull, so SettotalAmenazasNull is the only way to
                ' clear this column.
                Me(Me.tableTblControlAmenazaObjetivo.totalAmenazasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property totalObjetivos() As Integer
            Get
                Try 
                    ' Returns the Integer value or raises StrongTypingException when the column
                    ' holds DBNull, which is the state of any new row.
                    Return CType(Me(Me.tableTblControlAmenazaObjetivo.totalObjetivosColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'totalObjetivos' de la tabla 'TblControlAmenazaObjetivo' es D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                ' Assigns through the indexer, so table events fire as for any other column write.
                Me(Me.tableTblControlAmenazaObjetivo.totalObjetivosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idAmenaza() As Integer
            Get
                Try 
                    ' Every new row starts with DBNull here, so reading before a value is set
                    ' throws StrongTypingException.
                    Return CType(Me(Me.tableTblControlAmenazaObjetivo.idAmenazaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idAmenaza' de la tabla 'TblControlAmenazaObjetivo' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                ' Sets the Integer at ItemArray position 4.
                Me(Me.tableTblControlAmenazaObjetivo.idAmenazaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionAmenaza() As String
            Get
                Try 
                    ' Casting DBNull to String throws InvalidCastException, which is rethrown as
                    ' StrongTypingException naming this column.
                    Return CType(Me(Me.tableTblControlAmenazaObjetivo.descripcionAmenazaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionAmenaza' de la tabla 'TblControlAmenazaObjetivo"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                ' Sets the String at ItemArray position 5.
                Me(Me.tableTblControlAmenazaObjetivo.descripcionAmenazaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idObjetivo() As Integer
            Get
                Try 
                    ' Throws StrongTypingException when the column holds DBNull; check
                    ' IsidObjetivoNull first if the value may be missing.
                    Return CType(Me(Me.tableTblControlAmenazaObjetivo.idObjetivoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idObjetivo' de la tabla 'TblControlAmenazaObjetivo' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                ' Sets the Integer at ItemArray position 6.
                Me(Me.tableTblControlAmenazaObjetivo.idObjetivoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionObjetivo() As String
            Get
                Try 
                    ' Returns the stored String, or StrongTypingException when the column holds
                    ' DBNull.
                    Return CType(Me(Me.tableTblControlAmenazaObjetivo.descripcionObjetivoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionObjetivo' de la tabla 'TblControlAmenazaObjetivo"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                ' Sets the String at ItemArray position 7.
                Me(Me.tableTblControlAmenazaObjetivo.descripcionObjetivoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property totalRiesgos() As Integer
            Get
                Try 
                    ' Converts the stored value to Integer, and a DBNull value surfaces as
                    ' StrongTypingException.
                    Return CType(Me(Me.tableTblControlAmenazaObjetivo.totalRiesgosColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'totalRiesgos' de la tabla 'TblControlAmenazaObjetivo' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                ' Sets the Integer at ItemArray position 8.
                Me(Me.tableTblControlAmenazaObjetivo.totalRiesgosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property totalEscenarios() As Integer
            Get
                Try 
                    ' Same DBNull rule as the other Integer columns: check IstotalEscenariosNull
                    ' before reading if the value may be missing.
                    Return CType(Me(Me.tableTblControlAmenazaObjetivo.totalEscenariosColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'totalEscenarios' de la tabla 'TblControlAmenazaObjetivo' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                ' Sets the Integer at ItemArray position 9.
                Me(Me.tableTblControlAmenazaObjetivo.totalEscenariosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEscenario() As Integer
            Get
                Try 
                    ' A DBNull value raises StrongTypingException instead of returning a default
                    ' such as zero.
                    Return CType(Me(Me.tableTblControlAmenazaObjetivo.idEscenarioColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEscenario' de la tabla 'TblControlAmenazaObjetivo' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                ' Sets the Integer at ItemArray position 10.
                Me(Me.tableTblControlAmenazaObjetivo.idEscenarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionEscenario() As String
            Get
                Try 
                    ' Returns the String, or raises StrongTypingException when the column holds
                    ' DBNull.
                    Return CType(Me(Me.tableTblControlAmenazaObjetivo.descripcionEscenarioColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionEscenario' de la tabla 'TblControlAmenazaObjetivo'"& _ 
                            " es DBNull.", e)
                End Try
            End Get
            Set
                ' Sets the String at ItemArray position 11.
                Me(Me.tableTblControlAmenazaObjetivo.descripcionEscenarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCategoriaRiesgo() As Integer
            Get
                Try 
                    ' Reading a DBNull value throws StrongTypingException, with the cast error
                    ' kept as the inner exception.
                    Return CType(Me(Me.tableTblControlAmenazaObjetivo.idCategoriaRiesgoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idCategoriaRiesgo' de la tabla 'TblControlAmenazaObjetivo' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                ' Sets the Integer at ItemArray position 12.
                Me(Me.tableTblControlAmenazaObjetivo.idCategoriaRiesgoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionCategoria() As String
            Get
                Try 
                    ' Returns the stored String; DBNull raises StrongTypingException.
                    Return CType(Me(Me.tableTblControlAmenazaObjetivo.descripcionCategoriaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionCategoria' de la tabla 'TblControlAmenazaObjetivo"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                ' Sets the String at ItemArray position 13.
                Me(Me.tableTblControlAmenazaObjetivo.descripcionCategoriaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEficiencia() As Integer
            Get
                Try 
                    ' A DBNull value throws StrongTypingException; IsidEficienciaNull is the check
                    ' to use first.
                    Return CType(Me(Me.tableTblControlAmenazaObjetivo.idEficienciaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEficiencia' de la tabla 'TblControlAmenazaObjetivo' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                ' Sets the Integer at ItemArray position 14.
                Me(Me.tableTblControlAmenazaObjetivo.idEficienciaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property claseControl() As String
            Get
                Try 
                    ' Returns the String, or raises StrongTypingException when the column holds
                    ' DBNull.
                    Return CType(Me(Me.tableTblControlAmenazaObjetivo.claseControlColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'claseControl' de la tabla 'TblControlAmenazaObjetivo' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                ' Sets the String at ItemArray position 15.
                Me(Me.tableTblControlAmenazaObjetivo.claseControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioControl() As Integer
            Get
                Try 
                    ' A DBNull value makes the Integer cast fail, and that is reported as
                    ' StrongTypingException.
                    Return CType(Me(Me.tableTblControlAmenazaObjetivo.idEstudioControlColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioControl' de la tabla 'TblControlAmenazaObjetivo' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                ' Sets the Integer at ItemArray position 16.
                Me(Me.tableTblControlAmenazaObjetivo.idEstudioControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudio() As Integer
            Get
                Try 
                    ' Throws StrongTypingException for DBNull rather than returning zero.
                    Return CType(Me(Me.tableTblControlAmenazaObjetivo.idEstudioColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudio' de la tabla 'TblControlAmenazaObjetivo' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                ' Sets the Integer at ItemArray position 17.
                Me(Me.tableTblControlAmenazaObjetivo.idEstudioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property estado() As String
            Get
                Try 
                    ' Returns the String, or raises StrongTypingException when the column holds
                    ' DBNull.
                    Return CType(Me(Me.tableTblControlAmenazaObjetivo.estadoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'estado' de la tabla 'TblControlAmenazaObjetivo' es DBNull.", e)
                End Try
            End Get
            Set
                ' Sets the String at the last ItemArray position, 18.
                Me(Me.tableTblControlAmenazaObjetivo.estadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidControlNull() As Boolean
            ' The safe check before reading idControl, since the property getter throws on DBNull.
            Return Me.IsNull(Me.tableTblControlAmenazaObjetivo.idControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidControlNull()
            ' Stores DBNull, the only way to clear this column, because the Integer property
            ' cannot hold a missing value.
            Me(Me.tableTblControlAmenazaObjetivo.idControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionControlNull() As Boolean
            ' Returns False for a fresh row because of the column default. It becomes True only
            ' after SetdescripcionControlNull or a loaded DBNull.
            Return Me.IsNull(Me.tableTblControlAmenazaObjetivo.descripcionControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionControlNull()
            ' Replaces the value, default included, with DBNull, after which the getter throws.
            Me(Me.tableTblControlAmenazaObjetivo.descripcionControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstotalAmenazasNull() As Boolean
            ' True whenever the column holds DBNull, which includes every row just created by
            ' NewRow.
            Return Me.IsNull(Me.tableTblControlAmenazaObjetivo.totalAmenazasColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettotalAmenazasNull()
            ' Clears totalAmenazas to DBNull through the indexer, firing the usual change events.
            Me(Me.tableTblControlAmenazaObjetivo.totalAmenazasColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstotalObjetivosNull() As Boolean
            ' Checks for DBNull so callers can avoid the getter's exception.
            Return Me.IsNull(Me.tableTblControlAmenazaObjetivo.totalObjetivosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettotalObjetivosNull()
            ' Stores DBNull in totalObjetivos.
            Me(Me.tableTblControlAmenazaObjetivo.totalObjetivosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidAmenazaNull() As Boolean
            ' Checks idAmenaza for DBNull before the typed read.
            Return Me.IsNull(Me.tableTblControlAmenazaObjetivo.idAmenazaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidAmenazaNull()
            ' Clears idAmenaza to DBNull.
            Me(Me.tableTblControlAmenazaObjetivo.idAmenazaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionAmenazaNull() As Boolean
            ' Checks descripcionAmenaza for DBNull before the typed read.
            Return Me.IsNull(Me.tableTblControlAmenazaObjetivo.descripcionAmenazaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionAmenazaNull()
            ' Clears descripcionAmenaza to DBNull.
            Me(Me.tableTblControlAmenazaObjetivo.descripcionAmenazaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidObjetivoNull() As Boolean
            ' Checks idObjetivo for DBNull before the typed read.
            Return Me.IsNull(Me.tableTblControlAmenazaObjetivo.idObjetivoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidObjetivoNull()
            ' Clears idObjetivo to DBNull.
            Me(Me.tableTblControlAmenazaObjetivo.idObjetivoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionObjetivoNull() As Boolean
            ' Checks descripcionObjetivo for DBNull before the typed read.
            Return Me.IsNull(Me.tableTblControlAmenazaObjetivo.descripcionObjetivoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionObjetivoNull()
            ' Clears descripcionObjetivo to DBNull.
            Me(Me.tableTblControlAmenazaObjetivo.descripcionObjetivoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstotalRiesgosNull() As Boolean
            ' Checks totalRiesgos for DBNull before the typed read.
            Return Me.IsNull(Me.tableTblControlAmenazaObjetivo.totalRiesgosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettotalRiesgosNull()
            ' Clears totalRiesgos to DBNull.
            Me(Me.tableTblControlAmenazaObjetivo.totalRiesgosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstotalEscenariosNull() As Boolean
            ' Checks totalEscenarios for DBNull before the typed read.
            Return Me.IsNull(Me.tableTblControlAmenazaObjetivo.totalEscenariosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettotalEscenariosNull()
            ' Clears totalEscenarios to DBNull.
            Me(Me.tableTblControlAmenazaObjetivo.totalEscenariosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEscenarioNull() As Boolean
            ' Checks idEscenario for DBNull before the typed read.
            Return Me.IsNull(Me.tableTblControlAmenazaObjetivo.idEscenarioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEscenarioNull()
            ' Clears idEscenario to DBNull.
            Me(Me.tableTblControlAmenazaObjetivo.idEscenarioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionEscenarioNull() As Boolean
            ' Checks descripcionEscenario for DBNull before the typed read.
            Return Me.IsNull(Me.tableTblControlAmenazaObjetivo.descripcionEscenarioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionEscenarioNull()
            ' Clears descripcionEscenario to DBNull.
            Me(Me.tableTblControlAmenazaObjetivo.descripcionEscenarioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCategoriaRiesgoNull() As Boolean
            ' Checks idCategoriaRiesgo for DBNull before the typed read.
            Return Me.IsNull(Me.tableTblControlAmenazaObjetivo.idCategoriaRiesgoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCategoriaRiesgoNull()
            ' Clears idCategoriaRiesgo to DBNull.
            Me(Me.tableTblControlAmenazaObjetivo.idCategoriaRiesgoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionCategoriaNull() As Boolean
            ' Checks descripcionCategoria for DBNull before the typed read.
            Return Me.IsNull(Me.tableTblControlAmenazaObjetivo.descripcionCategoriaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionCategoriaNull()
            ' Clears descripcionCategoria to DBNull.
            Me(Me.tableTblControlAmenazaObjetivo.descripcionCategoriaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEficienciaNull() As Boolean
            ' Checks idEficiencia for DBNull before the typed read.
            Return Me.IsNull(Me.tableTblControlAmenazaObjetivo.idEficienciaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEficienciaNull()
            ' Clears idEficiencia to DBNull.
            Me(Me.tableTblControlAmenazaObjetivo.idEficienciaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsclaseControlNull() As Boolean
            ' Checks claseControl for DBNull before the typed read.
            Return Me.IsNull(Me.tableTblControlAmenazaObjetivo.claseControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetclaseControlNull()
            ' Clears claseControl to DBNull.
            Me(Me.tableTblControlAmenazaObjetivo.claseControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioControlNull() As Boolean
            ' Checks idEstudioControl for DBNull before the typed read.
            Return Me.IsNull(Me.tableTblControlAmenazaObjetivo.idEstudioControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioControlNull()
            ' Clears idEstudioControl to DBNull.
            Me(Me.tableTblControlAmenazaObjetivo.idEstudioControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioNull() As Boolean
            ' Checks idEstudio for DBNull before the typed read.
            Return Me.IsNull(Me.tableTblControlAmenazaObjetivo.idEstudioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioNull()
            ' Clears idEstudio to DBNull.
            Me(Me.tableTblControlAmenazaObjetivo.idEstudioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsestadoNull() As Boolean
            ' Checks estado for DBNull before the typed read.
            Return Me.IsNull(Me.tableTblControlAmenazaObjetivo.estadoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetestadoNull()
            ' Clears estado to DBNull.
            Me(Me.tableTblControlAmenazaObjetivo.estadoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblControlAmenazaObjetivoRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Typed row the event refers to, cast by the table's On... overrides from the untyped
        ''' event arguments.
        ''' </summary>
        Private eventRow As TblControlAmenazaObjetivoRow
        
        ''' <summary>
        ''' What happened to the row, passed through unchanged from the base event, for example Add,
        ''' Change or Delete.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblControlAmenazaObjetivoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            ' Both values are fixed at construction, and the object exposes them only through
            ' read-only properties.
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblControlAmenazaObjetivoRow
            Get
                ' For deletion events this is the row being or already marked deleted, so reading
                ' its current values after deletion may fail.
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                ' Lets one handler tell apart adds, changes, deletes and commits that share the
                ' same event.
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
