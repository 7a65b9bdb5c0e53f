'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsMotivoIncumplimientoBcp"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class DsMotivoIncumplimientoBcp
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Cached reference to the single typed table, returned by the TblMotivoIncumplimientoBcp
    ''' property. InitClass sets it when the schema is built from scratch. InitVars looks it up
    ''' again by name after a clone, deserialization, XML load or table removal, so it can become
    ''' Nothing when no table of that name is present.
    ''' </summary>
    Private tableTblMotivoIncumplimientoBcp As TblMotivoIncumplimientoBcpDataTable
    
    ''' <summary>
    ''' Backing store for the SchemaSerializationMode override. It starts as IncludeSchema,
    ''' InitClass sets IncludeSchema again, and Clone copies it across explicitly.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Builds an empty data set with its schema already in place. InitClass runs between BeginInit
    ''' and EndInit so the table and its columns are created as one initialization. SchemaChanged is
    ''' then hooked on both the table and relation collections. The handlers are attached after
    ''' InitClass, and SchemaChanged reacts only to removals, so adding the table here leaves the
    ''' cached field untouched.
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
    ''' Deserialization constructor. The base call passes False so the base does not build the
    ''' schema itself, and this constructor decides how to rebuild it. For binary payloads the base
    ''' has already restored the tables. For other payloads the schema arrives as an XML string
    ''' stored under the name XmlSchema.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        ' In the binary case only the dataset field is rebound, with InitVars(False), because the
        ' table's own serialization constructor binds its columns. The early Return skips
        ' GetSerializationData below, so the handlers are attached inside this branch instead.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' With IncludeSchema the stored schema is read into a plain DataSet first, and a typed
        ' table shell is added so Merge fills a TblMotivoIncumplimientoBcpDataTable rather than a
        ' plain table. With ExcludeSchema the schema text is read straight into this instance.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' If the stored schema has no table of this name, none is added and InitVars later
            ' leaves the cached field Nothing.
            If (Not (ds.Tables("TblMotivoIncumplimientoBcp")) Is Nothing) Then
                ' The copy constructor takes only table-level settings such as name, prefix and
                ' capacity and creates no columns. The columns come from the Merge below, whose
                ' MissingSchemaAction.Add creates every column the shell lacks.
                MyBase.Tables.Add(New TblMotivoIncumplimientoBcpDataTable(ds.Tables("TblMotivoIncumplimientoBcp")))
            End If
            ' Data-set-level settings are copied before Merge so the merged schema sits under the
            ' same name, namespace, locale, case rule and constraint setting as the payload.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' Rebinds the dataset field and, through InitVars(True), the table's column fields,
            ' which only exist now that Merge has created the columns.
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Loads the row data from the serialization info into the schema just rebuilt. It must
        ' follow the schema steps, or there would be no columns to receive the values.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Returns the cached field kept by InitClass and InitVars rather than looking the table up
    ''' each time. It therefore reflects the table present at the last InitClass or InitVars call.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblMotivoIncumplimientoBcp() As TblMotivoIncumplimientoBcpDataTable
        Get
            Return Me.tableTblMotivoIncumplimientoBcp
        End Get
    End Property
    
    ''' <summary>
    ''' Overridden so the mode lives in a field of this class. The deserialization constructor and
    ''' ReadXmlSerializable choose their path with DetermineSchemaSerializationMode on the incoming
    ''' data, not with this property.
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
    ''' Shadowed only to hide the collection from designer serialization; it returns the base
    ''' collection unchanged.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    ''' <summary>
    ''' Same as Tables: the base relation collection, hidden from designer serialization. This data
    ''' set defines no relations itself.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    ''' <summary>
    ''' Hook the base DataSet calls when it needs the derived schema rebuilt. It repeats the
    ''' constructor's InitClass inside BeginInit/EndInit but does not attach the SchemaChanged
    ''' handlers.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' The base Clone copies the schema into a new instance of this class. InitVars then points the
    ''' clone's cached table and column fields at the tables the clone actually holds. The mode is
    ''' copied by hand because it lives in this class's own field.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DsMotivoIncumplimientoBcp = CType(MyBase.Clone,DsMotivoIncumplimientoBcp)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Both overrides return False, so designer serialization skips the raw Tables and Relations
    ''' collections. The schema instead comes from InitClass when an instance is constructed.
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
    ''' Reads the data set from XML through the IXmlSerializable path. The IncludeSchema branch
    ''' mirrors the deserialization constructor, but ds.ReadXml takes schema and rows together from
    ''' the same reader. The other branch reads into the schema this instance already has.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset empties the data set so the payload's table replaces the current one instead
            ' of ending up beside it under a clashing name.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' The plain DataSet receives both the inline schema and the rows. The typed shell
            ' below then receives columns and rows through Merge, exactly as in the
            ' deserialization constructor.
            ds.ReadXml(reader)
            If (Not (ds.Tables("TblMotivoIncumplimientoBcp")) Is Nothing) Then
                MyBase.Tables.Add(New TblMotivoIncumplimientoBcpDataTable(ds.Tables("TblMotivoIncumplimientoBcp")))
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
            ' Without an inline schema the XML is read into the tables InitClass already built.
            ' InitVars afterwards rebinds the fields in case reading changed the table set.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Produces the schema as an XmlSchema object by writing it to memory and parsing it back.
    ''' GetTypedDataSetSchema and GetTypedTableSchema both use it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        ' A Nothing encoding makes XmlTextWriter write UTF-8 without an encoding attribute.
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' WriteXmlSchema leaves the stream at its end; rewinding to 0 lets XmlSchema.Read parse
        ' from the first byte instead of seeing an empty stream.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Shorthand that also rebinds the column fields, used after any step that may have replaced
    ''' the table.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' Looks the table up by name. The CType cast throws InvalidCastException if a table of that
    ''' name exists but is a plain DataTable, and gives Nothing if none exists. Passing False skips
    ''' the column rebinding; the binary deserialization path relies on this because the table's own
    ''' serialization constructor has already done it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableTblMotivoIncumplimientoBcp = CType(MyBase.Tables("TblMotivoIncumplimientoBcp"),TblMotivoIncumplimientoBcpDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblMotivoIncumplimientoBcp) Is Nothing) Then
                Me.tableTblMotivoIncumplimientoBcp.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Builds the schema from scratch: name, prefix, namespace, constraint enforcement and mode,
    ''' then the typed table. The table's constructor adds all nine columns before the table joins
    ''' the set. Only the parameterless constructor and InitializeDerivedDataSet call this;
    ''' deserialization and XML loading rebuild the schema from the payload instead.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsMotivoIncumplimientoBcp"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsMotivoIncumplimientoBcp.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblMotivoIncumplimientoBcp = New TblMotivoIncumplimientoBcpDataTable()
        MyBase.Tables.Add(Me.tableTblMotivoIncumplimientoBcp)
    End Sub
    
    ''' <summary>
    ''' ShouldSerialize method for the TblMotivoIncumplimientoBcp property. Returning False keeps
    ''' designers from persisting the table through that property.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblMotivoIncumplimientoBcp() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Shared handler for the table and relation collections. After a Remove, the cached field may
    ''' still point to a table that has left the set, so InitVars resolves it again, giving Nothing
    ''' if no table named TblMotivoIncumplimientoBcp remains. All other actions are ignored.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Named by the class's XmlSchemaProviderAttribute, so XML serialization calls it to describe
    ''' this type. It returns a complex type that accepts any element from this data set's
    ''' namespace. It adds the data set's full schema to xs unless the comparison below finds it
    ''' already registered under the same target namespace.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A fresh instance is created only to obtain its namespace and schema; no rows are ever
        ' placed in it.
        Dim ds As DsMotivoIncumplimientoBcp = New DsMotivoIncumplimientoBcp()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' Only schemas already registered under the same target namespace can duplicate this one,
        ' so the byte comparison runs only in that case. Otherwise the schema is added directly at
        ' the end.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                ' Every schema registered for the target namespace is written out in turn and
                ' compared with the serialized data set schema held in s1.
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    ' SetLength(0) empties s2 so each candidate is written from the start rather
                    ' than appended after the previous candidate's bytes.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Texts of different lengths cannot match, so the byte loop is skipped; for
                    ' example, 812 bytes against 790 goes straight to the next candidate.
                    If (s1.Length = s2.Length) Then
                        ' Both streams were just written and sit at their ends, so they are
                        ' rewound before reading.
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' Reads one byte from each stream per pass while s1 has bytes left and the
                        ' two bytes agree. Reaching the end of s1 counts as a match: type is
                        ' returned without adding dsSchema, so xs does not receive a second copy.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' These closes run whether the method returns from inside the loop or falls
                ' through to the Add below.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' Reached when no registered schema matched, or when the namespace was not registered yet.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Signature shared by the four typed row events; the argument carries the typed row and the
    ''' DataRowAction from the base event.
    ''' </summary>
    Public Delegate Sub TblMotivoIncumplimientoBcpRowChangeEventHandler(ByVal sender As Object, ByVal e As TblMotivoIncumplimientoBcpRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class TblMotivoIncumplimientoBcpDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' The nine column fields below are bound by InitClass on construction and by InitVars
        ''' after a clone, deserialization or merge. The typed row properties read through them, so
        ''' they must refer to the columns actually in Columns.
        ''' </summary>
        Private columnidMotivoIncumplimientoBcp As Global.System.Data.DataColumn
        
        Private columnmotivo As Global.System.Data.DataColumn
        
        Private columnidMonitoreoBcp As Global.System.Data.DataColumn
        
        Private columnidGuiaAutoaseguramientoRequerimiento As Global.System.Data.DataColumn
        
        Private columnseleccionado As Global.System.Data.DataColumn
        
        Private columnidOficina As Global.System.Data.DataColumn
        
        Private columnidArea As Global.System.Data.DataColumn
        
        Private columnidOficinaMotivoIncumplBcp As Global.System.Data.DataColumn
        
        Private columnidActividadCritica As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Standalone constructor: names the table, then builds every column inside
        ''' BeginInit/EndInit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblMotivoIncumplimientoBcp"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copy constructor used when rebuilding from a schema-only DataSet. It creates no columns;
        ''' Merge adds them afterwards. Case sensitivity, locale and namespace are copied only where
        ''' the source differs from its own data set, so equal values stay inherited from whichever
        ''' data set receives this table. table.DataSet is read without a check, so the source table
        ''' must belong to a DataSet, as it does when taken from ds.Tables.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their ToString text, so two CultureInfo objects with the
            ' same name count as equal and the locale stays inherited.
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
        ''' Serialization constructor: the base restores columns and rows, then InitVars binds the
        ''' fields to the restored columns by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idMotivoIncumplimientoBcpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidMotivoIncumplimientoBcp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property motivoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmotivo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idMonitoreoBcpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidMonitoreoBcp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idGuiaAutoaseguramientoRequerimientoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidGuiaAutoaseguramientoRequerimiento
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property seleccionadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseleccionado
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idOficinaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidOficina
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idOficinaMotivoIncumplBcpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidOficinaMotivoIncumplBcp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idActividadCriticaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidActividadCritica
            End Get
        End Property
        
        ''' <summary>
        ''' Same value as Rows.Count, so rows marked deleted but not yet accepted are still counted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Casts the row at the index to the typed row. An index outside 0 to Count - 1 throws from
        ''' the Rows collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblMotivoIncumplimientoBcpRow
            Get
                Return CType(Me.Rows(index),TblMotivoIncumplimientoBcpRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed counterparts of the base row events. They are raised from the On overrides below,
        ''' after the base events have fired.
        ''' </summary>
        Public Event TblMotivoIncumplimientoBcpRowChanging As TblMotivoIncumplimientoBcpRowChangeEventHandler
        
        Public Event TblMotivoIncumplimientoBcpRowChanged As TblMotivoIncumplimientoBcpRowChangeEventHandler
        
        Public Event TblMotivoIncumplimientoBcpRowDeleting As TblMotivoIncumplimientoBcpRowChangeEventHandler
        
        Public Event TblMotivoIncumplimientoBcpRowDeleted As TblMotivoIncumplimientoBcpRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row that already exists. It must have been created by this table, for example by
        ''' NewTblMotivoIncumplimientoBcpRow, because DataRowCollection rejects a row that belongs
        ''' to another table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblMotivoIncumplimientoBcpRow(ByVal row As TblMotivoIncumplimientoBcpRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Creates, fills and adds a row in one call. The array positions follow the column order
        ''' of InitClass: index 0 is idMotivoIncumplimientoBcp, 1 motivo, 4 seleccionado and 8
        ''' idActividadCritica. Reordering the columns in InitClass without changing this array
        ''' would put values into the wrong columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblMotivoIncumplimientoBcpRow(ByVal idMotivoIncumplimientoBcp As Integer, ByVal motivo As String, ByVal idMonitoreoBcp As Integer, ByVal idGuiaAutoaseguramientoRequerimiento As Integer, ByVal seleccionado As Boolean, ByVal idOficina As Integer, ByVal idArea As Integer, ByVal idOficinaMotivoIncumplBcp As Integer, ByVal idActividadCritica As Integer) As TblMotivoIncumplimientoBcpRow
            Dim rowTblMotivoIncumplimientoBcpRow As TblMotivoIncumplimientoBcpRow = CType(Me.NewRow,TblMotivoIncumplimientoBcpRow)
            Dim columnValuesArray() As Object = New Object() {idMotivoIncumplimientoBcp, motivo, idMonitoreoBcp, idGuiaAutoaseguramientoRequerimiento, seleccionado, idOficina, idArea, idOficinaMotivoIncumplBcp, idActividadCritica}
            ' Setting ItemArray on the detached row assigns every column at once. Rows.Add then
            ' attaches it and raises the changing and changed events with Action Add.
            rowTblMotivoIncumplimientoBcpRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblMotivoIncumplimientoBcpRow)
            Return rowTblMotivoIncumplimientoBcpRow
        End Function
        
        ''' <summary>
        ''' Enumerates Rows so a For Each can walk the table directly. The items come back as Object
        ''' and need a typed loop variable or a cast.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' The base Clone copies the schema into a new instance obtained from CreateInstance.
        ''' InitVars then binds the clone's fields to its own copied columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblMotivoIncumplimientoBcpDataTable = CType(MyBase.Clone,TblMotivoIncumplimientoBcpDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Base DataTable operations that need an empty table of the same kind, such as Clone, call
        ''' this. The result is therefore this typed class, and its constructor already builds the
        ''' columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblMotivoIncumplimientoBcpDataTable()
        End Function
        
        ''' <summary>
        ''' Rebinds each field by column name. A missing column leaves that field Nothing, and the
        ''' matching row property then throws when used because the indexer receives a Nothing
        ''' column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnidMotivoIncumplimientoBcp = MyBase.Columns("idMotivoIncumplimientoBcp")
            Me.columnmotivo = MyBase.Columns("motivo")
            Me.columnidMonitoreoBcp = MyBase.Columns("idMonitoreoBcp")
            Me.columnidGuiaAutoaseguramientoRequerimiento = MyBase.Columns("idGuiaAutoaseguramientoRequerimiento")
            Me.columnseleccionado = MyBase.Columns("seleccionado")
            Me.columnidOficina = MyBase.Columns("idOficina")
            Me.columnidArea = MyBase.Columns("idArea")
            Me.columnidOficinaMotivoIncumplBcp = MyBase.Columns("idOficinaMotivoIncumplBcp")
            Me.columnidActividadCritica = MyBase.Columns("idActividadCritica")
        End Sub
        
        ''' <summary>
        ''' Creates the nine columns in the order the ItemArray overload expects. None is a key or
        ''' marked unique, and all accept DBNull, so no constraint in this table rejects duplicate
        ''' or missing values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnidMotivoIncumplimientoBcp = New Global.System.Data.DataColumn("idMotivoIncumplimientoBcp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidMotivoIncumplimientoBcp)
            Me.columnmotivo = New Global.System.Data.DataColumn("motivo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmotivo)
            Me.columnidMonitoreoBcp = New Global.System.Data.DataColumn("idMonitoreoBcp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidMonitoreoBcp)
            Me.columnidGuiaAutoaseguramientoRequerimiento = New Global.System.Data.DataColumn("idGuiaAutoaseguramientoRequerimiento", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidGuiaAutoaseguramientoRequerimiento)
            Me.columnseleccionado = New Global.System.Data.DataColumn("seleccionado", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseleccionado)
            Me.columnidOficina = New Global.System.Data.DataColumn("idOficina", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidOficina)
            Me.columnidArea = New Global.System.Data.DataColumn("idArea", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidArea)
            Me.columnidOficinaMotivoIncumplBcp = New Global.System.Data.DataColumn("idOficinaMotivoIncumplBcp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidOficinaMotivoIncumplBcp)
            Me.columnidActividadCritica = New Global.System.Data.DataColumn("idActividadCritica", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidActividadCritica)
            ' New rows receive this default in motivo, so reading motivo on a freshly created row
            ' does not hit DBNull. The other eight columns have no default and start as DBNull.
            Me.columnmotivo.DefaultValue = CType("",String)
        End Sub
        
        ''' <summary>
        ''' Creates a detached typed row with defaults applied. It joins the table only when passed
        ''' to AddTblMotivoIncumplimientoBcpRow or Rows.Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblMotivoIncumplimientoBcpRow() As TblMotivoIncumplimientoBcpRow
            Return CType(Me.NewRow,TblMotivoIncumplimientoBcpRow)
        End Function
        
        ''' <summary>
        ''' NewRow builds every row through this override, which is why each row of the table is a
        ''' TblMotivoIncumplimientoBcpRow and the casts in Item and the event overrides succeed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblMotivoIncumplimientoBcpRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base class which row type this table produces, matching NewRowFromBuilder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblMotivoIncumplimientoBcpRow)
        End Function
        
        ''' <summary>
        ''' The base handler runs first and raises the untyped RowChanged event; the typed event
        ''' follows only when it has subscribers. TblMotivoIncumplimientoBcpRowChangedEvent is the
        ''' hidden delegate field Visual Basic declares for the event, and it is Nothing while no
        ''' handler is attached.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblMotivoIncumplimientoBcpRowChangedEvent) Is Nothing) Then
                RaiseEvent TblMotivoIncumplimientoBcpRowChanged(Me, New TblMotivoIncumplimientoBcpRowChangeEvent(CType(e.Row,TblMotivoIncumplimientoBcpRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern as OnRowChanged, for the phase before a change takes effect.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblMotivoIncumplimientoBcpRowChangingEvent) Is Nothing) Then
                RaiseEvent TblMotivoIncumplimientoBcpRowChanging(Me, New TblMotivoIncumplimientoBcpRowChangeEvent(CType(e.Row,TblMotivoIncumplimientoBcpRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern once a row has been deleted; e.Action is Delete.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblMotivoIncumplimientoBcpRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblMotivoIncumplimientoBcpRowDeleted(Me, New TblMotivoIncumplimientoBcpRowChangeEvent(CType(e.Row,TblMotivoIncumplimientoBcpRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern just before a row is deleted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblMotivoIncumplimientoBcpRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblMotivoIncumplimientoBcpRowDeleting(Me, New TblMotivoIncumplimientoBcpRowChangeEvent(CType(e.Row,TblMotivoIncumplimientoBcpRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the row outright, so it leaves Rows and no row in Deleted state is left behind.
        ''' DataRow.Delete, by contrast, only marks the row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblMotivoIncumplimientoBcpRow(ByVal row As TblMotivoIncumplimientoBcpRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Schema provider for the table type on its own. It describes the element as an optional
        ''' inline schema followed by diffgram data, and registers the whole data set schema in xs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsMotivoIncumplimientoBcp = New DsMotivoIncumplimientoBcp()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' First wildcard: zero or more elements in the XML Schema namespace, so the payload
            ' may carry an inline schema. Lax processing validates those elements only when a
            ' definition for them is known.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' Second wildcard: MinOccurs 1 with MaxOccurs left at its default of 1, so exactly one
            ' element from the diffgram namespace must follow the inline schema.
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' The fixed attributes name the data set namespace and the table class name, so
            ' readers of the schema can map the element back to this typed table.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TblMotivoIncumplimientoBcpDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' Same registration step as GetTypedDataSetSchema: the data set schema is added to xs
            ' unless the byte comparison finds it already present under its target namespace.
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

        Private Sub TblMotivoIncumplimientoBcpDataTable_TblMotivoIncumplimientoBcpRowChanging(ByVal sender As System.Object, ByVal e As TblMotivoIncumplimientoBcpRowChangeEvent) Handles Me.TblMotivoIncumplimientoBcpRowChanging

        End Sub

        Private Sub TblMotivoIncumplimientoBcpDataTable_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idMotivoIncumplimientoBcpColumn.ColumnName) Then

            End If
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblMotivoIncumplimientoBcpRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed parent table, cached at construction so each property can reach its column field
        ''' without casting Me.Table each time.
        ''' </summary>
        Private tableTblMotivoIncumplimientoBcp As TblMotivoIncumplimientoBcpDataTable
        
        ''' <summary>
        ''' Reached only through the table's NewRowFromBuilder, so Me.Table is the typed table and
        ''' the cast holds.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblMotivoIncumplimientoBcp = CType(Me.Table,TblMotivoIncumplimientoBcpDataTable)
        End Sub
        
        ''' <summary>
        ''' Every typed property follows this pattern. The getter casts the stored value; a DBNull
        ''' raises InvalidCastException, which is rethrown as StrongTypingException with a Spanish
        ''' message naming the column and table and the original as inner exception. Check
        ''' IsidMotivoIncumplimientoBcpNull first when the column may be empty. The setter stores
        ''' the value directly into the column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idMotivoIncumplimientoBcp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblMotivoIncumplimientoBcp.idMotivoIncumplimientoBcpColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idMotivoIncumplimientoBcp' de la tabla 'TblMotivoIncumplimien"& _ 
                            "toBcp' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblMotivoIncumplimientoBcp.idMotivoIncumplimientoBcpColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' motivo gets the column default on new rows, but loaded or merged data and SetmotivoNull
        ''' can still leave DBNull, so this getter can throw just like the Integer ones.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property motivo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblMotivoIncumplimientoBcp.motivoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'motivo' de la tabla 'TblMotivoIncumplimientoBcp' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblMotivoIncumplimientoBcp.motivoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idMonitoreoBcp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblMotivoIncumplimientoBcp.idMonitoreoBcpColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idMonitoreoBcp' de la tabla 'TblMotivoIncumplimientoBcp' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblMotivoIncumplimientoBcp.idMonitoreoBcpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idGuiaAutoaseguramientoRequerimiento() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblMotivoIncumplimientoBcp.idGuiaAutoaseguramientoRequerimientoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idGuiaAutoaseguramientoRequerimiento' de la tabla 'TblMotivoI"& _ 
                            "ncumplimientoBcp' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblMotivoIncumplimientoBcp.idGuiaAutoaseguramientoRequerimientoColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' seleccionado has no default. After NewTblMotivoIncumplimientoBcpRow, reading it before
        ''' assigning a value throws StrongTypingException, while IsseleccionadoNull returns True.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seleccionado() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblMotivoIncumplimientoBcp.seleccionadoColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'seleccionado' de la tabla 'TblMotivoIncumplimientoBcp' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblMotivoIncumplimientoBcp.seleccionadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idOficina() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblMotivoIncumplimientoBcp.idOficinaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idOficina' de la tabla 'TblMotivoIncumplimientoBcp' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblMotivoIncumplimientoBcp.idOficinaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idArea() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblMotivoIncumplimientoBcp.idAreaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idArea' de la tabla 'TblMotivoIncumplimientoBcp' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblMotivoIncumplimientoBcp.idAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idOficinaMotivoIncumplBcp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblMotivoIncumplimientoBcp.idOficinaMotivoIncumplBcpColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idOficinaMotivoIncumplBcp' de la tabla 'TblMotivoIncumplimie"& _ 
                            "ntoBcp' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblMotivoIncumplimientoBcp.idOficinaMotivoIncumplBcpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idActividadCritica() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblMotivoIncumplimientoBcp.idActividadCriticaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idActividadCritica' de la tabla 'TblMotivoIncumplimientoBcp"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblMotivoIncumplimientoBcp.idActividadCriticaColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each Is/Set Null pair works on the same column field as its property. Set stores
        ''' Convert.DBNull, after which the Is function returns True and the typed getter throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidMotivoIncumplimientoBcpNull() As Boolean
            Return Me.IsNull(Me.tableTblMotivoIncumplimientoBcp.idMotivoIncumplimientoBcpColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidMotivoIncumplimientoBcpNull()
            Me(Me.tableTblMotivoIncumplimientoBcp.idMotivoIncumplimientoBcpColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmotivoNull() As Boolean
            Return Me.IsNull(Me.tableTblMotivoIncumplimientoBcp.motivoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmotivoNull()
            Me(Me.tableTblMotivoIncumplimientoBcp.motivoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidMonitoreoBcpNull() As Boolean
            Return Me.IsNull(Me.tableTblMotivoIncumplimientoBcp.idMonitoreoBcpColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidMonitoreoBcpNull()
            Me(Me.tableTblMotivoIncumplimientoBcp.idMonitoreoBcpColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidGuiaAutoaseguramientoRequerimientoNull() As Boolean
            Return Me.IsNull(Me.tableTblMotivoIncumplimientoBcp.idGuiaAutoaseguramientoRequerimientoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidGuiaAutoaseguramientoRequerimientoNull()
            Me(Me.tableTblMotivoIncumplimientoBcp.idGuiaAutoaseguramientoRequerimientoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsseleccionadoNull() As Boolean
            Return Me.IsNull(Me.tableTblMotivoIncumplimientoBcp.seleccionadoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetseleccionadoNull()
            Me(Me.tableTblMotivoIncumplimientoBcp.seleccionadoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidOficinaNull() As Boolean
            Return Me.IsNull(Me.tableTblMotivoIncumplimientoBcp.idOficinaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidOficinaNull()
            Me(Me.tableTblMotivoIncumplimientoBcp.idOficinaColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' For example, after SetidAreaNull, IsidAreaNull returns True and reading idArea throws
        ''' StrongTypingException until a new Integer is assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblMotivoIncumplimientoBcp.idAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidAreaNull()
            Me(Me.tableTblMotivoIncumplimientoBcp.idAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidOficinaMotivoIncumplBcpNull() As Boolean
            Return Me.IsNull(Me.tableTblMotivoIncumplimientoBcp.idOficinaMotivoIncumplBcpColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidOficinaMotivoIncumplBcpNull()
            Me(Me.tableTblMotivoIncumplimientoBcp.idOficinaMotivoIncumplBcpColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidActividadCriticaNull() As Boolean
            Return Me.IsNull(Me.tableTblMotivoIncumplimientoBcp.idActividadCriticaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidActividadCriticaNull()
            Me(Me.tableTblMotivoIncumplimientoBcp.idActividadCriticaColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblMotivoIncumplimientoBcpRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row and action are fixed at construction and exposed read-only. The table's On overrides
        ''' create one instance for each typed event they raise.
        ''' </summary>
        Private eventRow As TblMotivoIncumplimientoBcpRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' action is the DataRowAction of the base event, for example Add when
        ''' AddTblMotivoIncumplimientoBcpRow inserts a row, and Delete for the deleting and deleted
        ''' events.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblMotivoIncumplimientoBcpRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblMotivoIncumplimientoBcpRow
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
