Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsAccionMejoramientoCapitulo"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class DsAccionMejoramientoCapitulo
    Inherits Global.System.Data.DataSet
    
    Private tableTblAccionMejoramientoCapitulo As TblAccionMejoramientoCapituloDataTable
    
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
            If (Not (ds.Tables("TblAccionMejoramientoCapitulo")) Is Nothing) Then
                MyBase.Tables.Add(New TblAccionMejoramientoCapituloDataTable(ds.Tables("TblAccionMejoramientoCapitulo")))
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
    Public ReadOnly Property TblAccionMejoramientoCapitulo() As TblAccionMejoramientoCapituloDataTable
        Get
            Return Me.tableTblAccionMejoramientoCapitulo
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
        Dim cln As DsAccionMejoramientoCapitulo = CType(MyBase.Clone,DsAccionMejoramientoCapitulo)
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
            If (Not (ds.Tables("TblAccionMejoramientoCapitulo")) Is Nothing) Then
                MyBase.Tables.Add(New TblAccionMejoramientoCapituloDataTable(ds.Tables("TblAccionMejoramientoCapitulo")))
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
        Me.tableTblAccionMejoramientoCapitulo = CType(MyBase.Tables("TblAccionMejoramientoCapitulo"),TblAccionMejoramientoCapituloDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblAccionMejoramientoCapitulo) Is Nothing) Then
                Me.tableTblAccionMejoramientoCapitulo.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsAccionMejoramientoCapitulo"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsAccionMejoramientoCapitulo.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblAccionMejoramientoCapitulo = New TblAccionMejoramientoCapituloDataTable()
        MyBase.Tables.Add(Me.tableTblAccionMejoramientoCapitulo)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblAccionMejoramientoCapitulo() As Boolean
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
        Dim ds As DsAccionMejoramientoCapitulo = New DsAccionMejoramientoCapitulo()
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
    
    Public Delegate Sub TblAccionMejoramientoCapituloRowChangeEventHandler(ByVal sender As Object, ByVal e As TblAccionMejoramientoCapituloRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class TblAccionMejoramientoCapituloDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnidAccionMejoramientoAuditoria As Global.System.Data.DataColumn
        
        Private columnidPlanMejoramientoAuditoria As Global.System.Data.DataColumn
        
        Private columndescripcionAccion As Global.System.Data.DataColumn
        
        Private columndetalleAccion As Global.System.Data.DataColumn
        
        Private columnidPrioridad As Global.System.Data.DataColumn
        
        Private columnidAlternativa As Global.System.Data.DataColumn
        
        Private columnidAreaEjecutora As Global.System.Data.DataColumn
        
        Private columnidAreaSupervisora As Global.System.Data.DataColumn
        
        Private columnidCargoEjecutor As Global.System.Data.DataColumn
        
        Private columnidCargoSupervisor As Global.System.Data.DataColumn
        
        Private columnidEstadoAccion As Global.System.Data.DataColumn
        
        Private columnfechaCompromiso As Global.System.Data.DataColumn
        
        Private columnfechaSeguimiento As Global.System.Data.DataColumn
        
        Private columnidFuncionarioSupervisor As Global.System.Data.DataColumn
        
        Private columnidFuncionarioEjecutor As Global.System.Data.DataColumn
        
        Private columncomentario As Global.System.Data.DataColumn
        
        Private columnterminado As Global.System.Data.DataColumn
        
        Private columncrearRecordatorio As Global.System.Data.DataColumn
        
        Private columnidEfectividad As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblAccionMejoramientoCapitulo"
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
        Public ReadOnly Property idAccionMejoramientoAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidAccionMejoramientoAuditoria
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idPlanMejoramientoAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidPlanMejoramientoAuditoria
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
        Public ReadOnly Property idPrioridadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidPrioridad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idAlternativaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidAlternativa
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
        Public ReadOnly Property comentarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncomentario
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property terminadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnterminado
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property crearRecordatorioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncrearRecordatorio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEfectividadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEfectividad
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblAccionMejoramientoCapituloRow
            Get
                Return CType(Me.Rows(index),TblAccionMejoramientoCapituloRow)
            End Get
        End Property
        
        Public Event TblAccionMejoramientoCapituloRowChanging As TblAccionMejoramientoCapituloRowChangeEventHandler
        
        Public Event TblAccionMejoramientoCapituloRowChanged As TblAccionMejoramientoCapituloRowChangeEventHandler
        
        Public Event TblAccionMejoramientoCapituloRowDeleting As TblAccionMejoramientoCapituloRowChangeEventHandler
        
        Public Event TblAccionMejoramientoCapituloRowDeleted As TblAccionMejoramientoCapituloRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblAccionMejoramientoCapituloRow(ByVal row As TblAccionMejoramientoCapituloRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblAccionMejoramientoCapituloRow( _
                    ByVal idAccionMejoramientoAuditoria As Integer,  _
                    ByVal idPlanMejoramientoAuditoria As Integer,  _
                    ByVal descripcionAccion As String,  _
                    ByVal detalleAccion As String,  _
                    ByVal idPrioridad As Integer,  _
                    ByVal idAlternativa As Integer,  _
                    ByVal idAreaEjecutora As Integer,  _
                    ByVal idAreaSupervisora As Integer,  _
                    ByVal idCargoEjecutor As Integer,  _
                    ByVal idCargoSupervisor As Integer,  _
                    ByVal idEstadoAccion As Integer,  _
                    ByVal fechaCompromiso As Date,  _
                    ByVal fechaSeguimiento As Date,  _
                    ByVal idFuncionarioSupervisor As Integer,  _
                    ByVal idFuncionarioEjecutor As Integer,  _
                    ByVal comentario As String,  _
                    ByVal terminado As Boolean,  _
                    ByVal crearRecordatorio As Boolean,  _
                    ByVal idEfectividad As Integer) As TblAccionMejoramientoCapituloRow
            Dim rowTblAccionMejoramientoCapituloRow As TblAccionMejoramientoCapituloRow = CType(Me.NewRow,TblAccionMejoramientoCapituloRow)
            Dim columnValuesArray() As Object = New Object() {idAccionMejoramientoAuditoria, idPlanMejoramientoAuditoria, descripcionAccion, detalleAccion, idPrioridad, idAlternativa, idAreaEjecutora, idAreaSupervisora, idCargoEjecutor, idCargoSupervisor, idEstadoAccion, fechaCompromiso, fechaSeguimiento, idFuncionarioSupervisor, idFuncionarioEjecutor, comentario, terminado, crearRecordatorio, idEfectividad}
            rowTblAccionMejoramientoCapituloRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblAccionMejoramientoCapituloRow)
            Return rowTblAccionMejoramientoCapituloRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblAccionMejoramientoCapituloDataTable = CType(MyBase.Clone,TblAccionMejoramientoCapituloDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblAccionMejoramientoCapituloDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnidAccionMejoramientoAuditoria = MyBase.Columns("idAccionMejoramientoAuditoria")
            Me.columnidPlanMejoramientoAuditoria = MyBase.Columns("idPlanMejoramientoAuditoria")
            Me.columndescripcionAccion = MyBase.Columns("descripcionAccion")
            Me.columndetalleAccion = MyBase.Columns("detalleAccion")
            Me.columnidPrioridad = MyBase.Columns("idPrioridad")
            Me.columnidAlternativa = MyBase.Columns("idAlternativa")
            Me.columnidAreaEjecutora = MyBase.Columns("idAreaEjecutora")
            Me.columnidAreaSupervisora = MyBase.Columns("idAreaSupervisora")
            Me.columnidCargoEjecutor = MyBase.Columns("idCargoEjecutor")
            Me.columnidCargoSupervisor = MyBase.Columns("idCargoSupervisor")
            Me.columnidEstadoAccion = MyBase.Columns("idEstadoAccion")
            Me.columnfechaCompromiso = MyBase.Columns("fechaCompromiso")
            Me.columnfechaSeguimiento = MyBase.Columns("fechaSeguimiento")
            Me.columnidFuncionarioSupervisor = MyBase.Columns("idFuncionarioSupervisor")
            Me.columnidFuncionarioEjecutor = MyBase.Columns("idFuncionarioEjecutor")
            Me.columncomentario = MyBase.Columns("comentario")
            Me.columnterminado = MyBase.Columns("terminado")
            Me.columncrearRecordatorio = MyBase.Columns("crearRecordatorio")
            Me.columnidEfectividad = MyBase.Columns("idEfectividad")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnidAccionMejoramientoAuditoria = New Global.System.Data.DataColumn("idAccionMejoramientoAuditoria", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidAccionMejoramientoAuditoria)
            Me.columnidPlanMejoramientoAuditoria = New Global.System.Data.DataColumn("idPlanMejoramientoAuditoria", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidPlanMejoramientoAuditoria)
            Me.columndescripcionAccion = New Global.System.Data.DataColumn("descripcionAccion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionAccion)
            Me.columndetalleAccion = New Global.System.Data.DataColumn("detalleAccion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndetalleAccion)
            Me.columnidPrioridad = New Global.System.Data.DataColumn("idPrioridad", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidPrioridad)
            Me.columnidAlternativa = New Global.System.Data.DataColumn("idAlternativa", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidAlternativa)
            Me.columnidAreaEjecutora = New Global.System.Data.DataColumn("idAreaEjecutora", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidAreaEjecutora)
            Me.columnidAreaSupervisora = New Global.System.Data.DataColumn("idAreaSupervisora", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidAreaSupervisora)
            Me.columnidCargoEjecutor = New Global.System.Data.DataColumn("idCargoEjecutor", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCargoEjecutor)
            Me.columnidCargoSupervisor = New Global.System.Data.DataColumn("idCargoSupervisor", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCargoSupervisor)
            Me.columnidEstadoAccion = New Global.System.Data.DataColumn("idEstadoAccion", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstadoAccion)
            Me.columnfechaCompromiso = New Global.System.Data.DataColumn("fechaCompromiso", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfechaCompromiso)
            Me.columnfechaSeguimiento = New Global.System.Data.DataColumn("fechaSeguimiento", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfechaSeguimiento)
            Me.columnidFuncionarioSupervisor = New Global.System.Data.DataColumn("idFuncionarioSupervisor", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidFuncionarioSupervisor)
            Me.columnidFuncionarioEjecutor = New Global.System.Data.DataColumn("idFuncionarioEjecutor", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidFuncionarioEjecutor)
            Me.columncomentario = New Global.System.Data.DataColumn("comentario", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncomentario)
            Me.columnterminado = New Global.System.Data.DataColumn("terminado", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnterminado)
            Me.columncrearRecordatorio = New Global.System.Data.DataColumn("crearRecordatorio", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncrearRecordatorio)
            Me.columnidEfectividad = New Global.System.Data.DataColumn("idEfectividad", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEfectividad)
            Me.columndescripcionAccion.DefaultValue = CType("",String)
            Me.columndetalleAccion.DefaultValue = CType("",String)
            Me.columncomentario.DefaultValue = CType("",String)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblAccionMejoramientoCapituloRow() As TblAccionMejoramientoCapituloRow
            Return CType(Me.NewRow,TblAccionMejoramientoCapituloRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblAccionMejoramientoCapituloRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblAccionMejoramientoCapituloRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblAccionMejoramientoCapituloRowChangedEvent) Is Nothing) Then
                RaiseEvent TblAccionMejoramientoCapituloRowChanged(Me, New TblAccionMejoramientoCapituloRowChangeEvent(CType(e.Row,TblAccionMejoramientoCapituloRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblAccionMejoramientoCapituloRowChangingEvent) Is Nothing) Then
                RaiseEvent TblAccionMejoramientoCapituloRowChanging(Me, New TblAccionMejoramientoCapituloRowChangeEvent(CType(e.Row,TblAccionMejoramientoCapituloRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblAccionMejoramientoCapituloRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblAccionMejoramientoCapituloRowDeleted(Me, New TblAccionMejoramientoCapituloRowChangeEvent(CType(e.Row,TblAccionMejoramientoCapituloRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblAccionMejoramientoCapituloRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblAccionMejoramientoCapituloRowDeleting(Me, New TblAccionMejoramientoCapituloRowChangeEvent(CType(e.Row,TblAccionMejoramientoCapituloRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblAccionMejoramientoCapituloRow(ByVal row As TblAccionMejoramientoCapituloRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsAccionMejoramientoCapitulo = New DsAccionMejoramientoCapitulo()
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
            attribute2.FixedValue = "TblAccionMejoramientoCapituloDataTable"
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
    Partial Public Class TblAccionMejoramientoCapituloRow
        Inherits Global.System.Data.DataRow
        
        Private tableTblAccionMejoramientoCapitulo As TblAccionMejoramientoCapituloDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblAccionMejoramientoCapitulo = CType(Me.Table,TblAccionMejoramientoCapituloDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idAccionMejoramientoAuditoria() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoCapitulo.idAccionMejoramientoAuditoriaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idAccionMejoramientoAuditoria' de la tabla 'TblAccionMejoramien"& _
                            "toCapitulo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoCapitulo.idAccionMejoramientoAuditoriaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idPlanMejoramientoAuditoria() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoCapitulo.idPlanMejoramientoAuditoriaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idPlanMejoramientoAuditoria' de la tabla 'TblAccionMejoramientoC"& _
                            "apitulo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoCapitulo.idPlanMejoramientoAuditoriaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionAccion() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoCapitulo.descripcionAccionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionAccion' de la tabla 'TblAccionMejoramientoCapitulo' e"& _
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoCapitulo.descripcionAccionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property detalleAccion() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoCapitulo.detalleAccionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'detalleAccion' de la tabla 'TblAccionMejoramientoCapitulo' es DB"& _
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoCapitulo.detalleAccionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idPrioridad() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoCapitulo.idPrioridadColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idPrioridad' de la tabla 'TblAccionMejoramientoCapitulo' es DBN"& _
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoCapitulo.idPrioridadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idAlternativa() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoCapitulo.idAlternativaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idAlternativa' de la tabla 'TblAccionMejoramientoCapitulo' es DB"& _
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoCapitulo.idAlternativaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idAreaEjecutora() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoCapitulo.idAreaEjecutoraColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idAreaEjecutora' de la tabla 'TblAccionMejoramientoCapitulo' es "& _
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoCapitulo.idAreaEjecutoraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idAreaSupervisora() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoCapitulo.idAreaSupervisoraColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idAreaSupervisora' de la tabla 'TblAccionMejoramientoCapitulo' "& _
                            "es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoCapitulo.idAreaSupervisoraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCargoEjecutor() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoCapitulo.idCargoEjecutorColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idCargoEjecutor' de la tabla 'TblAccionMejoramientoCapitulo' es "& _
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoCapitulo.idCargoEjecutorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCargoSupervisor() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoCapitulo.idCargoSupervisorColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idCargoSupervisor' de la tabla 'TblAccionMejoramientoCapitulo' e"& _
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoCapitulo.idCargoSupervisorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstadoAccion() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoCapitulo.idEstadoAccionColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstadoAccion' de la tabla 'TblAccionMejoramientoCapitulo' es "& _
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoCapitulo.idEstadoAccionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fechaCompromiso() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoCapitulo.fechaCompromisoColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'fechaCompromiso' de la tabla 'TblAccionMejoramientoCapitulo' es "& _
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoCapitulo.fechaCompromisoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fechaSeguimiento() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoCapitulo.fechaSeguimientoColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'fechaSeguimiento' de la tabla 'TblAccionMejoramientoCapitulo' e"& _
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoCapitulo.fechaSeguimientoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idFuncionarioSupervisor() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoCapitulo.idFuncionarioSupervisorColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idFuncionarioSupervisor' de la tabla 'TblAccionMejoramientoCapi"& _
                            "tulo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoCapitulo.idFuncionarioSupervisorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idFuncionarioEjecutor() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoCapitulo.idFuncionarioEjecutorColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idFuncionarioEjecutor' de la tabla 'TblAccionMejoramientoCapitul"& _
                            "o' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoCapitulo.idFuncionarioEjecutorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property comentario() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoCapitulo.comentarioColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'comentario' de la tabla 'TblAccionMejoramientoCapitulo' es DBNu"& _
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoCapitulo.comentarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property terminado() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoCapitulo.terminadoColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'terminado' de la tabla 'TblAccionMejoramientoCapitulo' es DBNu"& _
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoCapitulo.terminadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property crearRecordatorio() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoCapitulo.crearRecordatorioColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'crearRecordatorio' de la tabla 'TblAccionMejoramientoCapitulo'"& _
                            " es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoCapitulo.crearRecordatorioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEfectividad() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAccionMejoramientoCapitulo.idEfectividadColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEfectividad' de la tabla 'TblAccionMejoramientoCapitulo' es DB"& _
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAccionMejoramientoCapitulo.idEfectividadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidAccionMejoramientoAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoCapitulo.idAccionMejoramientoAuditoriaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidAccionMejoramientoAuditoriaNull()
            Me(Me.tableTblAccionMejoramientoCapitulo.idAccionMejoramientoAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidPlanMejoramientoAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoCapitulo.idPlanMejoramientoAuditoriaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidPlanMejoramientoAuditoriaNull()
            Me(Me.tableTblAccionMejoramientoCapitulo.idPlanMejoramientoAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionAccionNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoCapitulo.descripcionAccionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionAccionNull()
            Me(Me.tableTblAccionMejoramientoCapitulo.descripcionAccionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdetalleAccionNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoCapitulo.detalleAccionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdetalleAccionNull()
            Me(Me.tableTblAccionMejoramientoCapitulo.detalleAccionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidPrioridadNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoCapitulo.idPrioridadColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidPrioridadNull()
            Me(Me.tableTblAccionMejoramientoCapitulo.idPrioridadColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidAlternativaNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoCapitulo.idAlternativaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidAlternativaNull()
            Me(Me.tableTblAccionMejoramientoCapitulo.idAlternativaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidAreaEjecutoraNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoCapitulo.idAreaEjecutoraColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidAreaEjecutoraNull()
            Me(Me.tableTblAccionMejoramientoCapitulo.idAreaEjecutoraColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidAreaSupervisoraNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoCapitulo.idAreaSupervisoraColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidAreaSupervisoraNull()
            Me(Me.tableTblAccionMejoramientoCapitulo.idAreaSupervisoraColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCargoEjecutorNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoCapitulo.idCargoEjecutorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCargoEjecutorNull()
            Me(Me.tableTblAccionMejoramientoCapitulo.idCargoEjecutorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCargoSupervisorNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoCapitulo.idCargoSupervisorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCargoSupervisorNull()
            Me(Me.tableTblAccionMejoramientoCapitulo.idCargoSupervisorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstadoAccionNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoCapitulo.idEstadoAccionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstadoAccionNull()
            Me(Me.tableTblAccionMejoramientoCapitulo.idEstadoAccionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfechaCompromisoNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoCapitulo.fechaCompromisoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfechaCompromisoNull()
            Me(Me.tableTblAccionMejoramientoCapitulo.fechaCompromisoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfechaSeguimientoNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoCapitulo.fechaSeguimientoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfechaSeguimientoNull()
            Me(Me.tableTblAccionMejoramientoCapitulo.fechaSeguimientoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidFuncionarioSupervisorNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoCapitulo.idFuncionarioSupervisorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidFuncionarioSupervisorNull()
            Me(Me.tableTblAccionMejoramientoCapitulo.idFuncionarioSupervisorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidFuncionarioEjecutorNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoCapitulo.idFuncionarioEjecutorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidFuncionarioEjecutorNull()
            Me(Me.tableTblAccionMejoramientoCapitulo.idFuncionarioEjecutorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscomentarioNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoCapitulo.comentarioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcomentarioNull()
            Me(Me.tableTblAccionMejoramientoCapitulo.comentarioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsterminadoNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoCapitulo.terminadoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetterminadoNull()
            Me(Me.tableTblAccionMejoramientoCapitulo.terminadoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscrearRecordatorioNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoCapitulo.crearRecordatorioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcrearRecordatorioNull()
            Me(Me.tableTblAccionMejoramientoCapitulo.crearRecordatorioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEfectividadNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionMejoramientoCapitulo.idEfectividadColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEfectividadNull()
            Me(Me.tableTblAccionMejoramientoCapitulo.idEfectividadColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblAccionMejoramientoCapituloRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TblAccionMejoramientoCapituloRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblAccionMejoramientoCapituloRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblAccionMejoramientoCapituloRow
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
