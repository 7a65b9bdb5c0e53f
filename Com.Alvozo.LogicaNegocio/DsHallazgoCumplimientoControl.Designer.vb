'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsHallazgoCumplimientoControl"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class DsHallazgoCumplimientoControl
    Inherits Global.System.Data.DataSet
    
    Private tableTblHallazgoCumplimientoControl As TblHallazgoCumplimientoControlDataTable
    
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
            If (Not (ds.Tables("TblHallazgoCumplimientoControl")) Is Nothing) Then
                MyBase.Tables.Add(New TblHallazgoCumplimientoControlDataTable(ds.Tables("TblHallazgoCumplimientoControl")))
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
    Public ReadOnly Property TblHallazgoCumplimientoControl() As TblHallazgoCumplimientoControlDataTable
        Get
            Return Me.tableTblHallazgoCumplimientoControl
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
        Dim cln As DsHallazgoCumplimientoControl = CType(MyBase.Clone,DsHallazgoCumplimientoControl)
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
            If (Not (ds.Tables("TblHallazgoCumplimientoControl")) Is Nothing) Then
                MyBase.Tables.Add(New TblHallazgoCumplimientoControlDataTable(ds.Tables("TblHallazgoCumplimientoControl")))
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
        Me.tableTblHallazgoCumplimientoControl = CType(MyBase.Tables("TblHallazgoCumplimientoControl"),TblHallazgoCumplimientoControlDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblHallazgoCumplimientoControl) Is Nothing) Then
                Me.tableTblHallazgoCumplimientoControl.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsHallazgoCumplimientoControl"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsHallazgoCumplimientoControl.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblHallazgoCumplimientoControl = New TblHallazgoCumplimientoControlDataTable()
        MyBase.Tables.Add(Me.tableTblHallazgoCumplimientoControl)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblHallazgoCumplimientoControl() As Boolean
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
        Dim ds As DsHallazgoCumplimientoControl = New DsHallazgoCumplimientoControl()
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
    
    Public Delegate Sub TblHallazgoCumplimientoControlRowChangeEventHandler(ByVal sender As Object, ByVal e As TblHallazgoCumplimientoControlRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class TblHallazgoCumplimientoControlDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnidHallazgoCumplimientoControl As Global.System.Data.DataColumn
        
        Private columnidEstudioAmenazaAuditoria As Global.System.Data.DataColumn
        
        Private columndescripcionHallazgo As Global.System.Data.DataColumn
        
        Private columndetalleHallazgo As Global.System.Data.DataColumn
        
        Private columnidUsuario As Global.System.Data.DataColumn
        
        Private columnidPlanAuditoria As Global.System.Data.DataColumn
        
        Private columnidEstudioOficinaAuditoria As Global.System.Data.DataColumn
        
        Private columnimpacto As Global.System.Data.DataColumn
        
        Private columnrecomendacion As Global.System.Data.DataColumn
        
        Private columnidPrioridad As Global.System.Data.DataColumn
        
        Private columnauditor As Global.System.Data.DataColumn
        
        Private columnfechaRevision As Global.System.Data.DataColumn
        
        Private columnrevisadoCon As Global.System.Data.DataColumn
        
        Private columnaceptado As Global.System.Data.DataColumn
        
        Private columnidPrioridadImpacto As Global.System.Data.DataColumn
        
        Private columnvalorImpacto As Global.System.Data.DataColumn
        
        Private columnprirodadReco As Global.System.Data.DataColumn
        
        Private columnidMotivoIncumplimientoSgr As Global.System.Data.DataColumn
        
        Private columnmotivo As Global.System.Data.DataColumn
        
        Private columnnombreArea As Global.System.Data.DataColumn
        
        Private columnidEstudioAmenaza As Global.System.Data.DataColumn
        
        Private columncausas As Global.System.Data.DataColumn
        
        Private columnaceptadoS As Global.System.Data.DataColumn
        
        Private columnobjetivos As Global.System.Data.DataColumn
        
        Private columnareas As Global.System.Data.DataColumn
        
        Private columncumplimiento As Global.System.Data.DataColumn
        
        Private columnproteccionExistente As Global.System.Data.DataColumn
        
        Private columnriesgoResidual As Global.System.Data.DataColumn
        
        Private columnalcance As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblHallazgoCumplimientoControl"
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
        Public ReadOnly Property idHallazgoCumplimientoControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidHallazgoCumplimientoControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioAmenazaAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioAmenazaAuditoria
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionHallazgoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionHallazgo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property detalleHallazgoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndetalleHallazgo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idUsuarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidUsuario
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idPlanAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidPlanAuditoria
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioOficinaAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioOficinaAuditoria
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property impactoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnimpacto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property recomendacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrecomendacion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idPrioridadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidPrioridad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property auditorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnauditor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fechaRevisionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfechaRevision
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property revisadoConColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrevisadoCon
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property aceptadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnaceptado
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idPrioridadImpactoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidPrioridadImpacto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valorImpactoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorImpacto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property prirodadRecoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnprirodadReco
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idMotivoIncumplimientoSgrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidMotivoIncumplimientoSgr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property motivoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmotivo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nombreAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioAmenaza
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property causasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncausas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property aceptadoSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnaceptadoS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property objetivosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnobjetivos
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property areasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnareas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cumplimientoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncumplimiento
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
        Public ReadOnly Property alcanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnalcance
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblHallazgoCumplimientoControlRow
            Get
                Return CType(Me.Rows(index),TblHallazgoCumplimientoControlRow)
            End Get
        End Property
        
        Public Event TblHallazgoCumplimientoControlRowChanging As TblHallazgoCumplimientoControlRowChangeEventHandler
        
        Public Event TblHallazgoCumplimientoControlRowChanged As TblHallazgoCumplimientoControlRowChangeEventHandler
        
        Public Event TblHallazgoCumplimientoControlRowDeleting As TblHallazgoCumplimientoControlRowChangeEventHandler
        
        Public Event TblHallazgoCumplimientoControlRowDeleted As TblHallazgoCumplimientoControlRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblHallazgoCumplimientoControlRow(ByVal row As TblHallazgoCumplimientoControlRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblHallazgoCumplimientoControlRow( _
                    ByVal idHallazgoCumplimientoControl As Integer,  _
                    ByVal idEstudioAmenazaAuditoria As Integer,  _
                    ByVal descripcionHallazgo As String,  _
                    ByVal detalleHallazgo As String,  _
                    ByVal idUsuario As Integer,  _
                    ByVal idPlanAuditoria As Integer,  _
                    ByVal idEstudioOficinaAuditoria As Integer,  _
                    ByVal impacto As String,  _
                    ByVal recomendacion As String,  _
                    ByVal idPrioridad As Integer,  _
                    ByVal auditor As String,  _
                    ByVal fechaRevision As Date,  _
                    ByVal revisadoCon As String,  _
                    ByVal aceptado As Boolean,  _
                    ByVal idPrioridadImpacto As Integer,  _
                    ByVal valorImpacto As String,  _
                    ByVal prirodadReco As String,  _
                    ByVal idMotivoIncumplimientoSgr As Integer,  _
                    ByVal motivo As String,  _
                    ByVal nombreArea As String,  _
                    ByVal idEstudioAmenaza As Integer,  _
                    ByVal causas As String,  _
                    ByVal aceptadoS As String,  _
                    ByVal objetivos As String,  _
                    ByVal areas As String,  _
                    ByVal cumplimiento As String,  _
                    ByVal proteccionExistente As String,  _
                    ByVal riesgoResidual As String,  _
                    ByVal alcance As String) As TblHallazgoCumplimientoControlRow
            Dim rowTblHallazgoCumplimientoControlRow As TblHallazgoCumplimientoControlRow = CType(Me.NewRow,TblHallazgoCumplimientoControlRow)
            Dim columnValuesArray() As Object = New Object() {idHallazgoCumplimientoControl, idEstudioAmenazaAuditoria, descripcionHallazgo, detalleHallazgo, idUsuario, idPlanAuditoria, idEstudioOficinaAuditoria, impacto, recomendacion, idPrioridad, auditor, fechaRevision, revisadoCon, aceptado, idPrioridadImpacto, valorImpacto, prirodadReco, idMotivoIncumplimientoSgr, motivo, nombreArea, idEstudioAmenaza, causas, aceptadoS, objetivos, areas, cumplimiento, proteccionExistente, riesgoResidual, alcance}
            rowTblHallazgoCumplimientoControlRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblHallazgoCumplimientoControlRow)
            Return rowTblHallazgoCumplimientoControlRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblHallazgoCumplimientoControlDataTable = CType(MyBase.Clone,TblHallazgoCumplimientoControlDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblHallazgoCumplimientoControlDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnidHallazgoCumplimientoControl = MyBase.Columns("idHallazgoCumplimientoControl")
            Me.columnidEstudioAmenazaAuditoria = MyBase.Columns("idEstudioAmenazaAuditoria")
            Me.columndescripcionHallazgo = MyBase.Columns("descripcionHallazgo")
            Me.columndetalleHallazgo = MyBase.Columns("detalleHallazgo")
            Me.columnidUsuario = MyBase.Columns("idUsuario")
            Me.columnidPlanAuditoria = MyBase.Columns("idPlanAuditoria")
            Me.columnidEstudioOficinaAuditoria = MyBase.Columns("idEstudioOficinaAuditoria")
            Me.columnimpacto = MyBase.Columns("impacto")
            Me.columnrecomendacion = MyBase.Columns("recomendacion")
            Me.columnidPrioridad = MyBase.Columns("idPrioridad")
            Me.columnauditor = MyBase.Columns("auditor")
            Me.columnfechaRevision = MyBase.Columns("fechaRevision")
            Me.columnrevisadoCon = MyBase.Columns("revisadoCon")
            Me.columnaceptado = MyBase.Columns("aceptado")
            Me.columnidPrioridadImpacto = MyBase.Columns("idPrioridadImpacto")
            Me.columnvalorImpacto = MyBase.Columns("valorImpacto")
            Me.columnprirodadReco = MyBase.Columns("prirodadReco")
            Me.columnidMotivoIncumplimientoSgr = MyBase.Columns("idMotivoIncumplimientoSgr")
            Me.columnmotivo = MyBase.Columns("motivo")
            Me.columnnombreArea = MyBase.Columns("nombreArea")
            Me.columnidEstudioAmenaza = MyBase.Columns("idEstudioAmenaza")
            Me.columncausas = MyBase.Columns("causas")
            Me.columnaceptadoS = MyBase.Columns("aceptadoS")
            Me.columnobjetivos = MyBase.Columns("objetivos")
            Me.columnareas = MyBase.Columns("areas")
            Me.columncumplimiento = MyBase.Columns("cumplimiento")
            Me.columnproteccionExistente = MyBase.Columns("proteccionExistente")
            Me.columnriesgoResidual = MyBase.Columns("riesgoResidual")
            Me.columnalcance = MyBase.Columns("alcance")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnidHallazgoCumplimientoControl = New Global.System.Data.DataColumn("idHallazgoCumplimientoControl", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidHallazgoCumplimientoControl)
            Me.columnidEstudioAmenazaAuditoria = New Global.System.Data.DataColumn("idEstudioAmenazaAuditoria", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioAmenazaAuditoria)
            Me.columndescripcionHallazgo = New Global.System.Data.DataColumn("descripcionHallazgo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionHallazgo)
            Me.columndetalleHallazgo = New Global.System.Data.DataColumn("detalleHallazgo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndetalleHallazgo)
            Me.columnidUsuario = New Global.System.Data.DataColumn("idUsuario", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidUsuario)
            Me.columnidPlanAuditoria = New Global.System.Data.DataColumn("idPlanAuditoria", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidPlanAuditoria)
            Me.columnidEstudioOficinaAuditoria = New Global.System.Data.DataColumn("idEstudioOficinaAuditoria", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioOficinaAuditoria)
            Me.columnimpacto = New Global.System.Data.DataColumn("impacto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnimpacto)
            Me.columnrecomendacion = New Global.System.Data.DataColumn("recomendacion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrecomendacion)
            Me.columnidPrioridad = New Global.System.Data.DataColumn("idPrioridad", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidPrioridad)
            Me.columnauditor = New Global.System.Data.DataColumn("auditor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnauditor)
            Me.columnfechaRevision = New Global.System.Data.DataColumn("fechaRevision", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfechaRevision)
            Me.columnrevisadoCon = New Global.System.Data.DataColumn("revisadoCon", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrevisadoCon)
            Me.columnaceptado = New Global.System.Data.DataColumn("aceptado", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnaceptado)
            Me.columnidPrioridadImpacto = New Global.System.Data.DataColumn("idPrioridadImpacto", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidPrioridadImpacto)
            Me.columnvalorImpacto = New Global.System.Data.DataColumn("valorImpacto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorImpacto)
            Me.columnprirodadReco = New Global.System.Data.DataColumn("prirodadReco", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnprirodadReco)
            Me.columnidMotivoIncumplimientoSgr = New Global.System.Data.DataColumn("idMotivoIncumplimientoSgr", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidMotivoIncumplimientoSgr)
            Me.columnmotivo = New Global.System.Data.DataColumn("motivo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmotivo)
            Me.columnnombreArea = New Global.System.Data.DataColumn("nombreArea", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreArea)
            Me.columnidEstudioAmenaza = New Global.System.Data.DataColumn("idEstudioAmenaza", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioAmenaza)
            Me.columncausas = New Global.System.Data.DataColumn("causas", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncausas)
            Me.columnaceptadoS = New Global.System.Data.DataColumn("aceptadoS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnaceptadoS)
            Me.columnobjetivos = New Global.System.Data.DataColumn("objetivos", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnobjetivos)
            Me.columnareas = New Global.System.Data.DataColumn("areas", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnareas)
            Me.columncumplimiento = New Global.System.Data.DataColumn("cumplimiento", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncumplimiento)
            Me.columnproteccionExistente = New Global.System.Data.DataColumn("proteccionExistente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnproteccionExistente)
            Me.columnriesgoResidual = New Global.System.Data.DataColumn("riesgoResidual", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnriesgoResidual)
            Me.columnalcance = New Global.System.Data.DataColumn("alcance", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnalcance)
            Me.columndescripcionHallazgo.DefaultValue = CType("",String)
            Me.columndetalleHallazgo.DefaultValue = CType("",String)
            Me.columnimpacto.DefaultValue = CType("",String)
            Me.columnrecomendacion.DefaultValue = CType("",String)
            Me.columnauditor.DefaultValue = CType("",String)
            Me.columnrevisadoCon.DefaultValue = CType("",String)
            Me.columnvalorImpacto.DefaultValue = CType("",String)
            Me.columnprirodadReco.DefaultValue = CType("",String)
            Me.columnmotivo.DefaultValue = CType("",String)
            Me.columnnombreArea.DefaultValue = CType("",String)
            Me.columncausas.DefaultValue = CType("",String)
            Me.columnaceptadoS.DefaultValue = CType("",String)
            Me.columnobjetivos.DefaultValue = CType("",String)
            Me.columnareas.DefaultValue = CType("",String)
            Me.columncumplimiento.DefaultValue = CType("",String)
            Me.columnproteccionExistente.DefaultValue = CType("",String)
            Me.columnriesgoResidual.DefaultValue = CType("",String)
            Me.columnalcance.DefaultValue = CType("",String)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblHallazgoCumplimientoControlRow() As TblHallazgoCumplimientoControlRow
            Return CType(Me.NewRow,TblHallazgoCumplimientoControlRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblHallazgoCumplimientoControlRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblHallazgoCumplimientoControlRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblHallazgoCumplimientoControlRowChangedEvent) Is Nothing) Then
                RaiseEvent TblHallazgoCumplimientoControlRowChanged(Me, New TblHallazgoCumplimientoControlRowChangeEvent(CType(e.Row,TblHallazgoCumplimientoControlRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblHallazgoCumplimientoControlRowChangingEvent) Is Nothing) Then
                RaiseEvent TblHallazgoCumplimientoControlRowChanging(Me, New TblHallazgoCumplimientoControlRowChangeEvent(CType(e.Row,TblHallazgoCumplimientoControlRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblHallazgoCumplimientoControlRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblHallazgoCumplimientoControlRowDeleted(Me, New TblHallazgoCumplimientoControlRowChangeEvent(CType(e.Row,TblHallazgoCumplimientoControlRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblHallazgoCumplimientoControlRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblHallazgoCumplimientoControlRowDeleting(Me, New TblHallazgoCumplimientoControlRowChangeEvent(CType(e.Row,TblHallazgoCumplimientoControlRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblHallazgoCumplimientoControlRow(ByVal row As TblHallazgoCumplimientoControlRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsHallazgoCumplimientoControl = New DsHallazgoCumplimientoControl()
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
            attribute2.FixedValue = "TblHallazgoCumplimientoControlDataTable"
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
    Partial Public Class TblHallazgoCumplimientoControlRow
        Inherits Global.System.Data.DataRow
        
        Private tableTblHallazgoCumplimientoControl As TblHallazgoCumplimientoControlDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblHallazgoCumplimientoControl = CType(Me.Table,TblHallazgoCumplimientoControlDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idHallazgoCumplimientoControl() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.idHallazgoCumplimientoControlColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idHallazgoCumplimientoControl' de la tabla 'TblHallazgoCumpli"& _ 
                            "mientoControl' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.idHallazgoCumplimientoControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioAmenazaAuditoria() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.idEstudioAmenazaAuditoriaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioAmenazaAuditoria' de la tabla 'TblHallazgoCumplimien"& _ 
                            "toControl' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.idEstudioAmenazaAuditoriaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionHallazgo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.descripcionHallazgoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionHallazgo' de la tabla 'TblHallazgoCumplimientoCont"& _ 
                            "rol' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.descripcionHallazgoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property detalleHallazgo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.detalleHallazgoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'detalleHallazgo' de la tabla 'TblHallazgoCumplimientoControl"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.detalleHallazgoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idUsuario() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.idUsuarioColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idUsuario' de la tabla 'TblHallazgoCumplimientoControl' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.idUsuarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idPlanAuditoria() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.idPlanAuditoriaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idPlanAuditoria' de la tabla 'TblHallazgoCumplimientoControl"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.idPlanAuditoriaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioOficinaAuditoria() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.idEstudioOficinaAuditoriaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioOficinaAuditoria' de la tabla 'TblHallazgoCumplimien"& _ 
                            "toControl' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.idEstudioOficinaAuditoriaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property impacto() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.impactoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'impacto' de la tabla 'TblHallazgoCumplimientoControl' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.impactoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property recomendacion() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.recomendacionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'recomendacion' de la tabla 'TblHallazgoCumplimientoControl' "& _ 
                            "es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.recomendacionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idPrioridad() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.idPrioridadColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idPrioridad' de la tabla 'TblHallazgoCumplimientoControl' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.idPrioridadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property auditor() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.auditorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'auditor' de la tabla 'TblHallazgoCumplimientoControl' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.auditorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fechaRevision() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.fechaRevisionColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'fechaRevision' de la tabla 'TblHallazgoCumplimientoControl' "& _ 
                            "es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.fechaRevisionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property revisadoCon() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.revisadoConColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'revisadoCon' de la tabla 'TblHallazgoCumplimientoControl' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.revisadoConColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property aceptado() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.aceptadoColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'aceptado' de la tabla 'TblHallazgoCumplimientoControl' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.aceptadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idPrioridadImpacto() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.idPrioridadImpactoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idPrioridadImpacto' de la tabla 'TblHallazgoCumplimientoCont"& _ 
                            "rol' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.idPrioridadImpactoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valorImpacto() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.valorImpactoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorImpacto' de la tabla 'TblHallazgoCumplimientoControl' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.valorImpactoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property prirodadReco() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.prirodadRecoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'prirodadReco' de la tabla 'TblHallazgoCumplimientoControl' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.prirodadRecoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idMotivoIncumplimientoSgr() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.idMotivoIncumplimientoSgrColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idMotivoIncumplimientoSgr' de la tabla 'TblHallazgoCumplimien"& _ 
                            "toControl' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.idMotivoIncumplimientoSgrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property motivo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.motivoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'motivo' de la tabla 'TblHallazgoCumplimientoControl' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.motivoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombreArea() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.nombreAreaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreArea' de la tabla 'TblHallazgoCumplimientoControl' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.nombreAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioAmenaza() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.idEstudioAmenazaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioAmenaza' de la tabla 'TblHallazgoCumplimientoContro"& _ 
                            "l' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.idEstudioAmenazaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property causas() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.causasColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'causas' de la tabla 'TblHallazgoCumplimientoControl' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.causasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property aceptadoS() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.aceptadoSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'aceptadoS' de la tabla 'TblHallazgoCumplimientoControl' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.aceptadoSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property objetivos() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.objetivosColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'objetivos' de la tabla 'TblHallazgoCumplimientoControl' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.objetivosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property areas() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.areasColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'areas' de la tabla 'TblHallazgoCumplimientoControl' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.areasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cumplimiento() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.cumplimientoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'cumplimiento' de la tabla 'TblHallazgoCumplimientoControl' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.cumplimientoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property proteccionExistente() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.proteccionExistenteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'proteccionExistente' de la tabla 'TblHallazgoCumplimientoCo"& _ 
                            "ntrol' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.proteccionExistenteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property riesgoResidual() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.riesgoResidualColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'riesgoResidual' de la tabla 'TblHallazgoCumplimientoControl'"& _ 
                            " es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.riesgoResidualColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property alcance() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoControl.alcanceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'alcance' de la tabla 'TblHallazgoCumplimientoControl' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoControl.alcanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidHallazgoCumplimientoControlNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.idHallazgoCumplimientoControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidHallazgoCumplimientoControlNull()
            Me(Me.tableTblHallazgoCumplimientoControl.idHallazgoCumplimientoControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioAmenazaAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.idEstudioAmenazaAuditoriaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioAmenazaAuditoriaNull()
            Me(Me.tableTblHallazgoCumplimientoControl.idEstudioAmenazaAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionHallazgoNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.descripcionHallazgoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionHallazgoNull()
            Me(Me.tableTblHallazgoCumplimientoControl.descripcionHallazgoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdetalleHallazgoNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.detalleHallazgoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdetalleHallazgoNull()
            Me(Me.tableTblHallazgoCumplimientoControl.detalleHallazgoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidUsuarioNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.idUsuarioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidUsuarioNull()
            Me(Me.tableTblHallazgoCumplimientoControl.idUsuarioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidPlanAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.idPlanAuditoriaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidPlanAuditoriaNull()
            Me(Me.tableTblHallazgoCumplimientoControl.idPlanAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioOficinaAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.idEstudioOficinaAuditoriaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioOficinaAuditoriaNull()
            Me(Me.tableTblHallazgoCumplimientoControl.idEstudioOficinaAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsimpactoNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.impactoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetimpactoNull()
            Me(Me.tableTblHallazgoCumplimientoControl.impactoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsrecomendacionNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.recomendacionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetrecomendacionNull()
            Me(Me.tableTblHallazgoCumplimientoControl.recomendacionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidPrioridadNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.idPrioridadColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidPrioridadNull()
            Me(Me.tableTblHallazgoCumplimientoControl.idPrioridadColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsauditorNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.auditorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetauditorNull()
            Me(Me.tableTblHallazgoCumplimientoControl.auditorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfechaRevisionNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.fechaRevisionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfechaRevisionNull()
            Me(Me.tableTblHallazgoCumplimientoControl.fechaRevisionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsrevisadoConNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.revisadoConColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetrevisadoConNull()
            Me(Me.tableTblHallazgoCumplimientoControl.revisadoConColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsaceptadoNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.aceptadoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetaceptadoNull()
            Me(Me.tableTblHallazgoCumplimientoControl.aceptadoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidPrioridadImpactoNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.idPrioridadImpactoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidPrioridadImpactoNull()
            Me(Me.tableTblHallazgoCumplimientoControl.idPrioridadImpactoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorImpactoNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.valorImpactoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorImpactoNull()
            Me(Me.tableTblHallazgoCumplimientoControl.valorImpactoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsprirodadRecoNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.prirodadRecoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetprirodadRecoNull()
            Me(Me.tableTblHallazgoCumplimientoControl.prirodadRecoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidMotivoIncumplimientoSgrNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.idMotivoIncumplimientoSgrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidMotivoIncumplimientoSgrNull()
            Me(Me.tableTblHallazgoCumplimientoControl.idMotivoIncumplimientoSgrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmotivoNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.motivoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmotivoNull()
            Me(Me.tableTblHallazgoCumplimientoControl.motivoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.nombreAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreAreaNull()
            Me(Me.tableTblHallazgoCumplimientoControl.nombreAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.idEstudioAmenazaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioAmenazaNull()
            Me(Me.tableTblHallazgoCumplimientoControl.idEstudioAmenazaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscausasNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.causasColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcausasNull()
            Me(Me.tableTblHallazgoCumplimientoControl.causasColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsaceptadoSNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.aceptadoSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetaceptadoSNull()
            Me(Me.tableTblHallazgoCumplimientoControl.aceptadoSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsobjetivosNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.objetivosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetobjetivosNull()
            Me(Me.tableTblHallazgoCumplimientoControl.objetivosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsareasNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.areasColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetareasNull()
            Me(Me.tableTblHallazgoCumplimientoControl.areasColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscumplimientoNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.cumplimientoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcumplimientoNull()
            Me(Me.tableTblHallazgoCumplimientoControl.cumplimientoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsproteccionExistenteNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.proteccionExistenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetproteccionExistenteNull()
            Me(Me.tableTblHallazgoCumplimientoControl.proteccionExistenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsriesgoResidualNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.riesgoResidualColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetriesgoResidualNull()
            Me(Me.tableTblHallazgoCumplimientoControl.riesgoResidualColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsalcanceNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoControl.alcanceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetalcanceNull()
            Me(Me.tableTblHallazgoCumplimientoControl.alcanceColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblHallazgoCumplimientoControlRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TblHallazgoCumplimientoControlRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblHallazgoCumplimientoControlRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblHallazgoCumplimientoControlRow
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
