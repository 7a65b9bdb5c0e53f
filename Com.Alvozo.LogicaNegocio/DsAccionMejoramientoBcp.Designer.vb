'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsAccionMejoramientoBcp"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class DsAccionMejoramientoBcp
    Inherits Global.System.Data.DataSet
    
    Private tableTblAccionMejoramientoBcp As TblAccionMejoramientoBcpDataTable
    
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
            If (Not (ds.Tables("TblAccionMejoramientoBcp")) Is Nothing) Then
                MyBase.Tables.Add(New TblAccionMejoramientoBcpDataTable(ds.Tables("TblAccionMejoramientoBcp")))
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
    Public ReadOnly Property TblAccionMejoramientoBcp() As TblAccionMejoramientoBcpDataTable
        Get
            Return Me.tableTblAccionMejoramientoBcp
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
        Dim cln As DsAccionMejoramientoBcp = CType(MyBase.Clone,DsAccionMejoramientoBcp)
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
            If (Not (ds.Tables("TblAccionMejoramientoBcp")) Is Nothing) Then
                MyBase.Tables.Add(New TblAccionMejoramientoBcpDataTable(ds.Tables("TblAccionMejoramientoBcp")))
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
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableTblAccionMejoramientoBcp = CType(MyBase.Tables("TblAccionMejoramientoBcp"),TblAccionMejoramientoBcpDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblAccionMejoramientoBcp) Is Nothing) Then
                Me.tableTblAccionMejoramientoBcp.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsAccionMejoramientoBcp"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsAccionMejoramientoBcp.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblAccionMejoramientoBcp = New TblAccionMejoramientoBcpDataTable()
        MyBase.Tables.Add(Me.tableTblAccionMejoramientoBcp)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblAccionMejoramientoBcp() As Boolean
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
        Dim ds As DsAccionMejoramientoBcp = New DsAccionMejoramientoBcp()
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
    
    Public Delegate Sub TblAccionMejoramientoBcpRowChangeEventHandler(ByVal sender As Object, ByVal e As TblAccionMejoramientoBcpRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class TblAccionMejoramientoBcpDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnidAccionMejoramientoBcp As Global.System.Data.DataColumn
        
        Private columnidPlanMejoramientoBcp As Global.System.Data.DataColumn
        
        Private columndescripcionAccion As Global.System.Data.DataColumn
        
        Private columndetalleAccion As Global.System.Data.DataColumn
        
        Private columnidAlternativa As Global.System.Data.DataColumn
        
        Private columnidPrioridad As Global.System.Data.DataColumn
        
        Private columnidEstadoAccion As Global.System.Data.DataColumn
        
        Private columnfechaCompromiso As Global.System.Data.DataColumn
        
        Private columnfechaSeguimiento As Global.System.Data.DataColumn
        
        Private columnterminado As Global.System.Data.DataColumn
        
        Private columnidAreaEjecutora As Global.System.Data.DataColumn
        
        Private columnidAreaSupervisora As Global.System.Data.DataColumn
        
        Private columnidCargoEjecutor As Global.System.Data.DataColumn
        
        Private columnidCargoSupervisor As Global.System.Data.DataColumn
        
        Private columnidFuncionarioSupervisor As Global.System.Data.DataColumn
        
        Private columnidFuncionarioEjecutor As Global.System.Data.DataColumn
        
        Private columncrearRecordatorio As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblAccionMejoramientoBcp"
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
        Public ReadOnly Property idAccionMejoramientoBcpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidAccionMejoramientoBcp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idPlanMejoramientoBcpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidPlanMejoramientoBcp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionAccionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionAccion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property detalleAccionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndetalleAccion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idAlternativaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidAlternativa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idPrioridadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidPrioridad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstadoAccionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstadoAccion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fechaCompromisoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfechaCompromiso
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fechaSeguimientoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfechaSeguimiento
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property terminadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnterminado
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idAreaEjecutoraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidAreaEjecutora
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idAreaSupervisoraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidAreaSupervisora
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idCargoEjecutorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidCargoEjecutor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idCargoSupervisorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidCargoSupervisor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idFuncionarioSupervisorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidFuncionarioSupervisor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idFuncionarioEjecutorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidFuncionarioEjecutor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property crearRecordatorioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncrearRecordatorio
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblAccionMejoramientoBcpRow
            Get
                Return CType(Me.Rows(index),TblAccionMejoramientoBcpRow)
            End Get
        End Property
        
        Public Event TblAccionMejoramientoBcpRowChanging As TblAccionMejoramientoBcpRowChangeEventHandler
        
        Public Event TblAccionMejoramientoBcpRowChanged As TblAccionMejoramientoBcpRowChangeEventHandler
        
        Public Event TblAccionMejoramientoBcpRowDeleting As TblAccionMejoramientoBcpRowChangeEventHandler
        
        Public Event TblAccionMejoramientoBcpRowDeleted As TblAccionMejoramientoBcpRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblAccionMejoramientoBcpRow(ByVal row As TblAccionMejoramientoBcpRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblAccionMejoramientoBcpRow( _
                    ByVal idAccionMejoramientoBcp As Integer,  _
                    ByVal idPlanMejoramientoBcp As Integer,  _
                    ByVal descripcionAccion As String,  _
                    ByVal detalleAccion As String,  _
                    ByVal idAlternativa As Integer,  _
                    ByVal idPrioridad As Integer,  _
                    ByVal idEstadoAccion As Integer,  _
                    ByVal fechaCompromiso As Date,  _
                    ByVal fechaSeguimiento As Date,  _
                    ByVal terminado As Boolean,  _
                    ByVal idAreaEjecutora As Integer,  _
                    ByVal idAreaSupervisora As Integer,  _
                    ByVal idCargoEjecutor As Integer,  _
                    ByVal idCargoSupervisor As Integer,  _
                    ByVal idFuncionarioSupervisor As Integer,  _
                    ByVal idFuncionarioEjecutor As Integer,  _
                    ByVal crearRecordatorio As Boolean) As TblAccionMejoramientoBcpRow
            Dim rowTblAccionMejoramientoBcpRow As TblAccionMejoramientoBcpRow = CType(Me.NewRow,TblAccionMejoramientoBcpRow)
            Dim columnValuesArray() As Object = New Object() {idAccionMejoramientoBcp, idPlanMejoramientoBcp, descripcionAccion, detalleAccion, idAlternativa, idPrioridad, idEstadoAccion, fechaCompromiso, fechaSeguimiento, terminado, idAreaEjecutora, idAreaSupervisora, idCargoEjecutor, idCargoSupervisor, idFuncionarioSupervisor, idFuncionarioEjecutor, crearRecordatorio}
            rowTblAccionMejoramientoBcpRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblAccionMejoramientoBcpRow)
            Return rowTblAccionMejoramientoBcpRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblAccionMejoramientoBcpDataTable = CType(MyBase.Clone,TblAccionMejoramientoBcpDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblAccionMejoramientoBcpDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnidAccionMejoramientoBcp = MyBase.Columns("idAccionMejoramientoBcp")
            Me.columnidPlanMejoramientoBcp = MyBase.Columns("idPlanMejoramientoBcp")
            Me.columndescripcionAccion = MyBase.Columns("descripcionAccion")
            Me.columndetalleAccion = MyBase.Columns("detalleAccion")
            Me.columnidAlternativa = MyBase.Columns("idAlternativa")
            Me.columnidPrioridad = MyBase.Columns("idPrioridad")
            Me.columnidEstadoAccion = MyBase.Columns("idEstadoAccion")
            Me.columnfechaCompromiso = MyBase.Columns("fechaCompromiso")
            Me.columnfechaSeguimiento = MyBase.Columns("fechaSeguimiento")
            Me.columnterminado = MyBase.Columns("terminado")
            Me.columnidAreaEjecutora = MyBase.Columns("idAreaEjecutora")
            Me.columnidAreaSupervisora = MyBase.Columns("idAreaSupervisora")
            Me.columnidCargoEjecutor = MyBase.Columns("idCargoEjecutor")
            Me.columnidCargoSupervisor = MyBase.Columns("idCargoSupervisor")
            Me.columnidFuncionarioSupervisor = MyBase.Columns("idFuncionarioSupervisor")
            Me.columnidFuncionarioEjecutor = MyBase.Columns("idFuncionarioEjecutor")
            Me.columncrearRecordatorio = MyBase.Columns("crearRecordatorio")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnidAccionMejoramientoBcp = New Global.System.Data.DataColumn("idAccionMejoramientoBcp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidAccionMejoramientoBcp)
            Me.columnidPlanMejoramientoBcp = New Global.System.Data.DataColumn("idPlanMejoramientoBcp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidPlanMejoramientoBcp)
            Me.columndescripcionAccion = New Global.System.Data.DataColumn("descripcionAccion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionAccion)
            Me.columndetalleAccion = New Global.System.Data.DataColumn("detalleAccion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndetalleAccion)
            Me.columnidAlternativa = New Global.System.Data.DataColumn("idAlternativa", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidAlternativa)
            Me.columnidPrioridad = New Global.System.Data.DataColumn("idPrioridad", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidPrioridad)
            Me.columnidEstadoAccion = New Global.System.Data.DataColumn("idEstadoAccion", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstadoAccion)
            Me.columnfechaCompromiso = New Global.System.Data.DataColumn("fechaCompromiso", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfechaCompromiso)
            Me.columnfechaSeguimiento = New Global.System.Data.DataColumn("fechaSeguimiento", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfechaSeguimiento)
            Me.columnterminado = New Global.System.Data.DataColumn("terminado", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnterminado)
            Me.columnidAreaEjecutora = New Global.System.Data.DataColumn("idAreaEjecutora", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidAreaEjecutora)
            Me.columnidAreaSupervisora = New Global.System.Data.DataColumn("idAreaSupervisora", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidAreaSupervisora)
            Me.columnidCargoEjecutor = New Global.System.Data.DataColumn("idCargoEjecutor", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCargoEjecutor)
            Me.columnidCargoSupervisor = New Global.System.Data.DataColumn("idCargoSupervisor", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCargoSupervisor)
            Me.columnidFuncionarioSupervisor = New Global.System.Data.DataColumn("idFuncionarioSupervisor", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidFuncionarioSupervisor)
            Me.columnidFuncionarioEjecutor = New Global.System.Data.DataColumn("idFuncionarioEjecutor", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidFuncionarioEjecutor)
            Me.columncrearRecordatorio = New Global.System.Data.DataColumn("crearRecordatorio", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncrearRecordatorio)
            Me.columndescripcionAccion.DefaultValue = CType("",String)
            Me.columndetalleAccion.DefaultValue = CType("",String)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblAccionMejoramientoBcpRow() As TblAccionMejoramientoBcpRow
            Return CType(Me.NewRow,TblAccionMejoramientoBcpRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblAccionMejoramientoBcpRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblAccionMejoramientoBcpRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblAccionMejoramientoBcpRowChangedEvent) Is Nothing) Then
                RaiseEvent TblAccionMejoramientoBcpRowChanged(Me, New TblAccionMejoramientoBcpRowChangeEvent(CType(e.Row,TblAccionMejoramientoBcpRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblAccionMejoramientoBcpRowChangingEvent) Is Nothing) Then
                RaiseEvent TblAccionMejoramientoBcpRowChanging(Me, New TblAccionMejoramientoBcpRowChangeEvent(CType(e.Row,TblAccionMejoramientoBcpRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblAccionMejoramientoBcpRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblAccionMejoramientoBcpRowDeleted(Me, New TblAccionMejoramientoBcpRowChangeEvent(CType(e.Row,TblAccionMejoramientoBcpRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblAccionMejoramientoBcpRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblAccionMejoramientoBcpRowDeleting(Me, New TblAccionMejoramientoBcpRowChangeEvent(CType(e.Row,TblAccionMejoramientoBcpRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblAccionMejoramientoBcpRow(ByVal row As TblAccionMejoramientoBcpRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsAccionMejoramientoBcp = New DsAccionMejoramientoBcp()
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
            attribute2.FixedValue = "TblAccionMejoramientoBcpDataTable"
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
        
        Private Sub TblAccionMejoramientoBcpDataTable_TblAccionMejoramientoBcpRowChanging(ByVal sender As Object, ByVal e As TblAccionMejoramientoBcpRowChangeEvent) Handles Me.TblAccionMejoramientoBcpRowChanging
        End Sub
        
        Private Sub TblAccionMejoramientoBcpDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idAccionMejoramientoBcpColumn.ColumnName) Then
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblAccionMejoramientoBcpRow
        Inherits Global.System.Data.DataRow
        
        Private tableTblAccionMejoramientoBcp As TblAccionMejoramientoBcpDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblAccionMejoramientoBcp = CType(Me.Table,TblAccionMejoramientoBcpDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idAccionMejoramientoBcp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoBcp.idAccionMejoramientoBcpColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idAccionMejoramientoBcp' de la tabla 'TblAccionMejoramientoB"& _ 
                            "cp' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoBcp.idAccionMejoramientoBcpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idPlanMejoramientoBcp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoBcp.idPlanMejoramientoBcpColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idPlanMejoramientoBcp' de la tabla 'TblAccionMejoramientoBc"& _ 
                            "p' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoBcp.idPlanMejoramientoBcpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionAccion() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoBcp.descripcionAccionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionAccion' de la tabla 'TblAccionMejoramientoBcp' "& _ 
                            "es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoBcp.descripcionAccionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property detalleAccion() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoBcp.detalleAccionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'detalleAccion' de la tabla 'TblAccionMejoramientoBcp' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoBcp.detalleAccionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idAlternativa() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoBcp.idAlternativaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idAlternativa' de la tabla 'TblAccionMejoramientoBcp' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoBcp.idAlternativaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idPrioridad() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoBcp.idPrioridadColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idPrioridad' de la tabla 'TblAccionMejoramientoBcp' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoBcp.idPrioridadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstadoAccion() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoBcp.idEstadoAccionColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstadoAccion' de la tabla 'TblAccionMejoramientoBcp' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoBcp.idEstadoAccionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fechaCompromiso() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoBcp.fechaCompromisoColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'fechaCompromiso' de la tabla 'TblAccionMejoramientoBcp' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoBcp.fechaCompromisoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fechaSeguimiento() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoBcp.fechaSeguimientoColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'fechaSeguimiento' de la tabla 'TblAccionMejoramientoBcp' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoBcp.fechaSeguimientoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property terminado() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoBcp.terminadoColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'terminado' de la tabla 'TblAccionMejoramientoBcp' es DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoBcp.terminadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idAreaEjecutora() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoBcp.idAreaEjecutoraColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idAreaEjecutora' de la tabla 'TblAccionMejoramientoBcp' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoBcp.idAreaEjecutoraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idAreaSupervisora() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoBcp.idAreaSupervisoraColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idAreaSupervisora' de la tabla 'TblAccionMejoramientoBcp' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoBcp.idAreaSupervisoraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCargoEjecutor() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoBcp.idCargoEjecutorColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idCargoEjecutor' de la tabla 'TblAccionMejoramientoBcp' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoBcp.idCargoEjecutorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCargoSupervisor() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoBcp.idCargoSupervisorColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idCargoSupervisor' de la tabla 'TblAccionMejoramientoBcp' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoBcp.idCargoSupervisorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idFuncionarioSupervisor() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoBcp.idFuncionarioSupervisorColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idFuncionarioSupervisor' de la tabla 'TblAccionMejoramiento"& _ 
                            "Bcp' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoBcp.idFuncionarioSupervisorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idFuncionarioEjecutor() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoBcp.idFuncionarioEjecutorColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idFuncionarioEjecutor' de la tabla 'TblAccionMejoramientoBcp"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoBcp.idFuncionarioEjecutorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property crearRecordatorio() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoBcp.crearRecordatorioColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'crearRecordatorio' de la tabla 'TblAccionMejoramientoBcp' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoBcp.crearRecordatorioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidAccionMejoramientoBcpNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoBcp.idAccionMejoramientoBcpColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidAccionMejoramientoBcpNull()
            Me(Me.tableTblAccionMejoramientoBcp.idAccionMejoramientoBcpColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidPlanMejoramientoBcpNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoBcp.idPlanMejoramientoBcpColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidPlanMejoramientoBcpNull()
            Me(Me.tableTblAccionMejoramientoBcp.idPlanMejoramientoBcpColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionAccionNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoBcp.descripcionAccionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionAccionNull()
            Me(Me.tableTblAccionMejoramientoBcp.descripcionAccionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdetalleAccionNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoBcp.detalleAccionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdetalleAccionNull()
            Me(Me.tableTblAccionMejoramientoBcp.detalleAccionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidAlternativaNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoBcp.idAlternativaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidAlternativaNull()
            Me(Me.tableTblAccionMejoramientoBcp.idAlternativaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidPrioridadNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoBcp.idPrioridadColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidPrioridadNull()
            Me(Me.tableTblAccionMejoramientoBcp.idPrioridadColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstadoAccionNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoBcp.idEstadoAccionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstadoAccionNull()
            Me(Me.tableTblAccionMejoramientoBcp.idEstadoAccionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfechaCompromisoNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoBcp.fechaCompromisoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfechaCompromisoNull()
            Me(Me.tableTblAccionMejoramientoBcp.fechaCompromisoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfechaSeguimientoNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoBcp.fechaSeguimientoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfechaSeguimientoNull()
            Me(Me.tableTblAccionMejoramientoBcp.fechaSeguimientoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsterminadoNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoBcp.terminadoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetterminadoNull()
            Me(Me.tableTblAccionMejoramientoBcp.terminadoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidAreaEjecutoraNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoBcp.idAreaEjecutoraColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidAreaEjecutoraNull()
            Me(Me.tableTblAccionMejoramientoBcp.idAreaEjecutoraColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidAreaSupervisoraNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoBcp.idAreaSupervisoraColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidAreaSupervisoraNull()
            Me(Me.tableTblAccionMejoramientoBcp.idAreaSupervisoraColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCargoEjecutorNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoBcp.idCargoEjecutorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCargoEjecutorNull()
            Me(Me.tableTblAccionMejoramientoBcp.idCargoEjecutorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCargoSupervisorNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoBcp.idCargoSupervisorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCargoSupervisorNull()
            Me(Me.tableTblAccionMejoramientoBcp.idCargoSupervisorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidFuncionarioSupervisorNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoBcp.idFuncionarioSupervisorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidFuncionarioSupervisorNull()
            Me(Me.tableTblAccionMejoramientoBcp.idFuncionarioSupervisorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidFuncionarioEjecutorNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoBcp.idFuncionarioEjecutorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidFuncionarioEjecutorNull()
            Me(Me.tableTblAccionMejoramientoBcp.idFuncionarioEjecutorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscrearRecordatorioNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoBcp.crearRecordatorioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcrearRecordatorioNull()
            Me(Me.tableTblAccionMejoramientoBcp.crearRecordatorioColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblAccionMejoramientoBcpRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TblAccionMejoramientoBcpRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblAccionMejoramientoBcpRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblAccionMejoramientoBcpRow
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
