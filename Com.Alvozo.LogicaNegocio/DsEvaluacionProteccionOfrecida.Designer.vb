Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsEvaluacionProteccionOfrecida"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DsEvaluacionProteccionOfrecida
    Inherits Global.System.Data.DataSet
    
    Private tableTblEvaluacionProteccionOfrecida As TblEvaluacionProteccionOfrecidaDataTable
    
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
            If (Not (ds.Tables("TblEvaluacionProteccionOfrecida")) Is Nothing) Then
                MyBase.Tables.Add(New TblEvaluacionProteccionOfrecidaDataTable(ds.Tables("TblEvaluacionProteccionOfrecida")))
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
    Public ReadOnly Property TblEvaluacionProteccionOfrecida() As TblEvaluacionProteccionOfrecidaDataTable
        Get
            Return Me.tableTblEvaluacionProteccionOfrecida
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
        Dim cln As DsEvaluacionProteccionOfrecida = CType(MyBase.Clone,DsEvaluacionProteccionOfrecida)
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
            If (Not (ds.Tables("TblEvaluacionProteccionOfrecida")) Is Nothing) Then
                MyBase.Tables.Add(New TblEvaluacionProteccionOfrecidaDataTable(ds.Tables("TblEvaluacionProteccionOfrecida")))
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
        Me.tableTblEvaluacionProteccionOfrecida = CType(MyBase.Tables("TblEvaluacionProteccionOfrecida"),TblEvaluacionProteccionOfrecidaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblEvaluacionProteccionOfrecida) Is Nothing) Then
                Me.tableTblEvaluacionProteccionOfrecida.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsEvaluacionProteccionOfrecida"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsEvaluacionProteccionOfrecida.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblEvaluacionProteccionOfrecida = New TblEvaluacionProteccionOfrecidaDataTable()
        MyBase.Tables.Add(Me.tableTblEvaluacionProteccionOfrecida)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblEvaluacionProteccionOfrecida() As Boolean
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
        Dim ds As DsEvaluacionProteccionOfrecida = New DsEvaluacionProteccionOfrecida()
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
    
    Public Delegate Sub TblEvaluacionProteccionOfrecidaRowChangeEventHandler(ByVal sender As Object, ByVal e As TblEvaluacionProteccionOfrecidaRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class TblEvaluacionProteccionOfrecidaDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnidEstudioAmenaza As Global.System.Data.DataColumn
        
        Private columnidEstudioEscenario As Global.System.Data.DataColumn
        
        Private columnidFrecuenciaAplicacion As Global.System.Data.DataColumn
        
        Private columnidTipo As Global.System.Data.DataColumn
        
        Private columnidCosto As Global.System.Data.DataColumn
        
        Private columnidBeneficio As Global.System.Data.DataColumn
        
        Private columnseleccion As Global.System.Data.DataColumn
        
        Private columnvalorClase As Global.System.Data.DataColumn
        
        Private columnidEstudioControl As Global.System.Data.DataColumn
        
        Private columnrelacionBeneficioCosto As Global.System.Data.DataColumn
        
        Private columncriterioUno As Global.System.Data.DataColumn
        
        Private columncriterioDos As Global.System.Data.DataColumn
        
        Private columncriterioTres As Global.System.Data.DataColumn
        
        Private columncriterioCuatro As Global.System.Data.DataColumn
        
        Private columnidProteccionExistente As Global.System.Data.DataColumn
        
        Private columnidRiesgoResidual As Global.System.Data.DataColumn
        
        Private columnidEstudioAmenazaControl As Global.System.Data.DataColumn
        
        Private columnidAmenazaControl As Global.System.Data.DataColumn
        
        Private columnidEficiencia As Global.System.Data.DataColumn
        
        Private columnpromedioClaseControl As Global.System.Data.DataColumn
        
        Private columnidProteccionEmpresa As Global.System.Data.DataColumn
        
        Private columnidEmpresa As Global.System.Data.DataColumn
        
        Private columnidControl As Global.System.Data.DataColumn
        
        Private columnvalorRiesgoInherente As Global.System.Data.DataColumn
        
        Private columnidNivel As Global.System.Data.DataColumn
        
        Private columntieneControl As Global.System.Data.DataColumn
        
        Private columnidUsuario As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblEvaluacionProteccionOfrecida"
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
        Public ReadOnly Property idFrecuenciaAplicacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidFrecuenciaAplicacion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idTipoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidTipo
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
        Public ReadOnly Property seleccionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseleccion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valorClaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorClase
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property relacionBeneficioCostoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrelacionBeneficioCosto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property criterioUnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncriterioUno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property criterioDosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncriterioDos
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property criterioTresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncriterioTres
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property criterioCuatroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncriterioCuatro
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idProteccionExistenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidProteccionExistente
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idRiesgoResidualColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidRiesgoResidual
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioAmenazaControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioAmenazaControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idAmenazaControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidAmenazaControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEficienciaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEficiencia
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property promedioClaseControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpromedioClaseControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idProteccionEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidProteccionEmpresa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEmpresa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valorRiesgoInherenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorRiesgoInherente
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idNivelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidNivel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tieneControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntieneControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idUsuarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidUsuario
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblEvaluacionProteccionOfrecidaRow
            Get
                Return CType(Me.Rows(index),TblEvaluacionProteccionOfrecidaRow)
            End Get
        End Property
        
        Public Event TblEvaluacionProteccionOfrecidaRowChanging As TblEvaluacionProteccionOfrecidaRowChangeEventHandler
        
        Public Event TblEvaluacionProteccionOfrecidaRowChanged As TblEvaluacionProteccionOfrecidaRowChangeEventHandler
        
        Public Event TblEvaluacionProteccionOfrecidaRowDeleting As TblEvaluacionProteccionOfrecidaRowChangeEventHandler
        
        Public Event TblEvaluacionProteccionOfrecidaRowDeleted As TblEvaluacionProteccionOfrecidaRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblEvaluacionProteccionOfrecidaRow(ByVal row As TblEvaluacionProteccionOfrecidaRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblEvaluacionProteccionOfrecidaRow( _
                    ByVal idEstudioAmenaza As Integer,  _
                    ByVal idEstudioEscenario As Integer,  _
                    ByVal idFrecuenciaAplicacion As Integer,  _
                    ByVal idTipo As Integer,  _
                    ByVal idCosto As Integer,  _
                    ByVal idBeneficio As Integer,  _
                    ByVal seleccion As Boolean,  _
                    ByVal valorClase As Decimal,  _
                    ByVal idEstudioControl As Integer,  _
                    ByVal relacionBeneficioCosto As String,  _
                    ByVal criterioUno As Boolean,  _
                    ByVal criterioDos As Boolean,  _
                    ByVal criterioTres As Boolean,  _
                    ByVal criterioCuatro As Boolean,  _
                    ByVal idProteccionExistente As Integer,  _
                    ByVal idRiesgoResidual As Integer,  _
                    ByVal idEstudioAmenazaControl As Integer,  _
                    ByVal idAmenazaControl As Integer,  _
                    ByVal idEficiencia As Integer,  _
                    ByVal promedioClaseControl As Double,  _
                    ByVal idProteccionEmpresa As Integer,  _
                    ByVal idEmpresa As Integer,  _
                    ByVal idControl As Integer,  _
                    ByVal valorRiesgoInherente As Integer,  _
                    ByVal idNivel As Integer,  _
                    ByVal tieneControl As Boolean,  _
                    ByVal idUsuario As Integer) As TblEvaluacionProteccionOfrecidaRow
            Dim rowTblEvaluacionProteccionOfrecidaRow As TblEvaluacionProteccionOfrecidaRow = CType(Me.NewRow,TblEvaluacionProteccionOfrecidaRow)
            Dim columnValuesArray() As Object = New Object() {idEstudioAmenaza, idEstudioEscenario, idFrecuenciaAplicacion, idTipo, idCosto, idBeneficio, seleccion, valorClase, idEstudioControl, relacionBeneficioCosto, criterioUno, criterioDos, criterioTres, criterioCuatro, idProteccionExistente, idRiesgoResidual, idEstudioAmenazaControl, idAmenazaControl, idEficiencia, promedioClaseControl, idProteccionEmpresa, idEmpresa, idControl, valorRiesgoInherente, idNivel, tieneControl, idUsuario}
            rowTblEvaluacionProteccionOfrecidaRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblEvaluacionProteccionOfrecidaRow)
            Return rowTblEvaluacionProteccionOfrecidaRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblEvaluacionProteccionOfrecidaDataTable = CType(MyBase.Clone,TblEvaluacionProteccionOfrecidaDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblEvaluacionProteccionOfrecidaDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnidEstudioAmenaza = MyBase.Columns("idEstudioAmenaza")
            Me.columnidEstudioEscenario = MyBase.Columns("idEstudioEscenario")
            Me.columnidFrecuenciaAplicacion = MyBase.Columns("idFrecuenciaAplicacion")
            Me.columnidTipo = MyBase.Columns("idTipo")
            Me.columnidCosto = MyBase.Columns("idCosto")
            Me.columnidBeneficio = MyBase.Columns("idBeneficio")
            Me.columnseleccion = MyBase.Columns("seleccion")
            Me.columnvalorClase = MyBase.Columns("valorClase")
            Me.columnidEstudioControl = MyBase.Columns("idEstudioControl")
            Me.columnrelacionBeneficioCosto = MyBase.Columns("relacionBeneficioCosto")
            Me.columncriterioUno = MyBase.Columns("criterioUno")
            Me.columncriterioDos = MyBase.Columns("criterioDos")
            Me.columncriterioTres = MyBase.Columns("criterioTres")
            Me.columncriterioCuatro = MyBase.Columns("criterioCuatro")
            Me.columnidProteccionExistente = MyBase.Columns("idProteccionExistente")
            Me.columnidRiesgoResidual = MyBase.Columns("idRiesgoResidual")
            Me.columnidEstudioAmenazaControl = MyBase.Columns("idEstudioAmenazaControl")
            Me.columnidAmenazaControl = MyBase.Columns("idAmenazaControl")
            Me.columnidEficiencia = MyBase.Columns("idEficiencia")
            Me.columnpromedioClaseControl = MyBase.Columns("promedioClaseControl")
            Me.columnidProteccionEmpresa = MyBase.Columns("idProteccionEmpresa")
            Me.columnidEmpresa = MyBase.Columns("idEmpresa")
            Me.columnidControl = MyBase.Columns("idControl")
            Me.columnvalorRiesgoInherente = MyBase.Columns("valorRiesgoInherente")
            Me.columnidNivel = MyBase.Columns("idNivel")
            Me.columntieneControl = MyBase.Columns("tieneControl")
            Me.columnidUsuario = MyBase.Columns("idUsuario")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnidEstudioAmenaza = New Global.System.Data.DataColumn("idEstudioAmenaza", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioAmenaza)
            Me.columnidEstudioEscenario = New Global.System.Data.DataColumn("idEstudioEscenario", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioEscenario)
            Me.columnidFrecuenciaAplicacion = New Global.System.Data.DataColumn("idFrecuenciaAplicacion", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidFrecuenciaAplicacion)
            Me.columnidTipo = New Global.System.Data.DataColumn("idTipo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidTipo)
            Me.columnidCosto = New Global.System.Data.DataColumn("idCosto", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCosto)
            Me.columnidBeneficio = New Global.System.Data.DataColumn("idBeneficio", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidBeneficio)
            Me.columnseleccion = New Global.System.Data.DataColumn("seleccion", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseleccion)
            Me.columnvalorClase = New Global.System.Data.DataColumn("valorClase", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorClase)
            Me.columnidEstudioControl = New Global.System.Data.DataColumn("idEstudioControl", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioControl)
            Me.columnrelacionBeneficioCosto = New Global.System.Data.DataColumn("relacionBeneficioCosto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrelacionBeneficioCosto)
            Me.columncriterioUno = New Global.System.Data.DataColumn("criterioUno", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncriterioUno)
            Me.columncriterioDos = New Global.System.Data.DataColumn("criterioDos", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncriterioDos)
            Me.columncriterioTres = New Global.System.Data.DataColumn("criterioTres", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncriterioTres)
            Me.columncriterioCuatro = New Global.System.Data.DataColumn("criterioCuatro", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncriterioCuatro)
            Me.columnidProteccionExistente = New Global.System.Data.DataColumn("idProteccionExistente", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidProteccionExistente)
            Me.columnidRiesgoResidual = New Global.System.Data.DataColumn("idRiesgoResidual", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidRiesgoResidual)
            Me.columnidEstudioAmenazaControl = New Global.System.Data.DataColumn("idEstudioAmenazaControl", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioAmenazaControl)
            Me.columnidAmenazaControl = New Global.System.Data.DataColumn("idAmenazaControl", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidAmenazaControl)
            Me.columnidEficiencia = New Global.System.Data.DataColumn("idEficiencia", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEficiencia)
            Me.columnpromedioClaseControl = New Global.System.Data.DataColumn("promedioClaseControl", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpromedioClaseControl)
            Me.columnidProteccionEmpresa = New Global.System.Data.DataColumn("idProteccionEmpresa", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidProteccionEmpresa)
            Me.columnidEmpresa = New Global.System.Data.DataColumn("idEmpresa", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEmpresa)
            Me.columnidControl = New Global.System.Data.DataColumn("idControl", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidControl)
            Me.columnvalorRiesgoInherente = New Global.System.Data.DataColumn("valorRiesgoInherente", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorRiesgoInherente)
            Me.columnidNivel = New Global.System.Data.DataColumn("idNivel", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidNivel)
            Me.columntieneControl = New Global.System.Data.DataColumn("tieneControl", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntieneControl)
            Me.columnidUsuario = New Global.System.Data.DataColumn("idUsuario", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidUsuario)
            Me.columnseleccion.DefaultValue = CType(false,Boolean)
            Me.columnrelacionBeneficioCosto.DefaultValue = CType("",String)
            Me.columncriterioUno.DefaultValue = CType(false,Boolean)
            Me.columncriterioDos.DefaultValue = CType(false,Boolean)
            Me.columncriterioTres.DefaultValue = CType(false,Boolean)
            Me.columncriterioCuatro.DefaultValue = CType(false,Boolean)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblEvaluacionProteccionOfrecidaRow() As TblEvaluacionProteccionOfrecidaRow
            Return CType(Me.NewRow,TblEvaluacionProteccionOfrecidaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblEvaluacionProteccionOfrecidaRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblEvaluacionProteccionOfrecidaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblEvaluacionProteccionOfrecidaRowChangedEvent) Is Nothing) Then
                RaiseEvent TblEvaluacionProteccionOfrecidaRowChanged(Me, New TblEvaluacionProteccionOfrecidaRowChangeEvent(CType(e.Row,TblEvaluacionProteccionOfrecidaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblEvaluacionProteccionOfrecidaRowChangingEvent) Is Nothing) Then
                RaiseEvent TblEvaluacionProteccionOfrecidaRowChanging(Me, New TblEvaluacionProteccionOfrecidaRowChangeEvent(CType(e.Row,TblEvaluacionProteccionOfrecidaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblEvaluacionProteccionOfrecidaRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblEvaluacionProteccionOfrecidaRowDeleted(Me, New TblEvaluacionProteccionOfrecidaRowChangeEvent(CType(e.Row,TblEvaluacionProteccionOfrecidaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblEvaluacionProteccionOfrecidaRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblEvaluacionProteccionOfrecidaRowDeleting(Me, New TblEvaluacionProteccionOfrecidaRowChangeEvent(CType(e.Row,TblEvaluacionProteccionOfrecidaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblEvaluacionProteccionOfrecidaRow(ByVal row As TblEvaluacionProteccionOfrecidaRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsEvaluacionProteccionOfrecida = New DsEvaluacionProteccionOfrecida()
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
            attribute2.FixedValue = "TblEvaluacionProteccionOfrecidaDataTable"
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
    Partial Public Class TblEvaluacionProteccionOfrecidaRow
        Inherits Global.System.Data.DataRow
        
        Private tableTblEvaluacionProteccionOfrecida As TblEvaluacionProteccionOfrecidaDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblEvaluacionProteccionOfrecida = CType(Me.Table,TblEvaluacionProteccionOfrecidaDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioAmenaza() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEvaluacionProteccionOfrecida.idEstudioAmenazaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioAmenaza' de la tabla 'TblEvaluacionProteccionOfrec"& _ 
                            "ida' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEvaluacionProteccionOfrecida.idEstudioAmenazaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioEscenario() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEvaluacionProteccionOfrecida.idEstudioEscenarioColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioEscenario' de la tabla 'TblEvaluacionProteccionOfr"& _ 
                            "ecida' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEvaluacionProteccionOfrecida.idEstudioEscenarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idFrecuenciaAplicacion() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEvaluacionProteccionOfrecida.idFrecuenciaAplicacionColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idFrecuenciaAplicacion' de la tabla 'TblEvaluacionProteccio"& _ 
                            "nOfrecida' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEvaluacionProteccionOfrecida.idFrecuenciaAplicacionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idTipo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEvaluacionProteccionOfrecida.idTipoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idTipo' de la tabla 'TblEvaluacionProteccionOfrecida' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEvaluacionProteccionOfrecida.idTipoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCosto() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEvaluacionProteccionOfrecida.idCostoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idCosto' de la tabla 'TblEvaluacionProteccionOfrecida' es D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEvaluacionProteccionOfrecida.idCostoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idBeneficio() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEvaluacionProteccionOfrecida.idBeneficioColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idBeneficio' de la tabla 'TblEvaluacionProteccionOfrecida'"& _ 
                            " es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEvaluacionProteccionOfrecida.idBeneficioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seleccion() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblEvaluacionProteccionOfrecida.seleccionColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'seleccion' de la tabla 'TblEvaluacionProteccionOfrecida' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEvaluacionProteccionOfrecida.seleccionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valorClase() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblEvaluacionProteccionOfrecida.valorClaseColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorClase' de la tabla 'TblEvaluacionProteccionOfrecida' "& _ 
                            "es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEvaluacionProteccionOfrecida.valorClaseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioControl() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEvaluacionProteccionOfrecida.idEstudioControlColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioControl' de la tabla 'TblEvaluacionProteccionOfrec"& _ 
                            "ida' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEvaluacionProteccionOfrecida.idEstudioControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property relacionBeneficioCosto() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEvaluacionProteccionOfrecida.relacionBeneficioCostoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'relacionBeneficioCosto' de la tabla 'TblEvaluacionProteccion"& _ 
                            "Ofrecida' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEvaluacionProteccionOfrecida.relacionBeneficioCostoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property criterioUno() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblEvaluacionProteccionOfrecida.criterioUnoColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'criterioUno' de la tabla 'TblEvaluacionProteccionOfrecida'"& _ 
                            " es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEvaluacionProteccionOfrecida.criterioUnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property criterioDos() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblEvaluacionProteccionOfrecida.criterioDosColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'criterioDos' de la tabla 'TblEvaluacionProteccionOfrecida'"& _ 
                            " es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEvaluacionProteccionOfrecida.criterioDosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property criterioTres() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblEvaluacionProteccionOfrecida.criterioTresColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'criterioTres' de la tabla 'TblEvaluacionProteccionOfrecida'"& _ 
                            " es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEvaluacionProteccionOfrecida.criterioTresColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property criterioCuatro() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblEvaluacionProteccionOfrecida.criterioCuatroColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'criterioCuatro' de la tabla 'TblEvaluacionProteccionOfrecid"& _ 
                            "a' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEvaluacionProteccionOfrecida.criterioCuatroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idProteccionExistente() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEvaluacionProteccionOfrecida.idProteccionExistenteColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idProteccionExistente' de la tabla 'TblEvaluacionProteccion"& _ 
                            "Ofrecida' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEvaluacionProteccionOfrecida.idProteccionExistenteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idRiesgoResidual() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEvaluacionProteccionOfrecida.idRiesgoResidualColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idRiesgoResidual' de la tabla 'TblEvaluacionProteccionOfreci"& _ 
                            "da' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEvaluacionProteccionOfrecida.idRiesgoResidualColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioAmenazaControl() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEvaluacionProteccionOfrecida.idEstudioAmenazaControlColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioAmenazaControl' de la tabla 'TblEvaluacionProteccio"& _ 
                            "nOfrecida' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEvaluacionProteccionOfrecida.idEstudioAmenazaControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idAmenazaControl() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEvaluacionProteccionOfrecida.idAmenazaControlColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idAmenazaControl' de la tabla 'TblEvaluacionProteccionOfrec"& _ 
                            "ida' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEvaluacionProteccionOfrecida.idAmenazaControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEficiencia() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEvaluacionProteccionOfrecida.idEficienciaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEficiencia' de la tabla 'TblEvaluacionProteccionOfrecida'"& _ 
                            " es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEvaluacionProteccionOfrecida.idEficienciaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property promedioClaseControl() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTblEvaluacionProteccionOfrecida.promedioClaseControlColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'promedioClaseControl' de la tabla 'TblEvaluacionProteccionO"& _ 
                            "frecida' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEvaluacionProteccionOfrecida.promedioClaseControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idProteccionEmpresa() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEvaluacionProteccionOfrecida.idProteccionEmpresaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idProteccionEmpresa' de la tabla 'TblEvaluacionProteccionOf"& _ 
                            "recida' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEvaluacionProteccionOfrecida.idProteccionEmpresaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEmpresa() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEvaluacionProteccionOfrecida.idEmpresaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEmpresa' de la tabla 'TblEvaluacionProteccionOfrecida' es"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEvaluacionProteccionOfrecida.idEmpresaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idControl() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEvaluacionProteccionOfrecida.idControlColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idControl' de la tabla 'TblEvaluacionProteccionOfrecida' es"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEvaluacionProteccionOfrecida.idControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valorRiesgoInherente() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEvaluacionProteccionOfrecida.valorRiesgoInherenteColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorRiesgoInherente' de la tabla 'TblEvaluacionProteccionO"& _ 
                            "frecida' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEvaluacionProteccionOfrecida.valorRiesgoInherenteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idNivel() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEvaluacionProteccionOfrecida.idNivelColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idNivel' de la tabla 'TblEvaluacionProteccionOfrecida' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEvaluacionProteccionOfrecida.idNivelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tieneControl() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblEvaluacionProteccionOfrecida.tieneControlColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'tieneControl' de la tabla 'TblEvaluacionProteccionOfrecida'"& _ 
                            " es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEvaluacionProteccionOfrecida.tieneControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idUsuario() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEvaluacionProteccionOfrecida.idUsuarioColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idUsuario' de la tabla 'TblEvaluacionProteccionOfrecida' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEvaluacionProteccionOfrecida.idUsuarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblEvaluacionProteccionOfrecida.idEstudioAmenazaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioAmenazaNull()
            Me(Me.tableTblEvaluacionProteccionOfrecida.idEstudioAmenazaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioEscenarioNull() As Boolean
            Return Me.IsNull(Me.tableTblEvaluacionProteccionOfrecida.idEstudioEscenarioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioEscenarioNull()
            Me(Me.tableTblEvaluacionProteccionOfrecida.idEstudioEscenarioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidFrecuenciaAplicacionNull() As Boolean
            Return Me.IsNull(Me.tableTblEvaluacionProteccionOfrecida.idFrecuenciaAplicacionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidFrecuenciaAplicacionNull()
            Me(Me.tableTblEvaluacionProteccionOfrecida.idFrecuenciaAplicacionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidTipoNull() As Boolean
            Return Me.IsNull(Me.tableTblEvaluacionProteccionOfrecida.idTipoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidTipoNull()
            Me(Me.tableTblEvaluacionProteccionOfrecida.idTipoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCostoNull() As Boolean
            Return Me.IsNull(Me.tableTblEvaluacionProteccionOfrecida.idCostoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCostoNull()
            Me(Me.tableTblEvaluacionProteccionOfrecida.idCostoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidBeneficioNull() As Boolean
            Return Me.IsNull(Me.tableTblEvaluacionProteccionOfrecida.idBeneficioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidBeneficioNull()
            Me(Me.tableTblEvaluacionProteccionOfrecida.idBeneficioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsseleccionNull() As Boolean
            Return Me.IsNull(Me.tableTblEvaluacionProteccionOfrecida.seleccionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetseleccionNull()
            Me(Me.tableTblEvaluacionProteccionOfrecida.seleccionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorClaseNull() As Boolean
            Return Me.IsNull(Me.tableTblEvaluacionProteccionOfrecida.valorClaseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorClaseNull()
            Me(Me.tableTblEvaluacionProteccionOfrecida.valorClaseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEvaluacionProteccionOfrecida.idEstudioControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioControlNull()
            Me(Me.tableTblEvaluacionProteccionOfrecida.idEstudioControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsrelacionBeneficioCostoNull() As Boolean
            Return Me.IsNull(Me.tableTblEvaluacionProteccionOfrecida.relacionBeneficioCostoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetrelacionBeneficioCostoNull()
            Me(Me.tableTblEvaluacionProteccionOfrecida.relacionBeneficioCostoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscriterioUnoNull() As Boolean
            Return Me.IsNull(Me.tableTblEvaluacionProteccionOfrecida.criterioUnoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcriterioUnoNull()
            Me(Me.tableTblEvaluacionProteccionOfrecida.criterioUnoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscriterioDosNull() As Boolean
            Return Me.IsNull(Me.tableTblEvaluacionProteccionOfrecida.criterioDosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcriterioDosNull()
            Me(Me.tableTblEvaluacionProteccionOfrecida.criterioDosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscriterioTresNull() As Boolean
            Return Me.IsNull(Me.tableTblEvaluacionProteccionOfrecida.criterioTresColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcriterioTresNull()
            Me(Me.tableTblEvaluacionProteccionOfrecida.criterioTresColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscriterioCuatroNull() As Boolean
            Return Me.IsNull(Me.tableTblEvaluacionProteccionOfrecida.criterioCuatroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcriterioCuatroNull()
            Me(Me.tableTblEvaluacionProteccionOfrecida.criterioCuatroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidProteccionExistenteNull() As Boolean
            Return Me.IsNull(Me.tableTblEvaluacionProteccionOfrecida.idProteccionExistenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidProteccionExistenteNull()
            Me(Me.tableTblEvaluacionProteccionOfrecida.idProteccionExistenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidRiesgoResidualNull() As Boolean
            Return Me.IsNull(Me.tableTblEvaluacionProteccionOfrecida.idRiesgoResidualColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidRiesgoResidualNull()
            Me(Me.tableTblEvaluacionProteccionOfrecida.idRiesgoResidualColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioAmenazaControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEvaluacionProteccionOfrecida.idEstudioAmenazaControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioAmenazaControlNull()
            Me(Me.tableTblEvaluacionProteccionOfrecida.idEstudioAmenazaControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidAmenazaControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEvaluacionProteccionOfrecida.idAmenazaControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidAmenazaControlNull()
            Me(Me.tableTblEvaluacionProteccionOfrecida.idAmenazaControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEficienciaNull() As Boolean
            Return Me.IsNull(Me.tableTblEvaluacionProteccionOfrecida.idEficienciaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEficienciaNull()
            Me(Me.tableTblEvaluacionProteccionOfrecida.idEficienciaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IspromedioClaseControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEvaluacionProteccionOfrecida.promedioClaseControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetpromedioClaseControlNull()
            Me(Me.tableTblEvaluacionProteccionOfrecida.promedioClaseControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidProteccionEmpresaNull() As Boolean
            Return Me.IsNull(Me.tableTblEvaluacionProteccionOfrecida.idProteccionEmpresaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidProteccionEmpresaNull()
            Me(Me.tableTblEvaluacionProteccionOfrecida.idProteccionEmpresaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEmpresaNull() As Boolean
            Return Me.IsNull(Me.tableTblEvaluacionProteccionOfrecida.idEmpresaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEmpresaNull()
            Me(Me.tableTblEvaluacionProteccionOfrecida.idEmpresaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEvaluacionProteccionOfrecida.idControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidControlNull()
            Me(Me.tableTblEvaluacionProteccionOfrecida.idControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorRiesgoInherenteNull() As Boolean
            Return Me.IsNull(Me.tableTblEvaluacionProteccionOfrecida.valorRiesgoInherenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorRiesgoInherenteNull()
            Me(Me.tableTblEvaluacionProteccionOfrecida.valorRiesgoInherenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidNivelNull() As Boolean
            Return Me.IsNull(Me.tableTblEvaluacionProteccionOfrecida.idNivelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidNivelNull()
            Me(Me.tableTblEvaluacionProteccionOfrecida.idNivelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstieneControlNull() As Boolean
            Return Me.IsNull(Me.tableTblEvaluacionProteccionOfrecida.tieneControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettieneControlNull()
            Me(Me.tableTblEvaluacionProteccionOfrecida.tieneControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidUsuarioNull() As Boolean
            Return Me.IsNull(Me.tableTblEvaluacionProteccionOfrecida.idUsuarioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidUsuarioNull()
            Me(Me.tableTblEvaluacionProteccionOfrecida.idUsuarioColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblEvaluacionProteccionOfrecidaRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TblEvaluacionProteccionOfrecidaRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblEvaluacionProteccionOfrecidaRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblEvaluacionProteccionOfrecidaRow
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
