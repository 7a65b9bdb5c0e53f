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
 Global.System.Xml.Serialization.XmlRootAttribute("DsEstudioAmenazaEscenario"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DsEstudioAmenazaEscenario
    Inherits Global.System.Data.DataSet
    
    Private tableTblEstudioAmenazaEscenario As TblEstudioAmenazaEscenarioDataTable
    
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
            If (Not (ds.Tables("TblEstudioAmenazaEscenario")) Is Nothing) Then
                MyBase.Tables.Add(New TblEstudioAmenazaEscenarioDataTable(ds.Tables("TblEstudioAmenazaEscenario")))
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
    Public ReadOnly Property TblEstudioAmenazaEscenario() As TblEstudioAmenazaEscenarioDataTable
        Get
            Return Me.tableTblEstudioAmenazaEscenario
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
        Dim cln As DsEstudioAmenazaEscenario = CType(MyBase.Clone,DsEstudioAmenazaEscenario)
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
            If (Not (ds.Tables("TblEstudioAmenazaEscenario")) Is Nothing) Then
                MyBase.Tables.Add(New TblEstudioAmenazaEscenarioDataTable(ds.Tables("TblEstudioAmenazaEscenario")))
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
        Me.tableTblEstudioAmenazaEscenario = CType(MyBase.Tables("TblEstudioAmenazaEscenario"),TblEstudioAmenazaEscenarioDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblEstudioAmenazaEscenario) Is Nothing) Then
                Me.tableTblEstudioAmenazaEscenario.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsEstudioAmenazaEscenario"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsEstudioAmenazaEscenario.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblEstudioAmenazaEscenario = New TblEstudioAmenazaEscenarioDataTable()
        MyBase.Tables.Add(Me.tableTblEstudioAmenazaEscenario)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblEstudioAmenazaEscenario() As Boolean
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
        Dim ds As DsEstudioAmenazaEscenario = New DsEstudioAmenazaEscenario()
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
    
    Public Delegate Sub TblEstudioAmenazaEscenarioRowChangeEventHandler(ByVal sender As Object, ByVal e As TblEstudioAmenazaEscenarioRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class TblEstudioAmenazaEscenarioDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnidEstudioAmenazaEscenario As Global.System.Data.DataColumn
        
        Private columnidEstudioAmenaza As Global.System.Data.DataColumn
        
        Private columnidEstudioEscenario As Global.System.Data.DataColumn
        
        Private columnidEscenario As Global.System.Data.DataColumn
        
        Private columndescripcionEscenario As Global.System.Data.DataColumn
        
        Private columnseleccionado As Global.System.Data.DataColumn
        
        Private columnidEstudio As Global.System.Data.DataColumn
        
        Private columnidAmenaza As Global.System.Data.DataColumn
        
        Private columnsignificadoRiesgo As Global.System.Data.DataColumn
        
        Private columnTotalAmenazas As Global.System.Data.DataColumn
        
        Private columnidNivel As Global.System.Data.DataColumn
        
        Private columnRInherente As Global.System.Data.DataColumn
        
        Private columnRiesgoInherente As Global.System.Data.DataColumn
        
        Private columnnivelRiesgo As Global.System.Data.DataColumn
        
        Private columnidRiesgo As Global.System.Data.DataColumn
        
        Private columndescripcionAmenaza As Global.System.Data.DataColumn
        
        Private columnidCosto As Global.System.Data.DataColumn
        
        Private columnidBeneficio As Global.System.Data.DataColumn
        
        Private columnpromedioClaseControl As Global.System.Data.DataColumn
        
        Private columneficiencia As Global.System.Data.DataColumn
        
        Private columnproteccionExistente As Global.System.Data.DataColumn
        
        Private columnriesgoResidual As Global.System.Data.DataColumn
        
        Private columnvalorProteccion As Global.System.Data.DataColumn
        
        Private columnidProteccionEmpresa As Global.System.Data.DataColumn
        
        Private columncriterio1 As Global.System.Data.DataColumn
        
        Private columncolorNivel As Global.System.Data.DataColumn
        
        Private columnestado_descripcionAmenaza As Global.System.Data.DataColumn
        
        Private columncriterio2 As Global.System.Data.DataColumn
        
        Private columncriterio3 As Global.System.Data.DataColumn
        
        Private columncriterio4 As Global.System.Data.DataColumn
        
        Private columnobservaciones As Global.System.Data.DataColumn
        
        Private columnidEmpresa As Global.System.Data.DataColumn
        
        Private columntieneControl As Global.System.Data.DataColumn
        
        Private columnterminado As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblEstudioAmenazaEscenario"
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
        Public ReadOnly Property idEstudioAmenazaEscenarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioAmenazaEscenario
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioAmenaza
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioEscenarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioEscenario
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEscenarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEscenario
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionEscenarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionEscenario
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property seleccionadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseleccionado
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidAmenaza
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property significadoRiesgoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsignificadoRiesgo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalAmenazasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalAmenazas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idNivelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidNivel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RInherenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRInherente
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RiesgoInherenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRiesgoInherente
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nivelRiesgoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnivelRiesgo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idRiesgoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidRiesgo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionAmenaza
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
        Public ReadOnly Property promedioClaseControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpromedioClaseControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property eficienciaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columneficiencia
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property proteccionExistenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnproteccionExistente
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property riesgoResidualColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnriesgoResidual
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valorProteccionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorProteccion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idProteccionEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidProteccionEmpresa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property criterio1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncriterio1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colorNivelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolorNivel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property estado_descripcionAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnestado_descripcionAmenaza
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property criterio2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncriterio2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property criterio3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncriterio3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property criterio4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncriterio4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property observacionesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnobservaciones
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEmpresa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tieneControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntieneControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property terminadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnterminado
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblEstudioAmenazaEscenarioRow
            Get
                Return CType(Me.Rows(index),TblEstudioAmenazaEscenarioRow)
            End Get
        End Property
        
        Public Event TblEstudioAmenazaEscenarioRowChanging As TblEstudioAmenazaEscenarioRowChangeEventHandler
        
        Public Event TblEstudioAmenazaEscenarioRowChanged As TblEstudioAmenazaEscenarioRowChangeEventHandler
        
        Public Event TblEstudioAmenazaEscenarioRowDeleting As TblEstudioAmenazaEscenarioRowChangeEventHandler
        
        Public Event TblEstudioAmenazaEscenarioRowDeleted As TblEstudioAmenazaEscenarioRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblEstudioAmenazaEscenarioRow(ByVal row As TblEstudioAmenazaEscenarioRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblEstudioAmenazaEscenarioRow( _
                    ByVal idEstudioAmenazaEscenario As Integer,  _
                    ByVal idEstudioAmenaza As Integer,  _
                    ByVal idEstudioEscenario As Integer,  _
                    ByVal idEscenario As Integer,  _
                    ByVal descripcionEscenario As String,  _
                    ByVal seleccionado As Boolean,  _
                    ByVal idEstudio As Integer,  _
                    ByVal idAmenaza As Integer,  _
                    ByVal significadoRiesgo As String,  _
                    ByVal TotalAmenazas As Integer,  _
                    ByVal idNivel As Integer,  _
                    ByVal RInherente As Double,  _
                    ByVal RiesgoInherente As Integer,  _
                    ByVal nivelRiesgo As Integer,  _
                    ByVal idRiesgo As Integer,  _
                    ByVal descripcionAmenaza As String,  _
                    ByVal idCosto As Integer,  _
                    ByVal idBeneficio As Integer,  _
                    ByVal promedioClaseControl As Decimal,  _
                    ByVal eficiencia As String,  _
                    ByVal proteccionExistente As String,  _
                    ByVal riesgoResidual As String,  _
                    ByVal valorProteccion As Integer,  _
                    ByVal idProteccionEmpresa As Integer,  _
                    ByVal criterio1 As Boolean,  _
                    ByVal colorNivel As String,  _
                    ByVal estado_descripcionAmenaza As String,  _
                    ByVal criterio2 As Boolean,  _
                    ByVal criterio3 As Boolean,  _
                    ByVal criterio4 As Boolean,  _
                    ByVal observaciones As String,  _
                    ByVal idEmpresa As Integer,  _
                    ByVal tieneControl As Boolean,  _
                    ByVal terminado As Boolean) As TblEstudioAmenazaEscenarioRow
            Dim rowTblEstudioAmenazaEscenarioRow As TblEstudioAmenazaEscenarioRow = CType(Me.NewRow,TblEstudioAmenazaEscenarioRow)
            Dim columnValuesArray() As Object = New Object() {idEstudioAmenazaEscenario, idEstudioAmenaza, idEstudioEscenario, idEscenario, descripcionEscenario, seleccionado, idEstudio, idAmenaza, significadoRiesgo, TotalAmenazas, idNivel, RInherente, RiesgoInherente, nivelRiesgo, idRiesgo, descripcionAmenaza, idCosto, idBeneficio, promedioClaseControl, eficiencia, proteccionExistente, riesgoResidual, valorProteccion, idProteccionEmpresa, criterio1, colorNivel, estado_descripcionAmenaza, criterio2, criterio3, criterio4, observaciones, idEmpresa, tieneControl, terminado}
            rowTblEstudioAmenazaEscenarioRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblEstudioAmenazaEscenarioRow)
            Return rowTblEstudioAmenazaEscenarioRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblEstudioAmenazaEscenarioDataTable = CType(MyBase.Clone,TblEstudioAmenazaEscenarioDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblEstudioAmenazaEscenarioDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnidEstudioAmenazaEscenario = MyBase.Columns("idEstudioAmenazaEscenario")
            Me.columnidEstudioAmenaza = MyBase.Columns("idEstudioAmenaza")
            Me.columnidEstudioEscenario = MyBase.Columns("idEstudioEscenario")
            Me.columnidEscenario = MyBase.Columns("idEscenario")
            Me.columndescripcionEscenario = MyBase.Columns("descripcionEscenario")
            Me.columnseleccionado = MyBase.Columns("seleccionado")
            Me.columnidEstudio = MyBase.Columns("idEstudio")
            Me.columnidAmenaza = MyBase.Columns("idAmenaza")
            Me.columnsignificadoRiesgo = MyBase.Columns("significadoRiesgo")
            Me.columnTotalAmenazas = MyBase.Columns("TotalAmenazas")
            Me.columnidNivel = MyBase.Columns("idNivel")
            Me.columnRInherente = MyBase.Columns("RInherente")
            Me.columnRiesgoInherente = MyBase.Columns("RiesgoInherente")
            Me.columnnivelRiesgo = MyBase.Columns("nivelRiesgo")
            Me.columnidRiesgo = MyBase.Columns("idRiesgo")
            Me.columndescripcionAmenaza = MyBase.Columns("descripcionAmenaza")
            Me.columnidCosto = MyBase.Columns("idCosto")
            Me.columnidBeneficio = MyBase.Columns("idBeneficio")
            Me.columnpromedioClaseControl = MyBase.Columns("promedioClaseControl")
            Me.columneficiencia = MyBase.Columns("eficiencia")
            Me.columnproteccionExistente = MyBase.Columns("proteccionExistente")
            Me.columnriesgoResidual = MyBase.Columns("riesgoResidual")
            Me.columnvalorProteccion = MyBase.Columns("valorProteccion")
            Me.columnidProteccionEmpresa = MyBase.Columns("idProteccionEmpresa")
            Me.columncriterio1 = MyBase.Columns("criterio1")
            Me.columncolorNivel = MyBase.Columns("colorNivel")
            Me.columnestado_descripcionAmenaza = MyBase.Columns("estado_descripcionAmenaza")
            Me.columncriterio2 = MyBase.Columns("criterio2")
            Me.columncriterio3 = MyBase.Columns("criterio3")
            Me.columncriterio4 = MyBase.Columns("criterio4")
            Me.columnobservaciones = MyBase.Columns("observaciones")
            Me.columnidEmpresa = MyBase.Columns("idEmpresa")
            Me.columntieneControl = MyBase.Columns("tieneControl")
            Me.columnterminado = MyBase.Columns("terminado")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnidEstudioAmenazaEscenario = New Global.System.Data.DataColumn("idEstudioAmenazaEscenario", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioAmenazaEscenario)
            Me.columnidEstudioAmenaza = New Global.System.Data.DataColumn("idEstudioAmenaza", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioAmenaza)
            Me.columnidEstudioEscenario = New Global.System.Data.DataColumn("idEstudioEscenario", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioEscenario)
            Me.columnidEscenario = New Global.System.Data.DataColumn("idEscenario", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEscenario)
            Me.columndescripcionEscenario = New Global.System.Data.DataColumn("descripcionEscenario", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionEscenario)
            Me.columnseleccionado = New Global.System.Data.DataColumn("seleccionado", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseleccionado)
            Me.columnidEstudio = New Global.System.Data.DataColumn("idEstudio", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudio)
            Me.columnidAmenaza = New Global.System.Data.DataColumn("idAmenaza", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidAmenaza)
            Me.columnsignificadoRiesgo = New Global.System.Data.DataColumn("significadoRiesgo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsignificadoRiesgo)
            Me.columnTotalAmenazas = New Global.System.Data.DataColumn("TotalAmenazas", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalAmenazas)
            Me.columnidNivel = New Global.System.Data.DataColumn("idNivel", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidNivel)
            Me.columnRInherente = New Global.System.Data.DataColumn("RInherente", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRInherente)
            Me.columnRiesgoInherente = New Global.System.Data.DataColumn("RiesgoInherente", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRiesgoInherente)
            Me.columnnivelRiesgo = New Global.System.Data.DataColumn("nivelRiesgo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnivelRiesgo)
            Me.columnidRiesgo = New Global.System.Data.DataColumn("idRiesgo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidRiesgo)
            Me.columndescripcionAmenaza = New Global.System.Data.DataColumn("descripcionAmenaza", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionAmenaza)
            Me.columnidCosto = New Global.System.Data.DataColumn("idCosto", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCosto)
            Me.columnidBeneficio = New Global.System.Data.DataColumn("idBeneficio", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidBeneficio)
            Me.columnpromedioClaseControl = New Global.System.Data.DataColumn("promedioClaseControl", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpromedioClaseControl)
            Me.columneficiencia = New Global.System.Data.DataColumn("eficiencia", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columneficiencia)
            Me.columnproteccionExistente = New Global.System.Data.DataColumn("proteccionExistente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnproteccionExistente)
            Me.columnriesgoResidual = New Global.System.Data.DataColumn("riesgoResidual", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnriesgoResidual)
            Me.columnvalorProteccion = New Global.System.Data.DataColumn("valorProteccion", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorProteccion)
            Me.columnidProteccionEmpresa = New Global.System.Data.DataColumn("idProteccionEmpresa", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidProteccionEmpresa)
            Me.columncriterio1 = New Global.System.Data.DataColumn("criterio1", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncriterio1)
            Me.columncolorNivel = New Global.System.Data.DataColumn("colorNivel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolorNivel)
            Me.columnestado_descripcionAmenaza = New Global.System.Data.DataColumn("estado_descripcionAmenaza", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnestado_descripcionAmenaza)
            Me.columncriterio2 = New Global.System.Data.DataColumn("criterio2", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncriterio2)
            Me.columncriterio3 = New Global.System.Data.DataColumn("criterio3", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncriterio3)
            Me.columncriterio4 = New Global.System.Data.DataColumn("criterio4", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncriterio4)
            Me.columnobservaciones = New Global.System.Data.DataColumn("observaciones", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnobservaciones)
            Me.columnidEmpresa = New Global.System.Data.DataColumn("idEmpresa", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEmpresa)
            Me.columntieneControl = New Global.System.Data.DataColumn("tieneControl", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntieneControl)
            Me.columnterminado = New Global.System.Data.DataColumn("terminado", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnterminado)
            Me.columnsignificadoRiesgo.DefaultValue = CType("",String)
            Me.columneficiencia.DefaultValue = CType("",String)
            Me.columnproteccionExistente.DefaultValue = CType("",String)
            Me.columncolorNivel.DefaultValue = CType("",String)
            Me.columnestado_descripcionAmenaza.DefaultValue = CType("",String)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblEstudioAmenazaEscenarioRow() As TblEstudioAmenazaEscenarioRow
            Return CType(Me.NewRow,TblEstudioAmenazaEscenarioRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblEstudioAmenazaEscenarioRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblEstudioAmenazaEscenarioRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblEstudioAmenazaEscenarioRowChangedEvent) Is Nothing) Then
                RaiseEvent TblEstudioAmenazaEscenarioRowChanged(Me, New TblEstudioAmenazaEscenarioRowChangeEvent(CType(e.Row,TblEstudioAmenazaEscenarioRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblEstudioAmenazaEscenarioRowChangingEvent) Is Nothing) Then
                RaiseEvent TblEstudioAmenazaEscenarioRowChanging(Me, New TblEstudioAmenazaEscenarioRowChangeEvent(CType(e.Row,TblEstudioAmenazaEscenarioRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblEstudioAmenazaEscenarioRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblEstudioAmenazaEscenarioRowDeleted(Me, New TblEstudioAmenazaEscenarioRowChangeEvent(CType(e.Row,TblEstudioAmenazaEscenarioRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblEstudioAmenazaEscenarioRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblEstudioAmenazaEscenarioRowDeleting(Me, New TblEstudioAmenazaEscenarioRowChangeEvent(CType(e.Row,TblEstudioAmenazaEscenarioRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblEstudioAmenazaEscenarioRow(ByVal row As TblEstudioAmenazaEscenarioRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsEstudioAmenazaEscenario = New DsEstudioAmenazaEscenario()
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
            attribute2.FixedValue = "TblEstudioAmenazaEscenarioDataTable"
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
    Partial Public Class TblEstudioAmenazaEscenarioRow
        Inherits Global.System.Data.DataRow
        
        Private tableTblEstudioAmenazaEscenario As TblEstudioAmenazaEscenarioDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblEstudioAmenazaEscenario = CType(Me.Table,TblEstudioAmenazaEscenarioDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioAmenazaEscenario() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.idEstudioAmenazaEscenarioColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idEstudioAmenazaEscenario' in table 'TblEstudioAmenazaEsce"& _ 
                            "nario' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.idEstudioAmenazaEscenarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioAmenaza() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.idEstudioAmenazaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idEstudioAmenaza' in table 'TblEstudioAmenazaEscenario' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.idEstudioAmenazaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioEscenario() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.idEstudioEscenarioColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idEstudioEscenario' in table 'TblEstudioAmenazaEscenario' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.idEstudioEscenarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEscenario() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.idEscenarioColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idEscenario' in table 'TblEstudioAmenazaEscenario' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.idEscenarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionEscenario() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.descripcionEscenarioColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'descripcionEscenario' in table 'TblEstudioAmenazaEscenario'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.descripcionEscenarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seleccionado() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.seleccionadoColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'seleccionado' in table 'TblEstudioAmenazaEscenario' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.seleccionadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudio() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.idEstudioColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idEstudio' in table 'TblEstudioAmenazaEscenario' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.idEstudioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idAmenaza() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.idAmenazaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idAmenaza' in table 'TblEstudioAmenazaEscenario' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.idAmenazaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property significadoRiesgo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.significadoRiesgoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'significadoRiesgo' in table 'TblEstudioAmenazaEscenario' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.significadoRiesgoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalAmenazas() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.TotalAmenazasColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalAmenazas' in table 'TblEstudioAmenazaEscenario' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.TotalAmenazasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idNivel() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.idNivelColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idNivel' in table 'TblEstudioAmenazaEscenario' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.idNivelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RInherente() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.RInherenteColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RInherente' in table 'TblEstudioAmenazaEscenario' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.RInherenteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RiesgoInherente() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.RiesgoInherenteColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RiesgoInherente' in table 'TblEstudioAmenazaEscenario' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.RiesgoInherenteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nivelRiesgo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.nivelRiesgoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nivelRiesgo' in table 'TblEstudioAmenazaEscenario' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.nivelRiesgoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idRiesgo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.idRiesgoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idRiesgo' in table 'TblEstudioAmenazaEscenario' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.idRiesgoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionAmenaza() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.descripcionAmenazaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'descripcionAmenaza' in table 'TblEstudioAmenazaEscenario' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.descripcionAmenazaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCosto() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.idCostoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idCosto' in table 'TblEstudioAmenazaEscenario' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.idCostoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idBeneficio() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.idBeneficioColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idBeneficio' in table 'TblEstudioAmenazaEscenario' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.idBeneficioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property promedioClaseControl() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.promedioClaseControlColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'promedioClaseControl' in table 'TblEstudioAmenazaEscenario"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.promedioClaseControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property eficiencia() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.eficienciaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'eficiencia' in table 'TblEstudioAmenazaEscenario' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.eficienciaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property proteccionExistente() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.proteccionExistenteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'proteccionExistente' in table 'TblEstudioAmenazaEscenario' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.proteccionExistenteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property riesgoResidual() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.riesgoResidualColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'riesgoResidual' in table 'TblEstudioAmenazaEscenario' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.riesgoResidualColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valorProteccion() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.valorProteccionColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'valorProteccion' in table 'TblEstudioAmenazaEscenario' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.valorProteccionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idProteccionEmpresa() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.idProteccionEmpresaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idProteccionEmpresa' in table 'TblEstudioAmenazaEscenario' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.idProteccionEmpresaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property criterio1() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.criterio1Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'criterio1' in table 'TblEstudioAmenazaEscenario' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.criterio1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colorNivel() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.colorNivelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'colorNivel' in table 'TblEstudioAmenazaEscenario' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.colorNivelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property estado_descripcionAmenaza() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.estado_descripcionAmenazaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'estado_descripcionAmenaza' in table 'TblEstudioAmenazaEscen"& _ 
                            "ario' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.estado_descripcionAmenazaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property criterio2() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.criterio2Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'criterio2' in table 'TblEstudioAmenazaEscenario' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.criterio2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property criterio3() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.criterio3Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'criterio3' in table 'TblEstudioAmenazaEscenario' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.criterio3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property criterio4() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.criterio4Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'criterio4' in table 'TblEstudioAmenazaEscenario' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.criterio4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property observaciones() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.observacionesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'observaciones' in table 'TblEstudioAmenazaEscenario' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.observacionesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEmpresa() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.idEmpresaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idEmpresa' in table 'TblEstudioAmenazaEscenario' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.idEmpresaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tieneControl() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.tieneControlColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tieneControl' in table 'TblEstudioAmenazaEscenario' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.tieneControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property terminado() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaEscenario.terminadoColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'terminado' in table 'TblEstudioAmenazaEscenario' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaEscenario.terminadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioAmenazaEscenarioNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.idEstudioAmenazaEscenarioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioAmenazaEscenarioNull()
            Me(Me.tableTblEstudioAmenazaEscenario.idEstudioAmenazaEscenarioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.idEstudioAmenazaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioAmenazaNull()
            Me(Me.tableTblEstudioAmenazaEscenario.idEstudioAmenazaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioEscenarioNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.idEstudioEscenarioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioEscenarioNull()
            Me(Me.tableTblEstudioAmenazaEscenario.idEstudioEscenarioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEscenarioNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.idEscenarioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEscenarioNull()
            Me(Me.tableTblEstudioAmenazaEscenario.idEscenarioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionEscenarioNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.descripcionEscenarioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionEscenarioNull()
            Me(Me.tableTblEstudioAmenazaEscenario.descripcionEscenarioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsseleccionadoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.seleccionadoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetseleccionadoNull()
            Me(Me.tableTblEstudioAmenazaEscenario.seleccionadoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.idEstudioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioNull()
            Me(Me.tableTblEstudioAmenazaEscenario.idEstudioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.idAmenazaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidAmenazaNull()
            Me(Me.tableTblEstudioAmenazaEscenario.idAmenazaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssignificadoRiesgoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.significadoRiesgoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsignificadoRiesgoNull()
            Me(Me.tableTblEstudioAmenazaEscenario.significadoRiesgoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalAmenazasNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.TotalAmenazasColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalAmenazasNull()
            Me(Me.tableTblEstudioAmenazaEscenario.TotalAmenazasColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidNivelNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.idNivelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidNivelNull()
            Me(Me.tableTblEstudioAmenazaEscenario.idNivelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRInherenteNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.RInherenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRInherenteNull()
            Me(Me.tableTblEstudioAmenazaEscenario.RInherenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRiesgoInherenteNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.RiesgoInherenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRiesgoInherenteNull()
            Me(Me.tableTblEstudioAmenazaEscenario.RiesgoInherenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnivelRiesgoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.nivelRiesgoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnivelRiesgoNull()
            Me(Me.tableTblEstudioAmenazaEscenario.nivelRiesgoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidRiesgoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.idRiesgoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidRiesgoNull()
            Me(Me.tableTblEstudioAmenazaEscenario.idRiesgoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.descripcionAmenazaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionAmenazaNull()
            Me(Me.tableTblEstudioAmenazaEscenario.descripcionAmenazaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCostoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.idCostoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCostoNull()
            Me(Me.tableTblEstudioAmenazaEscenario.idCostoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidBeneficioNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.idBeneficioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidBeneficioNull()
            Me(Me.tableTblEstudioAmenazaEscenario.idBeneficioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IspromedioClaseControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.promedioClaseControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetpromedioClaseControlNull()
            Me(Me.tableTblEstudioAmenazaEscenario.promedioClaseControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IseficienciaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.eficienciaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SeteficienciaNull()
            Me(Me.tableTblEstudioAmenazaEscenario.eficienciaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsproteccionExistenteNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.proteccionExistenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetproteccionExistenteNull()
            Me(Me.tableTblEstudioAmenazaEscenario.proteccionExistenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsriesgoResidualNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.riesgoResidualColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetriesgoResidualNull()
            Me(Me.tableTblEstudioAmenazaEscenario.riesgoResidualColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorProteccionNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.valorProteccionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorProteccionNull()
            Me(Me.tableTblEstudioAmenazaEscenario.valorProteccionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidProteccionEmpresaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.idProteccionEmpresaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidProteccionEmpresaNull()
            Me(Me.tableTblEstudioAmenazaEscenario.idProteccionEmpresaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscriterio1Null() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.criterio1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcriterio1Null()
            Me(Me.tableTblEstudioAmenazaEscenario.criterio1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolorNivelNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.colorNivelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolorNivelNull()
            Me(Me.tableTblEstudioAmenazaEscenario.colorNivelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isestado_descripcionAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.estado_descripcionAmenazaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setestado_descripcionAmenazaNull()
            Me(Me.tableTblEstudioAmenazaEscenario.estado_descripcionAmenazaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscriterio2Null() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.criterio2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcriterio2Null()
            Me(Me.tableTblEstudioAmenazaEscenario.criterio2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscriterio3Null() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.criterio3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcriterio3Null()
            Me(Me.tableTblEstudioAmenazaEscenario.criterio3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscriterio4Null() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.criterio4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcriterio4Null()
            Me(Me.tableTblEstudioAmenazaEscenario.criterio4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsobservacionesNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.observacionesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetobservacionesNull()
            Me(Me.tableTblEstudioAmenazaEscenario.observacionesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEmpresaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.idEmpresaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEmpresaNull()
            Me(Me.tableTblEstudioAmenazaEscenario.idEmpresaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstieneControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.tieneControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettieneControlNull()
            Me(Me.tableTblEstudioAmenazaEscenario.tieneControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsterminadoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaEscenario.terminadoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetterminadoNull()
            Me(Me.tableTblEstudioAmenazaEscenario.terminadoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblEstudioAmenazaEscenarioRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TblEstudioAmenazaEscenarioRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblEstudioAmenazaEscenarioRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblEstudioAmenazaEscenarioRow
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
