Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsAccionTratamiento"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class DsAccionTratamiento
    Inherits Global.System.Data.DataSet

    Private tableTblAccionTratamiento As TblAccionTratamientoDataTable

    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, False)
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("TblAccionTratamiento")) Is Nothing) Then
                MyBase.Tables.Add(New TblAccionTratamientoDataTable(ds.Tables("TblAccionTratamiento")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property TblAccionTratamiento() As TblAccionTratamientoDataTable
        Get
            Return Me.tableTblAccionTratamiento
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.BrowsableAttribute(True), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As Global.System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DsAccionTratamiento = CType(MyBase.Clone(), DsAccionTratamiento)
        cln.InitVars()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset()
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("TblAccionTratamiento")) Is Nothing) Then
                MyBase.Tables.Add(New TblAccionTratamientoDataTable(ds.Tables("TblAccionTratamiento")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Sub InitVars()
        Me.InitVars(True)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Sub InitVars(ByVal initTable As Boolean)
        Me.tableTblAccionTratamiento = CType(MyBase.Tables("TblAccionTratamiento"), TblAccionTratamientoDataTable)
        If (initTable = True) Then
            If (Not (Me.tableTblAccionTratamiento) Is Nothing) Then
                Me.tableTblAccionTratamiento.InitVars()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "DsAccionTratamiento"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsAccionTratamiento.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblAccionTratamiento = New TblAccionTratamientoDataTable()
        MyBase.Tables.Add(Me.tableTblAccionTratamiento)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeTblAccionTratamiento() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DsAccionTratamiento = New DsAccionTratamiento()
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
                    schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0

                        Do While ((s1.Position <> s1.Length) _
                                    AndAlso (s1.ReadByte = s2.ReadByte))


                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If

                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close()
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close()
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function

    Public Delegate Sub TblAccionTratamientoRowChangeEventHandler(ByVal sender As Object, ByVal e As TblAccionTratamientoRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class TblAccionTratamientoDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnidAccionTratamiento As Global.System.Data.DataColumn

        Private columndescripcionAccion As Global.System.Data.DataColumn

        Private columndetalleAccion As Global.System.Data.DataColumn

        Private columnidEstudioAmenazaAlternativa As Global.System.Data.DataColumn

        Private columnidPrioridad As Global.System.Data.DataColumn

        Private columnidAreaEjecutora As Global.System.Data.DataColumn

        Private columnidCargoEjecutor As Global.System.Data.DataColumn

        Private columnidEstudioAmenaza As Global.System.Data.DataColumn

        Private columnnombreArea As Global.System.Data.DataColumn

        Private columnnombreCargo As Global.System.Data.DataColumn

        Private columnestadoAccion As Global.System.Data.DataColumn

        Private columncomentario As Global.System.Data.DataColumn

        Private columnprioridad As Global.System.Data.DataColumn

        Private columndescripcionAmenaza As Global.System.Data.DataColumn

        Private columnidPlanMejoramientoAmenaza As Global.System.Data.DataColumn

        Private columnidEstadoAccion As Global.System.Data.DataColumn

        Private columnidAmenaza As Global.System.Data.DataColumn

        Private columnvalorRecomendacion As Global.System.Data.DataColumn

        Private columnidAreaSupervisora As Global.System.Data.DataColumn

        Private columnidCargoSupervisor As Global.System.Data.DataColumn

        Private columnidFuncionarioSupervisor As Global.System.Data.DataColumn

        Private columnidFuncionarioEjecutor As Global.System.Data.DataColumn

        Private columnfechaSeguimiento As Global.System.Data.DataColumn

        Private columnfechaCompromiso As Global.System.Data.DataColumn

        Private columnidEmpresa As Global.System.Data.DataColumn

        Private columnidEstudio As Global.System.Data.DataColumn

        Private columndescripcionRiesgoInherente As Global.System.Data.DataColumn

        Private columndescripcionPE As Global.System.Data.DataColumn

        Private columndescripcionRR As Global.System.Data.DataColumn

        Private columncrearRecordatorio As Global.System.Data.DataColumn

        Private columnidPlanMejoramientoGeneral As Global.System.Data.DataColumn

        Private columnidEscenario As Global.System.Data.DataColumn

        Private columndescripcionEscenario As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "TblAccionTratamiento"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idAccionTratamientoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidAccionTratamiento
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property descripcionAccionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionAccion
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property detalleAccionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndetalleAccion
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idEstudioAmenazaAlternativaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioAmenazaAlternativa
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idPrioridadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidPrioridad
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idAreaEjecutoraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidAreaEjecutora
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idCargoEjecutorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidCargoEjecutor
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idEstudioAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioAmenaza
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property nombreAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreArea
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property nombreCargoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreCargo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property estadoAccionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnestadoAccion
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property comentarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncomentario
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property prioridadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnprioridad
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property descripcionAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionAmenaza
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idPlanMejoramientoAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidPlanMejoramientoAmenaza
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idEstadoAccionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstadoAccion
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidAmenaza
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property valorRecomendacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorRecomendacion
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idAreaSupervisoraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidAreaSupervisora
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idCargoSupervisorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidCargoSupervisor
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idFuncionarioSupervisorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidFuncionarioSupervisor
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idFuncionarioEjecutorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidFuncionarioEjecutor
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property fechaSeguimientoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfechaSeguimiento
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property fechaCompromisoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfechaCompromiso
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEmpresa
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idEstudioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudio
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property descripcionRiesgoInherenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionRiesgoInherente
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property descripcionPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionPE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property descripcionRRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionRR
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property crearRecordatorioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncrearRecordatorio
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idPlanMejoramientoGeneralColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidPlanMejoramientoGeneral
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idEscenarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEscenario
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property descripcionEscenarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionEscenario
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblAccionTratamientoRow
            Get
                Return CType(Me.Rows(index), TblAccionTratamientoRow)
            End Get
        End Property

        Public Event TblAccionTratamientoRowChanging As TblAccionTratamientoRowChangeEventHandler

        Public Event TblAccionTratamientoRowChanged As TblAccionTratamientoRowChangeEventHandler

        Public Event TblAccionTratamientoRowDeleting As TblAccionTratamientoRowChangeEventHandler

        Public Event TblAccionTratamientoRowDeleted As TblAccionTratamientoRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddTblAccionTratamientoRow(ByVal row As TblAccionTratamientoRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddTblAccionTratamientoRow(ByVal idAccionTratamiento As Integer, ByVal descripcionAccion As String, ByVal detalleAccion As String, ByVal idEstudioAmenazaAlternativa As Integer, _
                    ByVal idPrioridad As Integer, ByVal idAreaEjecutora As Integer, ByVal idCargoEjecutor As Integer, ByVal idEstudioAmenaza As Integer, ByVal nombreArea As String, ByVal nombreCargo As String, _
                    ByVal estadoAccion As String, ByVal comentario As String, ByVal prioridad As String, ByVal descripcionAmenaza As String, ByVal idPlanMejoramientoAmenaza As Integer, ByVal idEstadoAccion As Integer, _
                    ByVal idAmenaza As Integer, ByVal valorRecomendacion As Integer, ByVal idAreaSupervisora As Integer, ByVal idCargoSupervisor As Integer, ByVal idFuncionarioSupervisor As Integer, ByVal idFuncionarioEjecutor As Integer, _
                    ByVal fechaSeguimiento As Date, ByVal fechaCompromiso As Date, ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal descripcionRiesgoInherente As String, ByVal descripcionPE As String, _
                    ByVal descripcionRR As String, ByVal crearRecordatorio As Boolean, ByVal idPlanMejoramientoGeneral As Integer, ByVal idEscenario As Integer, ByVal descripcionEscenario As String) As TblAccionTratamientoRow
            Dim rowTblAccionTratamientoRow As TblAccionTratamientoRow = CType(Me.NewRow, TblAccionTratamientoRow)
            Dim columnValuesArray() As Object = New Object() {idAccionTratamiento, descripcionAccion, detalleAccion, idEstudioAmenazaAlternativa, idPrioridad, idAreaEjecutora, _
                    idCargoEjecutor, idEstudioAmenaza, nombreArea, nombreCargo, estadoAccion, comentario, prioridad, descripcionAmenaza, idPlanMejoramientoAmenaza, idEstadoAccion, idAmenaza, _
                    valorRecomendacion, idAreaSupervisora, idCargoSupervisor, idFuncionarioSupervisor, idFuncionarioEjecutor, fechaSeguimiento, fechaCompromiso, idEmpresa, idEstudio, _
                    descripcionRiesgoInherente, descripcionPE, descripcionRR, crearRecordatorio, idPlanMejoramientoGeneral, idEscenario, descripcionEscenario}
            rowTblAccionTratamientoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblAccionTratamientoRow)
            Return rowTblAccionTratamientoRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblAccionTratamientoDataTable = CType(MyBase.Clone, TblAccionTratamientoDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblAccionTratamientoDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnidAccionTratamiento = MyBase.Columns("idAccionTratamiento")
            Me.columndescripcionAccion = MyBase.Columns("descripcionAccion")
            Me.columndetalleAccion = MyBase.Columns("detalleAccion")
            Me.columnidEstudioAmenazaAlternativa = MyBase.Columns("idEstudioAmenazaAlternativa")
            Me.columnidPrioridad = MyBase.Columns("idPrioridad")
            Me.columnidAreaEjecutora = MyBase.Columns("idAreaEjecutora")
            Me.columnidCargoEjecutor = MyBase.Columns("idCargoEjecutor")
            Me.columnidEstudioAmenaza = MyBase.Columns("idEstudioAmenaza")
            Me.columnnombreArea = MyBase.Columns("nombreArea")
            Me.columnnombreCargo = MyBase.Columns("nombreCargo")
            Me.columnestadoAccion = MyBase.Columns("estadoAccion")
            Me.columncomentario = MyBase.Columns("comentario")
            Me.columnprioridad = MyBase.Columns("prioridad")
            Me.columndescripcionAmenaza = MyBase.Columns("descripcionAmenaza")
            Me.columnidPlanMejoramientoAmenaza = MyBase.Columns("idPlanMejoramientoAmenaza")
            Me.columnidEstadoAccion = MyBase.Columns("idEstadoAccion")
            Me.columnidAmenaza = MyBase.Columns("idAmenaza")
            Me.columnvalorRecomendacion = MyBase.Columns("valorRecomendacion")
            Me.columnidAreaSupervisora = MyBase.Columns("idAreaSupervisora")
            Me.columnidCargoSupervisor = MyBase.Columns("idCargoSupervisor")
            Me.columnidFuncionarioSupervisor = MyBase.Columns("idFuncionarioSupervisor")
            Me.columnidFuncionarioEjecutor = MyBase.Columns("idFuncionarioEjecutor")
            Me.columnfechaSeguimiento = MyBase.Columns("fechaSeguimiento")
            Me.columnfechaCompromiso = MyBase.Columns("fechaCompromiso")
            Me.columnidEmpresa = MyBase.Columns("idEmpresa")
            Me.columnidEstudio = MyBase.Columns("idEstudio")
            Me.columndescripcionRiesgoInherente = MyBase.Columns("descripcionRiesgoInherente")
            Me.columndescripcionPE = MyBase.Columns("descripcionPE")
            Me.columndescripcionRR = MyBase.Columns("descripcionRR")
            Me.columncrearRecordatorio = MyBase.Columns("crearRecordatorio")
            Me.columnidPlanMejoramientoGeneral = MyBase.Columns("idPlanMejoramientoGeneral")
            Me.columnidEscenario = MyBase.Columns("idEscenario")
            Me.columndescripcionEscenario = MyBase.Columns("descripcionEscenario")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnidAccionTratamiento = New Global.System.Data.DataColumn("idAccionTratamiento", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidAccionTratamiento)
            Me.columndescripcionAccion = New Global.System.Data.DataColumn("descripcionAccion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionAccion)
            Me.columndetalleAccion = New Global.System.Data.DataColumn("detalleAccion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndetalleAccion)
            Me.columnidEstudioAmenazaAlternativa = New Global.System.Data.DataColumn("idEstudioAmenazaAlternativa", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioAmenazaAlternativa)
            Me.columnidPrioridad = New Global.System.Data.DataColumn("idPrioridad", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidPrioridad)
            Me.columnidAreaEjecutora = New Global.System.Data.DataColumn("idAreaEjecutora", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidAreaEjecutora)
            Me.columnidCargoEjecutor = New Global.System.Data.DataColumn("idCargoEjecutor", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCargoEjecutor)
            Me.columnidEstudioAmenaza = New Global.System.Data.DataColumn("idEstudioAmenaza", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioAmenaza)
            Me.columnnombreArea = New Global.System.Data.DataColumn("nombreArea", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreArea)
            Me.columnnombreCargo = New Global.System.Data.DataColumn("nombreCargo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreCargo)
            Me.columnestadoAccion = New Global.System.Data.DataColumn("estadoAccion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnestadoAccion)
            Me.columncomentario = New Global.System.Data.DataColumn("comentario", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncomentario)
            Me.columnprioridad = New Global.System.Data.DataColumn("prioridad", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnprioridad)
            Me.columndescripcionAmenaza = New Global.System.Data.DataColumn("descripcionAmenaza", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionAmenaza)
            Me.columnidPlanMejoramientoAmenaza = New Global.System.Data.DataColumn("idPlanMejoramientoAmenaza", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidPlanMejoramientoAmenaza)
            Me.columnidEstadoAccion = New Global.System.Data.DataColumn("idEstadoAccion", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstadoAccion)
            Me.columnidAmenaza = New Global.System.Data.DataColumn("idAmenaza", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidAmenaza)
            Me.columnvalorRecomendacion = New Global.System.Data.DataColumn("valorRecomendacion", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorRecomendacion)
            Me.columnidAreaSupervisora = New Global.System.Data.DataColumn("idAreaSupervisora", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidAreaSupervisora)
            Me.columnidCargoSupervisor = New Global.System.Data.DataColumn("idCargoSupervisor", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCargoSupervisor)
            Me.columnidFuncionarioSupervisor = New Global.System.Data.DataColumn("idFuncionarioSupervisor", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidFuncionarioSupervisor)
            Me.columnidFuncionarioEjecutor = New Global.System.Data.DataColumn("idFuncionarioEjecutor", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidFuncionarioEjecutor)
            Me.columnfechaSeguimiento = New Global.System.Data.DataColumn("fechaSeguimiento", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfechaSeguimiento)
            Me.columnfechaCompromiso = New Global.System.Data.DataColumn("fechaCompromiso", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfechaCompromiso)
            Me.columnidEmpresa = New Global.System.Data.DataColumn("idEmpresa", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEmpresa)
            Me.columnidEstudio = New Global.System.Data.DataColumn("idEstudio", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudio)
            Me.columndescripcionRiesgoInherente = New Global.System.Data.DataColumn("descripcionRiesgoInherente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionRiesgoInherente)
            Me.columndescripcionPE = New Global.System.Data.DataColumn("descripcionPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionPE)
            Me.columndescripcionRR = New Global.System.Data.DataColumn("descripcionRR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionRR)
            Me.columncrearRecordatorio = New Global.System.Data.DataColumn("crearRecordatorio", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncrearRecordatorio)
            Me.columnidPlanMejoramientoGeneral = New Global.System.Data.DataColumn("idPlanMejoramientoGeneral", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidPlanMejoramientoGeneral)
            Me.columnidEscenario = New Global.System.Data.DataColumn("idEscenario", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEscenario)
            Me.columndescripcionEscenario = New Global.System.Data.DataColumn("descripcionEscenario", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionEscenario)
            Me.columndescripcionRiesgoInherente.DefaultValue = ""
            Me.columndescripcionPE.DefaultValue = ""
            Me.columndescripcionRR.DefaultValue = ""
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewTblAccionTratamientoRow() As TblAccionTratamientoRow
            Return CType(Me.NewRow, TblAccionTratamientoRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblAccionTratamientoRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblAccionTratamientoRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblAccionTratamientoRowChangedEvent) Is Nothing) Then
                RaiseEvent TblAccionTratamientoRowChanged(Me, New TblAccionTratamientoRowChangeEvent(CType(e.Row, TblAccionTratamientoRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblAccionTratamientoRowChangingEvent) Is Nothing) Then
                RaiseEvent TblAccionTratamientoRowChanging(Me, New TblAccionTratamientoRowChangeEvent(CType(e.Row, TblAccionTratamientoRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblAccionTratamientoRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblAccionTratamientoRowDeleted(Me, New TblAccionTratamientoRowChangeEvent(CType(e.Row, TblAccionTratamientoRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblAccionTratamientoRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblAccionTratamientoRowDeleting(Me, New TblAccionTratamientoRowChangeEvent(CType(e.Row, TblAccionTratamientoRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveTblAccionTratamientoRow(ByVal row As TblAccionTratamientoRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsAccionTratamiento = New DsAccionTratamiento()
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
            attribute2.FixedValue = "TblAccionTratamientoDataTable"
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
                        schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class TblAccionTratamientoRow
        Inherits Global.System.Data.DataRow

        Private tableTblAccionTratamiento As TblAccionTratamientoDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblAccionTratamiento = CType(Me.Table, TblAccionTratamientoDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idAccionTratamiento() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.idAccionTratamientoColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idAccionTratamiento' de la tabla 'TblAccionTratamiento' es DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableTblAccionTratamiento.idAccionTratamientoColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property descripcionAccion() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.descripcionAccionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionAccion' de la tabla 'TblAccionTratamiento' es DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableTblAccionTratamiento.descripcionAccionColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property detalleAccion() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.detalleAccionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'detalleAccion' de la tabla 'TblAccionTratamiento' es DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableTblAccionTratamiento.detalleAccionColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idEstudioAmenazaAlternativa() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.idEstudioAmenazaAlternativaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioAmenazaAlternativa' de la tabla 'TblAccionTratamient" & _
                            "o' es DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableTblAccionTratamiento.idEstudioAmenazaAlternativaColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idPrioridad() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.idPrioridadColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idPrioridad' de la tabla 'TblAccionTratamiento' es DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableTblAccionTratamiento.idPrioridadColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idAreaEjecutora() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.idAreaEjecutoraColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idAreaEjecutora' de la tabla 'TblAccionTratamiento' es DBNull." & _
                            "", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableTblAccionTratamiento.idAreaEjecutoraColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idCargoEjecutor() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.idCargoEjecutorColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idCargoEjecutor' de la tabla 'TblAccionTratamiento' es DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableTblAccionTratamiento.idCargoEjecutorColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idEstudioAmenaza() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.idEstudioAmenazaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioAmenaza' de la tabla 'TblAccionTratamiento' es DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableTblAccionTratamiento.idEstudioAmenazaColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property nombreArea() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.nombreAreaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreArea' de la tabla 'TblAccionTratamiento' es DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableTblAccionTratamiento.nombreAreaColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property nombreCargo() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.nombreCargoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreCargo' de la tabla 'TblAccionTratamiento' es DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableTblAccionTratamiento.nombreCargoColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property estadoAccion() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.estadoAccionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'estadoAccion' de la tabla 'TblAccionTratamiento' es DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableTblAccionTratamiento.estadoAccionColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property comentario() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.comentarioColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'comentario' de la tabla 'TblAccionTratamiento' es DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableTblAccionTratamiento.comentarioColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property prioridad() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.prioridadColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'prioridad' de la tabla 'TblAccionTratamiento' es DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableTblAccionTratamiento.prioridadColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property descripcionAmenaza() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.descripcionAmenazaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionAmenaza' de la tabla 'TblAccionTratamiento' es DB" & _
                            "Null.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableTblAccionTratamiento.descripcionAmenazaColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idPlanMejoramientoAmenaza() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.idPlanMejoramientoAmenazaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idPlanMejoramientoAmenaza' de la tabla 'TblAccionTratamiento'" & _
                            " es DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableTblAccionTratamiento.idPlanMejoramientoAmenazaColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idEstadoAccion() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.idEstadoAccionColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstadoAccion' de la tabla 'TblAccionTratamiento' es DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableTblAccionTratamiento.idEstadoAccionColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idAmenaza() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.idAmenazaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idAmenaza' de la tabla 'TblAccionTratamiento' es DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableTblAccionTratamiento.idAmenazaColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property valorRecomendacion() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.valorRecomendacionColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorRecomendacion' de la tabla 'TblAccionTratamiento' es DB" & _
                            "Null.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableTblAccionTratamiento.valorRecomendacionColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idAreaSupervisora() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.idAreaSupervisoraColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idAreaSupervisora' de la tabla 'TblAccionTratamiento' es DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableTblAccionTratamiento.idAreaSupervisoraColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idCargoSupervisor() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.idCargoSupervisorColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idCargoSupervisor' de la tabla 'TblAccionTratamiento' es DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableTblAccionTratamiento.idCargoSupervisorColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idFuncionarioSupervisor() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.idFuncionarioSupervisorColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idFuncionarioSupervisor' de la tabla 'TblAccionTratamiento' e" & _
                            "s DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableTblAccionTratamiento.idFuncionarioSupervisorColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idFuncionarioEjecutor() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.idFuncionarioEjecutorColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idFuncionarioEjecutor' de la tabla 'TblAccionTratamiento' es " & _
                            "DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableTblAccionTratamiento.idFuncionarioEjecutorColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property fechaSeguimiento() As Date
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.fechaSeguimientoColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'fechaSeguimiento' de la tabla 'TblAccionTratamiento' es DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal Value As Date)
                Me(Me.tableTblAccionTratamiento.fechaSeguimientoColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property fechaCompromiso() As Date
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.fechaCompromisoColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'fechaCompromiso' de la tabla 'TblAccionTratamiento' es DBNul" & _
                            "l.", e)
                End Try
            End Get
            Set(ByVal Value As Date)
                Me(Me.tableTblAccionTratamiento.fechaCompromisoColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idEmpresa() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.idEmpresaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEmpresa' de la tabla 'TblAccionTratamiento' es DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableTblAccionTratamiento.idEmpresaColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idEstudio() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.idEstudioColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudio' de la tabla 'TblAccionTratamiento' es DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableTblAccionTratamiento.idEstudioColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property descripcionRiesgoInherente() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.descripcionRiesgoInherenteColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionRiesgoInherente' de la tabla 'TblAccionTratamiento" & _
                            "' es DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableTblAccionTratamiento.descripcionRiesgoInherenteColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property descripcionPE() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.descripcionPEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionPE' de la tabla 'TblAccionTratamiento' es DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableTblAccionTratamiento.descripcionPEColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property descripcionRR() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.descripcionRRColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionRR' de la tabla 'TblAccionTratamiento' es DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableTblAccionTratamiento.descripcionRRColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property crearRecordatorio() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.crearRecordatorioColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'crearRecordatorio' de la tabla 'TblAccionTratamiento' es DBN" & _
                            "ull.", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableTblAccionTratamiento.crearRecordatorioColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idPlanMejoramientoGeneral() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.idPlanMejoramientoGeneralColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idPlanMejoramientoGeneral' de la tabla 'TblAccionTratamiento' e" & _
                            "s DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableTblAccionTratamiento.idPlanMejoramientoGeneralColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idEscenario() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.idEscenarioColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEscenario' de la tabla 'TblAccionTratamiento' es DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableTblAccionTratamiento.idEscenarioColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property descripcionEscenario() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAccionTratamiento.descripcionEscenarioColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionEscenario' de la tabla 'TblAccionTratamiento' es D" & _
                            "BNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableTblAccionTratamiento.descripcionEscenarioColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidAccionTratamientoNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.idAccionTratamientoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidAccionTratamientoNull()
            Me(Me.tableTblAccionTratamiento.idAccionTratamientoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdescripcionAccionNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.descripcionAccionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdescripcionAccionNull()
            Me(Me.tableTblAccionTratamiento.descripcionAccionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdetalleAccionNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.detalleAccionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdetalleAccionNull()
            Me(Me.tableTblAccionTratamiento.detalleAccionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidEstudioAmenazaAlternativaNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.idEstudioAmenazaAlternativaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidEstudioAmenazaAlternativaNull()
            Me(Me.tableTblAccionTratamiento.idEstudioAmenazaAlternativaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidPrioridadNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.idPrioridadColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidPrioridadNull()
            Me(Me.tableTblAccionTratamiento.idPrioridadColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidAreaEjecutoraNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.idAreaEjecutoraColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidAreaEjecutoraNull()
            Me(Me.tableTblAccionTratamiento.idAreaEjecutoraColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidCargoEjecutorNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.idCargoEjecutorColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidCargoEjecutorNull()
            Me(Me.tableTblAccionTratamiento.idCargoEjecutorColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidEstudioAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.idEstudioAmenazaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidEstudioAmenazaNull()
            Me(Me.tableTblAccionTratamiento.idEstudioAmenazaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsnombreAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.nombreAreaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetnombreAreaNull()
            Me(Me.tableTblAccionTratamiento.nombreAreaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsnombreCargoNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.nombreCargoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetnombreCargoNull()
            Me(Me.tableTblAccionTratamiento.nombreCargoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsestadoAccionNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.estadoAccionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetestadoAccionNull()
            Me(Me.tableTblAccionTratamiento.estadoAccionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscomentarioNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.comentarioColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcomentarioNull()
            Me(Me.tableTblAccionTratamiento.comentarioColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsprioridadNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.prioridadColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetprioridadNull()
            Me(Me.tableTblAccionTratamiento.prioridadColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdescripcionAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.descripcionAmenazaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdescripcionAmenazaNull()
            Me(Me.tableTblAccionTratamiento.descripcionAmenazaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidPlanMejoramientoAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.idPlanMejoramientoAmenazaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidPlanMejoramientoAmenazaNull()
            Me(Me.tableTblAccionTratamiento.idPlanMejoramientoAmenazaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidEstadoAccionNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.idEstadoAccionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidEstadoAccionNull()
            Me(Me.tableTblAccionTratamiento.idEstadoAccionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.idAmenazaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidAmenazaNull()
            Me(Me.tableTblAccionTratamiento.idAmenazaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsvalorRecomendacionNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.valorRecomendacionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetvalorRecomendacionNull()
            Me(Me.tableTblAccionTratamiento.valorRecomendacionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidAreaSupervisoraNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.idAreaSupervisoraColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidAreaSupervisoraNull()
            Me(Me.tableTblAccionTratamiento.idAreaSupervisoraColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidCargoSupervisorNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.idCargoSupervisorColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidCargoSupervisorNull()
            Me(Me.tableTblAccionTratamiento.idCargoSupervisorColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidFuncionarioSupervisorNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.idFuncionarioSupervisorColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidFuncionarioSupervisorNull()
            Me(Me.tableTblAccionTratamiento.idFuncionarioSupervisorColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidFuncionarioEjecutorNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.idFuncionarioEjecutorColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidFuncionarioEjecutorNull()
            Me(Me.tableTblAccionTratamiento.idFuncionarioEjecutorColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsfechaSeguimientoNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.fechaSeguimientoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetfechaSeguimientoNull()
            Me(Me.tableTblAccionTratamiento.fechaSeguimientoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsfechaCompromisoNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.fechaCompromisoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetfechaCompromisoNull()
            Me(Me.tableTblAccionTratamiento.fechaCompromisoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidEmpresaNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.idEmpresaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidEmpresaNull()
            Me(Me.tableTblAccionTratamiento.idEmpresaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidEstudioNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.idEstudioColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidEstudioNull()
            Me(Me.tableTblAccionTratamiento.idEstudioColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdescripcionRiesgoInherenteNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.descripcionRiesgoInherenteColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdescripcionRiesgoInherenteNull()
            Me(Me.tableTblAccionTratamiento.descripcionRiesgoInherenteColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdescripcionPENull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.descripcionPEColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdescripcionPENull()
            Me(Me.tableTblAccionTratamiento.descripcionPEColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdescripcionRRNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.descripcionRRColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdescripcionRRNull()
            Me(Me.tableTblAccionTratamiento.descripcionRRColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscrearRecordatorioNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.crearRecordatorioColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcrearRecordatorioNull()
            Me(Me.tableTblAccionTratamiento.crearRecordatorioColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidPlanMejoramientoGeneralNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.idPlanMejoramientoGeneralColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidPlanMejoramientoGeneralNull()
            Me(Me.tableTblAccionTratamiento.idPlanMejoramientoGeneralColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidEscenarioNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.idEscenarioColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidEscenarioNull()
            Me(Me.tableTblAccionTratamiento.idEscenarioColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdescripcionEscenarioNull() As Boolean
            Return Me.IsNull(Me.tableTblAccionTratamiento.descripcionEscenarioColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdescripcionEscenarioNull()
            Me(Me.tableTblAccionTratamiento.descripcionEscenarioColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class TblAccionTratamientoRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As TblAccionTratamientoRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As TblAccionTratamientoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As TblAccionTratamientoRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
