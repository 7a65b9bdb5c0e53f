'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsEstudioEscenarioAmenazaControl"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DsEstudioEscenarioAmenazaControl
    Inherits Global.System.Data.DataSet
    
    Private tableTblEstudioEscenarioAmenazaControl As TblEstudioEscenarioAmenazaControlDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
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
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("TblEstudioEscenarioAmenazaControl")) Is Nothing) Then
                MyBase.Tables.Add(New TblEstudioEscenarioAmenazaControlDataTable(ds.Tables("TblEstudioEscenarioAmenazaControl")))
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
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TblEstudioEscenarioAmenazaControl() As TblEstudioEscenarioAmenazaControlDataTable
        Get
            Return Me.tableTblEstudioEscenarioAmenazaControl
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
        Dim cln As DsEstudioEscenarioAmenazaControl = CType(MyBase.Clone,DsEstudioEscenarioAmenazaControl)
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
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("TblEstudioEscenarioAmenazaControl")) Is Nothing) Then
                MyBase.Tables.Add(New TblEstudioEscenarioAmenazaControlDataTable(ds.Tables("TblEstudioEscenarioAmenazaControl")))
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
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend  Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend  Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableTblEstudioEscenarioAmenazaControl = CType(MyBase.Tables("TblEstudioEscenarioAmenazaControl"),TblEstudioEscenarioAmenazaControlDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblEstudioEscenarioAmenazaControl) Is Nothing) Then
                Me.tableTblEstudioEscenarioAmenazaControl.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsEstudioEscenarioAmenazaControl"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsEstudioEscenarioAmenazaControl.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblEstudioEscenarioAmenazaControl = New TblEstudioEscenarioAmenazaControlDataTable()
        MyBase.Tables.Add(Me.tableTblEstudioEscenarioAmenazaControl)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblEstudioEscenarioAmenazaControl() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DsEstudioEscenarioAmenazaControl = New DsEstudioEscenarioAmenazaControl()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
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
    
    Public Delegate Sub TblEstudioEscenarioAmenazaControlRowChangeEventHandler(ByVal sender As Object, ByVal e As TblEstudioEscenarioAmenazaControlRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class TblEstudioEscenarioAmenazaControlDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnidEstudioEscenarioAmenazaControl As Global.System.Data.DataColumn
        
        Private columnidEstudioAmenazaEscenario As Global.System.Data.DataColumn
        
        Private columnidControl As Global.System.Data.DataColumn
        
        Private columnidFrecuenciaAplicacion As Global.System.Data.DataColumn
        
        Private columnidEscenario As Global.System.Data.DataColumn
        
        Private columnidTipo As Global.System.Data.DataColumn
        
        Private columnvalorClase As Global.System.Data.DataColumn
        
        Private columnexisteControl As Global.System.Data.DataColumn
        
        Private columntieneControlEscenario As Global.System.Data.DataColumn
        
        Private columnidEstudioAmenazaControl As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblEstudioEscenarioAmenazaControl"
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
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioEscenarioAmenazaControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioEscenarioAmenazaControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioAmenazaEscenarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioAmenazaEscenario
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idFrecuenciaAplicacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidFrecuenciaAplicacion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEscenarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEscenario
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idTipoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidTipo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valorClaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorClase
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property existeControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnexisteControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tieneControlEscenarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntieneControlEscenario
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioAmenazaControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioAmenazaControl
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblEstudioEscenarioAmenazaControlRow
            Get
                Return CType(Me.Rows(index),TblEstudioEscenarioAmenazaControlRow)
            End Get
        End Property
        
        Public Event TblEstudioEscenarioAmenazaControlRowChanging As TblEstudioEscenarioAmenazaControlRowChangeEventHandler
        
        Public Event TblEstudioEscenarioAmenazaControlRowChanged As TblEstudioEscenarioAmenazaControlRowChangeEventHandler
        
        Public Event TblEstudioEscenarioAmenazaControlRowDeleting As TblEstudioEscenarioAmenazaControlRowChangeEventHandler
        
        Public Event TblEstudioEscenarioAmenazaControlRowDeleted As TblEstudioEscenarioAmenazaControlRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblEstudioEscenarioAmenazaControlRow(ByVal row As TblEstudioEscenarioAmenazaControlRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblEstudioEscenarioAmenazaControlRow( _
                        ByVal idEstudioEscenarioAmenazaControl As Integer,  _
                        ByVal idEstudioAmenazaEscenario As Integer,  _
                        ByVal idControl As Integer,  _
                        ByVal idFrecuenciaAplicacion As Integer,  _
                        ByVal idEscenario As Integer,  _
                        ByVal idTipo As Integer,  _
                        ByVal valorClase As Decimal,  _
                        ByVal existeControl As Boolean,  _
                        ByVal tieneControlEscenario As Boolean,  _
                        ByVal idEstudioAmenazaControl As Integer) As TblEstudioEscenarioAmenazaControlRow
            Dim rowTblEstudioEscenarioAmenazaControlRow As TblEstudioEscenarioAmenazaControlRow = CType(Me.NewRow,TblEstudioEscenarioAmenazaControlRow)
            Dim columnValuesArray() As Object = New Object() {idEstudioEscenarioAmenazaControl, idEstudioAmenazaEscenario, idControl, idFrecuenciaAplicacion, idEscenario, idTipo, valorClase, existeControl, tieneControlEscenario, idEstudioAmenazaControl}
            rowTblEstudioEscenarioAmenazaControlRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblEstudioEscenarioAmenazaControlRow)
            Return rowTblEstudioEscenarioAmenazaControlRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblEstudioEscenarioAmenazaControlDataTable = CType(MyBase.Clone,TblEstudioEscenarioAmenazaControlDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblEstudioEscenarioAmenazaControlDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnidEstudioEscenarioAmenazaControl = MyBase.Columns("idEstudioEscenarioAmenazaControl")
            Me.columnidEstudioAmenazaEscenario = MyBase.Columns("idEstudioAmenazaEscenario")
            Me.columnidControl = MyBase.Columns("idControl")
            Me.columnidFrecuenciaAplicacion = MyBase.Columns("idFrecuenciaAplicacion")
            Me.columnidEscenario = MyBase.Columns("idEscenario")
            Me.columnidTipo = MyBase.Columns("idTipo")
            Me.columnvalorClase = MyBase.Columns("valorClase")
            Me.columnexisteControl = MyBase.Columns("existeControl")
            Me.columntieneControlEscenario = MyBase.Columns("tieneControlEscenario")
            Me.columnidEstudioAmenazaControl = MyBase.Columns("idEstudioAmenazaControl")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnidEstudioEscenarioAmenazaControl = New Global.System.Data.DataColumn("idEstudioEscenarioAmenazaControl", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioEscenarioAmenazaControl)
            Me.columnidEstudioAmenazaEscenario = New Global.System.Data.DataColumn("idEstudioAmenazaEscenario", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioAmenazaEscenario)
            Me.columnidControl = New Global.System.Data.DataColumn("idControl", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidControl)
            Me.columnidFrecuenciaAplicacion = New Global.System.Data.DataColumn("idFrecuenciaAplicacion", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidFrecuenciaAplicacion)
            Me.columnidEscenario = New Global.System.Data.DataColumn("idEscenario", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEscenario)
            Me.columnidTipo = New Global.System.Data.DataColumn("idTipo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidTipo)
            Me.columnvalorClase = New Global.System.Data.DataColumn("valorClase", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorClase)
            Me.columnexisteControl = New Global.System.Data.DataColumn("existeControl", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnexisteControl)
            Me.columntieneControlEscenario = New Global.System.Data.DataColumn("tieneControlEscenario", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntieneControlEscenario)
            Me.columnidEstudioAmenazaControl = New Global.System.Data.DataColumn("idEstudioAmenazaControl", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioAmenazaControl)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblEstudioEscenarioAmenazaControlRow() As TblEstudioEscenarioAmenazaControlRow
            Return CType(Me.NewRow,TblEstudioEscenarioAmenazaControlRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblEstudioEscenarioAmenazaControlRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblEstudioEscenarioAmenazaControlRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblEstudioEscenarioAmenazaControlRowChangedEvent) Is Nothing) Then
                RaiseEvent TblEstudioEscenarioAmenazaControlRowChanged(Me, New TblEstudioEscenarioAmenazaControlRowChangeEvent(CType(e.Row,TblEstudioEscenarioAmenazaControlRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblEstudioEscenarioAmenazaControlRowChangingEvent) Is Nothing) Then
                RaiseEvent TblEstudioEscenarioAmenazaControlRowChanging(Me, New TblEstudioEscenarioAmenazaControlRowChangeEvent(CType(e.Row,TblEstudioEscenarioAmenazaControlRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblEstudioEscenarioAmenazaControlRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblEstudioEscenarioAmenazaControlRowDeleted(Me, New TblEstudioEscenarioAmenazaControlRowChangeEvent(CType(e.Row,TblEstudioEscenarioAmenazaControlRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblEstudioEscenarioAmenazaControlRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblEstudioEscenarioAmenazaControlRowDeleting(Me, New TblEstudioEscenarioAmenazaControlRowChangeEvent(CType(e.Row,TblEstudioEscenarioAmenazaControlRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblEstudioEscenarioAmenazaControlRow(ByVal row As TblEstudioEscenarioAmenazaControlRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsEstudioEscenarioAmenazaControl = New DsEstudioEscenarioAmenazaControl()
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
            attribute2.FixedValue = "TblEstudioEscenarioAmenazaControlDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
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
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TblEstudioEscenarioAmenazaControlRow
        Inherits Global.System.Data.DataRow
        
        Private tableTblEstudioEscenarioAmenazaControl As TblEstudioEscenarioAmenazaControlDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblEstudioEscenarioAmenazaControl = CType(Me.Table,TblEstudioEscenarioAmenazaControlDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioEscenarioAmenazaControl() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioEscenarioAmenazaControl.idEstudioEscenarioAmenazaControlColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioEscenarioAmenazaControl' de la tabla 'TblEstudioE"& _ 
                            "scenarioAmenazaControl' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioEscenarioAmenazaControl.idEstudioEscenarioAmenazaControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioAmenazaEscenario() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioEscenarioAmenazaControl.idEstudioAmenazaEscenarioColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioAmenazaEscenario' de la tabla 'TblEstudioEscenario"& _ 
                            "AmenazaControl' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioEscenarioAmenazaControl.idEstudioAmenazaEscenarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idControl() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioEscenarioAmenazaControl.idControlColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idControl' de la tabla 'TblEstudioEscenarioAmenazaControl' "& _ 
                            "es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioEscenarioAmenazaControl.idControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idFrecuenciaAplicacion() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioEscenarioAmenazaControl.idFrecuenciaAplicacionColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idFrecuenciaAplicacion' de la tabla 'TblEstudioEscenarioAme"& _ 
                            "nazaControl' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioEscenarioAmenazaControl.idFrecuenciaAplicacionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEscenario() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioEscenarioAmenazaControl.idEscenarioColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEscenario' de la tabla 'TblEstudioEscenarioAmenazaContro"& _ 
                            "l' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioEscenarioAmenazaControl.idEscenarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idTipo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioEscenarioAmenazaControl.idTipoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idTipo' de la tabla 'TblEstudioEscenarioAmenazaControl' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioEscenarioAmenazaControl.idTipoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valorClase() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioEscenarioAmenazaControl.valorClaseColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorClase' de la tabla 'TblEstudioEscenarioAmenazaContro"& _ 
                            "l' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioEscenarioAmenazaControl.valorClaseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property existeControl() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioEscenarioAmenazaControl.existeControlColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'existeControl' de la tabla 'TblEstudioEscenarioAmenazaCo"& _ 
                            "ntrol' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioEscenarioAmenazaControl.existeControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tieneControlEscenario() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioEscenarioAmenazaControl.tieneControlEscenarioColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'tieneControlEscenario' de la tabla 'TblEstudioEscenarioA"& _ 
                            "menazaControl' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioEscenarioAmenazaControl.tieneControlEscenarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioAmenazaControl() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioEscenarioAmenazaControl.idEstudioAmenazaControlColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioAmenazaControl' de la tabla 'TblEstudioEscenarioAm"& _ 
                            "enazaControl' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioEscenarioAmenazaControl.idEstudioAmenazaControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioEscenarioAmenazaControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioEscenarioAmenazaControl.idEstudioEscenarioAmenazaControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioEscenarioAmenazaControlNull()
            Me(Me.tableTblEstudioEscenarioAmenazaControl.idEstudioEscenarioAmenazaControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioAmenazaEscenarioNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioEscenarioAmenazaControl.idEstudioAmenazaEscenarioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioAmenazaEscenarioNull()
            Me(Me.tableTblEstudioEscenarioAmenazaControl.idEstudioAmenazaEscenarioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioEscenarioAmenazaControl.idControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidControlNull()
            Me(Me.tableTblEstudioEscenarioAmenazaControl.idControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidFrecuenciaAplicacionNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioEscenarioAmenazaControl.idFrecuenciaAplicacionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidFrecuenciaAplicacionNull()
            Me(Me.tableTblEstudioEscenarioAmenazaControl.idFrecuenciaAplicacionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEscenarioNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioEscenarioAmenazaControl.idEscenarioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEscenarioNull()
            Me(Me.tableTblEstudioEscenarioAmenazaControl.idEscenarioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidTipoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioEscenarioAmenazaControl.idTipoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidTipoNull()
            Me(Me.tableTblEstudioEscenarioAmenazaControl.idTipoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorClaseNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioEscenarioAmenazaControl.valorClaseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorClaseNull()
            Me(Me.tableTblEstudioEscenarioAmenazaControl.valorClaseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsexisteControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioEscenarioAmenazaControl.existeControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetexisteControlNull()
            Me(Me.tableTblEstudioEscenarioAmenazaControl.existeControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstieneControlEscenarioNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioEscenarioAmenazaControl.tieneControlEscenarioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettieneControlEscenarioNull()
            Me(Me.tableTblEstudioEscenarioAmenazaControl.tieneControlEscenarioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioAmenazaControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioEscenarioAmenazaControl.idEstudioAmenazaControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioAmenazaControlNull()
            Me(Me.tableTblEstudioEscenarioAmenazaControl.idEstudioAmenazaControlColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblEstudioEscenarioAmenazaControlRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TblEstudioEscenarioAmenazaControlRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblEstudioEscenarioAmenazaControlRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblEstudioEscenarioAmenazaControlRow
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
