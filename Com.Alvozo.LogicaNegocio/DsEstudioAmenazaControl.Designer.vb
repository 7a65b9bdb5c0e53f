Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsEstudioAmenazaControl"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DsEstudioAmenazaControl
    Inherits Global.System.Data.DataSet
    
    Private tableTblEstudioAmenazaControl As TblEstudioAmenazaControlDataTable
    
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("TblEstudioAmenazaControl")) Is Nothing) Then
                MyBase.Tables.Add(New TblEstudioAmenazaControlDataTable(ds.Tables("TblEstudioAmenazaControl")))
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
    Public ReadOnly Property TblEstudioAmenazaControl() As TblEstudioAmenazaControlDataTable
        Get
            Return Me.tableTblEstudioAmenazaControl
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
        Dim cln As DsEstudioAmenazaControl = CType(MyBase.Clone,DsEstudioAmenazaControl)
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXml(reader)
            If (Not (ds.Tables("TblEstudioAmenazaControl")) Is Nothing) Then
                MyBase.Tables.Add(New TblEstudioAmenazaControlDataTable(ds.Tables("TblEstudioAmenazaControl")))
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
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
        Me.tableTblEstudioAmenazaControl = CType(MyBase.Tables("TblEstudioAmenazaControl"),TblEstudioAmenazaControlDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblEstudioAmenazaControl) Is Nothing) Then
                Me.tableTblEstudioAmenazaControl.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsEstudioAmenazaControl"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsEstudioAmenazaControl.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblEstudioAmenazaControl = New TblEstudioAmenazaControlDataTable
        MyBase.Tables.Add(Me.tableTblEstudioAmenazaControl)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblEstudioAmenazaControl() As Boolean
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
        Dim ds As DsEstudioAmenazaControl = New DsEstudioAmenazaControl
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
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
    
    Public Delegate Sub TblEstudioAmenazaControlRowChangeEventHandler(ByVal sender As Object, ByVal e As TblEstudioAmenazaControlRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class TblEstudioAmenazaControlDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnidEstudioAmenazaControl As Global.System.Data.DataColumn
        
        Private columnidEstudioAmenaza As Global.System.Data.DataColumn
        
        Private columnidAmenazaControl As Global.System.Data.DataColumn
        
        Private columndescripcionControl As Global.System.Data.DataColumn
        
        Private columnclaseControl As Global.System.Data.DataColumn
        
        Private columntipoControl As Global.System.Data.DataColumn
        
        Private columnidControl As Global.System.Data.DataColumn
        
        Private columnidTipo As Global.System.Data.DataColumn
        
        Private columnvalorClase As Global.System.Data.DataColumn
        
        Private columnseleccion As Global.System.Data.DataColumn
        
        Private columnidFrecuenciaAplicacion As Global.System.Data.DataColumn
        
        Private columnseleccionado As Global.System.Data.DataColumn
        
        Private columnidCosto As Global.System.Data.DataColumn
        
        Private columnidBeneficio As Global.System.Data.DataColumn
        
        Private columndetalleControl As Global.System.Data.DataColumn
        
        Private columntieneControl As Global.System.Data.DataColumn
        
        Private columncostoAdquisicion As Global.System.Data.DataColumn
        
        Private columncostoOperacional As Global.System.Data.DataColumn
        
        Private columncostoInstalacion As Global.System.Data.DataColumn
        
        Private columncostoMantenimiento As Global.System.Data.DataColumn
        
        Private columncostoTotControl As Global.System.Data.DataColumn
        
        Private columnfactorRedControl As Global.System.Data.DataColumn
        
        Private columnaporteControl As Global.System.Data.DataColumn
        
        Private columnfrecuenciaAplicacion As Global.System.Data.DataColumn
        
        Private columnreduccionAmenaza As Global.System.Data.DataColumn
        
        Private columnvalorEfectividad As Global.System.Data.DataColumn
        
        Private columnsumaEfectividadControles As Global.System.Data.DataColumn
        
        Private columnTotalAmenazasAsociadas As Global.System.Data.DataColumn
        
        Private columnfactorCostoCosteado As Global.System.Data.DataColumn
        
        Private columndescripcionEfectividad As Global.System.Data.DataColumn
        
        Private columnfactorCosto As Global.System.Data.DataColumn
        
        Private columnidFactorCostoControl As Global.System.Data.DataColumn
        
        Private columnidAmenaza As Global.System.Data.DataColumn
        
        Private columndescripcionAmenaza As Global.System.Data.DataColumn
        
        Private columnidRiesgoInherente As Global.System.Data.DataColumn
        
        Private columndescripcionRiesgoInherente As Global.System.Data.DataColumn
        
        Private columnidRiesgoDDControles As Global.System.Data.DataColumn
        
        Private columnriesgoDDControles As Global.System.Data.DataColumn
        
        Private columnidUsuario As Global.System.Data.DataColumn
        
        Private columnestado As Global.System.Data.DataColumn
        
        Private columncostoTotalControl As Global.System.Data.DataColumn
        
        Private columnvalorTotalActivo As Global.System.Data.DataColumn
        
        Private columnvalorTotalActivoConPeso As Global.System.Data.DataColumn
        
        Private columnidEstudioEscenario As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblEstudioAmenazaControl"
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
        Public ReadOnly Property idEstudioAmenazaControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioAmenazaControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioAmenaza
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idAmenazaControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidAmenazaControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property claseControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnclaseControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tipoControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntipoControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidControl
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
        Public ReadOnly Property seleccionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseleccion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idFrecuenciaAplicacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidFrecuenciaAplicacion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property seleccionadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseleccionado
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idCostoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidCosto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idBeneficioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidBeneficio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property detalleControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndetalleControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tieneControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntieneControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property costoAdquisicionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncostoAdquisicion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property costoOperacionalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncostoOperacional
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property costoInstalacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncostoInstalacion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property costoMantenimientoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncostoMantenimiento
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property costoTotControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncostoTotControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property factorRedControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfactorRedControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property aporteControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnaporteControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property frecuenciaAplicacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfrecuenciaAplicacion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property reduccionAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreduccionAmenaza
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valorEfectividadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorEfectividad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sumaEfectividadControlesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsumaEfectividadControles
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalAmenazasAsociadasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalAmenazasAsociadas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property factorCostoCosteadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfactorCostoCosteado
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionEfectividadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionEfectividad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property factorCostoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfactorCosto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idFactorCostoControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidFactorCostoControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidAmenaza
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionAmenaza
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idRiesgoInherenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidRiesgoInherente
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionRiesgoInherenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionRiesgoInherente
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idRiesgoDDControlesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidRiesgoDDControles
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property riesgoDDControlesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnriesgoDDControles
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idUsuarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidUsuario
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property estadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnestado
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property costoTotalControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncostoTotalControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valorTotalActivoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorTotalActivo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valorTotalActivoConPesoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorTotalActivoConPeso
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioEscenarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioEscenario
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblEstudioAmenazaControlRow
            Get
                Return CType(Me.Rows(index),TblEstudioAmenazaControlRow)
            End Get
        End Property
        
        Public Event TblEstudioAmenazaControlRowChanging As TblEstudioAmenazaControlRowChangeEventHandler
        
        Public Event TblEstudioAmenazaControlRowChanged As TblEstudioAmenazaControlRowChangeEventHandler
        
        Public Event TblEstudioAmenazaControlRowDeleting As TblEstudioAmenazaControlRowChangeEventHandler
        
        Public Event TblEstudioAmenazaControlRowDeleted As TblEstudioAmenazaControlRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblEstudioAmenazaControlRow(ByVal row As TblEstudioAmenazaControlRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblEstudioAmenazaControlRow(ByVal idEstudioAmenazaControl As Integer, ByVal idEstudioAmenaza As Integer, ByVal idAmenazaControl As Integer, ByVal descripcionControl As String, ByVal claseControl As String, ByVal tipoControl As String, ByVal idControl As Integer, ByVal idTipo As Integer, ByVal valorClase As Decimal, ByVal seleccion As Boolean, ByVal idFrecuenciaAplicacion As Integer, ByVal seleccionado As Boolean, ByVal idCosto As Integer, ByVal idBeneficio As Integer, ByVal detalleControl As String, ByVal tieneControl As Boolean, ByVal costoAdquisicion As Decimal, ByVal costoOperacional As Decimal, ByVal costoInstalacion As Decimal, ByVal costoMantenimiento As Decimal, ByVal costoTotControl As Decimal, ByVal factorRedControl As Decimal, ByVal aporteControl As Decimal, ByVal frecuenciaAplicacion As String, ByVal reduccionAmenaza As Integer, ByVal valorEfectividad As Decimal, ByVal sumaEfectividadControles As Decimal, ByVal TotalAmenazasAsociadas As Integer, ByVal factorCostoCosteado As Decimal, ByVal descripcionEfectividad As String, ByVal factorCosto As String, ByVal idFactorCostoControl As Integer, ByVal idAmenaza As Integer, ByVal descripcionAmenaza As String, ByVal idRiesgoInherente As Integer, ByVal descripcionRiesgoInherente As String, ByVal idRiesgoDDControles As Integer, ByVal riesgoDDControles As String, ByVal idUsuario As Integer, ByVal estado As Boolean, ByVal costoTotalControl As Decimal, ByVal valorTotalActivo As Decimal, ByVal valorTotalActivoConPeso As String, ByVal idEstudioEscenario As Integer) As TblEstudioAmenazaControlRow
            Dim rowTblEstudioAmenazaControlRow As TblEstudioAmenazaControlRow = CType(Me.NewRow,TblEstudioAmenazaControlRow)
            Dim columnValuesArray() As Object = New Object() {idEstudioAmenazaControl, idEstudioAmenaza, idAmenazaControl, descripcionControl, claseControl, tipoControl, idControl, idTipo, valorClase, seleccion, idFrecuenciaAplicacion, seleccionado, idCosto, idBeneficio, detalleControl, tieneControl, costoAdquisicion, costoOperacional, costoInstalacion, costoMantenimiento, costoTotControl, factorRedControl, aporteControl, frecuenciaAplicacion, reduccionAmenaza, valorEfectividad, sumaEfectividadControles, TotalAmenazasAsociadas, factorCostoCosteado, descripcionEfectividad, factorCosto, idFactorCostoControl, idAmenaza, descripcionAmenaza, idRiesgoInherente, descripcionRiesgoInherente, idRiesgoDDControles, riesgoDDControles, idUsuario, estado, costoTotalControl, valorTotalActivo, valorTotalActivoConPeso, idEstudioEscenario}
            rowTblEstudioAmenazaControlRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblEstudioAmenazaControlRow)
            Return rowTblEstudioAmenazaControlRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblEstudioAmenazaControlDataTable = CType(MyBase.Clone,TblEstudioAmenazaControlDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblEstudioAmenazaControlDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnidEstudioAmenazaControl = MyBase.Columns("idEstudioAmenazaControl")
            Me.columnidEstudioAmenaza = MyBase.Columns("idEstudioAmenaza")
            Me.columnidAmenazaControl = MyBase.Columns("idAmenazaControl")
            Me.columndescripcionControl = MyBase.Columns("descripcionControl")
            Me.columnclaseControl = MyBase.Columns("claseControl")
            Me.columntipoControl = MyBase.Columns("tipoControl")
            Me.columnidControl = MyBase.Columns("idControl")
            Me.columnidTipo = MyBase.Columns("idTipo")
            Me.columnvalorClase = MyBase.Columns("valorClase")
            Me.columnseleccion = MyBase.Columns("seleccion")
            Me.columnidFrecuenciaAplicacion = MyBase.Columns("idFrecuenciaAplicacion")
            Me.columnseleccionado = MyBase.Columns("seleccionado")
            Me.columnidCosto = MyBase.Columns("idCosto")
            Me.columnidBeneficio = MyBase.Columns("idBeneficio")
            Me.columndetalleControl = MyBase.Columns("detalleControl")
            Me.columntieneControl = MyBase.Columns("tieneControl")
            Me.columncostoAdquisicion = MyBase.Columns("costoAdquisicion")
            Me.columncostoOperacional = MyBase.Columns("costoOperacional")
            Me.columncostoInstalacion = MyBase.Columns("costoInstalacion")
            Me.columncostoMantenimiento = MyBase.Columns("costoMantenimiento")
            Me.columncostoTotControl = MyBase.Columns("costoTotControl")
            Me.columnfactorRedControl = MyBase.Columns("factorRedControl")
            Me.columnaporteControl = MyBase.Columns("aporteControl")
            Me.columnfrecuenciaAplicacion = MyBase.Columns("frecuenciaAplicacion")
            Me.columnreduccionAmenaza = MyBase.Columns("reduccionAmenaza")
            Me.columnvalorEfectividad = MyBase.Columns("valorEfectividad")
            Me.columnsumaEfectividadControles = MyBase.Columns("sumaEfectividadControles")
            Me.columnTotalAmenazasAsociadas = MyBase.Columns("TotalAmenazasAsociadas")
            Me.columnfactorCostoCosteado = MyBase.Columns("factorCostoCosteado")
            Me.columndescripcionEfectividad = MyBase.Columns("descripcionEfectividad")
            Me.columnfactorCosto = MyBase.Columns("factorCosto")
            Me.columnidFactorCostoControl = MyBase.Columns("idFactorCostoControl")
            Me.columnidAmenaza = MyBase.Columns("idAmenaza")
            Me.columndescripcionAmenaza = MyBase.Columns("descripcionAmenaza")
            Me.columnidRiesgoInherente = MyBase.Columns("idRiesgoInherente")
            Me.columndescripcionRiesgoInherente = MyBase.Columns("descripcionRiesgoInherente")
            Me.columnidRiesgoDDControles = MyBase.Columns("idRiesgoDDControles")
            Me.columnriesgoDDControles = MyBase.Columns("riesgoDDControles")
            Me.columnidUsuario = MyBase.Columns("idUsuario")
            Me.columnestado = MyBase.Columns("estado")
            Me.columncostoTotalControl = MyBase.Columns("costoTotalControl")
            Me.columnvalorTotalActivo = MyBase.Columns("valorTotalActivo")
            Me.columnvalorTotalActivoConPeso = MyBase.Columns("valorTotalActivoConPeso")
            Me.columnidEstudioEscenario = MyBase.Columns("idEstudioEscenario")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnidEstudioAmenazaControl = New Global.System.Data.DataColumn("idEstudioAmenazaControl", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioAmenazaControl)
            Me.columnidEstudioAmenaza = New Global.System.Data.DataColumn("idEstudioAmenaza", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioAmenaza)
            Me.columnidAmenazaControl = New Global.System.Data.DataColumn("idAmenazaControl", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidAmenazaControl)
            Me.columndescripcionControl = New Global.System.Data.DataColumn("descripcionControl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionControl)
            Me.columnclaseControl = New Global.System.Data.DataColumn("claseControl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnclaseControl)
            Me.columntipoControl = New Global.System.Data.DataColumn("tipoControl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntipoControl)
            Me.columnidControl = New Global.System.Data.DataColumn("idControl", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidControl)
            Me.columnidTipo = New Global.System.Data.DataColumn("idTipo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidTipo)
            Me.columnvalorClase = New Global.System.Data.DataColumn("valorClase", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorClase)
            Me.columnseleccion = New Global.System.Data.DataColumn("seleccion", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseleccion)
            Me.columnidFrecuenciaAplicacion = New Global.System.Data.DataColumn("idFrecuenciaAplicacion", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidFrecuenciaAplicacion)
            Me.columnseleccionado = New Global.System.Data.DataColumn("seleccionado", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseleccionado)
            Me.columnidCosto = New Global.System.Data.DataColumn("idCosto", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCosto)
            Me.columnidBeneficio = New Global.System.Data.DataColumn("idBeneficio", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidBeneficio)
            Me.columndetalleControl = New Global.System.Data.DataColumn("detalleControl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndetalleControl)
            Me.columntieneControl = New Global.System.Data.DataColumn("tieneControl", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntieneControl)
            Me.columncostoAdquisicion = New Global.System.Data.DataColumn("costoAdquisicion", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncostoAdquisicion)
            Me.columncostoOperacional = New Global.System.Data.DataColumn("costoOperacional", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncostoOperacional)
            Me.columncostoInstalacion = New Global.System.Data.DataColumn("costoInstalacion", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncostoInstalacion)
            Me.columncostoMantenimiento = New Global.System.Data.DataColumn("costoMantenimiento", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncostoMantenimiento)
            Me.columncostoTotControl = New Global.System.Data.DataColumn("costoTotControl", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncostoTotControl)
            Me.columnfactorRedControl = New Global.System.Data.DataColumn("factorRedControl", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfactorRedControl)
            Me.columnaporteControl = New Global.System.Data.DataColumn("aporteControl", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnaporteControl)
            Me.columnfrecuenciaAplicacion = New Global.System.Data.DataColumn("frecuenciaAplicacion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfrecuenciaAplicacion)
            Me.columnreduccionAmenaza = New Global.System.Data.DataColumn("reduccionAmenaza", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreduccionAmenaza)
            Me.columnvalorEfectividad = New Global.System.Data.DataColumn("valorEfectividad", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorEfectividad)
            Me.columnsumaEfectividadControles = New Global.System.Data.DataColumn("sumaEfectividadControles", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsumaEfectividadControles)
            Me.columnTotalAmenazasAsociadas = New Global.System.Data.DataColumn("TotalAmenazasAsociadas", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalAmenazasAsociadas)
            Me.columnfactorCostoCosteado = New Global.System.Data.DataColumn("factorCostoCosteado", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfactorCostoCosteado)
            Me.columndescripcionEfectividad = New Global.System.Data.DataColumn("descripcionEfectividad", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionEfectividad)
            Me.columnfactorCosto = New Global.System.Data.DataColumn("factorCosto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfactorCosto)
            Me.columnidFactorCostoControl = New Global.System.Data.DataColumn("idFactorCostoControl", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidFactorCostoControl)
            Me.columnidAmenaza = New Global.System.Data.DataColumn("idAmenaza", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidAmenaza)
            Me.columndescripcionAmenaza = New Global.System.Data.DataColumn("descripcionAmenaza", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionAmenaza)
            Me.columnidRiesgoInherente = New Global.System.Data.DataColumn("idRiesgoInherente", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidRiesgoInherente)
            Me.columndescripcionRiesgoInherente = New Global.System.Data.DataColumn("descripcionRiesgoInherente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionRiesgoInherente)
            Me.columnidRiesgoDDControles = New Global.System.Data.DataColumn("idRiesgoDDControles", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidRiesgoDDControles)
            Me.columnriesgoDDControles = New Global.System.Data.DataColumn("riesgoDDControles", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnriesgoDDControles)
            Me.columnidUsuario = New Global.System.Data.DataColumn("idUsuario", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidUsuario)
            Me.columnestado = New Global.System.Data.DataColumn("estado", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnestado)
            Me.columncostoTotalControl = New Global.System.Data.DataColumn("costoTotalControl", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncostoTotalControl)
            Me.columnvalorTotalActivo = New Global.System.Data.DataColumn("valorTotalActivo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorTotalActivo)
            Me.columnvalorTotalActivoConPeso = New Global.System.Data.DataColumn("valorTotalActivoConPeso", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorTotalActivoConPeso)
            Me.columnidEstudioEscenario = New Global.System.Data.DataColumn("idEstudioEscenario", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioEscenario)
            Me.columnclaseControl.DefaultValue = CType("",String)
            Me.columntipoControl.DefaultValue = CType("",String)
            Me.columnseleccion.DefaultValue = CType(false,Boolean)
            Me.columntieneControl.DefaultValue = CType(false,Boolean)
            Me.columnfactorCosto.DefaultValue = CType("",String)
            Me.columnvalorTotalActivoConPeso.DefaultValue = CType("",String)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblEstudioAmenazaControlRow() As TblEstudioAmenazaControlRow
            Return CType(Me.NewRow,TblEstudioAmenazaControlRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblEstudioAmenazaControlRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblEstudioAmenazaControlRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblEstudioAmenazaControlRowChangedEvent) Is Nothing) Then
                RaiseEvent TblEstudioAmenazaControlRowChanged(Me, New TblEstudioAmenazaControlRowChangeEvent(CType(e.Row,TblEstudioAmenazaControlRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblEstudioAmenazaControlRowChangingEvent) Is Nothing) Then
                RaiseEvent TblEstudioAmenazaControlRowChanging(Me, New TblEstudioAmenazaControlRowChangeEvent(CType(e.Row,TblEstudioAmenazaControlRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblEstudioAmenazaControlRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblEstudioAmenazaControlRowDeleted(Me, New TblEstudioAmenazaControlRowChangeEvent(CType(e.Row,TblEstudioAmenazaControlRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblEstudioAmenazaControlRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblEstudioAmenazaControlRowDeleting(Me, New TblEstudioAmenazaControlRowChangeEvent(CType(e.Row,TblEstudioAmenazaControlRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblEstudioAmenazaControlRow(ByVal row As TblEstudioAmenazaControlRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DsEstudioAmenazaControl = New DsEstudioAmenazaControl
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TblEstudioAmenazaControlDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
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
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TblEstudioAmenazaControlRow
        Inherits Global.System.Data.DataRow
        
        Private tableTblEstudioAmenazaControl As TblEstudioAmenazaControlDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblEstudioAmenazaControl = CType(Me.Table,TblEstudioAmenazaControlDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioAmenazaControl() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.idEstudioAmenazaControlColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioAmenazaControl' de la tabla 'TblEstudioAmenazaCo"& _ 
                            "ntrol' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.idEstudioAmenazaControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioAmenaza() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.idEstudioAmenazaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioAmenaza' de la tabla 'TblEstudioAmenazaControl' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.idEstudioAmenazaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idAmenazaControl() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.idAmenazaControlColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idAmenazaControl' de la tabla 'TblEstudioAmenazaControl' es"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.idAmenazaControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionControl() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.descripcionControlColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionControl' de la tabla 'TblEstudioAmenazaControl' "& _ 
                            "es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.descripcionControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property claseControl() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.claseControlColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'claseControl' de la tabla 'TblEstudioAmenazaControl' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.claseControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tipoControl() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.tipoControlColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'tipoControl' de la tabla 'TblEstudioAmenazaControl' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.tipoControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idControl() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.idControlColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idControl' de la tabla 'TblEstudioAmenazaControl' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.idControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idTipo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.idTipoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idTipo' de la tabla 'TblEstudioAmenazaControl' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.idTipoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valorClase() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.valorClaseColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorClase' de la tabla 'TblEstudioAmenazaControl' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.valorClaseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seleccion() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.seleccionColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'seleccion' de la tabla 'TblEstudioAmenazaControl' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.seleccionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idFrecuenciaAplicacion() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.idFrecuenciaAplicacionColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idFrecuenciaAplicacion' de la tabla 'TblEstudioAmenazaContr"& _ 
                            "ol' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.idFrecuenciaAplicacionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seleccionado() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.seleccionadoColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'seleccionado' de la tabla 'TblEstudioAmenazaControl' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.seleccionadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCosto() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.idCostoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idCosto' de la tabla 'TblEstudioAmenazaControl' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.idCostoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idBeneficio() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.idBeneficioColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idBeneficio' de la tabla 'TblEstudioAmenazaControl' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.idBeneficioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property detalleControl() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.detalleControlColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'detalleControl' de la tabla 'TblEstudioAmenazaControl' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.detalleControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tieneControl() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.tieneControlColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'tieneControl' de la tabla 'TblEstudioAmenazaControl' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.tieneControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property costoAdquisicion() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.costoAdquisicionColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'costoAdquisicion' de la tabla 'TblEstudioAmenazaControl' es"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.costoAdquisicionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property costoOperacional() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.costoOperacionalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'costoOperacional' de la tabla 'TblEstudioAmenazaControl' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.costoOperacionalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property costoInstalacion() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.costoInstalacionColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'costoInstalacion' de la tabla 'TblEstudioAmenazaControl' es"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.costoInstalacionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property costoMantenimiento() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.costoMantenimientoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'costoMantenimiento' de la tabla 'TblEstudioAmenazaControl'"& _ 
                            " es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.costoMantenimientoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property costoTotControl() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.costoTotControlColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'costoTotControl' de la tabla 'TblEstudioAmenazaControl' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.costoTotControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property factorRedControl() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.factorRedControlColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'factorRedControl' de la tabla 'TblEstudioAmenazaControl' es"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.factorRedControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property aporteControl() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.aporteControlColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'aporteControl' de la tabla 'TblEstudioAmenazaControl' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.aporteControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frecuenciaAplicacion() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.frecuenciaAplicacionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'frecuenciaAplicacion' de la tabla 'TblEstudioAmenazaControl"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.frecuenciaAplicacionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property reduccionAmenaza() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.reduccionAmenazaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'reduccionAmenaza' de la tabla 'TblEstudioAmenazaControl' es"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.reduccionAmenazaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valorEfectividad() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.valorEfectividadColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorEfectividad' de la tabla 'TblEstudioAmenazaControl' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.valorEfectividadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sumaEfectividadControles() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.sumaEfectividadControlesColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'sumaEfectividadControles' de la tabla 'TblEstudioAmenazaCont"& _ 
                            "rol' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.sumaEfectividadControlesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalAmenazasAsociadas() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.TotalAmenazasAsociadasColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TotalAmenazasAsociadas' de la tabla 'TblEstudioAmenazaContro"& _ 
                            "l' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.TotalAmenazasAsociadasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property factorCostoCosteado() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.factorCostoCosteadoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'factorCostoCosteado' de la tabla 'TblEstudioAmenazaControl' "& _ 
                            "es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.factorCostoCosteadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionEfectividad() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.descripcionEfectividadColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionEfectividad' de la tabla 'TblEstudioAmenazaContro"& _ 
                            "l' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.descripcionEfectividadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property factorCosto() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.factorCostoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'factorCosto' de la tabla 'TblEstudioAmenazaControl' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.factorCostoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idFactorCostoControl() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.idFactorCostoControlColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idFactorCostoControl' de la tabla 'TblEstudioAmenazaContro"& _ 
                            "l' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.idFactorCostoControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idAmenaza() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.idAmenazaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idAmenaza' de la tabla 'TblEstudioAmenazaControl' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.idAmenazaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionAmenaza() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.descripcionAmenazaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionAmenaza' de la tabla 'TblEstudioAmenazaControl' "& _ 
                            "es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.descripcionAmenazaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idRiesgoInherente() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.idRiesgoInherenteColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idRiesgoInherente' de la tabla 'TblEstudioAmenazaControl' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.idRiesgoInherenteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionRiesgoInherente() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.descripcionRiesgoInherenteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionRiesgoInherente' de la tabla 'TblEstudioAmenazaC"& _ 
                            "ontrol' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.descripcionRiesgoInherenteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idRiesgoDDControles() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.idRiesgoDDControlesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idRiesgoDDControles' de la tabla 'TblEstudioAmenazaControl"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.idRiesgoDDControlesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property riesgoDDControles() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.riesgoDDControlesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'riesgoDDControles' de la tabla 'TblEstudioAmenazaControl' "& _ 
                            "es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.riesgoDDControlesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idUsuario() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.idUsuarioColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idUsuario' de la tabla 'TblEstudioAmenazaControl' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.idUsuarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property estado() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.estadoColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'estado' de la tabla 'TblEstudioAmenazaControl' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.estadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property costoTotalControl() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.costoTotalControlColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'costoTotalControl' de la tabla 'TblEstudioAmenazaControl' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.costoTotalControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valorTotalActivo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.valorTotalActivoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorTotalActivo' de la tabla 'TblEstudioAmenazaControl' es"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.valorTotalActivoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valorTotalActivoConPeso() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.valorTotalActivoConPesoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorTotalActivoConPeso' de la tabla 'TblEstudioAmenazaCont"& _ 
                            "rol' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.valorTotalActivoConPesoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioEscenario() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaControl.idEstudioEscenarioColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioEscenario' de la tabla 'TblEstudioAmenazaControl' "& _ 
                            "es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaControl.idEstudioEscenarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioAmenazaControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.idEstudioAmenazaControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioAmenazaControlNull()
            Me(Me.tableTblEstudioAmenazaControl.idEstudioAmenazaControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.idEstudioAmenazaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioAmenazaNull()
            Me(Me.tableTblEstudioAmenazaControl.idEstudioAmenazaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidAmenazaControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.idAmenazaControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidAmenazaControlNull()
            Me(Me.tableTblEstudioAmenazaControl.idAmenazaControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.descripcionControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionControlNull()
            Me(Me.tableTblEstudioAmenazaControl.descripcionControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsclaseControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.claseControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetclaseControlNull()
            Me(Me.tableTblEstudioAmenazaControl.claseControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstipoControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.tipoControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettipoControlNull()
            Me(Me.tableTblEstudioAmenazaControl.tipoControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.idControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidControlNull()
            Me(Me.tableTblEstudioAmenazaControl.idControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidTipoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.idTipoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidTipoNull()
            Me(Me.tableTblEstudioAmenazaControl.idTipoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorClaseNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.valorClaseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorClaseNull()
            Me(Me.tableTblEstudioAmenazaControl.valorClaseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsseleccionNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.seleccionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetseleccionNull()
            Me(Me.tableTblEstudioAmenazaControl.seleccionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidFrecuenciaAplicacionNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.idFrecuenciaAplicacionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidFrecuenciaAplicacionNull()
            Me(Me.tableTblEstudioAmenazaControl.idFrecuenciaAplicacionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsseleccionadoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.seleccionadoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetseleccionadoNull()
            Me(Me.tableTblEstudioAmenazaControl.seleccionadoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCostoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.idCostoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCostoNull()
            Me(Me.tableTblEstudioAmenazaControl.idCostoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidBeneficioNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.idBeneficioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidBeneficioNull()
            Me(Me.tableTblEstudioAmenazaControl.idBeneficioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdetalleControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.detalleControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdetalleControlNull()
            Me(Me.tableTblEstudioAmenazaControl.detalleControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstieneControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.tieneControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettieneControlNull()
            Me(Me.tableTblEstudioAmenazaControl.tieneControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscostoAdquisicionNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.costoAdquisicionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcostoAdquisicionNull()
            Me(Me.tableTblEstudioAmenazaControl.costoAdquisicionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscostoOperacionalNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.costoOperacionalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcostoOperacionalNull()
            Me(Me.tableTblEstudioAmenazaControl.costoOperacionalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscostoInstalacionNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.costoInstalacionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcostoInstalacionNull()
            Me(Me.tableTblEstudioAmenazaControl.costoInstalacionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscostoMantenimientoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.costoMantenimientoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcostoMantenimientoNull()
            Me(Me.tableTblEstudioAmenazaControl.costoMantenimientoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscostoTotControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.costoTotControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcostoTotControlNull()
            Me(Me.tableTblEstudioAmenazaControl.costoTotControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfactorRedControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.factorRedControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfactorRedControlNull()
            Me(Me.tableTblEstudioAmenazaControl.factorRedControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsaporteControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.aporteControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetaporteControlNull()
            Me(Me.tableTblEstudioAmenazaControl.aporteControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfrecuenciaAplicacionNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.frecuenciaAplicacionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfrecuenciaAplicacionNull()
            Me(Me.tableTblEstudioAmenazaControl.frecuenciaAplicacionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsreduccionAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.reduccionAmenazaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetreduccionAmenazaNull()
            Me(Me.tableTblEstudioAmenazaControl.reduccionAmenazaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorEfectividadNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.valorEfectividadColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorEfectividadNull()
            Me(Me.tableTblEstudioAmenazaControl.valorEfectividadColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssumaEfectividadControlesNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.sumaEfectividadControlesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsumaEfectividadControlesNull()
            Me(Me.tableTblEstudioAmenazaControl.sumaEfectividadControlesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalAmenazasAsociadasNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.TotalAmenazasAsociadasColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalAmenazasAsociadasNull()
            Me(Me.tableTblEstudioAmenazaControl.TotalAmenazasAsociadasColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfactorCostoCosteadoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.factorCostoCosteadoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfactorCostoCosteadoNull()
            Me(Me.tableTblEstudioAmenazaControl.factorCostoCosteadoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionEfectividadNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.descripcionEfectividadColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionEfectividadNull()
            Me(Me.tableTblEstudioAmenazaControl.descripcionEfectividadColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfactorCostoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.factorCostoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfactorCostoNull()
            Me(Me.tableTblEstudioAmenazaControl.factorCostoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidFactorCostoControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.idFactorCostoControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidFactorCostoControlNull()
            Me(Me.tableTblEstudioAmenazaControl.idFactorCostoControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.idAmenazaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidAmenazaNull()
            Me(Me.tableTblEstudioAmenazaControl.idAmenazaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.descripcionAmenazaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionAmenazaNull()
            Me(Me.tableTblEstudioAmenazaControl.descripcionAmenazaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidRiesgoInherenteNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.idRiesgoInherenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidRiesgoInherenteNull()
            Me(Me.tableTblEstudioAmenazaControl.idRiesgoInherenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionRiesgoInherenteNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.descripcionRiesgoInherenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionRiesgoInherenteNull()
            Me(Me.tableTblEstudioAmenazaControl.descripcionRiesgoInherenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidRiesgoDDControlesNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.idRiesgoDDControlesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidRiesgoDDControlesNull()
            Me(Me.tableTblEstudioAmenazaControl.idRiesgoDDControlesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsriesgoDDControlesNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.riesgoDDControlesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetriesgoDDControlesNull()
            Me(Me.tableTblEstudioAmenazaControl.riesgoDDControlesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidUsuarioNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.idUsuarioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidUsuarioNull()
            Me(Me.tableTblEstudioAmenazaControl.idUsuarioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsestadoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.estadoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetestadoNull()
            Me(Me.tableTblEstudioAmenazaControl.estadoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscostoTotalControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.costoTotalControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcostoTotalControlNull()
            Me(Me.tableTblEstudioAmenazaControl.costoTotalControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorTotalActivoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.valorTotalActivoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorTotalActivoNull()
            Me(Me.tableTblEstudioAmenazaControl.valorTotalActivoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorTotalActivoConPesoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.valorTotalActivoConPesoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorTotalActivoConPesoNull()
            Me(Me.tableTblEstudioAmenazaControl.valorTotalActivoConPesoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioEscenarioNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaControl.idEstudioEscenarioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioEscenarioNull()
            Me(Me.tableTblEstudioAmenazaControl.idEstudioEscenarioColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblEstudioAmenazaControlRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TblEstudioAmenazaControlRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblEstudioAmenazaControlRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblEstudioAmenazaControlRow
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
