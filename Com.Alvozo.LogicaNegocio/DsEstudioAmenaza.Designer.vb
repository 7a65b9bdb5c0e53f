'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.ToolboxItem(True), _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 Global.System.Xml.Serialization.XmlRootAttribute("DsEstudioAmenaza"), _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
Public Class DsEstudioAmenaza
    Inherits Global.System.Data.DataSet

    Private tableTblEstudioAmenaza As TblEstudioAmenazaDataTable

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
            If (Not (ds.Tables("TblEstudioAmenaza")) Is Nothing) Then
                MyBase.Tables.Add(New TblEstudioAmenazaDataTable(ds.Tables("TblEstudioAmenaza")))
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
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property TblEstudioAmenaza() As TblEstudioAmenazaDataTable
        Get
            Return Me.tableTblEstudioAmenaza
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
        Dim cln As DsEstudioAmenaza = CType(MyBase.Clone, DsEstudioAmenaza)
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
            If (Not (ds.Tables("TblEstudioAmenaza")) Is Nothing) Then
                MyBase.Tables.Add(New TblEstudioAmenazaDataTable(ds.Tables("TblEstudioAmenaza")))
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
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableTblEstudioAmenaza = CType(MyBase.Tables("TblEstudioAmenaza"), TblEstudioAmenazaDataTable)
        If (initTable = True) Then
            If (Not (Me.tableTblEstudioAmenaza) Is Nothing) Then
                Me.tableTblEstudioAmenaza.InitVars()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "DsEstudioAmenaza"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsEstudioAmenaza.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblEstudioAmenaza = New TblEstudioAmenazaDataTable()
        MyBase.Tables.Add(Me.tableTblEstudioAmenaza)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeTblEstudioAmenaza() As Boolean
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
        Dim ds As DsEstudioAmenaza = New DsEstudioAmenaza()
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

    Public Delegate Sub TblEstudioAmenazaRowChangeEventHandler(ByVal sender As Object, ByVal e As TblEstudioAmenazaRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class TblEstudioAmenazaDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnidEstudioAmenaza As Global.System.Data.DataColumn

        Private columnidEstudio As Global.System.Data.DataColumn

        Private columnidAmenaza As Global.System.Data.DataColumn

        Private columndescripcionAmenaza As Global.System.Data.DataColumn

        Private columnterminado As Global.System.Data.DataColumn

        Private columnconsecuenciaOrganizacion As Global.System.Data.DataColumn

        Private columnidFrecuencia As Global.System.Data.DataColumn

        Private columnidRango As Global.System.Data.DataColumn

        Private columnidTipoRiesgo As Global.System.Data.DataColumn

        Private columnidEmpresa As Global.System.Data.DataColumn

        Private columnidProbabilidad As Global.System.Data.DataColumn

        Private columnidImpacto As Global.System.Data.DataColumn

        Private columndescripcionProbabilidad As Global.System.Data.DataColumn

        Private columndescripcionImpacto As Global.System.Data.DataColumn

        Private columnidRiesgoInherente As Global.System.Data.DataColumn

        Private columndescripcionRiesgoInherente As Global.System.Data.DataColumn

        Private columnvalorImpacto As Global.System.Data.DataColumn

        Private columnvalorProbabilidad As Global.System.Data.DataColumn

        Private columncolorNivel As Global.System.Data.DataColumn

        Private columnidAlternativa As Global.System.Data.DataColumn

        Private columnseleccion As Global.System.Data.DataColumn

        Private columnestado_descripcionAmenaza As Global.System.Data.DataColumn

        Private columndetalleAmenaza As Global.System.Data.DataColumn

        Private columneficiencia As Global.System.Data.DataColumn

        Private columnproteccionExistente As Global.System.Data.DataColumn

        Private columnidProteccionEmpresa As Global.System.Data.DataColumn

        Private columnriesgoResidual As Global.System.Data.DataColumn

        Private columncolorNivelRR As Global.System.Data.DataColumn

        Private columnriesgoInherente As Global.System.Data.DataColumn

        Private columnnombreEmpresa As Global.System.Data.DataColumn

        Private columnnombreMetodo As Global.System.Data.DataColumn

        Private columndescripcionEscenario As Global.System.Data.DataColumn

        Private columnnombreArea As Global.System.Data.DataColumn

        Private columnidArea As Global.System.Data.DataColumn

        Private columndescripcionCategoria As Global.System.Data.DataColumn

        Private columnidManejabilidad As Global.System.Data.DataColumn

        Private columnidPlanMejoramientoGeneral As Global.System.Data.DataColumn

        Private columnidPlanMejoramientoAmenaza As Global.System.Data.DataColumn

        Private columnidEscenario As Global.System.Data.DataColumn

        Private columnvalorProteccion As Global.System.Data.DataColumn

        Private columnidFrecuenciaDDControles As Global.System.Data.DataColumn

        Private columnidRangoDDControles As Global.System.Data.DataColumn

        Private columnidRiesgoDDControles As Global.System.Data.DataColumn

        Private columnriesgoDDControles As Global.System.Data.DataColumn

        Private columnfrecuenciaAC As Global.System.Data.DataColumn

        Private columnfrecuenciaDC As Global.System.Data.DataColumn

        Private columnrangoPerdidaAC As Global.System.Data.DataColumn

        Private columnrangoPerdidaDC As Global.System.Data.DataColumn

        Private columnvalorProbabilidadDC As Global.System.Data.DataColumn

        Private columnprobabilidadDC As Global.System.Data.DataColumn

        Private columnvalorImpactoDC As Global.System.Data.DataColumn

        Private columnimpactoDC As Global.System.Data.DataColumn

        Private columnriesgoDespuesControles As Global.System.Data.DataColumn

        Private columndescripcionRiesgoDespuesControles As Global.System.Data.DataColumn

        Private columnvalorTotalActivo As Global.System.Data.DataColumn

        Private columnfactorExposicionAntesControl As Global.System.Data.DataColumn

        Private columnfactorExposicionDespuesControl As Global.System.Data.DataColumn

        Private columnperdidaSimpleAdCtrl As Global.System.Data.DataColumn

        Private columnperdidaSimpleDdCtrl As Global.System.Data.DataColumn

        Private columnperdidaAnualAdCtrl As Global.System.Data.DataColumn

        Private columnperdidaAnualDdCtrl As Global.System.Data.DataColumn

        Private columncostoTotalControl As Global.System.Data.DataColumn

        Private columnbeneficioSeguridad As Global.System.Data.DataColumn

        Private columnreduccionAmenaza As Global.System.Data.DataColumn

        Private columnnumeroVecesAC As Global.System.Data.DataColumn

        Private columnnumeroVecesDC As Global.System.Data.DataColumn

        Private columnvalorProteccionDC As Global.System.Data.DataColumn

        Private columnporcentajePE As Global.System.Data.DataColumn

        Private columnporcentajeRR As Global.System.Data.DataColumn

        Private columnpromedioGeneralEnMonitoreo As Global.System.Data.DataColumn

        Private columnidProteccionEmpresaMonitoreo As Global.System.Data.DataColumn

        Private columnidPorcentajeMonitoreo As Global.System.Data.DataColumn

        Private columndescripcionPE As Global.System.Data.DataColumn

        Private columndescripcionRR As Global.System.Data.DataColumn

        Private columnvalorInicialAC As Global.System.Data.DataColumn

        Private columnvalorFinalAC As Global.System.Data.DataColumn

        Private columnvalorInicialDC As Global.System.Data.DataColumn

        Private columnvalorFinalDC As Global.System.Data.DataColumn

        Private columnidImpactoEmpresa As Global.System.Data.DataColumn

        Private columnEstado As Global.System.Data.DataColumn

        Private columnidEstudioArea As Global.System.Data.DataColumn

        Private columntieneControl As Global.System.Data.DataColumn

        Private columnidNivel As Global.System.Data.DataColumn

        Private columnidUsuario As Global.System.Data.DataColumn

        Private columnvalorRiesgoInherente As Global.System.Data.DataColumn

        Private columnsignificadoRiesgoInherente As Global.System.Data.DataColumn

        Private columnidMonitoreo As Global.System.Data.DataColumn

        Private columnidEstudioEscenario As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "TblEstudioAmenaza"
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
        Public ReadOnly Property idEstudioAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioAmenaza
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idEstudioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudio
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidAmenaza
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property descripcionAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionAmenaza
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property terminadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnterminado
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property consecuenciaOrganizacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnconsecuenciaOrganizacion
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idFrecuenciaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidFrecuencia
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idRangoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidRango
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idTipoRiesgoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidTipoRiesgo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEmpresa
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idProbabilidadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidProbabilidad
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idImpactoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidImpacto
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property descripcionProbabilidadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionProbabilidad
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property descripcionImpactoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionImpacto
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idRiesgoInherenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidRiesgoInherente
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property descripcionRiesgoInherenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionRiesgoInherente
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property valorImpactoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorImpacto
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property valorProbabilidadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorProbabilidad
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property colorNivelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolorNivel
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idAlternativaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidAlternativa
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property seleccionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseleccion
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property estado_descripcionAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnestado_descripcionAmenaza
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property detalleAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndetalleAmenaza
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property eficienciaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columneficiencia
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property proteccionExistenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnproteccionExistente
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idProteccionEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidProteccionEmpresa
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property riesgoResidualColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnriesgoResidual
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property colorNivelRRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolorNivelRR
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property riesgoInherenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnriesgoInherente
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property nombreEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreEmpresa
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property nombreMetodoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreMetodo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property descripcionEscenarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionEscenario
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property nombreAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreArea
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidArea
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property descripcionCategoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionCategoria
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idManejabilidadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidManejabilidad
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idPlanMejoramientoGeneralColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidPlanMejoramientoGeneral
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idPlanMejoramientoAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidPlanMejoramientoAmenaza
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idEscenarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEscenario
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property valorProteccionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorProteccion
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idFrecuenciaDDControlesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidFrecuenciaDDControles
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idRangoDDControlesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidRangoDDControles
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idRiesgoDDControlesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidRiesgoDDControles
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property riesgoDDControlesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnriesgoDDControles
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property frecuenciaACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfrecuenciaAC
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property frecuenciaDCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfrecuenciaDC
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property rangoPerdidaACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrangoPerdidaAC
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property rangoPerdidaDCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrangoPerdidaDC
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property valorProbabilidadDCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorProbabilidadDC
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property probabilidadDCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnprobabilidadDC
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property valorImpactoDCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorImpactoDC
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property impactoDCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnimpactoDC
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property riesgoDespuesControlesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnriesgoDespuesControles
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property descripcionRiesgoDespuesControlesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionRiesgoDespuesControles
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property valorTotalActivoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorTotalActivo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property factorExposicionAntesControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfactorExposicionAntesControl
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property factorExposicionDespuesControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfactorExposicionDespuesControl
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property perdidaSimpleAdCtrlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnperdidaSimpleAdCtrl
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property perdidaSimpleDdCtrlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnperdidaSimpleDdCtrl
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property perdidaAnualAdCtrlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnperdidaAnualAdCtrl
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property perdidaAnualDdCtrlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnperdidaAnualDdCtrl
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property costoTotalControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncostoTotalControl
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property beneficioSeguridadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbeneficioSeguridad
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property reduccionAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreduccionAmenaza
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property numeroVecesACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnumeroVecesAC
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property numeroVecesDCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnumeroVecesDC
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property valorProteccionDCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorProteccionDC
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property porcentajePEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnporcentajePE
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property porcentajeRRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnporcentajeRR
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property promedioGeneralEnMonitoreoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpromedioGeneralEnMonitoreo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idProteccionEmpresaMonitoreoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidProteccionEmpresaMonitoreo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idPorcentajeMonitoreoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidPorcentajeMonitoreo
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
        Public ReadOnly Property valorInicialACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorInicialAC
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property valorFinalACColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorFinalAC
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property valorInicialDCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorInicialDC
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property valorFinalDCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorFinalDC
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idImpactoEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidImpactoEmpresa
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property EstadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEstado
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idEstudioAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioArea
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property tieneControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntieneControl
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idNivelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidNivel
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idUsuarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidUsuario
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property valorRiesgoInherenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorRiesgoInherente
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property significadoRiesgoInherenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsignificadoRiesgoInherente
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idMonitoreoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidMonitoreo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idEstudioEscenarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioEscenario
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblEstudioAmenazaRow
            Get
                Return CType(Me.Rows(index), TblEstudioAmenazaRow)
            End Get
        End Property

        Public Event TblEstudioAmenazaRowChanging As TblEstudioAmenazaRowChangeEventHandler

        Public Event TblEstudioAmenazaRowChanged As TblEstudioAmenazaRowChangeEventHandler

        Public Event TblEstudioAmenazaRowDeleting As TblEstudioAmenazaRowChangeEventHandler

        Public Event TblEstudioAmenazaRowDeleted As TblEstudioAmenazaRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddTblEstudioAmenazaRow(ByVal row As TblEstudioAmenazaRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddTblEstudioAmenazaRow( _
                    ByVal idEstudioAmenaza As Integer, _
                    ByVal idEstudio As Integer, _
                    ByVal idAmenaza As Integer, _
                    ByVal descripcionAmenaza As String, _
                    ByVal terminado As Boolean, _
                    ByVal consecuenciaOrganizacion As String, _
                    ByVal idFrecuencia As Integer, _
                    ByVal idRango As Integer, _
                    ByVal idTipoRiesgo As Integer, _
                    ByVal idEmpresa As Integer, _
                    ByVal idProbabilidad As Integer, _
                    ByVal idImpacto As Integer, _
                    ByVal descripcionProbabilidad As String, _
                    ByVal descripcionImpacto As String, _
                    ByVal idRiesgoInherente As Integer, _
                    ByVal descripcionRiesgoInherente As String, _
                    ByVal valorImpacto As Integer, _
                    ByVal valorProbabilidad As Integer, _
                    ByVal colorNivel As String, _
                    ByVal idAlternativa As Integer, _
                    ByVal seleccion As Boolean, _
                    ByVal estado_descripcionAmenaza As String, _
                    ByVal detalleAmenaza As String, _
                    ByVal eficiencia As String, _
                    ByVal proteccionExistente As String, _
                    ByVal idProteccionEmpresa As Integer, _
                    ByVal riesgoResidual As String, _
                    ByVal colorNivelRR As String, _
                    ByVal riesgoInherente As Integer, _
                    ByVal nombreEmpresa As String, _
                    ByVal nombreMetodo As String, _
                    ByVal descripcionEscenario As String, _
                    ByVal nombreArea As String, _
                    ByVal idArea As Integer, _
                    ByVal descripcionCategoria As String, _
                    ByVal idManejabilidad As Integer, _
                    ByVal idPlanMejoramientoGeneral As Integer, _
                    ByVal idPlanMejoramientoAmenaza As Integer, _
                    ByVal idEscenario As Integer, _
                    ByVal valorProteccion As Integer, _
                    ByVal idFrecuenciaDDControles As Integer, _
                    ByVal idRangoDDControles As Integer, _
                    ByVal idRiesgoDDControles As Integer, _
                    ByVal riesgoDDControles As Integer, _
                    ByVal frecuenciaAC As String, _
                    ByVal frecuenciaDC As String, _
                    ByVal rangoPerdidaAC As String, _
                    ByVal rangoPerdidaDC As String, _
                    ByVal valorProbabilidadDC As Integer, _
                    ByVal probabilidadDC As String, _
                    ByVal valorImpactoDC As Integer, _
                    ByVal impactoDC As String, _
                    ByVal riesgoDespuesControles As Integer, _
                    ByVal descripcionRiesgoDespuesControles As String, _
                    ByVal valorTotalActivo As Decimal, _
                    ByVal factorExposicionAntesControl As Decimal, _
                    ByVal factorExposicionDespuesControl As Decimal, _
                    ByVal perdidaSimpleAdCtrl As Decimal, _
                    ByVal perdidaSimpleDdCtrl As Decimal, _
                    ByVal perdidaAnualAdCtrl As Decimal, _
                    ByVal perdidaAnualDdCtrl As Decimal, _
                    ByVal costoTotalControl As Decimal, _
                    ByVal beneficioSeguridad As Decimal, _
                    ByVal reduccionAmenaza As Integer, _
                    ByVal numeroVecesAC As Decimal, _
                    ByVal numeroVecesDC As Decimal, _
                    ByVal valorProteccionDC As Integer, _
                    ByVal porcentajePE As Decimal, _
                    ByVal porcentajeRR As Decimal, _
                    ByVal promedioGeneralEnMonitoreo As Double, _
                    ByVal idProteccionEmpresaMonitoreo As Integer, _
                    ByVal idPorcentajeMonitoreo As Integer, _
                    ByVal descripcionPE As String, _
                    ByVal descripcionRR As String, _
                    ByVal valorInicialAC As Decimal, _
                    ByVal valorFinalAC As Decimal, _
                    ByVal valorInicialDC As Decimal, _
                    ByVal valorFinalDC As Decimal, _
                    ByVal idImpactoEmpresa As Integer, _
                    ByVal Estado As String, _
                    ByVal idEstudioArea As Integer, _
                    ByVal tieneControl As Boolean, _
                    ByVal idNivel As Integer, _
                    ByVal idUsuario As Integer, _
                    ByVal valorRiesgoInherente As Integer, _
                    ByVal significadoRiesgoInherente As String, _
                    ByVal idMonitoreo As Integer, _
                    ByVal idEstudioEscenario As Integer) As TblEstudioAmenazaRow
            Dim rowTblEstudioAmenazaRow As TblEstudioAmenazaRow = CType(Me.NewRow, TblEstudioAmenazaRow)
            Dim columnValuesArray() As Object = New Object() {idEstudioAmenaza, idEstudio, idAmenaza, descripcionAmenaza, terminado, consecuenciaOrganizacion, idFrecuencia, idRango, idTipoRiesgo, idEmpresa, idProbabilidad, idImpacto, descripcionProbabilidad, descripcionImpacto, idRiesgoInherente, descripcionRiesgoInherente, valorImpacto, valorProbabilidad, colorNivel, idAlternativa, seleccion, estado_descripcionAmenaza, detalleAmenaza, eficiencia, proteccionExistente, idProteccionEmpresa, riesgoResidual, colorNivelRR, riesgoInherente, nombreEmpresa, nombreMetodo, descripcionEscenario, nombreArea, idArea, descripcionCategoria, idManejabilidad, idPlanMejoramientoGeneral, idPlanMejoramientoAmenaza, idEscenario, valorProteccion, idFrecuenciaDDControles, idRangoDDControles, idRiesgoDDControles, riesgoDDControles, frecuenciaAC, frecuenciaDC, rangoPerdidaAC, rangoPerdidaDC, valorProbabilidadDC, probabilidadDC, valorImpactoDC, impactoDC, riesgoDespuesControles, descripcionRiesgoDespuesControles, valorTotalActivo, factorExposicionAntesControl, factorExposicionDespuesControl, perdidaSimpleAdCtrl, perdidaSimpleDdCtrl, perdidaAnualAdCtrl, perdidaAnualDdCtrl, costoTotalControl, beneficioSeguridad, reduccionAmenaza, numeroVecesAC, numeroVecesDC, valorProteccionDC, porcentajePE, porcentajeRR, promedioGeneralEnMonitoreo, idProteccionEmpresaMonitoreo, idPorcentajeMonitoreo, descripcionPE, descripcionRR, valorInicialAC, valorFinalAC, valorInicialDC, valorFinalDC, idImpactoEmpresa, Estado, idEstudioArea, tieneControl, idNivel, idUsuario, valorRiesgoInherente, significadoRiesgoInherente, idMonitoreo, idEstudioEscenario}
            rowTblEstudioAmenazaRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblEstudioAmenazaRow)
            Return rowTblEstudioAmenazaRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblEstudioAmenazaDataTable = CType(MyBase.Clone, TblEstudioAmenazaDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblEstudioAmenazaDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnidEstudioAmenaza = MyBase.Columns("idEstudioAmenaza")
            Me.columnidEstudio = MyBase.Columns("idEstudio")
            Me.columnidAmenaza = MyBase.Columns("idAmenaza")
            Me.columndescripcionAmenaza = MyBase.Columns("descripcionAmenaza")
            Me.columnterminado = MyBase.Columns("terminado")
            Me.columnconsecuenciaOrganizacion = MyBase.Columns("consecuenciaOrganizacion")
            Me.columnidFrecuencia = MyBase.Columns("idFrecuencia")
            Me.columnidRango = MyBase.Columns("idRango")
            Me.columnidTipoRiesgo = MyBase.Columns("idTipoRiesgo")
            Me.columnidEmpresa = MyBase.Columns("idEmpresa")
            Me.columnidProbabilidad = MyBase.Columns("idProbabilidad")
            Me.columnidImpacto = MyBase.Columns("idImpacto")
            Me.columndescripcionProbabilidad = MyBase.Columns("descripcionProbabilidad")
            Me.columndescripcionImpacto = MyBase.Columns("descripcionImpacto")
            Me.columnidRiesgoInherente = MyBase.Columns("idRiesgoInherente")
            Me.columndescripcionRiesgoInherente = MyBase.Columns("descripcionRiesgoInherente")
            Me.columnvalorImpacto = MyBase.Columns("valorImpacto")
            Me.columnvalorProbabilidad = MyBase.Columns("valorProbabilidad")
            Me.columncolorNivel = MyBase.Columns("colorNivel")
            Me.columnidAlternativa = MyBase.Columns("idAlternativa")
            Me.columnseleccion = MyBase.Columns("seleccion")
            Me.columnestado_descripcionAmenaza = MyBase.Columns("estado_descripcionAmenaza")
            Me.columndetalleAmenaza = MyBase.Columns("detalleAmenaza")
            Me.columneficiencia = MyBase.Columns("eficiencia")
            Me.columnproteccionExistente = MyBase.Columns("proteccionExistente")
            Me.columnidProteccionEmpresa = MyBase.Columns("idProteccionEmpresa")
            Me.columnriesgoResidual = MyBase.Columns("riesgoResidual")
            Me.columncolorNivelRR = MyBase.Columns("colorNivelRR")
            Me.columnriesgoInherente = MyBase.Columns("riesgoInherente")
            Me.columnnombreEmpresa = MyBase.Columns("nombreEmpresa")
            Me.columnnombreMetodo = MyBase.Columns("nombreMetodo")
            Me.columndescripcionEscenario = MyBase.Columns("descripcionEscenario")
            Me.columnnombreArea = MyBase.Columns("nombreArea")
            Me.columnidArea = MyBase.Columns("idArea")
            Me.columndescripcionCategoria = MyBase.Columns("descripcionCategoria")
            Me.columnidManejabilidad = MyBase.Columns("idManejabilidad")
            Me.columnidPlanMejoramientoGeneral = MyBase.Columns("idPlanMejoramientoGeneral")
            Me.columnidPlanMejoramientoAmenaza = MyBase.Columns("idPlanMejoramientoAmenaza")
            Me.columnidEscenario = MyBase.Columns("idEscenario")
            Me.columnvalorProteccion = MyBase.Columns("valorProteccion")
            Me.columnidFrecuenciaDDControles = MyBase.Columns("idFrecuenciaDDControles")
            Me.columnidRangoDDControles = MyBase.Columns("idRangoDDControles")
            Me.columnidRiesgoDDControles = MyBase.Columns("idRiesgoDDControles")
            Me.columnriesgoDDControles = MyBase.Columns("riesgoDDControles")
            Me.columnfrecuenciaAC = MyBase.Columns("frecuenciaAC")
            Me.columnfrecuenciaDC = MyBase.Columns("frecuenciaDC")
            Me.columnrangoPerdidaAC = MyBase.Columns("rangoPerdidaAC")
            Me.columnrangoPerdidaDC = MyBase.Columns("rangoPerdidaDC")
            Me.columnvalorProbabilidadDC = MyBase.Columns("valorProbabilidadDC")
            Me.columnprobabilidadDC = MyBase.Columns("probabilidadDC")
            Me.columnvalorImpactoDC = MyBase.Columns("valorImpactoDC")
            Me.columnimpactoDC = MyBase.Columns("impactoDC")
            Me.columnriesgoDespuesControles = MyBase.Columns("riesgoDespuesControles")
            Me.columndescripcionRiesgoDespuesControles = MyBase.Columns("descripcionRiesgoDespuesControles")
            Me.columnvalorTotalActivo = MyBase.Columns("valorTotalActivo")
            Me.columnfactorExposicionAntesControl = MyBase.Columns("factorExposicionAntesControl")
            Me.columnfactorExposicionDespuesControl = MyBase.Columns("factorExposicionDespuesControl")
            Me.columnperdidaSimpleAdCtrl = MyBase.Columns("perdidaSimpleAdCtrl")
            Me.columnperdidaSimpleDdCtrl = MyBase.Columns("perdidaSimpleDdCtrl")
            Me.columnperdidaAnualAdCtrl = MyBase.Columns("perdidaAnualAdCtrl")
            Me.columnperdidaAnualDdCtrl = MyBase.Columns("perdidaAnualDdCtrl")
            Me.columncostoTotalControl = MyBase.Columns("costoTotalControl")
            Me.columnbeneficioSeguridad = MyBase.Columns("beneficioSeguridad")
            Me.columnreduccionAmenaza = MyBase.Columns("reduccionAmenaza")
            Me.columnnumeroVecesAC = MyBase.Columns("numeroVecesAC")
            Me.columnnumeroVecesDC = MyBase.Columns("numeroVecesDC")
            Me.columnvalorProteccionDC = MyBase.Columns("valorProteccionDC")
            Me.columnporcentajePE = MyBase.Columns("porcentajePE")
            Me.columnporcentajeRR = MyBase.Columns("porcentajeRR")
            Me.columnpromedioGeneralEnMonitoreo = MyBase.Columns("promedioGeneralEnMonitoreo")
            Me.columnidProteccionEmpresaMonitoreo = MyBase.Columns("idProteccionEmpresaMonitoreo")
            Me.columnidPorcentajeMonitoreo = MyBase.Columns("idPorcentajeMonitoreo")
            Me.columndescripcionPE = MyBase.Columns("descripcionPE")
            Me.columndescripcionRR = MyBase.Columns("descripcionRR")
            Me.columnvalorInicialAC = MyBase.Columns("valorInicialAC")
            Me.columnvalorFinalAC = MyBase.Columns("valorFinalAC")
            Me.columnvalorInicialDC = MyBase.Columns("valorInicialDC")
            Me.columnvalorFinalDC = MyBase.Columns("valorFinalDC")
            Me.columnidImpactoEmpresa = MyBase.Columns("idImpactoEmpresa")
            Me.columnEstado = MyBase.Columns("estado")
            Me.columnidEstudioArea = MyBase.Columns("idEstudioArea")
            Me.columntieneControl = MyBase.Columns("tieneControl")
            Me.columnidNivel = MyBase.Columns("idNivel")
            Me.columnidUsuario = MyBase.Columns("idUsuario")
            Me.columnvalorRiesgoInherente = MyBase.Columns("valorRiesgoInherente")
            Me.columnsignificadoRiesgoInherente = MyBase.Columns("significadoRiesgoInherente")
            Me.columnidMonitoreo = MyBase.Columns("idMonitoreo")
            Me.columnidEstudioEscenario = MyBase.Columns("idEstudioEscenario")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnidEstudioAmenaza = New Global.System.Data.DataColumn("idEstudioAmenaza", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioAmenaza)
            Me.columnidEstudio = New Global.System.Data.DataColumn("idEstudio", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudio)
            Me.columnidAmenaza = New Global.System.Data.DataColumn("idAmenaza", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidAmenaza)
            Me.columndescripcionAmenaza = New Global.System.Data.DataColumn("descripcionAmenaza", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionAmenaza)
            Me.columnterminado = New Global.System.Data.DataColumn("terminado", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnterminado)
            Me.columnconsecuenciaOrganizacion = New Global.System.Data.DataColumn("consecuenciaOrganizacion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnconsecuenciaOrganizacion)
            Me.columnidFrecuencia = New Global.System.Data.DataColumn("idFrecuencia", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidFrecuencia)
            Me.columnidRango = New Global.System.Data.DataColumn("idRango", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidRango)
            Me.columnidTipoRiesgo = New Global.System.Data.DataColumn("idTipoRiesgo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidTipoRiesgo)
            Me.columnidEmpresa = New Global.System.Data.DataColumn("idEmpresa", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEmpresa)
            Me.columnidProbabilidad = New Global.System.Data.DataColumn("idProbabilidad", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidProbabilidad)
            Me.columnidImpacto = New Global.System.Data.DataColumn("idImpacto", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidImpacto)
            Me.columndescripcionProbabilidad = New Global.System.Data.DataColumn("descripcionProbabilidad", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionProbabilidad)
            Me.columndescripcionImpacto = New Global.System.Data.DataColumn("descripcionImpacto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionImpacto)
            Me.columnidRiesgoInherente = New Global.System.Data.DataColumn("idRiesgoInherente", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidRiesgoInherente)
            Me.columndescripcionRiesgoInherente = New Global.System.Data.DataColumn("descripcionRiesgoInherente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionRiesgoInherente)
            Me.columnvalorImpacto = New Global.System.Data.DataColumn("valorImpacto", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorImpacto)
            Me.columnvalorProbabilidad = New Global.System.Data.DataColumn("valorProbabilidad", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorProbabilidad)
            Me.columncolorNivel = New Global.System.Data.DataColumn("colorNivel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolorNivel)
            Me.columnidAlternativa = New Global.System.Data.DataColumn("idAlternativa", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidAlternativa)
            Me.columnseleccion = New Global.System.Data.DataColumn("seleccion", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseleccion)
            Me.columnestado_descripcionAmenaza = New Global.System.Data.DataColumn("estado_descripcionAmenaza", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnestado_descripcionAmenaza)
            Me.columndetalleAmenaza = New Global.System.Data.DataColumn("detalleAmenaza", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndetalleAmenaza)
            Me.columneficiencia = New Global.System.Data.DataColumn("eficiencia", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columneficiencia)
            Me.columnproteccionExistente = New Global.System.Data.DataColumn("proteccionExistente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnproteccionExistente)
            Me.columnidProteccionEmpresa = New Global.System.Data.DataColumn("idProteccionEmpresa", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidProteccionEmpresa)
            Me.columnriesgoResidual = New Global.System.Data.DataColumn("riesgoResidual", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnriesgoResidual)
            Me.columncolorNivelRR = New Global.System.Data.DataColumn("colorNivelRR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolorNivelRR)
            Me.columnriesgoInherente = New Global.System.Data.DataColumn("riesgoInherente", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnriesgoInherente)
            Me.columnnombreEmpresa = New Global.System.Data.DataColumn("nombreEmpresa", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreEmpresa)
            Me.columnnombreMetodo = New Global.System.Data.DataColumn("nombreMetodo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreMetodo)
            Me.columndescripcionEscenario = New Global.System.Data.DataColumn("descripcionEscenario", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionEscenario)
            Me.columnnombreArea = New Global.System.Data.DataColumn("nombreArea", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreArea)
            Me.columnidArea = New Global.System.Data.DataColumn("idArea", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidArea)
            Me.columndescripcionCategoria = New Global.System.Data.DataColumn("descripcionCategoria", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionCategoria)
            Me.columnidManejabilidad = New Global.System.Data.DataColumn("idManejabilidad", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidManejabilidad)
            Me.columnidPlanMejoramientoGeneral = New Global.System.Data.DataColumn("idPlanMejoramientoGeneral", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidPlanMejoramientoGeneral)
            Me.columnidPlanMejoramientoAmenaza = New Global.System.Data.DataColumn("idPlanMejoramientoAmenaza", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidPlanMejoramientoAmenaza)
            Me.columnidEscenario = New Global.System.Data.DataColumn("idEscenario", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEscenario)
            Me.columnvalorProteccion = New Global.System.Data.DataColumn("valorProteccion", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorProteccion)
            Me.columnidFrecuenciaDDControles = New Global.System.Data.DataColumn("idFrecuenciaDDControles", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidFrecuenciaDDControles)
            Me.columnidRangoDDControles = New Global.System.Data.DataColumn("idRangoDDControles", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidRangoDDControles)
            Me.columnidRiesgoDDControles = New Global.System.Data.DataColumn("idRiesgoDDControles", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidRiesgoDDControles)
            Me.columnriesgoDDControles = New Global.System.Data.DataColumn("riesgoDDControles", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnriesgoDDControles)
            Me.columnfrecuenciaAC = New Global.System.Data.DataColumn("frecuenciaAC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfrecuenciaAC)
            Me.columnfrecuenciaDC = New Global.System.Data.DataColumn("frecuenciaDC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfrecuenciaDC)
            Me.columnrangoPerdidaAC = New Global.System.Data.DataColumn("rangoPerdidaAC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrangoPerdidaAC)
            Me.columnrangoPerdidaDC = New Global.System.Data.DataColumn("rangoPerdidaDC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrangoPerdidaDC)
            Me.columnvalorProbabilidadDC = New Global.System.Data.DataColumn("valorProbabilidadDC", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorProbabilidadDC)
            Me.columnprobabilidadDC = New Global.System.Data.DataColumn("probabilidadDC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnprobabilidadDC)
            Me.columnvalorImpactoDC = New Global.System.Data.DataColumn("valorImpactoDC", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorImpactoDC)
            Me.columnimpactoDC = New Global.System.Data.DataColumn("impactoDC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnimpactoDC)
            Me.columnriesgoDespuesControles = New Global.System.Data.DataColumn("riesgoDespuesControles", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnriesgoDespuesControles)
            Me.columndescripcionRiesgoDespuesControles = New Global.System.Data.DataColumn("descripcionRiesgoDespuesControles", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionRiesgoDespuesControles)
            Me.columnvalorTotalActivo = New Global.System.Data.DataColumn("valorTotalActivo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorTotalActivo)
            Me.columnfactorExposicionAntesControl = New Global.System.Data.DataColumn("factorExposicionAntesControl", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfactorExposicionAntesControl)
            Me.columnfactorExposicionDespuesControl = New Global.System.Data.DataColumn("factorExposicionDespuesControl", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfactorExposicionDespuesControl)
            Me.columnperdidaSimpleAdCtrl = New Global.System.Data.DataColumn("perdidaSimpleAdCtrl", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnperdidaSimpleAdCtrl)
            Me.columnperdidaSimpleDdCtrl = New Global.System.Data.DataColumn("perdidaSimpleDdCtrl", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnperdidaSimpleDdCtrl)
            Me.columnperdidaAnualAdCtrl = New Global.System.Data.DataColumn("perdidaAnualAdCtrl", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnperdidaAnualAdCtrl)
            Me.columnperdidaAnualDdCtrl = New Global.System.Data.DataColumn("perdidaAnualDdCtrl", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnperdidaAnualDdCtrl)
            Me.columncostoTotalControl = New Global.System.Data.DataColumn("costoTotalControl", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncostoTotalControl)
            Me.columnbeneficioSeguridad = New Global.System.Data.DataColumn("beneficioSeguridad", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbeneficioSeguridad)
            Me.columnreduccionAmenaza = New Global.System.Data.DataColumn("reduccionAmenaza", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreduccionAmenaza)
            Me.columnnumeroVecesAC = New Global.System.Data.DataColumn("numeroVecesAC", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnumeroVecesAC)
            Me.columnnumeroVecesDC = New Global.System.Data.DataColumn("numeroVecesDC", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnumeroVecesDC)
            Me.columnvalorProteccionDC = New Global.System.Data.DataColumn("valorProteccionDC", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorProteccionDC)
            Me.columnporcentajePE = New Global.System.Data.DataColumn("porcentajePE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnporcentajePE)
            Me.columnporcentajeRR = New Global.System.Data.DataColumn("porcentajeRR", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnporcentajeRR)
            Me.columnpromedioGeneralEnMonitoreo = New Global.System.Data.DataColumn("promedioGeneralEnMonitoreo", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpromedioGeneralEnMonitoreo)
            Me.columnidProteccionEmpresaMonitoreo = New Global.System.Data.DataColumn("idProteccionEmpresaMonitoreo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidProteccionEmpresaMonitoreo)
            Me.columnidPorcentajeMonitoreo = New Global.System.Data.DataColumn("idPorcentajeMonitoreo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidPorcentajeMonitoreo)
            Me.columndescripcionPE = New Global.System.Data.DataColumn("descripcionPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionPE)
            Me.columndescripcionRR = New Global.System.Data.DataColumn("descripcionRR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionRR)
            Me.columnvalorInicialAC = New Global.System.Data.DataColumn("valorInicialAC", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorInicialAC)
            Me.columnvalorFinalAC = New Global.System.Data.DataColumn("valorFinalAC", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorFinalAC)
            Me.columnvalorInicialDC = New Global.System.Data.DataColumn("valorInicialDC", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorInicialDC)
            Me.columnvalorFinalDC = New Global.System.Data.DataColumn("valorFinalDC", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorFinalDC)
            Me.columnidImpactoEmpresa = New Global.System.Data.DataColumn("idImpactoEmpresa", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidImpactoEmpresa)
            Me.columnEstado = New Global.System.Data.DataColumn("estado", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnEstado.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "Estado")
            Me.columnEstado.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "EstadoColumn")
            Me.columnEstado.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnEstado")
            Me.columnEstado.ExtendedProperties.Add("Generator_UserColumnName", "estado")
            MyBase.Columns.Add(Me.columnEstado)
            Me.columnidEstudioArea = New Global.System.Data.DataColumn("idEstudioArea", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioArea)
            Me.columntieneControl = New Global.System.Data.DataColumn("tieneControl", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntieneControl)
            Me.columnidNivel = New Global.System.Data.DataColumn("idNivel", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidNivel)
            Me.columnidUsuario = New Global.System.Data.DataColumn("idUsuario", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidUsuario)
            Me.columnvalorRiesgoInherente = New Global.System.Data.DataColumn("valorRiesgoInherente", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorRiesgoInherente)
            Me.columnsignificadoRiesgoInherente = New Global.System.Data.DataColumn("significadoRiesgoInherente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsignificadoRiesgoInherente)
            Me.columnidMonitoreo = New Global.System.Data.DataColumn("idMonitoreo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidMonitoreo)
            Me.columnidEstudioEscenario = New Global.System.Data.DataColumn("idEstudioEscenario", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioEscenario)
            Me.columnsignificadoRiesgoInherente.DefaultValue = ""
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewTblEstudioAmenazaRow() As TblEstudioAmenazaRow
            Return CType(Me.NewRow, TblEstudioAmenazaRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblEstudioAmenazaRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblEstudioAmenazaRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblEstudioAmenazaRowChangedEvent) Is Nothing) Then
                RaiseEvent TblEstudioAmenazaRowChanged(Me, New TblEstudioAmenazaRowChangeEvent(CType(e.Row, TblEstudioAmenazaRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblEstudioAmenazaRowChangingEvent) Is Nothing) Then
                RaiseEvent TblEstudioAmenazaRowChanging(Me, New TblEstudioAmenazaRowChangeEvent(CType(e.Row, TblEstudioAmenazaRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblEstudioAmenazaRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblEstudioAmenazaRowDeleted(Me, New TblEstudioAmenazaRowChangeEvent(CType(e.Row, TblEstudioAmenazaRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblEstudioAmenazaRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblEstudioAmenazaRowDeleting(Me, New TblEstudioAmenazaRowChangeEvent(CType(e.Row, TblEstudioAmenazaRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveTblEstudioAmenazaRow(ByVal row As TblEstudioAmenazaRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsEstudioAmenaza = New DsEstudioAmenaza()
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
            attribute2.FixedValue = "TblEstudioAmenazaDataTable"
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

        Private Sub TblEstudioAmenazaDataTable_TblEstudioAmenazaRowChanging(ByVal sender As Object, ByVal e As TblEstudioAmenazaRowChangeEvent) Handles Me.TblEstudioAmenazaRowChanging

        End Sub

        Private Sub TblEstudioAmenazaDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idEstudioAmenazaColumn.ColumnName) Then

            End If

        End Sub

    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class TblEstudioAmenazaRow
        Inherits Global.System.Data.DataRow

        Private tableTblEstudioAmenaza As TblEstudioAmenazaDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblEstudioAmenaza = CType(Me.Table, TblEstudioAmenazaDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idEstudioAmenaza() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.idEstudioAmenazaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioAmenaza' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.idEstudioAmenazaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idEstudio() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.idEstudioColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudio' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.idEstudioColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idAmenaza() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.idAmenazaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idAmenaza' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.idAmenazaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property descripcionAmenaza() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.descripcionAmenazaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionAmenaza' de la tabla 'TblEstudioAmenaza' es D" & _
                            "BNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenaza.descripcionAmenazaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property terminado() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.terminadoColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'terminado' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTblEstudioAmenaza.terminadoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property consecuenciaOrganizacion() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.consecuenciaOrganizacionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'consecuenciaOrganizacion' de la tabla 'TblEstudioAmenaza' e" & _
                            "s DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenaza.consecuenciaOrganizacionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idFrecuencia() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.idFrecuenciaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idFrecuencia' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.idFrecuenciaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idRango() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.idRangoColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idRango' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.idRangoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idTipoRiesgo() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.idTipoRiesgoColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idTipoRiesgo' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.idTipoRiesgoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idEmpresa() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.idEmpresaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEmpresa' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.idEmpresaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idProbabilidad() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.idProbabilidadColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idProbabilidad' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.idProbabilidadColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idImpacto() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.idImpactoColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idImpacto' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.idImpactoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property descripcionProbabilidad() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.descripcionProbabilidadColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionProbabilidad' de la tabla 'TblEstudioAmenaza' es " & _
                            "DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenaza.descripcionProbabilidadColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property descripcionImpacto() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.descripcionImpactoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionImpacto' de la tabla 'TblEstudioAmenaza' es DBN" & _
                            "ull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenaza.descripcionImpactoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idRiesgoInherente() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.idRiesgoInherenteColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idRiesgoInherente' de la tabla 'TblEstudioAmenaza' es DBNul" & _
                            "l.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.idRiesgoInherenteColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property descripcionRiesgoInherente() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.descripcionRiesgoInherenteColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionRiesgoInherente' de la tabla 'TblEstudioAmenaza' " & _
                            "es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenaza.descripcionRiesgoInherenteColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property valorImpacto() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.valorImpactoColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorImpacto' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.valorImpactoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property valorProbabilidad() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.valorProbabilidadColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorProbabilidad' de la tabla 'TblEstudioAmenaza' es DBNull" & _
                            ".", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.valorProbabilidadColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property colorNivel() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.colorNivelColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'colorNivel' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenaza.colorNivelColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idAlternativa() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.idAlternativaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idAlternativa' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.idAlternativaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property seleccion() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.seleccionColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'seleccion' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTblEstudioAmenaza.seleccionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property estado_descripcionAmenaza() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.estado_descripcionAmenazaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'estado_descripcionAmenaza' de la tabla 'TblEstudioAmenaza' e" & _
                            "s DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenaza.estado_descripcionAmenazaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property detalleAmenaza() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.detalleAmenazaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'detalleAmenaza' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenaza.detalleAmenazaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property eficiencia() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.eficienciaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'eficiencia' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenaza.eficienciaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property proteccionExistente() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.proteccionExistenteColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'proteccionExistente' de la tabla 'TblEstudioAmenaza' es DB" & _
                            "Null.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenaza.proteccionExistenteColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idProteccionEmpresa() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.idProteccionEmpresaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idProteccionEmpresa' de la tabla 'TblEstudioAmenaza' es DBN" & _
                            "ull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.idProteccionEmpresaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property riesgoResidual() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.riesgoResidualColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'riesgoResidual' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenaza.riesgoResidualColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property colorNivelRR() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.colorNivelRRColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'colorNivelRR' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenaza.colorNivelRRColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property riesgoInherente() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.riesgoInherenteColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'riesgoInherente' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.riesgoInherenteColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property nombreEmpresa() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.nombreEmpresaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreEmpresa' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenaza.nombreEmpresaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property nombreMetodo() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.nombreMetodoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreMetodo' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenaza.nombreMetodoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property descripcionEscenario() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.descripcionEscenarioColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionEscenario' de la tabla 'TblEstudioAmenaza' es DB" & _
                            "Null.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenaza.descripcionEscenarioColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property nombreArea() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.nombreAreaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreArea' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenaza.nombreAreaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idArea() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.idAreaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idArea' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.idAreaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property descripcionCategoria() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.descripcionCategoriaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionCategoria' de la tabla 'TblEstudioAmenaza' es DBN" & _
                            "ull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenaza.descripcionCategoriaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idManejabilidad() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.idManejabilidadColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idManejabilidad' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.idManejabilidadColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idPlanMejoramientoGeneral() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.idPlanMejoramientoGeneralColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idPlanMejoramientoGeneral' de la tabla 'TblEstudioAmenaza' e" & _
                            "s DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.idPlanMejoramientoGeneralColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idPlanMejoramientoAmenaza() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.idPlanMejoramientoAmenazaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idPlanMejoramientoAmenaza' de la tabla 'TblEstudioAmenaza' es" & _
                            " DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.idPlanMejoramientoAmenazaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idEscenario() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.idEscenarioColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEscenario' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.idEscenarioColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property valorProteccion() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.valorProteccionColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorProteccion' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.valorProteccionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idFrecuenciaDDControles() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.idFrecuenciaDDControlesColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idFrecuenciaDDControles' de la tabla 'TblEstudioAmenaza' es " & _
                            "DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.idFrecuenciaDDControlesColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idRangoDDControles() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.idRangoDDControlesColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idRangoDDControles' de la tabla 'TblEstudioAmenaza' es DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.idRangoDDControlesColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idRiesgoDDControles() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.idRiesgoDDControlesColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idRiesgoDDControles' de la tabla 'TblEstudioAmenaza' es DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.idRiesgoDDControlesColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property riesgoDDControles() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.riesgoDDControlesColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'riesgoDDControles' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.riesgoDDControlesColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property frecuenciaAC() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.frecuenciaACColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'frecuenciaAC' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenaza.frecuenciaACColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property frecuenciaDC() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.frecuenciaDCColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'frecuenciaDC' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenaza.frecuenciaDCColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property rangoPerdidaAC() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.rangoPerdidaACColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'rangoPerdidaAC' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenaza.rangoPerdidaACColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property rangoPerdidaDC() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.rangoPerdidaDCColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'rangoPerdidaDC' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenaza.rangoPerdidaDCColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property valorProbabilidadDC() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.valorProbabilidadDCColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorProbabilidadDC' de la tabla 'TblEstudioAmenaza' es DBN" & _
                            "ull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.valorProbabilidadDCColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property probabilidadDC() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.probabilidadDCColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'probabilidadDC' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenaza.probabilidadDCColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property valorImpactoDC() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.valorImpactoDCColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorImpactoDC' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.valorImpactoDCColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property impactoDC() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.impactoDCColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'impactoDC' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenaza.impactoDCColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property riesgoDespuesControles() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.riesgoDespuesControlesColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'riesgoDespuesControles' de la tabla 'TblEstudioAmenaza' es D" & _
                            "BNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.riesgoDespuesControlesColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property descripcionRiesgoDespuesControles() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.descripcionRiesgoDespuesControlesColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionRiesgoDespuesControles' de la tabla 'TblEstudioAme" & _
                            "naza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenaza.descripcionRiesgoDespuesControlesColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property valorTotalActivo() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.valorTotalActivoColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorTotalActivo' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTblEstudioAmenaza.valorTotalActivoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property factorExposicionAntesControl() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.factorExposicionAntesControlColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'factorExposicionAntesControl' de la tabla 'TblEstudioAmenaza' " & _
                            "es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTblEstudioAmenaza.factorExposicionAntesControlColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property factorExposicionDespuesControl() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.factorExposicionDespuesControlColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'factorExposicionDespuesControl' de la tabla 'TblEstudioAmenaza" & _
                            "' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTblEstudioAmenaza.factorExposicionDespuesControlColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property perdidaSimpleAdCtrl() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.perdidaSimpleAdCtrlColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'perdidaSimpleAdCtrl' de la tabla 'TblEstudioAmenaza' es DBNull" & _
                            ".", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTblEstudioAmenaza.perdidaSimpleAdCtrlColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property perdidaSimpleDdCtrl() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.perdidaSimpleDdCtrlColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'perdidaSimpleDdCtrl' de la tabla 'TblEstudioAmenaza' es DBNull" & _
                            ".", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTblEstudioAmenaza.perdidaSimpleDdCtrlColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property perdidaAnualAdCtrl() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.perdidaAnualAdCtrlColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'perdidaAnualAdCtrl' de la tabla 'TblEstudioAmenaza' es DBNull" & _
                            ".", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTblEstudioAmenaza.perdidaAnualAdCtrlColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property perdidaAnualDdCtrl() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.perdidaAnualDdCtrlColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'perdidaAnualDdCtrl' de la tabla 'TblEstudioAmenaza' es DBNull" & _
                            ".", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTblEstudioAmenaza.perdidaAnualDdCtrlColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property costoTotalControl() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.costoTotalControlColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'costoTotalControl' de la tabla 'TblEstudioAmenaza' es DBNul" & _
                            "l.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTblEstudioAmenaza.costoTotalControlColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property beneficioSeguridad() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.beneficioSeguridadColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'beneficioSeguridad' de la tabla 'TblEstudioAmenaza' es DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTblEstudioAmenaza.beneficioSeguridadColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property reduccionAmenaza() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.reduccionAmenazaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'reduccionAmenaza' de la tabla 'TblEstudioAmenaza' es DBNul" & _
                            "l.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.reduccionAmenazaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property numeroVecesAC() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.numeroVecesACColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'numeroVecesAC' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTblEstudioAmenaza.numeroVecesACColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property numeroVecesDC() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.numeroVecesDCColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'numeroVecesDC' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTblEstudioAmenaza.numeroVecesDCColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property valorProteccionDC() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.valorProteccionDCColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorProteccionDC' de la tabla 'TblEstudioAmenaza' es DBNul" & _
                            "l.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.valorProteccionDCColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property porcentajePE() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.porcentajePEColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'porcentajePE' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTblEstudioAmenaza.porcentajePEColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property porcentajeRR() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.porcentajeRRColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'porcentajeRR' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTblEstudioAmenaza.porcentajeRRColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property promedioGeneralEnMonitoreo() As Double
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.promedioGeneralEnMonitoreoColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'promedioGeneralEnMonitoreo' de la tabla 'TblEstudioAmenaza' e" & _
                            "s DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableTblEstudioAmenaza.promedioGeneralEnMonitoreoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idProteccionEmpresaMonitoreo() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.idProteccionEmpresaMonitoreoColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idProteccionEmpresaMonitoreo' de la tabla 'TblEstudioAmenaza'" & _
                            " es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.idProteccionEmpresaMonitoreoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idPorcentajeMonitoreo() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.idPorcentajeMonitoreoColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idPorcentajeMonitoreo' de la tabla 'TblEstudioAmenaza' es DBN" & _
                            "ull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.idPorcentajeMonitoreoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property descripcionPE() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.descripcionPEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionPE' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenaza.descripcionPEColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property descripcionRR() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.descripcionRRColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionRR' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenaza.descripcionRRColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property valorInicialAC() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.valorInicialACColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorInicialAC' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTblEstudioAmenaza.valorInicialACColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property valorFinalAC() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.valorFinalACColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorFinalAC' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTblEstudioAmenaza.valorFinalACColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property valorInicialDC() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.valorInicialDCColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorInicialDC' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTblEstudioAmenaza.valorInicialDCColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property valorFinalDC() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.valorFinalDCColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorFinalDC' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableTblEstudioAmenaza.valorFinalDCColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idImpactoEmpresa() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.idImpactoEmpresaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idImpactoEmpresa' de la tabla 'TblEstudioAmenaza' es DBNull" & _
                            ".", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.idImpactoEmpresaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Estado() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.EstadoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'estado' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenaza.EstadoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idEstudioArea() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.idEstudioAreaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioArea' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.idEstudioAreaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property tieneControl() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.tieneControlColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'tieneControl' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTblEstudioAmenaza.tieneControlColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idNivel() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.idNivelColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idNivel' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.idNivelColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idUsuario() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.idUsuarioColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idUsuario' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.idUsuarioColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property valorRiesgoInherente() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.valorRiesgoInherenteColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorRiesgoInherente' de la tabla 'TblEstudioAmenaza' es DBN" & _
                            "ull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.valorRiesgoInherenteColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property significadoRiesgoInherente() As String
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.significadoRiesgoInherenteColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'significadoRiesgoInherente' de la tabla 'TblEstudioAmenaza' e" & _
                            "s DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblEstudioAmenaza.significadoRiesgoInherenteColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idMonitoreo() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.idMonitoreoColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idMonitoreo' de la tabla 'TblEstudioAmenaza' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.idMonitoreoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idEstudioEscenario() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblEstudioAmenaza.idEstudioEscenarioColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioEscenario' de la tabla 'TblEstudioAmenaza' es DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblEstudioAmenaza.idEstudioEscenarioColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidEstudioAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.idEstudioAmenazaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidEstudioAmenazaNull()
            Me(Me.tableTblEstudioAmenaza.idEstudioAmenazaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidEstudioNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.idEstudioColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidEstudioNull()
            Me(Me.tableTblEstudioAmenaza.idEstudioColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.idAmenazaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidAmenazaNull()
            Me(Me.tableTblEstudioAmenaza.idAmenazaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdescripcionAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.descripcionAmenazaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdescripcionAmenazaNull()
            Me(Me.tableTblEstudioAmenaza.descripcionAmenazaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsterminadoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.terminadoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetterminadoNull()
            Me(Me.tableTblEstudioAmenaza.terminadoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsconsecuenciaOrganizacionNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.consecuenciaOrganizacionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetconsecuenciaOrganizacionNull()
            Me(Me.tableTblEstudioAmenaza.consecuenciaOrganizacionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidFrecuenciaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.idFrecuenciaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidFrecuenciaNull()
            Me(Me.tableTblEstudioAmenaza.idFrecuenciaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidRangoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.idRangoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidRangoNull()
            Me(Me.tableTblEstudioAmenaza.idRangoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidTipoRiesgoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.idTipoRiesgoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidTipoRiesgoNull()
            Me(Me.tableTblEstudioAmenaza.idTipoRiesgoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidEmpresaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.idEmpresaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidEmpresaNull()
            Me(Me.tableTblEstudioAmenaza.idEmpresaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidProbabilidadNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.idProbabilidadColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidProbabilidadNull()
            Me(Me.tableTblEstudioAmenaza.idProbabilidadColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidImpactoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.idImpactoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidImpactoNull()
            Me(Me.tableTblEstudioAmenaza.idImpactoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdescripcionProbabilidadNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.descripcionProbabilidadColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdescripcionProbabilidadNull()
            Me(Me.tableTblEstudioAmenaza.descripcionProbabilidadColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdescripcionImpactoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.descripcionImpactoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdescripcionImpactoNull()
            Me(Me.tableTblEstudioAmenaza.descripcionImpactoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidRiesgoInherenteNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.idRiesgoInherenteColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidRiesgoInherenteNull()
            Me(Me.tableTblEstudioAmenaza.idRiesgoInherenteColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdescripcionRiesgoInherenteNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.descripcionRiesgoInherenteColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdescripcionRiesgoInherenteNull()
            Me(Me.tableTblEstudioAmenaza.descripcionRiesgoInherenteColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsvalorImpactoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.valorImpactoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetvalorImpactoNull()
            Me(Me.tableTblEstudioAmenaza.valorImpactoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsvalorProbabilidadNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.valorProbabilidadColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetvalorProbabilidadNull()
            Me(Me.tableTblEstudioAmenaza.valorProbabilidadColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscolorNivelNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.colorNivelColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcolorNivelNull()
            Me(Me.tableTblEstudioAmenaza.colorNivelColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidAlternativaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.idAlternativaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidAlternativaNull()
            Me(Me.tableTblEstudioAmenaza.idAlternativaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsseleccionNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.seleccionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetseleccionNull()
            Me(Me.tableTblEstudioAmenaza.seleccionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isestado_descripcionAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.estado_descripcionAmenazaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setestado_descripcionAmenazaNull()
            Me(Me.tableTblEstudioAmenaza.estado_descripcionAmenazaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdetalleAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.detalleAmenazaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdetalleAmenazaNull()
            Me(Me.tableTblEstudioAmenaza.detalleAmenazaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IseficienciaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.eficienciaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SeteficienciaNull()
            Me(Me.tableTblEstudioAmenaza.eficienciaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsproteccionExistenteNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.proteccionExistenteColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetproteccionExistenteNull()
            Me(Me.tableTblEstudioAmenaza.proteccionExistenteColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidProteccionEmpresaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.idProteccionEmpresaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidProteccionEmpresaNull()
            Me(Me.tableTblEstudioAmenaza.idProteccionEmpresaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsriesgoResidualNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.riesgoResidualColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetriesgoResidualNull()
            Me(Me.tableTblEstudioAmenaza.riesgoResidualColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscolorNivelRRNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.colorNivelRRColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcolorNivelRRNull()
            Me(Me.tableTblEstudioAmenaza.colorNivelRRColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsriesgoInherenteNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.riesgoInherenteColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetriesgoInherenteNull()
            Me(Me.tableTblEstudioAmenaza.riesgoInherenteColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsnombreEmpresaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.nombreEmpresaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetnombreEmpresaNull()
            Me(Me.tableTblEstudioAmenaza.nombreEmpresaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsnombreMetodoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.nombreMetodoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetnombreMetodoNull()
            Me(Me.tableTblEstudioAmenaza.nombreMetodoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdescripcionEscenarioNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.descripcionEscenarioColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdescripcionEscenarioNull()
            Me(Me.tableTblEstudioAmenaza.descripcionEscenarioColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsnombreAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.nombreAreaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetnombreAreaNull()
            Me(Me.tableTblEstudioAmenaza.nombreAreaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.idAreaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidAreaNull()
            Me(Me.tableTblEstudioAmenaza.idAreaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdescripcionCategoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.descripcionCategoriaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdescripcionCategoriaNull()
            Me(Me.tableTblEstudioAmenaza.descripcionCategoriaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidManejabilidadNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.idManejabilidadColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidManejabilidadNull()
            Me(Me.tableTblEstudioAmenaza.idManejabilidadColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidPlanMejoramientoGeneralNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.idPlanMejoramientoGeneralColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidPlanMejoramientoGeneralNull()
            Me(Me.tableTblEstudioAmenaza.idPlanMejoramientoGeneralColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidPlanMejoramientoAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.idPlanMejoramientoAmenazaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidPlanMejoramientoAmenazaNull()
            Me(Me.tableTblEstudioAmenaza.idPlanMejoramientoAmenazaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidEscenarioNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.idEscenarioColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidEscenarioNull()
            Me(Me.tableTblEstudioAmenaza.idEscenarioColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsvalorProteccionNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.valorProteccionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetvalorProteccionNull()
            Me(Me.tableTblEstudioAmenaza.valorProteccionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidFrecuenciaDDControlesNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.idFrecuenciaDDControlesColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidFrecuenciaDDControlesNull()
            Me(Me.tableTblEstudioAmenaza.idFrecuenciaDDControlesColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidRangoDDControlesNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.idRangoDDControlesColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidRangoDDControlesNull()
            Me(Me.tableTblEstudioAmenaza.idRangoDDControlesColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidRiesgoDDControlesNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.idRiesgoDDControlesColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidRiesgoDDControlesNull()
            Me(Me.tableTblEstudioAmenaza.idRiesgoDDControlesColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsriesgoDDControlesNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.riesgoDDControlesColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetriesgoDDControlesNull()
            Me(Me.tableTblEstudioAmenaza.riesgoDDControlesColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsfrecuenciaACNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.frecuenciaACColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetfrecuenciaACNull()
            Me(Me.tableTblEstudioAmenaza.frecuenciaACColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsfrecuenciaDCNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.frecuenciaDCColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetfrecuenciaDCNull()
            Me(Me.tableTblEstudioAmenaza.frecuenciaDCColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsrangoPerdidaACNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.rangoPerdidaACColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetrangoPerdidaACNull()
            Me(Me.tableTblEstudioAmenaza.rangoPerdidaACColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsrangoPerdidaDCNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.rangoPerdidaDCColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetrangoPerdidaDCNull()
            Me(Me.tableTblEstudioAmenaza.rangoPerdidaDCColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsvalorProbabilidadDCNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.valorProbabilidadDCColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetvalorProbabilidadDCNull()
            Me(Me.tableTblEstudioAmenaza.valorProbabilidadDCColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsprobabilidadDCNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.probabilidadDCColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetprobabilidadDCNull()
            Me(Me.tableTblEstudioAmenaza.probabilidadDCColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsvalorImpactoDCNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.valorImpactoDCColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetvalorImpactoDCNull()
            Me(Me.tableTblEstudioAmenaza.valorImpactoDCColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsimpactoDCNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.impactoDCColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetimpactoDCNull()
            Me(Me.tableTblEstudioAmenaza.impactoDCColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsriesgoDespuesControlesNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.riesgoDespuesControlesColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetriesgoDespuesControlesNull()
            Me(Me.tableTblEstudioAmenaza.riesgoDespuesControlesColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdescripcionRiesgoDespuesControlesNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.descripcionRiesgoDespuesControlesColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdescripcionRiesgoDespuesControlesNull()
            Me(Me.tableTblEstudioAmenaza.descripcionRiesgoDespuesControlesColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsvalorTotalActivoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.valorTotalActivoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetvalorTotalActivoNull()
            Me(Me.tableTblEstudioAmenaza.valorTotalActivoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsfactorExposicionAntesControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.factorExposicionAntesControlColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetfactorExposicionAntesControlNull()
            Me(Me.tableTblEstudioAmenaza.factorExposicionAntesControlColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsfactorExposicionDespuesControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.factorExposicionDespuesControlColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetfactorExposicionDespuesControlNull()
            Me(Me.tableTblEstudioAmenaza.factorExposicionDespuesControlColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsperdidaSimpleAdCtrlNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.perdidaSimpleAdCtrlColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetperdidaSimpleAdCtrlNull()
            Me(Me.tableTblEstudioAmenaza.perdidaSimpleAdCtrlColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsperdidaSimpleDdCtrlNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.perdidaSimpleDdCtrlColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetperdidaSimpleDdCtrlNull()
            Me(Me.tableTblEstudioAmenaza.perdidaSimpleDdCtrlColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsperdidaAnualAdCtrlNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.perdidaAnualAdCtrlColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetperdidaAnualAdCtrlNull()
            Me(Me.tableTblEstudioAmenaza.perdidaAnualAdCtrlColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsperdidaAnualDdCtrlNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.perdidaAnualDdCtrlColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetperdidaAnualDdCtrlNull()
            Me(Me.tableTblEstudioAmenaza.perdidaAnualDdCtrlColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscostoTotalControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.costoTotalControlColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcostoTotalControlNull()
            Me(Me.tableTblEstudioAmenaza.costoTotalControlColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsbeneficioSeguridadNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.beneficioSeguridadColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetbeneficioSeguridadNull()
            Me(Me.tableTblEstudioAmenaza.beneficioSeguridadColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsreduccionAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.reduccionAmenazaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetreduccionAmenazaNull()
            Me(Me.tableTblEstudioAmenaza.reduccionAmenazaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsnumeroVecesACNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.numeroVecesACColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetnumeroVecesACNull()
            Me(Me.tableTblEstudioAmenaza.numeroVecesACColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsnumeroVecesDCNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.numeroVecesDCColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetnumeroVecesDCNull()
            Me(Me.tableTblEstudioAmenaza.numeroVecesDCColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsvalorProteccionDCNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.valorProteccionDCColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetvalorProteccionDCNull()
            Me(Me.tableTblEstudioAmenaza.valorProteccionDCColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsporcentajePENull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.porcentajePEColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetporcentajePENull()
            Me(Me.tableTblEstudioAmenaza.porcentajePEColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsporcentajeRRNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.porcentajeRRColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetporcentajeRRNull()
            Me(Me.tableTblEstudioAmenaza.porcentajeRRColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IspromedioGeneralEnMonitoreoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.promedioGeneralEnMonitoreoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetpromedioGeneralEnMonitoreoNull()
            Me(Me.tableTblEstudioAmenaza.promedioGeneralEnMonitoreoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidProteccionEmpresaMonitoreoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.idProteccionEmpresaMonitoreoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidProteccionEmpresaMonitoreoNull()
            Me(Me.tableTblEstudioAmenaza.idProteccionEmpresaMonitoreoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidPorcentajeMonitoreoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.idPorcentajeMonitoreoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidPorcentajeMonitoreoNull()
            Me(Me.tableTblEstudioAmenaza.idPorcentajeMonitoreoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdescripcionPENull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.descripcionPEColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdescripcionPENull()
            Me(Me.tableTblEstudioAmenaza.descripcionPEColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdescripcionRRNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.descripcionRRColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdescripcionRRNull()
            Me(Me.tableTblEstudioAmenaza.descripcionRRColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsvalorInicialACNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.valorInicialACColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetvalorInicialACNull()
            Me(Me.tableTblEstudioAmenaza.valorInicialACColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsvalorFinalACNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.valorFinalACColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetvalorFinalACNull()
            Me(Me.tableTblEstudioAmenaza.valorFinalACColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsvalorInicialDCNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.valorInicialDCColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetvalorInicialDCNull()
            Me(Me.tableTblEstudioAmenaza.valorInicialDCColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsvalorFinalDCNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.valorFinalDCColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetvalorFinalDCNull()
            Me(Me.tableTblEstudioAmenaza.valorFinalDCColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidImpactoEmpresaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.idImpactoEmpresaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidImpactoEmpresaNull()
            Me(Me.tableTblEstudioAmenaza.idImpactoEmpresaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsEstadoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.EstadoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetEstadoNull()
            Me(Me.tableTblEstudioAmenaza.EstadoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidEstudioAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.idEstudioAreaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidEstudioAreaNull()
            Me(Me.tableTblEstudioAmenaza.idEstudioAreaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IstieneControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.tieneControlColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SettieneControlNull()
            Me(Me.tableTblEstudioAmenaza.tieneControlColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidNivelNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.idNivelColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidNivelNull()
            Me(Me.tableTblEstudioAmenaza.idNivelColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidUsuarioNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.idUsuarioColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidUsuarioNull()
            Me(Me.tableTblEstudioAmenaza.idUsuarioColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsvalorRiesgoInherenteNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.valorRiesgoInherenteColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetvalorRiesgoInherenteNull()
            Me(Me.tableTblEstudioAmenaza.valorRiesgoInherenteColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IssignificadoRiesgoInherenteNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.significadoRiesgoInherenteColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetsignificadoRiesgoInherenteNull()
            Me(Me.tableTblEstudioAmenaza.significadoRiesgoInherenteColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidMonitoreoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.idMonitoreoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidMonitoreoNull()
            Me(Me.tableTblEstudioAmenaza.idMonitoreoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidEstudioEscenarioNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenaza.idEstudioEscenarioColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidEstudioEscenarioNull()
            Me(Me.tableTblEstudioAmenaza.idEstudioEscenarioColumn) = Global.System.Convert.DBNull
        End Sub

    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class TblEstudioAmenazaRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As TblEstudioAmenazaRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As TblEstudioAmenazaRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As TblEstudioAmenazaRow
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
