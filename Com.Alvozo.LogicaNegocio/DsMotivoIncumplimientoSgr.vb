' Holds the rows of one table of non-compliance reasons in an in-memory DataSet and gives typed
' access to its eleven columns. The outer set builds the table in InitClass and keeps a cached
' reference to it. InitVars refreshes that reference after cloning, deserialization and XML reads,
' and whenever a table or relation is removed. The table caches its DataColumn objects the same
' way, and each typed row reads and writes through those cached columns. Serialization takes
' either a binary path or an XML-schema path, and each step of the base DataTable's row events is
' raised again as a typed event carrying the typed row and its action.
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsMotivoIncumplimientoSgr"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class DsMotivoIncumplimientoSgr
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Cached reference to the single typed table, returned by the TblMotivoIncumplimientoSgr
    ''' property. InitClass sets it when the set is built fresh, and InitVars looks it up again by
    ''' name whenever the table collection may have changed.
    ''' </summary>
    Private tableTblMotivoIncumplimientoSgr As TblMotivoIncumplimientoSgrDataTable
    
    ''' <summary>
    ''' Starts as IncludeSchema, and InitClass assigns the same value again, so a new set writes its
    ''' schema with its data unless a caller changes the mode.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Builds an empty set with its one table. InitClass runs between BeginInit and EndInit so the
    ''' table and its columns are added as one initialization step.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        ' The same handler watches both collections. It only acts on removals, so the Add done
        ' inside InitClass above never reaches it.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' Deserialization constructor. It passes False to the base so no schema is built
    ''' automatically, then rebuilds the schema either from the binary payload or from the XML
    ''' schema string stored in info.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        ' Binary payload: the tables come back with the base deserialization. InitVars(False) only
        ' rebinds the table field and leaves the table's column fields untouched.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' XML path: the schema travels as a string under the "XmlSchema" key and is parsed before
        ' any row data is read.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' IncludeSchema means the schema is read into a scratch DataSet first, so the typed table
        ' can be put in place before the plain schema is merged into this set.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' The typed table is added before Merge so that Merge fills this typed instance by
            ' name instead of adding a plain DataTable. The constructor used here copies only
            ' names and settings, so at this point the table has no columns yet.
            If (Not (ds.Tables("TblMotivoIncumplimientoSgr")) Is Nothing) Then
                MyBase.Tables.Add(New TblMotivoIncumplimientoSgrDataTable(ds.Tables("TblMotivoIncumplimientoSgr")))
            End If
            ' Set-level settings are copied from the scratch set before merging, so
            ' EnforceConstraints and CaseSensitive already hold their serialized values when rows
            ' and constraints arrive.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' preserveChanges is False. MissingSchemaAction.Add lets Merge add the columns the
            ' empty typed table still lacks, so the table ends up with the serialized column set.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' Runs only after Merge has created the columns, so the table's InitVars can find each
            ' one by name and bind its column fields.
            Me.InitVars
        Else
            ' ExcludeSchema path: the schema string is read straight into this set instead of
            ' going through a scratch set.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is loaded only after the schema exists, because the rows must land in columns
        ' that are already defined.
        Me.GetSerializationData(info, context)
        ' Hooked last, after the deserialization steps above; SchemaChanged ignores additions in
        ' any case.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Typed access to the one table. It returns the cached field, which is Nothing after the table
    ''' has been removed, because SchemaChanged then calls InitVars.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblMotivoIncumplimientoSgr() As TblMotivoIncumplimientoSgrDataTable
        Get
            Return Me.tableTblMotivoIncumplimientoSgr
        End Get
    End Property
    
    ''' <summary>
    ''' Overridden so the mode lives in a field of this class. Clone copies that field explicitly.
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
    ''' Shadowed only to hide the collection from designer serialization. It still returns the base
    ''' collection unchanged.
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
    ''' Called by the base DataSet when it needs a freshly built derived set. It repeats the
    ''' constructor's schema setup without hooking the change handlers.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' The base clone copies the schema into a new instance of this type. InitVars then points the
    ''' cached table and column fields at the clone's own objects instead of the source's.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DsMotivoIncumplimientoSgr = CType(MyBase.Clone,DsMotivoIncumplimientoSgr)
        cln.InitVars
        ' The mode is copied by hand so that a source set to ExcludeSchema produces a clone with
        ' the same setting.
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Returning False keeps the designer from writing out the table and relation collections,
    ''' since InitClass recreates them on construction.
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
    ''' Reads the set back from XML. Like the deserialization constructor, it chooses between a
    ''' scratch-set merge and a direct read.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset drops the table InitClass created, so the typed table has to be added again
            ' below before the data is merged.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ' The scratch set reads both the schema and the data from the reader. Everything after
            ' this point copies its results into this set.
            ds.ReadXml(reader)
            If (Not (ds.Tables("TblMotivoIncumplimientoSgr")) Is Nothing) Then
                MyBase.Tables.Add(New TblMotivoIncumplimientoSgrDataTable(ds.Tables("TblMotivoIncumplimientoSgr")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' As in the deserialization constructor, Merge adds the missing columns to the empty
            ' typed table and then fills it with the rows just read.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            ' Without an inline schema the data is read into the existing schema, and InitVars
            ' rebinds the fields in case the read replaced the table or its columns.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Produces the set's XML schema as an XmlSchema object by writing it to memory and parsing it
    ''' back. The two static schema providers use this result.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinds after writing. Without this the reader would start at the end of the stream and
        ' find nothing to parse.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Short form that also rebinds the table's column fields. Clone, the XML read paths and
    ''' SchemaChanged all use it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' initTable False rebinds only the table field. True also makes the table rebind its column
    ''' fields, provided the table exists.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' Looks the table up by name. If it is absent the field becomes Nothing, and the check
        ' below then skips the column rebinding.
        Me.tableTblMotivoIncumplimientoSgr = CType(MyBase.Tables("TblMotivoIncumplimientoSgr"),TblMotivoIncumplimientoSgrDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblMotivoIncumplimientoSgr) Is Nothing) Then
                Me.tableTblMotivoIncumplimientoSgr.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Defines the set's name, namespace and settings and creates its one table. Both the public
    ''' constructor and InitializeDerivedDataSet call it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsMotivoIncumplimientoSgr"
        Me.Prefix = ""
        ' Both static schema providers read this namespace back through ds.Namespace, so changing
        ' it changes the schemas they return.
        Me.Namespace = "http://tempuri.org/DsMotivoIncumplimientoSgr.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' Creating the table runs its own InitClass, so the table is added to the set already
        ' holding all eleven columns.
        Me.tableTblMotivoIncumplimientoSgr = New TblMotivoIncumplimientoSgrDataTable
        MyBase.Tables.Add(Me.tableTblMotivoIncumplimientoSgr)
    End Sub
    
    ''' <summary>
    ''' Always False, so the designer does not serialize the table property separately.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblMotivoIncumplimientoSgr() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Handler for both the Tables and the Relations collections. Only removals matter, because a
    ''' removed table would otherwise leave the cached field pointing at an object that is no longer
    ''' in the set.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        ' On Remove, InitVars looks the table up again. If the typed table itself was removed, the
        ' field becomes Nothing.
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' XML schema provider named in the class attribute. It returns a complex type holding one
    ''' wildcard element in the set's namespace and makes sure the set's schema is present in xs.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DsMotivoIncumplimientoSgr = New DsMotivoIncumplimientoSgr
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        ' The wildcard limits the content to elements in the set's namespace; the full element
        ' definitions come from the schema added to xs below.
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        ' A throwaway instance supplies the schema, so this static method needs no existing set.
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' Only when xs already has schemas for the same target namespace does the code compare
        ' them, to avoid adding an identical schema twice.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' The set's own schema is written once into s1 and reused for every comparison.
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    ' s2 is emptied before each candidate so that bytes left from an earlier,
                    ' longer schema cannot affect the length check.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Schemas of different lengths cannot match, so the byte comparison only runs
                    ' when the lengths are equal.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' Advances while the bytes agree. For two 500-byte schemas that first
                        ' differ at byte 120, the loop stops with s1.Position at 121, which is
                        ' less than 500, so that candidate is rejected.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' Reaching the end of s1 means every byte matched, so the identical schema
                        ' is already in xs and it is returned without adding another copy.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' The Finally block closes both streams on every exit, including the early Return
                ' inside the loop.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' No identical schema was found, either because the namespace was new or because every
        ' candidate differed, so the set's schema is added.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Signature shared by the four typed row events. The arguments carry the typed row and the
    ''' DataRowAction.
    ''' </summary>
    Public Delegate Sub TblMotivoIncumplimientoSgrRowChangeEventHandler(ByVal sender As Object, ByVal e As TblMotivoIncumplimientoSgrRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class TblMotivoIncumplimientoSgrDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Each column field is set either by InitClass when the table is built fresh or by
        ''' InitVars when the columns came from cloning, merging or deserialization.
        ''' </summary>
        Private columnidMotivoIncumplimientoSgr As Global.System.Data.DataColumn
        
        Private columnidPlanAuditoria As Global.System.Data.DataColumn
        
        Private columnmotivo As Global.System.Data.DataColumn
        
        Private columnidOficinaMotIncumpAuditoria As Global.System.Data.DataColumn
        
        Private columnidEstudioOficinaAuditoria As Global.System.Data.DataColumn
        
        Private columnidEstudioAmenaza As Global.System.Data.DataColumn
        
        Private columnidEstudioArea As Global.System.Data.DataColumn
        
        Private columnidGuiaCumplControlAud As Global.System.Data.DataColumn
        
        Private columnseleccionado As Global.System.Data.DataColumn
        
        Private columntipoMotivo As Global.System.Data.DataColumn
        
        Private columncausas As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Builds a complete table. The name is set first, and the columns are created inside
        ''' BeginInit/EndInit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblMotivoIncumplimientoSgr"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Builds an empty table that copies only the naming and capacity settings of an existing
        ''' table. The set's deserialization and XML read paths rely on Merge to add the columns
        ''' afterwards.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive is copied only when the source differs from its own set. When they
            ' agree, the new table is left to follow whatever set it joins.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their culture names, so two separate objects for the same
            ' culture count as equal and nothing is copied.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied without a comparison.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Deserialization constructor. The base restores the columns and rows, then InitVars binds
        ''' the column fields to those restored columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idMotivoIncumplimientoSgrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidMotivoIncumplimientoSgr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idPlanAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidPlanAuditoria
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property motivoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmotivo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idOficinaMotIncumpAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidOficinaMotIncumpAuditoria
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioOficinaAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioOficinaAuditoria
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioAmenaza
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idGuiaCumplControlAudColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidGuiaCumplControlAud
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property seleccionadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseleccionado
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tipoMotivoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntipoMotivo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property causasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncausas
            End Get
        End Property
        
        ''' <summary>
        ''' Counts every entry in Rows, including rows marked deleted whose changes have not yet
        ''' been accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Typed indexer over Rows. An index outside 0 to Count minus 1 throws from the underlying
        ''' collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblMotivoIncumplimientoSgrRow
            Get
                Return CType(Me.Rows(index),TblMotivoIncumplimientoSgrRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Raised from OnRowChanging. A handler that throws stops the change, as the base event
        ''' does.
        ''' </summary>
        Public Event TblMotivoIncumplimientoSgrRowChanging As TblMotivoIncumplimientoSgrRowChangeEventHandler
        
        Public Event TblMotivoIncumplimientoSgrRowChanged As TblMotivoIncumplimientoSgrRowChangeEventHandler
        
        Public Event TblMotivoIncumplimientoSgrRowDeleting As TblMotivoIncumplimientoSgrRowChangeEventHandler
        
        Public Event TblMotivoIncumplimientoSgrRowDeleted As TblMotivoIncumplimientoSgrRowChangeEventHandler
        
        ''' <summary>
        ''' The row must come from NewTblMotivoIncumplimientoSgrRow on this table. Adding a row that
        ''' already belongs to a table throws from Rows.Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblMotivoIncumplimientoSgrRow(ByVal row As TblMotivoIncumplimientoSgrRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds, fills and adds a row in one call. Because every parameter is a value or a
        ''' String, none of the Integer or Boolean columns can be left as DBNull this way.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblMotivoIncumplimientoSgrRow( _
                    ByVal idMotivoIncumplimientoSgr As Integer,  _
                    ByVal idPlanAuditoria As Integer,  _
                    ByVal motivo As String,  _
                    ByVal idOficinaMotIncumpAuditoria As Integer,  _
                    ByVal idEstudioOficinaAuditoria As Integer,  _
                    ByVal idEstudioAmenaza As Integer,  _
                    ByVal idEstudioArea As Integer,  _
                    ByVal idGuiaCumplControlAud As Integer,  _
                    ByVal seleccionado As Boolean,  _
                    ByVal tipoMotivo As Integer,  _
                    ByVal causas As String) As TblMotivoIncumplimientoSgrRow
            Dim rowTblMotivoIncumplimientoSgrRow As TblMotivoIncumplimientoSgrRow = CType(Me.NewRow,TblMotivoIncumplimientoSgrRow)
            ' Values are listed in the same order InitClass adds the columns, because ItemArray
            ' assigns by position. For example, motivo is third in this array and goes to column
            ' index 2, which is the motivo column.
            Dim columnValuesArray() As Object = New Object() {idMotivoIncumplimientoSgr, idPlanAuditoria, motivo, idOficinaMotIncumpAuditoria, idEstudioOficinaAuditoria, idEstudioAmenaza, idEstudioArea, idGuiaCumplControlAud, seleccionado, tipoMotivo, causas}
            ' Setting ItemArray converts and checks each value against its column type before the
            ' row is added to the table.
            rowTblMotivoIncumplimientoSgrRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblMotivoIncumplimientoSgrRow)
            Return rowTblMotivoIncumplimientoSgrRow
        End Function
        
        ''' <summary>
        ''' Lets For Each run over the table directly. Each item is a row object and can be cast to
        ''' TblMotivoIncumplimientoSgrRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' After the base copies the schema, InitVars binds the clone's column fields to the
        ''' clone's own columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblMotivoIncumplimientoSgrDataTable = CType(MyBase.Clone,TblMotivoIncumplimientoSgrDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' The base DataTable calls this whenever it needs a new table of the same type, so copies
        ''' stay typed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblMotivoIncumplimientoSgrDataTable
        End Function
        
        ''' <summary>
        ''' Looks up each column by the name InitClass uses. A name that is missing leaves its field
        ''' Nothing, and the matching row accessors then fail.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnidMotivoIncumplimientoSgr = MyBase.Columns("idMotivoIncumplimientoSgr")
            Me.columnidPlanAuditoria = MyBase.Columns("idPlanAuditoria")
            Me.columnmotivo = MyBase.Columns("motivo")
            Me.columnidOficinaMotIncumpAuditoria = MyBase.Columns("idOficinaMotIncumpAuditoria")
            Me.columnidEstudioOficinaAuditoria = MyBase.Columns("idEstudioOficinaAuditoria")
            Me.columnidEstudioAmenaza = MyBase.Columns("idEstudioAmenaza")
            Me.columnidEstudioArea = MyBase.Columns("idEstudioArea")
            Me.columnidGuiaCumplControlAud = MyBase.Columns("idGuiaCumplControlAud")
            Me.columnseleccionado = MyBase.Columns("seleccionado")
            Me.columntipoMotivo = MyBase.Columns("tipoMotivo")
            Me.columncausas = MyBase.Columns("causas")
        End Sub
        
        ''' <summary>
        ''' Creates the eleven columns in order. That order fixes the ItemArray positions used by
        ''' AddTblMotivoIncumplimientoSgrRow, and no column forbids DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' MappingType.Element writes each column as a child element, not an attribute, when
            ' the table is written to XML.
            Me.columnidMotivoIncumplimientoSgr = New Global.System.Data.DataColumn("idMotivoIncumplimientoSgr", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidMotivoIncumplimientoSgr)
            Me.columnidPlanAuditoria = New Global.System.Data.DataColumn("idPlanAuditoria", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidPlanAuditoria)
            Me.columnmotivo = New Global.System.Data.DataColumn("motivo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmotivo)
            Me.columnidOficinaMotIncumpAuditoria = New Global.System.Data.DataColumn("idOficinaMotIncumpAuditoria", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidOficinaMotIncumpAuditoria)
            Me.columnidEstudioOficinaAuditoria = New Global.System.Data.DataColumn("idEstudioOficinaAuditoria", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioOficinaAuditoria)
            Me.columnidEstudioAmenaza = New Global.System.Data.DataColumn("idEstudioAmenaza", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioAmenaza)
            Me.columnidEstudioArea = New Global.System.Data.DataColumn("idEstudioArea", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioArea)
            Me.columnidGuiaCumplControlAud = New Global.System.Data.DataColumn("idGuiaCumplControlAud", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidGuiaCumplControlAud)
            Me.columnseleccionado = New Global.System.Data.DataColumn("seleccionado", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseleccionado)
            Me.columntipoMotivo = New Global.System.Data.DataColumn("tipoMotivo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntipoMotivo)
            Me.columncausas = New Global.System.Data.DataColumn("causas", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncausas)
            Me.columnmotivo.DefaultValue = CType(("".Replace(ControlChars.Quote & ControlChars.Quote, ControlChars.Quote)),String)
            Me.columncausas.DefaultValue = CType(("".Replace(ControlChars.Quote & ControlChars.Quote, ControlChars.Quote)),String)
        End Sub
        
        ''' <summary>
        ''' Returns a detached typed row that already holds the column defaults. It joins the table
        ''' only when added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblMotivoIncumplimientoSgrRow() As TblMotivoIncumplimientoSgrRow
            Return CType(Me.NewRow,TblMotivoIncumplimientoSgrRow)
        End Function
        
        ''' <summary>
        ''' Makes every row created by NewRow, Merge or deserialization an instance of the typed row
        ''' class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblMotivoIncumplimientoSgrRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblMotivoIncumplimientoSgrRow)
        End Function
        
        ''' <summary>
        ''' The base handler runs first, then the typed event is raised only when something is
        ''' subscribed. The other three overrides below follow the same pattern.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' The hidden backing field of the event is Nothing when no handler is attached, so the
            ' wrapper object is built only when it is needed.
            If (Not (Me.TblMotivoIncumplimientoSgrRowChangedEvent) Is Nothing) Then
                RaiseEvent TblMotivoIncumplimientoSgrRowChanged(Me, New TblMotivoIncumplimientoSgrRowChangeEvent(CType(e.Row,TblMotivoIncumplimientoSgrRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblMotivoIncumplimientoSgrRowChangingEvent) Is Nothing) Then
                RaiseEvent TblMotivoIncumplimientoSgrRowChanging(Me, New TblMotivoIncumplimientoSgrRowChangeEvent(CType(e.Row,TblMotivoIncumplimientoSgrRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblMotivoIncumplimientoSgrRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblMotivoIncumplimientoSgrRowDeleted(Me, New TblMotivoIncumplimientoSgrRowChangeEvent(CType(e.Row,TblMotivoIncumplimientoSgrRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' The row is still readable here, before its deletion is applied, which lets handlers
        ''' inspect its values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblMotivoIncumplimientoSgrRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblMotivoIncumplimientoSgrRowDeleting(Me, New TblMotivoIncumplimientoSgrRowChangeEvent(CType(e.Row,TblMotivoIncumplimientoSgrRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the row from the collection outright, not just marking it Deleted, so no pending
        ''' deletion is kept for a later update.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblMotivoIncumplimientoSgrRow(ByVal row As TblMotivoIncumplimientoSgrRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Schema provider for the table alone. It describes an inline schema followed by a
        ''' diffgram, tags the type with the set's namespace and the table's type name, and adds the
        ''' set's schema to xs once.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DsMotivoIncumplimientoSgr = New DsMotivoIncumplimientoSgr
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            ' First wildcard: zero or more elements from the XML Schema namespace with lax
            ' validation, which covers an inline schema that may be absent.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            ' Second wildcard: exactly one element from the diffgram namespace, since MaxOccurs
            ' keeps its default of 1.
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' Two fixed attributes record the set's namespace and the table's type name in the
            ' returned type.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TblMotivoIncumplimientoSgrDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' The rest of this method repeats the byte-by-byte duplicate check from
            ' GetTypedDataSetSchema. An identical schema already in xs is not added again.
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
            xs.Add(dsSchema)
            Return type
        End Function
        
        Private Sub TblMotivoIncumplimientoSgrDataTable_TblMotivoIncumplimientoSgrRowChanging(ByVal sender As System.Object, ByVal e As TblMotivoIncumplimientoSgrRowChangeEvent) Handles Me.TblMotivoIncumplimientoSgrRowChanging

        End Sub

        Private Sub TblMotivoIncumplimientoSgrDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idMotivoIncumplimientoSgrColumn.ColumnName) Then
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TblMotivoIncumplimientoSgrRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Owning typed table, captured once at construction. The row reaches every column through
        ''' it.
        ''' </summary>
        Private tableTblMotivoIncumplimientoSgr As TblMotivoIncumplimientoSgrDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The builder ties the row to its table. NewRowFromBuilder is only defined on the
            ' typed table, so this cast succeeds for rows it creates.
            Me.tableTblMotivoIncumplimientoSgr = CType(Me.Table,TblMotivoIncumplimientoSgrDataTable)
        End Sub
        
        ''' <summary>
        ''' Getter casts the stored value to Integer. A DBNull cell raises InvalidCastException,
        ''' which is rethrown as StrongTypingException with a message naming the column, so check
        ''' IsidMotivoIncumplimientoSgrNull first. The other properties follow the same pattern.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idMotivoIncumplimientoSgr() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblMotivoIncumplimientoSgr.idMotivoIncumplimientoSgrColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idMotivoIncumplimientoSgr' de la tabla 'TblMotivoIncumplimient"& _ 
                            "oSgr' es DBNull.", e)
                End Try
            End Get
            Set
                ' The setter stores the value through the column, which checks the type and raises
                ' the row and column change events.
                Me(Me.tableTblMotivoIncumplimientoSgr.idMotivoIncumplimientoSgrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idPlanAuditoria() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblMotivoIncumplimientoSgr.idPlanAuditoriaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idPlanAuditoria' de la tabla 'TblMotivoIncumplimientoSgr' es"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblMotivoIncumplimientoSgr.idPlanAuditoriaColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String columns fail the same way on DBNull, so a null motivo must be tested with
        ''' IsmotivoNull instead of being read as Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property motivo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblMotivoIncumplimientoSgr.motivoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'motivo' de la tabla 'TblMotivoIncumplimientoSgr' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblMotivoIncumplimientoSgr.motivoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idOficinaMotIncumpAuditoria() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblMotivoIncumplimientoSgr.idOficinaMotIncumpAuditoriaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idOficinaMotIncumpAuditoria' de la tabla 'TblMotivoIncumplimien"& _ 
                            "toSgr' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblMotivoIncumplimientoSgr.idOficinaMotIncumpAuditoriaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioOficinaAuditoria() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblMotivoIncumplimientoSgr.idEstudioOficinaAuditoriaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioOficinaAuditoria' de la tabla 'TblMotivoIncumplimien"& _ 
                            "toSgr' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblMotivoIncumplimientoSgr.idEstudioOficinaAuditoriaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioAmenaza() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblMotivoIncumplimientoSgr.idEstudioAmenazaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioAmenaza' de la tabla 'TblMotivoIncumplimientoSgr' es"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblMotivoIncumplimientoSgr.idEstudioAmenazaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioArea() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblMotivoIncumplimientoSgr.idEstudioAreaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioArea' de la tabla 'TblMotivoIncumplimientoSgr' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblMotivoIncumplimientoSgr.idEstudioAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idGuiaCumplControlAud() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblMotivoIncumplimientoSgr.idGuiaCumplControlAudColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idGuiaCumplControlAud' de la tabla 'TblMotivoIncumplimientoSgr"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblMotivoIncumplimientoSgr.idGuiaCumplControlAudColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A DBNull cell cannot be read as False; the getter throws, so use IsseleccionadoNull to
        ''' tell an unset flag from False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seleccionado() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblMotivoIncumplimientoSgr.seleccionadoColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'seleccionado' de la tabla 'TblMotivoIncumplimientoSgr' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblMotivoIncumplimientoSgr.seleccionadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tipoMotivo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblMotivoIncumplimientoSgr.tipoMotivoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'tipoMotivo' de la tabla 'TblMotivoIncumplimientoSgr' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblMotivoIncumplimientoSgr.tipoMotivoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property causas() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblMotivoIncumplimientoSgr.causasColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'causas' de la tabla 'TblMotivoIncumplimientoSgr' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblMotivoIncumplimientoSgr.causasColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Tests the cell for DBNull without casting. This is the guard to use before reading the
        ''' property.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidMotivoIncumplimientoSgrNull() As Boolean
            Return Me.IsNull(Me.tableTblMotivoIncumplimientoSgr.idMotivoIncumplimientoSgrColumn)
        End Function
        
        ''' <summary>
        ''' Writes DBNull into the cell. Afterwards the property getter throws until a value is set
        ''' again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidMotivoIncumplimientoSgrNull()
            Me(Me.tableTblMotivoIncumplimientoSgr.idMotivoIncumplimientoSgrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidPlanAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblMotivoIncumplimientoSgr.idPlanAuditoriaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidPlanAuditoriaNull()
            Me(Me.tableTblMotivoIncumplimientoSgr.idPlanAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmotivoNull() As Boolean
            Return Me.IsNull(Me.tableTblMotivoIncumplimientoSgr.motivoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmotivoNull()
            Me(Me.tableTblMotivoIncumplimientoSgr.motivoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidOficinaMotIncumpAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblMotivoIncumplimientoSgr.idOficinaMotIncumpAuditoriaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidOficinaMotIncumpAuditoriaNull()
            Me(Me.tableTblMotivoIncumplimientoSgr.idOficinaMotIncumpAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioOficinaAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblMotivoIncumplimientoSgr.idEstudioOficinaAuditoriaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioOficinaAuditoriaNull()
            Me(Me.tableTblMotivoIncumplimientoSgr.idEstudioOficinaAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblMotivoIncumplimientoSgr.idEstudioAmenazaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioAmenazaNull()
            Me(Me.tableTblMotivoIncumplimientoSgr.idEstudioAmenazaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblMotivoIncumplimientoSgr.idEstudioAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioAreaNull()
            Me(Me.tableTblMotivoIncumplimientoSgr.idEstudioAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidGuiaCumplControlAudNull() As Boolean
            Return Me.IsNull(Me.tableTblMotivoIncumplimientoSgr.idGuiaCumplControlAudColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidGuiaCumplControlAudNull()
            Me(Me.tableTblMotivoIncumplimientoSgr.idGuiaCumplControlAudColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsseleccionadoNull() As Boolean
            Return Me.IsNull(Me.tableTblMotivoIncumplimientoSgr.seleccionadoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetseleccionadoNull()
            Me(Me.tableTblMotivoIncumplimientoSgr.seleccionadoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstipoMotivoNull() As Boolean
            Return Me.IsNull(Me.tableTblMotivoIncumplimientoSgr.tipoMotivoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettipoMotivoNull()
            Me(Me.tableTblMotivoIncumplimientoSgr.tipoMotivoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscausasNull() As Boolean
            Return Me.IsNull(Me.tableTblMotivoIncumplimientoSgr.causasColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcausasNull()
            Me(Me.tableTblMotivoIncumplimientoSgr.causasColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TblMotivoIncumplimientoSgrRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Both fields are set once by the constructor and exposed read-only.
        ''' </summary>
        Private eventRow As TblMotivoIncumplimientoSgrRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblMotivoIncumplimientoSgrRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblMotivoIncumplimientoSgrRow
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
