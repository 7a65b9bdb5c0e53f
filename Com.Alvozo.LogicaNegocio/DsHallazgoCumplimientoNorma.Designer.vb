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
 Global.System.Xml.Serialization.XmlRootAttribute("DsHallazgoCumplimientoNorma"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DsHallazgoCumplimientoNorma
    Inherits Global.System.Data.DataSet
    
    Private tableTblHallazgoCumplimientoNorma As TblHallazgoCumplimientoNormaDataTable
    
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
            If (Not (ds.Tables("TblHallazgoCumplimientoNorma")) Is Nothing) Then
                MyBase.Tables.Add(New TblHallazgoCumplimientoNormaDataTable(ds.Tables("TblHallazgoCumplimientoNorma")))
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
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property TblHallazgoCumplimientoNorma() As TblHallazgoCumplimientoNormaDataTable
        Get
            Return Me.tableTblHallazgoCumplimientoNorma
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible),  _
     Global.System.ComponentModel.BrowsableAttribute(true)>  _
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
        Dim cln As DsHallazgoCumplimientoNorma = CType(MyBase.Clone,DsHallazgoCumplimientoNorma)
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
            If (Not (ds.Tables("TblHallazgoCumplimientoNorma")) Is Nothing) Then
                MyBase.Tables.Add(New TblHallazgoCumplimientoNormaDataTable(ds.Tables("TblHallazgoCumplimientoNorma")))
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
        Me.tableTblHallazgoCumplimientoNorma = CType(MyBase.Tables("TblHallazgoCumplimientoNorma"),TblHallazgoCumplimientoNormaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblHallazgoCumplimientoNorma) Is Nothing) Then
                Me.tableTblHallazgoCumplimientoNorma.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsHallazgoCumplimientoNorma"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsHallazgoCumplimientoNorma.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblHallazgoCumplimientoNorma = New TblHallazgoCumplimientoNormaDataTable()
        MyBase.Tables.Add(Me.tableTblHallazgoCumplimientoNorma)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblHallazgoCumplimientoNorma() As Boolean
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
        Dim ds As DsHallazgoCumplimientoNorma = New DsHallazgoCumplimientoNorma()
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
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub TblHallazgoCumplimientoNormaRowChangeEventHandler(ByVal sender As Object, ByVal e As TblHallazgoCumplimientoNormaRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class TblHallazgoCumplimientoNormaDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnidHallazgoCumplimientoNorma As Global.System.Data.DataColumn

        Private columnidOficinaAuditoria As Global.System.Data.DataColumn

        Private columnidCapitulo As Global.System.Data.DataColumn

        Private columnidPlanAuditoria As Global.System.Data.DataColumn

        Private columndescripcionHallazgo As Global.System.Data.DataColumn

        Private columndetalleHallazgo As Global.System.Data.DataColumn

        Private columnidUsuario As Global.System.Data.DataColumn

        Private columnimpacto As Global.System.Data.DataColumn

        Private columnrecomendacion As Global.System.Data.DataColumn

        Private columnidPrioridad As Global.System.Data.DataColumn

        Private columnauditor As Global.System.Data.DataColumn

        Private columnfechaRevision As Global.System.Data.DataColumn

        Private columnrevisadoCon As Global.System.Data.DataColumn

        Private columnaceptado As Global.System.Data.DataColumn

        Private columnidPrioridadImpacto As Global.System.Data.DataColumn

        Private columncausas As Global.System.Data.DataColumn

        Private columnaceptadoS As Global.System.Data.DataColumn

        Private columnobjetivos As Global.System.Data.DataColumn

        Private columnareas As Global.System.Data.DataColumn

        Private columncumplimiento As Global.System.Data.DataColumn

        Private columnproteccionExistente As Global.System.Data.DataColumn

        Private columnriesgoResidual As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblHallazgoCumplimientoNorma"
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
        Public ReadOnly Property idHallazgoCumplimientoNormaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidHallazgoCumplimientoNorma
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idOficinaAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidOficinaAuditoria
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idCapituloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidCapitulo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idPlanAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidPlanAuditoria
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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblHallazgoCumplimientoNormaRow
            Get
                Return CType(Me.Rows(index),TblHallazgoCumplimientoNormaRow)
            End Get
        End Property

        Public Event TblHallazgoCumplimientoNormaRowChanging As TblHallazgoCumplimientoNormaRowChangeEventHandler

        Public Event TblHallazgoCumplimientoNormaRowChanged As TblHallazgoCumplimientoNormaRowChangeEventHandler

        Public Event TblHallazgoCumplimientoNormaRowDeleting As TblHallazgoCumplimientoNormaRowChangeEventHandler

        Public Event TblHallazgoCumplimientoNormaRowDeleted As TblHallazgoCumplimientoNormaRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblHallazgoCumplimientoNormaRow(ByVal row As TblHallazgoCumplimientoNormaRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblHallazgoCumplimientoNormaRow( _
                    ByVal idHallazgoCumplimientoNorma As Integer,  _
                    ByVal idOficinaAuditoria As Integer,  _
                    ByVal idCapitulo As Integer,  _
                    ByVal idPlanAuditoria As Integer,  _
                    ByVal descripcionHallazgo As String,  _
                    ByVal detalleHallazgo As String,  _
                    ByVal idUsuario As Integer,  _
                    ByVal impacto As String,  _
                    ByVal recomendacion As String,  _
                    ByVal idPrioridad As Integer,  _
                    ByVal auditor As String,  _
                    ByVal fechaRevision As Date,  _
                    ByVal revisadoCon As String,  _
                    ByVal aceptado As Boolean,  _
                    ByVal idPrioridadImpacto As Integer,  _
                    ByVal causas As String,  _
                    ByVal aceptadoS As String,  _
                    ByVal objetivos As String,  _
                    ByVal areas As String,  _
                    ByVal cumplimiento As String,  _
                    ByVal proteccionExistente As String,  _
                    ByVal riesgoResidual As String) As TblHallazgoCumplimientoNormaRow
            Dim rowTblHallazgoCumplimientoNormaRow As TblHallazgoCumplimientoNormaRow = CType(Me.NewRow,TblHallazgoCumplimientoNormaRow)
            Dim columnValuesArray() As Object = New Object() {idHallazgoCumplimientoNorma, idOficinaAuditoria, idCapitulo, idPlanAuditoria, descripcionHallazgo, detalleHallazgo, idUsuario, impacto, recomendacion, idPrioridad, auditor, fechaRevision, revisadoCon, aceptado, idPrioridadImpacto, causas, aceptadoS, objetivos, areas, cumplimiento, proteccionExistente, riesgoResidual}
            rowTblHallazgoCumplimientoNormaRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblHallazgoCumplimientoNormaRow)
            Return rowTblHallazgoCumplimientoNormaRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblHallazgoCumplimientoNormaDataTable = CType(MyBase.Clone,TblHallazgoCumplimientoNormaDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblHallazgoCumplimientoNormaDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnidHallazgoCumplimientoNorma = MyBase.Columns("idHallazgoCumplimientoNorma")
            Me.columnidOficinaAuditoria = MyBase.Columns("idOficinaAuditoria")
            Me.columnidCapitulo = MyBase.Columns("idCapitulo")
            Me.columnidPlanAuditoria = MyBase.Columns("idPlanAuditoria")
            Me.columndescripcionHallazgo = MyBase.Columns("descripcionHallazgo")
            Me.columndetalleHallazgo = MyBase.Columns("detalleHallazgo")
            Me.columnidUsuario = MyBase.Columns("idUsuario")
            Me.columnimpacto = MyBase.Columns("impacto")
            Me.columnrecomendacion = MyBase.Columns("recomendacion")
            Me.columnidPrioridad = MyBase.Columns("idPrioridad")
            Me.columnauditor = MyBase.Columns("auditor")
            Me.columnfechaRevision = MyBase.Columns("fechaRevision")
            Me.columnrevisadoCon = MyBase.Columns("revisadoCon")
            Me.columnaceptado = MyBase.Columns("aceptado")
            Me.columnidPrioridadImpacto = MyBase.Columns("idPrioridadImpacto")
            Me.columncausas = MyBase.Columns("causas")
            Me.columnaceptadoS = MyBase.Columns("aceptadoS")
            Me.columnobjetivos = MyBase.Columns("objetivos")
            Me.columnareas = MyBase.Columns("areas")
            Me.columncumplimiento = MyBase.Columns("cumplimiento")
            Me.columnproteccionExistente = MyBase.Columns("proteccionExistente")
            Me.columnriesgoResidual = MyBase.Columns("riesgoResidual")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnidHallazgoCumplimientoNorma = New Global.System.Data.DataColumn("idHallazgoCumplimientoNorma", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidHallazgoCumplimientoNorma)
            Me.columnidOficinaAuditoria = New Global.System.Data.DataColumn("idOficinaAuditoria", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidOficinaAuditoria)
            Me.columnidCapitulo = New Global.System.Data.DataColumn("idCapitulo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCapitulo)
            Me.columnidPlanAuditoria = New Global.System.Data.DataColumn("idPlanAuditoria", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidPlanAuditoria)
            Me.columndescripcionHallazgo = New Global.System.Data.DataColumn("descripcionHallazgo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionHallazgo)
            Me.columndetalleHallazgo = New Global.System.Data.DataColumn("detalleHallazgo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndetalleHallazgo)
            Me.columnidUsuario = New Global.System.Data.DataColumn("idUsuario", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidUsuario)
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
            Me.columndescripcionHallazgo.DefaultValue = CType("",String)
            Me.columndetalleHallazgo.DefaultValue = CType("",String)
            Me.columnimpacto.DefaultValue = CType("",String)
            Me.columnrecomendacion.DefaultValue = CType("",String)
            Me.columnauditor.DefaultValue = CType("",String)
            Me.columnrevisadoCon.DefaultValue = CType("",String)
            Me.columncausas.DefaultValue = CType("",String)
            Me.columnaceptadoS.DefaultValue = CType("",String)
            Me.columnobjetivos.DefaultValue = CType("",String)
            Me.columnareas.DefaultValue = CType("",String)
            Me.columncumplimiento.DefaultValue = CType("",String)
            Me.columnproteccionExistente.DefaultValue = CType("",String)
            Me.columnriesgoResidual.DefaultValue = CType("",String)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblHallazgoCumplimientoNormaRow() As TblHallazgoCumplimientoNormaRow
            Return CType(Me.NewRow,TblHallazgoCumplimientoNormaRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblHallazgoCumplimientoNormaRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblHallazgoCumplimientoNormaRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblHallazgoCumplimientoNormaRowChangedEvent) Is Nothing) Then
                RaiseEvent TblHallazgoCumplimientoNormaRowChanged(Me, New TblHallazgoCumplimientoNormaRowChangeEvent(CType(e.Row,TblHallazgoCumplimientoNormaRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblHallazgoCumplimientoNormaRowChangingEvent) Is Nothing) Then
                RaiseEvent TblHallazgoCumplimientoNormaRowChanging(Me, New TblHallazgoCumplimientoNormaRowChangeEvent(CType(e.Row,TblHallazgoCumplimientoNormaRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblHallazgoCumplimientoNormaRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblHallazgoCumplimientoNormaRowDeleted(Me, New TblHallazgoCumplimientoNormaRowChangeEvent(CType(e.Row,TblHallazgoCumplimientoNormaRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblHallazgoCumplimientoNormaRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblHallazgoCumplimientoNormaRowDeleting(Me, New TblHallazgoCumplimientoNormaRowChangeEvent(CType(e.Row,TblHallazgoCumplimientoNormaRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblHallazgoCumplimientoNormaRow(ByVal row As TblHallazgoCumplimientoNormaRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsHallazgoCumplimientoNorma = New DsHallazgoCumplimientoNorma()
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
            attribute2.FixedValue = "TblHallazgoCumplimientoNormaDataTable"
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
    Partial Public Class TblHallazgoCumplimientoNormaRow
        Inherits Global.System.Data.DataRow

        Private tableTblHallazgoCumplimientoNorma As TblHallazgoCumplimientoNormaDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblHallazgoCumplimientoNorma = CType(Me.Table,TblHallazgoCumplimientoNormaDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idHallazgoCumplimientoNorma() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoNorma.idHallazgoCumplimientoNormaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idHallazgoCumplimientoNorma' de la tabla 'TblHallazgoCumplimien"& _ 
                            "toNorma' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoNorma.idHallazgoCumplimientoNormaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idOficinaAuditoria() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoNorma.idOficinaAuditoriaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idOficinaAuditoria' de la tabla 'TblHallazgoCumplimientoNorma'"& _ 
                            " es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoNorma.idOficinaAuditoriaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCapitulo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoNorma.idCapituloColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idCapitulo' de la tabla 'TblHallazgoCumplimientoNorma' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoNorma.idCapituloColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idPlanAuditoria() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoNorma.idPlanAuditoriaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idPlanAuditoria' de la tabla 'TblHallazgoCumplimientoNorma' es"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoNorma.idPlanAuditoriaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionHallazgo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoNorma.descripcionHallazgoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionHallazgo' de la tabla 'TblHallazgoCumplimientoNorma"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoNorma.descripcionHallazgoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property detalleHallazgo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoNorma.detalleHallazgoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'detalleHallazgo' de la tabla 'TblHallazgoCumplimientoNorma' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoNorma.detalleHallazgoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idUsuario() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoNorma.idUsuarioColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idUsuario' de la tabla 'TblHallazgoCumplimientoNorma' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoNorma.idUsuarioColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property impacto() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoNorma.impactoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'impacto' de la tabla 'TblHallazgoCumplimientoNorma' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoNorma.impactoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property recomendacion() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoNorma.recomendacionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'recomendacion' de la tabla 'TblHallazgoCumplimientoNorma' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoNorma.recomendacionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idPrioridad() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoNorma.idPrioridadColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idPrioridad' de la tabla 'TblHallazgoCumplimientoNorma' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoNorma.idPrioridadColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property auditor() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoNorma.auditorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'auditor' de la tabla 'TblHallazgoCumplimientoNorma' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoNorma.auditorColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fechaRevision() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoNorma.fechaRevisionColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'fechaRevision' de la tabla 'TblHallazgoCumplimientoNorma' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoNorma.fechaRevisionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property revisadoCon() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoNorma.revisadoConColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'revisadoCon' de la tabla 'TblHallazgoCumplimientoNorma' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoNorma.revisadoConColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property aceptado() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoNorma.aceptadoColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'aceptado' de la tabla 'TblHallazgoCumplimientoNorma' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoNorma.aceptadoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idPrioridadImpacto() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoNorma.idPrioridadImpactoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idPrioridadImpacto' de la tabla 'TblHallazgoCumplimientoNorma"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoNorma.idPrioridadImpactoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property causas() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoNorma.causasColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'causas' de la tabla 'TblHallazgoCumplimientoNorma' es DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoNorma.causasColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property aceptadoS() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoNorma.aceptadoSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'aceptadoS' de la tabla 'TblHallazgoCumplimientoNorma' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoNorma.aceptadoSColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property objetivos() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoNorma.objetivosColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'objetivos' de la tabla 'TblHallazgoCumplimientoNorma' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoNorma.objetivosColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property areas() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoNorma.areasColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'areas' de la tabla 'TblHallazgoCumplimientoNorma' es DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoNorma.areasColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cumplimiento() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoNorma.cumplimientoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'cumplimiento' de la tabla 'TblHallazgoCumplimientoNorma' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoNorma.cumplimientoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property proteccionExistente() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoNorma.proteccionExistenteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'proteccionExistente' de la tabla 'TblHallazgoCumplimientoNor"& _ 
                            "ma' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoNorma.proteccionExistenteColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property riesgoResidual() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblHallazgoCumplimientoNorma.riesgoResidualColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'riesgoResidual' de la tabla 'TblHallazgoCumplimientoNorma' es"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblHallazgoCumplimientoNorma.riesgoResidualColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidHallazgoCumplimientoNormaNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoNorma.idHallazgoCumplimientoNormaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidHallazgoCumplimientoNormaNull()
            Me(Me.tableTblHallazgoCumplimientoNorma.idHallazgoCumplimientoNormaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidOficinaAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoNorma.idOficinaAuditoriaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidOficinaAuditoriaNull()
            Me(Me.tableTblHallazgoCumplimientoNorma.idOficinaAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCapituloNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoNorma.idCapituloColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCapituloNull()
            Me(Me.tableTblHallazgoCumplimientoNorma.idCapituloColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidPlanAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoNorma.idPlanAuditoriaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidPlanAuditoriaNull()
            Me(Me.tableTblHallazgoCumplimientoNorma.idPlanAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionHallazgoNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoNorma.descripcionHallazgoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionHallazgoNull()
            Me(Me.tableTblHallazgoCumplimientoNorma.descripcionHallazgoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdetalleHallazgoNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoNorma.detalleHallazgoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdetalleHallazgoNull()
            Me(Me.tableTblHallazgoCumplimientoNorma.detalleHallazgoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidUsuarioNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoNorma.idUsuarioColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidUsuarioNull()
            Me(Me.tableTblHallazgoCumplimientoNorma.idUsuarioColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsimpactoNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoNorma.impactoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetimpactoNull()
            Me(Me.tableTblHallazgoCumplimientoNorma.impactoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsrecomendacionNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoNorma.recomendacionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetrecomendacionNull()
            Me(Me.tableTblHallazgoCumplimientoNorma.recomendacionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidPrioridadNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoNorma.idPrioridadColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidPrioridadNull()
            Me(Me.tableTblHallazgoCumplimientoNorma.idPrioridadColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsauditorNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoNorma.auditorColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetauditorNull()
            Me(Me.tableTblHallazgoCumplimientoNorma.auditorColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfechaRevisionNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoNorma.fechaRevisionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfechaRevisionNull()
            Me(Me.tableTblHallazgoCumplimientoNorma.fechaRevisionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsrevisadoConNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoNorma.revisadoConColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetrevisadoConNull()
            Me(Me.tableTblHallazgoCumplimientoNorma.revisadoConColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsaceptadoNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoNorma.aceptadoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetaceptadoNull()
            Me(Me.tableTblHallazgoCumplimientoNorma.aceptadoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidPrioridadImpactoNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoNorma.idPrioridadImpactoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidPrioridadImpactoNull()
            Me(Me.tableTblHallazgoCumplimientoNorma.idPrioridadImpactoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscausasNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoNorma.causasColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcausasNull()
            Me(Me.tableTblHallazgoCumplimientoNorma.causasColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsaceptadoSNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoNorma.aceptadoSColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetaceptadoSNull()
            Me(Me.tableTblHallazgoCumplimientoNorma.aceptadoSColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsobjetivosNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoNorma.objetivosColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetobjetivosNull()
            Me(Me.tableTblHallazgoCumplimientoNorma.objetivosColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsareasNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoNorma.areasColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetareasNull()
            Me(Me.tableTblHallazgoCumplimientoNorma.areasColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscumplimientoNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoNorma.cumplimientoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcumplimientoNull()
            Me(Me.tableTblHallazgoCumplimientoNorma.cumplimientoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsproteccionExistenteNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoNorma.proteccionExistenteColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetproteccionExistenteNull()
            Me(Me.tableTblHallazgoCumplimientoNorma.proteccionExistenteColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsriesgoResidualNull() As Boolean
            Return Me.IsNull(Me.tableTblHallazgoCumplimientoNorma.riesgoResidualColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetriesgoResidualNull()
            Me(Me.tableTblHallazgoCumplimientoNorma.riesgoResidualColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblHallazgoCumplimientoNormaRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As TblHallazgoCumplimientoNormaRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblHallazgoCumplimientoNormaRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblHallazgoCumplimientoNormaRow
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
