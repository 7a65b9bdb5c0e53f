'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsActividadArea"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class DsActividadArea
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Holds the typed table registered under the name "TblActividadArea"; InitVars re-reads it
    ''' from the Tables collection whenever the set is rebuilt, cloned or loses a table, so it can
    ''' be Nothing if no table with that name is present.
    ''' </summary>
    Private tableTblActividadArea As TblActividadAreaDataTable
    
    ''' <summary>
    ''' Starts as IncludeSchema, so unless a caller changes it, serialized output carries the full
    ''' schema and the XML and binary constructors below take the branch that rebuilds the typed
    ''' table from that schema.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        ' InitClass runs between BeginInit and EndInit so the name, namespace, constraint flag and
        ' typed table are all set before the base DataSet completes initialization.
        Me.BeginInit
        Me.InitClass
        ' One handler serves both the Tables and Relations collections; it refreshes the cached
        ' table field whenever a table or relation is removed.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        ' Passing false tells the base constructor not to build the schema itself; the steps below
        ' restore it either from the binary payload or from the stored XML schema text.
        MyBase.New(info, context, false)
        ' In binary format the base constructor has already restored the tables, so only the field
        ' needs rebinding; InitVars(false) skips the table's own column rebinding because the
        ' table's serialization constructor already did it.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' For XML serialization the schema arrives as a string under the "XmlSchema" key and is
        ' parsed before any row data is loaded by GetSerializationData.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' The typed wrapper is added only when the stored schema contains the table; otherwise
            ' the field stays Nothing after InitVars and the Merge below brings in whatever tables
            ' the schema does hold.
            If (Not (ds.Tables("TblActividadArea")) Is Nothing) Then
                ' The wrapper constructor copies only table-level settings and adds no columns;
                ' the columns come from the Merge with MissingSchemaAction.Add below, which is why
                ' InitVars must run after it.
                MyBase.Tables.Add(New TblActividadAreaDataTable(ds.Tables("TblActividadArea")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merging with preserveChanges false and MissingSchemaAction.Add copies the schema's
            ' columns and constraints into the typed table already added, rather than creating a
            ' second table with the same name.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            ' With ExcludeSchema the schema text is read straight into this instance, with no
            ' temporary set and no typed wrapper created here.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is loaded only after the schema is in place, since the stored rows need their
        ' columns to exist.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        ' Handlers are attached last so the tables added during restoration do not trigger them.
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property TblActividadArea() As TblActividadAreaDataTable
        Get
            ' Returns the cached field, not a fresh lookup, so its value depends on InitVars
            ' having run after the last change to the Tables collection.
            Return Me.tableTblActividadArea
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
            ' Stores the mode that the serialization constructor and ReadXmlSerializable compare
            ' against IncludeSchema; Clone copies it to the new instance.
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            ' Shadows the base member only to attach the Hidden designer attribute; it returns the
            ' same collection as MyBase.Tables.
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
        ' Called by the base DataSet when it needs the typed schema for a new instance; it repeats
        ' the same InitClass sequence as the public constructor.
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        ' The base Clone makes a new instance with copied schema but no rows, and its tables are
        ' new objects, so InitVars must rebind the typed field and columns or they would point at
        ' the source instance's table.
        Dim cln As DsActividadArea = CType(MyBase.Clone,DsActividadArea)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        ' Returning false keeps the designer from writing out the raw Tables collection; the
        ' schema is produced by InitClass instead.
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        ' Reads the schema mode from the incoming XML: with IncludeSchema the set is cleared and
        ' rebuilt from a temporary DataSet, otherwise the XML is read directly into the existing
        ' typed schema.
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset removes the tables InitClass created, so the typed table added below does not
            ' collide with an existing table of the same name.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ' The temporary DataSet reads schema and data together, and the Merge below then
            ' carries both into this instance.
            ds.ReadXml(reader)
            If (Not (ds.Tables("TblActividadArea")) Is Nothing) Then
                MyBase.Tables.Add(New TblActividadAreaDataTable(ds.Tables("TblActividadArea")))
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
            Me.ReadXml(reader)
            ' InitVars runs after the read in case ReadXml replaced or added tables, so the field
            ' and column references match the loaded schema.
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        ' Writes the current schema into the memory stream; the stream must be rewound to position
        ' 0 before it is parsed again or the reader would start at its end.
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        ' The parameterless overload always rebinds the table's column fields too; only the binary
        ' serialization path asks to skip that.
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' The lookup returns Nothing when no table has this name; a table with that name that is
        ' not a TblActividadAreaDataTable would make the CType cast throw InvalidCastException.
        Me.tableTblActividadArea = CType(MyBase.Tables("TblActividadArea"),TblActividadAreaDataTable)
        If (initTable = true) Then
            ' The Nothing check lets InitVars run safely after the table has been removed from the
            ' set.
            If (Not (Me.tableTblActividadArea) Is Nothing) Then
                Me.tableTblActividadArea.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsActividadArea"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsActividadArea.xsd"
        ' Constraints are enforced from the start, so adding rows that break any constraint on the
        ' table fails immediately instead of when EnforceConstraints is later switched on.
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' The table creates its three columns in its own constructor, so once it is added here the
        ' set is ready for rows with no further setup.
        Me.tableTblActividadArea = New TblActividadAreaDataTable
        MyBase.Tables.Add(Me.tableTblActividadArea)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblActividadArea() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        ' Only removals trigger a refresh, so after the typed table is removed the property
        ' returns Nothing instead of a detached table; additions leave the field unchanged.
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A new instance is made only to read the namespace and schema that InitClass defines.
        Dim ds As DsActividadArea = New DsActividadArea
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        ' The xs:any element in the set's namespace lets the outer schema accept the set's content
        ' without repeating its structure.
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' When schemas with the same target namespace already exist, each one is written out and
        ' compared byte for byte with this set's schema; an exact match means it is already
        ' registered and must not be added twice.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    ' The second stream is truncated before each candidate is written, so an
                    ' earlier, longer candidate cannot leave trailing bytes behind.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Schemas of different byte length cannot match, so the byte loop runs only on
                    ' equal lengths.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' Advances while bytes agree; for two 400-byte schemas that first differ
                        ' at byte 37, the loop stops with Position 38, which is not 400, so the
                        ' next candidate is tried.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' Reaching the end of the first stream means every byte matched, so the
                        ' existing schema is reused and nothing is added.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' The Finally block closes both streams whether the method returns a match early
                ' or falls through after comparing every candidate.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' No matching schema was found, or none existed for this namespace, so this set's schema
        ' is added before the type is returned.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Handlers receive the typed row and the action taken, so they need not cast DataRow
    ''' themselves.
    ''' </summary>
    Public Delegate Sub TblActividadAreaRowChangeEventHandler(ByVal sender As Object, ByVal e As TblActividadAreaRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class TblActividadAreaDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached column references used by the typed row properties; InitVars refreshes them by
        ''' name after cloning or deserialization.
        ''' </summary>
        Private columnidActividadArea As Global.System.Data.DataColumn
        
        Private columnidActividadCritica As Global.System.Data.DataColumn
        
        Private columnidArea As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            ' The name is set before InitClass so the table is already named when it is added to a
            ' DataSet and when its columns are created.
            Me.TableName = "TblActividadArea"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' Case sensitivity, locale and namespace are copied only where they differ from the
            ' source table's DataSet, so otherwise the wrapper keeps the values it gets from the
            ' set it joins.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their string names, not as objects.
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
            ' The base constructor restores the columns from the serialized data, and InitVars
            ' then binds the cached column fields to them by name.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idActividadAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidActividadArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idActividadCriticaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidActividadCritica
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                ' Counts every row in the Rows collection, including rows marked Deleted but not
                ' yet accepted.
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblActividadAreaRow
            Get
                ' Casts the row at a zero-based index; an index outside the Rows collection makes
                ' the collection throw rather than return Nothing.
                Return CType(Me.Rows(index),TblActividadAreaRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events are raised by the On... overrides below, each after the matching
        ''' standard DataTable event.
        ''' </summary>
        Public Event TblActividadAreaRowChanging As TblActividadAreaRowChangeEventHandler
        
        Public Event TblActividadAreaRowChanged As TblActividadAreaRowChangeEventHandler
        
        Public Event TblActividadAreaRowDeleting As TblActividadAreaRowChangeEventHandler
        
        Public Event TblActividadAreaRowDeleted As TblActividadAreaRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblActividadAreaRow(ByVal row As TblActividadAreaRow)
            ' The row must be one this table created and not yet added; Rows.Add rejects a row
            ' that already belongs to a table.
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblActividadAreaRow(ByVal idActividadArea As Integer, ByVal idActividadCritica As Integer, ByVal idArea As Integer) As TblActividadAreaRow
            ' NewRow returns a TblActividadAreaRow because NewRowFromBuilder is overridden below.
            Dim rowTblActividadAreaRow As TblActividadAreaRow = CType(Me.NewRow,TblActividadAreaRow)
            ' The array order must match the column order set in InitClass:
            ' AddTblActividadAreaRow(5, 12, 3) stores idActividadArea 5, idActividadCritica 12 and
            ' idArea 3.
            Dim columnValuesArray() As Object = New Object() {idActividadArea, idActividadCritica, idArea}
            rowTblActividadAreaRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblActividadAreaRow)
            Return rowTblActividadAreaRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            ' Enumerates the same Rows collection, so items come out typed as Object and need a
            ' cast to TblActividadAreaRow.
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' Rebinds the column fields after the base copy, which would otherwise still point at
            ' this table's columns.
            Dim cln As TblActividadAreaDataTable = CType(MyBase.Clone,TblActividadAreaDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' The base DataTable calls this when cloning or copying so the copy is a
            ' TblActividadAreaDataTable and not a plain DataTable.
            Return New TblActividadAreaDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            ' Column lookups are by name and give Nothing for a missing column, so the typed row
            ' properties depend on these three names being kept.
            Me.columnidActividadArea = MyBase.Columns("idActividadArea")
            Me.columnidActividadCritica = MyBase.Columns("idActividadCritica")
            Me.columnidArea = MyBase.Columns("idArea")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' All three columns are Integer Element columns and none sets AllowDBNull to False, so
            ' rows may hold DBNull; the row class offers Is...Null and Set...Null methods for that
            ' case.
            Me.columnidActividadArea = New Global.System.Data.DataColumn("idActividadArea", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidActividadArea)
            Me.columnidActividadCritica = New Global.System.Data.DataColumn("idActividadCritica", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidActividadCritica)
            Me.columnidArea = New Global.System.Data.DataColumn("idArea", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidArea)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblActividadAreaRow() As TblActividadAreaRow
            ' The row is detached until it is passed to AddTblActividadAreaRow; its columns start
            ' as DBNull because none has a default value.
            Return CType(Me.NewRow,TblActividadAreaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Every row this table creates, including rows created during loading and merging,
            ' comes through here, which is what makes the CType casts to TblActividadAreaRow in
            ' this class succeed.
            Return New TblActividadAreaRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Tells the base table which type to use when it builds arrays of rows.
            Return GetType(TblActividadAreaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base handler runs first, so standard RowChanged subscribers are notified before
            ' the typed event is raised.
            MyBase.OnRowChanged(e)
            RaiseEvent TblActividadAreaRowChanged(Me, New TblActividadAreaRowChangeEvent(CType(e.Row,TblActividadAreaRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent TblActividadAreaRowChanging(Me, New TblActividadAreaRowChangeEvent(CType(e.Row,TblActividadAreaRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent TblActividadAreaRowDeleted(Me, New TblActividadAreaRowChangeEvent(CType(e.Row,TblActividadAreaRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent TblActividadAreaRowDeleting(Me, New TblActividadAreaRowChangeEvent(CType(e.Row,TblActividadAreaRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblActividadAreaRow(ByVal row As TblActividadAreaRow)
            ' Rows.Remove takes the row out at once instead of marking it Deleted, so no deletion
            ' remains for AcceptChanges or a later database update to act on.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DsActividadArea = New DsActividadArea
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            ' The first wildcard allows any number of schema elements, from zero to unbounded, and
            ' validates them laxly.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' The second wildcard requires at least one diffgram element holding the row data.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            ' Both attributes carry fixed values, the DataSet namespace and the table type name,
            ' which a reader can use to find the typed table this type stands for.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TblActividadAreaDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Same dedupe as in GetTypedDataSetSchema: the DataSet schema is compared byte for
            ' byte with every schema already in the set under its target namespace and is added
            ' only when none matches.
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
            ' Reached when no identical schema exists, so the DataSet schema is added once and the
            ' type is returned.
            xs.Add(dsSchema)
            Return type
        End Function
        
        Private Sub TblActividadAreaDataTable_TblActividadAreaRowChanging(ByVal sender As Object, ByVal e As TblActividadAreaRowChangeEvent) Handles Me.TblActividadAreaRowChanging
        End Sub
        
        Private Sub TblActividadAreaDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idActividadAreaColumn.ColumnName) Then
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblActividadAreaRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed table the row belongs to, stored once when the row is built so the properties can
        ''' reach the cached column objects directly.
        ''' </summary>
        Private tableTblActividadArea As TblActividadAreaDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The builder has already attached the row to its table, so Table is set here; the
            ' cast holds because only TblActividadAreaDataTable creates these rows.
            Me.tableTblActividadArea = CType(Me.Table,TblActividadAreaDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idActividadArea() As Integer
            Get
                Try 
                    ' A DBNull value cannot be cast to Integer; the resulting InvalidCastException
                    ' is rethrown as StrongTypingException naming the column, so callers should
                    ' check IsidActividadAreaNull first.
                    Return CType(Me(Me.tableTblActividadArea.idActividadAreaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idActividadArea' de la tabla 'TblActividadArea' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                ' Assigning through the column raises ColumnChanging and the table's change events
                ' like any other edit.
                Me(Me.tableTblActividadArea.idActividadAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idActividadCritica() As Integer
            Get
                Try 
                    ' Same pattern as idActividadArea: a DBNull value throws
                    ' StrongTypingException, so use IsidActividadCriticaNull before reading.
                    Return CType(Me(Me.tableTblActividadArea.idActividadCriticaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idActividadCritica' de la tabla 'TblActividadArea' es D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblActividadArea.idActividadCriticaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idArea() As Integer
            Get
                Try 
                    ' Reading DBNull throws StrongTypingException with the InvalidCastException
                    ' kept as its inner exception.
                    Return CType(Me(Me.tableTblActividadArea.idAreaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idArea' de la tabla 'TblActividadArea' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblActividadArea.idAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidActividadAreaNull() As Boolean
            ' Reads the current value, so it is the safe check before using the Integer getter.
            Return Me.IsNull(Me.tableTblActividadArea.idActividadAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidActividadAreaNull()
            ' The only way to store null, since the Integer setter cannot take DBNull.
            Me(Me.tableTblActividadArea.idActividadAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidActividadCriticaNull() As Boolean
            ' Returns True for a new row until a value is assigned, because the column has no
            ' default value.
            Return Me.IsNull(Me.tableTblActividadArea.idActividadCriticaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidActividadCriticaNull()
            Me(Me.tableTblActividadArea.idActividadCriticaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblActividadArea.idAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidAreaNull()
            ' Afterwards IsidAreaNull returns True and the idArea getter throws until a value is
            ' assigned again.
            Me(Me.tableTblActividadArea.idAreaColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblActividadAreaRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Both fields are set once in the constructor and exposed read-only, so handlers share one
        ''' unchanging view of the event.
        ''' </summary>
        Private eventRow As TblActividadAreaRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblActividadAreaRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            ' The action is the DataRowAction taken from the standard event, such as Add, Change
            ' or Delete.
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblActividadAreaRow
            Get
                ' The row object itself, so changes a handler makes through it affect the table.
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
