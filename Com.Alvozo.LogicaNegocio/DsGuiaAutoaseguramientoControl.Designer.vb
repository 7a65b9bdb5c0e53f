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
 Global.System.Xml.Serialization.XmlRootAttribute("DsGuiaAutoaseguramientoControl"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DsGuiaAutoaseguramientoControl
    Inherits Global.System.Data.DataSet
    
    Private tableTblGuiaAutoaseguramientoControl As TblGuiaAutoaseguramientoControlDataTable
    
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
        If (Me.IsBinarySerialized(info, context) = True) Then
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
            If (Not (ds.Tables("TblGuiaAutoaseguramientoControl")) Is Nothing) Then
                MyBase.Tables.Add(New TblGuiaAutoaseguramientoControlDataTable(ds.Tables("TblGuiaAutoaseguramientoControl")))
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
    Public ReadOnly Property TblGuiaAutoaseguramientoControl() As TblGuiaAutoaseguramientoControlDataTable
        Get
            Return Me.tableTblGuiaAutoaseguramientoControl
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(true),  _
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
        Dim cln As DsGuiaAutoaseguramientoControl = CType(MyBase.Clone,DsGuiaAutoaseguramientoControl)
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
            If (Not (ds.Tables("TblGuiaAutoaseguramientoControl")) Is Nothing) Then
                MyBase.Tables.Add(New TblGuiaAutoaseguramientoControlDataTable(ds.Tables("TblGuiaAutoaseguramientoControl")))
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
        Me.tableTblGuiaAutoaseguramientoControl = CType(MyBase.Tables("TblGuiaAutoaseguramientoControl"),TblGuiaAutoaseguramientoControlDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblGuiaAutoaseguramientoControl) Is Nothing) Then
                Me.tableTblGuiaAutoaseguramientoControl.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsGuiaAutoaseguramientoControl"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsGuiaAutoaseguramientoControl.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblGuiaAutoaseguramientoControl = New TblGuiaAutoaseguramientoControlDataTable
        MyBase.Tables.Add(Me.tableTblGuiaAutoaseguramientoControl)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblGuiaAutoaseguramientoControl() As Boolean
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
        Dim ds As DsGuiaAutoaseguramientoControl = New DsGuiaAutoaseguramientoControl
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
    
    Public Delegate Sub TblGuiaAutoaseguramientoControlRowChangeEventHandler(ByVal sender As Object, ByVal e As TblGuiaAutoaseguramientoControlRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class TblGuiaAutoaseguramientoControlDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnidGuiaAutoaseguramientoControl As Global.System.Data.DataColumn
        
        Private columnidEstudioArea As Global.System.Data.DataColumn
        
        Private columnidArea As Global.System.Data.DataColumn
        
        Private columnidEstudioOficina As Global.System.Data.DataColumn
        
        Private columnidOficina As Global.System.Data.DataColumn
        
        Private columnidEstudioAmenaza As Global.System.Data.DataColumn
        
        Private columnidAmenaza As Global.System.Data.DataColumn
        
        Private columnidEstudioAreaControl As Global.System.Data.DataColumn
        
        Private columnidEstudioControl As Global.System.Data.DataColumn
        
        Private columnidControl As Global.System.Data.DataColumn
        
        Private columnidRespuestaEmpresa As Global.System.Data.DataColumn
        
        Private columnidRespuesta As Global.System.Data.DataColumn
        
        Private columncomentario As Global.System.Data.DataColumn
        
        Private columnidMonitoreo As Global.System.Data.DataColumn
        
        Private columnidEstudio As Global.System.Data.DataColumn
        
        Private columnidCargoSupervisor As Global.System.Data.DataColumn
        
        Private columnnombreCargoSupervisor As Global.System.Data.DataColumn
        
        Private columnidCargoEjecutor As Global.System.Data.DataColumn
        
        Private columnnombreCargoEjecutor As Global.System.Data.DataColumn
        
        Private columndescripcionAmenaza As Global.System.Data.DataColumn
        
        Private columnrespondida As Global.System.Data.DataColumn
        
        Private columnvalorRespuesta As Global.System.Data.DataColumn
        
        Private columnidEstudioAmenazaArea As Global.System.Data.DataColumn
        
        Private columnidEstudioAmenazaOficina As Global.System.Data.DataColumn
        
        Private columnidEstudioOficinaAuditoria As Global.System.Data.DataColumn
        
        Private columnidPlanAuditoria As Global.System.Data.DataColumn
        
        Private columnidGuiaCumplControlAud As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblGuiaAutoaseguramientoControl"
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
        Public ReadOnly Property idGuiaAutoaseguramientoControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidGuiaAutoaseguramientoControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioOficinaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioOficina
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idOficinaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidOficina
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioAmenaza
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidAmenaza
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioAreaControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioAreaControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidControl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idRespuestaEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidRespuestaEmpresa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idRespuestaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidRespuesta
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property comentarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncomentario
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idMonitoreoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidMonitoreo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idCargoSupervisorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidCargoSupervisor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nombreCargoSupervisorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreCargoSupervisor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idCargoEjecutorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidCargoEjecutor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nombreCargoEjecutorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreCargoEjecutor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionAmenaza
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property respondidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrespondida
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valorRespuestaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorRespuesta
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioAmenazaAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioAmenazaArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioAmenazaOficinaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioAmenazaOficina
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioOficinaAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioOficinaAuditoria
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idPlanAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidPlanAuditoria
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idGuiaCumplControlAudColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidGuiaCumplControlAud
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblGuiaAutoaseguramientoControlRow
            Get
                Return CType(Me.Rows(index),TblGuiaAutoaseguramientoControlRow)
            End Get
        End Property
        
        Public Event TblGuiaAutoaseguramientoControlRowChanging As TblGuiaAutoaseguramientoControlRowChangeEventHandler
        
        Public Event TblGuiaAutoaseguramientoControlRowChanged As TblGuiaAutoaseguramientoControlRowChangeEventHandler
        
        Public Event TblGuiaAutoaseguramientoControlRowDeleting As TblGuiaAutoaseguramientoControlRowChangeEventHandler
        
        Public Event TblGuiaAutoaseguramientoControlRowDeleted As TblGuiaAutoaseguramientoControlRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblGuiaAutoaseguramientoControlRow(ByVal row As TblGuiaAutoaseguramientoControlRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblGuiaAutoaseguramientoControlRow(ByVal idGuiaAutoaseguramientoControl As Integer, ByVal idEstudioArea As Integer, ByVal idArea As Integer, ByVal idEstudioOficina As Integer, ByVal idOficina As Integer, ByVal idEstudioAmenaza As Integer, ByVal idAmenaza As Integer, ByVal idEstudioAreaControl As Integer, ByVal idEstudioControl As Integer, ByVal idControl As Integer, ByVal idRespuestaEmpresa As Integer, ByVal idRespuesta As Integer, ByVal comentario As String, ByVal idMonitoreo As Integer, ByVal idEstudio As Integer, ByVal idCargoSupervisor As Integer, ByVal nombreCargoSupervisor As String, ByVal idCargoEjecutor As Integer, ByVal nombreCargoEjecutor As String, ByVal descripcionAmenaza As String, ByVal respondida As Boolean, ByVal valorRespuesta As Integer, ByVal idEstudioAmenazaArea As Integer, ByVal idEstudioAmenazaOficina As Integer, ByVal idEstudioOficinaAuditoria As Integer, ByVal idPlanAuditoria As Integer, ByVal idGuiaCumplControlAud As Integer) As TblGuiaAutoaseguramientoControlRow
            Dim rowTblGuiaAutoaseguramientoControlRow As TblGuiaAutoaseguramientoControlRow = CType(Me.NewRow,TblGuiaAutoaseguramientoControlRow)
            Dim columnValuesArray() As Object = New Object() {idGuiaAutoaseguramientoControl, idEstudioArea, idArea, idEstudioOficina, idOficina, idEstudioAmenaza, idAmenaza, idEstudioAreaControl, idEstudioControl, idControl, idRespuestaEmpresa, idRespuesta, comentario, idMonitoreo, idEstudio, idCargoSupervisor, nombreCargoSupervisor, idCargoEjecutor, nombreCargoEjecutor, descripcionAmenaza, respondida, valorRespuesta, idEstudioAmenazaArea, idEstudioAmenazaOficina, idEstudioOficinaAuditoria, idPlanAuditoria, idGuiaCumplControlAud}
            rowTblGuiaAutoaseguramientoControlRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblGuiaAutoaseguramientoControlRow)
            Return rowTblGuiaAutoaseguramientoControlRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblGuiaAutoaseguramientoControlDataTable = CType(MyBase.Clone,TblGuiaAutoaseguramientoControlDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblGuiaAutoaseguramientoControlDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnidGuiaAutoaseguramientoControl = MyBase.Columns("idGuiaAutoaseguramientoControl")
            Me.columnidEstudioArea = MyBase.Columns("idEstudioArea")
            Me.columnidArea = MyBase.Columns("idArea")
            Me.columnidEstudioOficina = MyBase.Columns("idEstudioOficina")
            Me.columnidOficina = MyBase.Columns("idOficina")
            Me.columnidEstudioAmenaza = MyBase.Columns("idEstudioAmenaza")
            Me.columnidAmenaza = MyBase.Columns("idAmenaza")
            Me.columnidEstudioAreaControl = MyBase.Columns("idEstudioAreaControl")
            Me.columnidEstudioControl = MyBase.Columns("idEstudioControl")
            Me.columnidControl = MyBase.Columns("idControl")
            Me.columnidRespuestaEmpresa = MyBase.Columns("idRespuestaEmpresa")
            Me.columnidRespuesta = MyBase.Columns("idRespuesta")
            Me.columncomentario = MyBase.Columns("comentario")
            Me.columnidMonitoreo = MyBase.Columns("idMonitoreo")
            Me.columnidEstudio = MyBase.Columns("idEstudio")
            Me.columnidCargoSupervisor = MyBase.Columns("idCargoSupervisor")
            Me.columnnombreCargoSupervisor = MyBase.Columns("nombreCargoSupervisor")
            Me.columnidCargoEjecutor = MyBase.Columns("idCargoEjecutor")
            Me.columnnombreCargoEjecutor = MyBase.Columns("nombreCargoEjecutor")
            Me.columndescripcionAmenaza = MyBase.Columns("descripcionAmenaza")
            Me.columnrespondida = MyBase.Columns("respondida")
            Me.columnvalorRespuesta = MyBase.Columns("valorRespuesta")
            Me.columnidEstudioAmenazaArea = MyBase.Columns("idEstudioAmenazaArea")
            Me.columnidEstudioAmenazaOficina = MyBase.Columns("idEstudioAmenazaOficina")
            Me.columnidEstudioOficinaAuditoria = MyBase.Columns("idEstudioOficinaAuditoria")
            Me.columnidPlanAuditoria = MyBase.Columns("idPlanAuditoria")
            Me.columnidGuiaCumplControlAud = MyBase.Columns("idGuiaCumplControlAud")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnidGuiaAutoaseguramientoControl = New Global.System.Data.DataColumn("idGuiaAutoaseguramientoControl", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidGuiaAutoaseguramientoControl)
            Me.columnidEstudioArea = New Global.System.Data.DataColumn("idEstudioArea", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioArea)
            Me.columnidArea = New Global.System.Data.DataColumn("idArea", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidArea)
            Me.columnidEstudioOficina = New Global.System.Data.DataColumn("idEstudioOficina", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioOficina)
            Me.columnidOficina = New Global.System.Data.DataColumn("idOficina", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidOficina)
            Me.columnidEstudioAmenaza = New Global.System.Data.DataColumn("idEstudioAmenaza", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioAmenaza)
            Me.columnidAmenaza = New Global.System.Data.DataColumn("idAmenaza", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidAmenaza)
            Me.columnidEstudioAreaControl = New Global.System.Data.DataColumn("idEstudioAreaControl", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioAreaControl)
            Me.columnidEstudioControl = New Global.System.Data.DataColumn("idEstudioControl", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioControl)
            Me.columnidControl = New Global.System.Data.DataColumn("idControl", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidControl)
            Me.columnidRespuestaEmpresa = New Global.System.Data.DataColumn("idRespuestaEmpresa", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidRespuestaEmpresa)
            Me.columnidRespuesta = New Global.System.Data.DataColumn("idRespuesta", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidRespuesta)
            Me.columncomentario = New Global.System.Data.DataColumn("comentario", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncomentario)
            Me.columnidMonitoreo = New Global.System.Data.DataColumn("idMonitoreo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidMonitoreo)
            Me.columnidEstudio = New Global.System.Data.DataColumn("idEstudio", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudio)
            Me.columnidCargoSupervisor = New Global.System.Data.DataColumn("idCargoSupervisor", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCargoSupervisor)
            Me.columnnombreCargoSupervisor = New Global.System.Data.DataColumn("nombreCargoSupervisor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreCargoSupervisor)
            Me.columnidCargoEjecutor = New Global.System.Data.DataColumn("idCargoEjecutor", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCargoEjecutor)
            Me.columnnombreCargoEjecutor = New Global.System.Data.DataColumn("nombreCargoEjecutor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreCargoEjecutor)
            Me.columndescripcionAmenaza = New Global.System.Data.DataColumn("descripcionAmenaza", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionAmenaza)
            Me.columnrespondida = New Global.System.Data.DataColumn("respondida", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrespondida)
            Me.columnvalorRespuesta = New Global.System.Data.DataColumn("valorRespuesta", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorRespuesta)
            Me.columnidEstudioAmenazaArea = New Global.System.Data.DataColumn("idEstudioAmenazaArea", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioAmenazaArea)
            Me.columnidEstudioAmenazaOficina = New Global.System.Data.DataColumn("idEstudioAmenazaOficina", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioAmenazaOficina)
            Me.columnidEstudioOficinaAuditoria = New Global.System.Data.DataColumn("idEstudioOficinaAuditoria", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioOficinaAuditoria)
            Me.columnidPlanAuditoria = New Global.System.Data.DataColumn("idPlanAuditoria", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidPlanAuditoria)
            Me.columnidGuiaCumplControlAud = New Global.System.Data.DataColumn("idGuiaCumplControlAud", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidGuiaCumplControlAud)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblGuiaAutoaseguramientoControlRow() As TblGuiaAutoaseguramientoControlRow
            Return CType(Me.NewRow,TblGuiaAutoaseguramientoControlRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblGuiaAutoaseguramientoControlRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblGuiaAutoaseguramientoControlRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblGuiaAutoaseguramientoControlRowChangedEvent) Is Nothing) Then
                RaiseEvent TblGuiaAutoaseguramientoControlRowChanged(Me, New TblGuiaAutoaseguramientoControlRowChangeEvent(CType(e.Row,TblGuiaAutoaseguramientoControlRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblGuiaAutoaseguramientoControlRowChangingEvent) Is Nothing) Then
                RaiseEvent TblGuiaAutoaseguramientoControlRowChanging(Me, New TblGuiaAutoaseguramientoControlRowChangeEvent(CType(e.Row,TblGuiaAutoaseguramientoControlRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblGuiaAutoaseguramientoControlRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblGuiaAutoaseguramientoControlRowDeleted(Me, New TblGuiaAutoaseguramientoControlRowChangeEvent(CType(e.Row,TblGuiaAutoaseguramientoControlRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblGuiaAutoaseguramientoControlRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblGuiaAutoaseguramientoControlRowDeleting(Me, New TblGuiaAutoaseguramientoControlRowChangeEvent(CType(e.Row,TblGuiaAutoaseguramientoControlRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblGuiaAutoaseguramientoControlRow(ByVal row As TblGuiaAutoaseguramientoControlRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DsGuiaAutoaseguramientoControl = New DsGuiaAutoaseguramientoControl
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
            attribute2.FixedValue = "TblGuiaAutoaseguramientoControlDataTable"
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
    Partial Public Class TblGuiaAutoaseguramientoControlRow
        Inherits Global.System.Data.DataRow
        
        Private tableTblGuiaAutoaseguramientoControl As TblGuiaAutoaseguramientoControlDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblGuiaAutoaseguramientoControl = CType(Me.Table,TblGuiaAutoaseguramientoControlDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idGuiaAutoaseguramientoControl() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblGuiaAutoaseguramientoControl.idGuiaAutoaseguramientoControlColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idGuiaAutoaseguramientoControl' de la tabla 'TblGuiaAutoase"& _ 
                            "guramientoControl' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblGuiaAutoaseguramientoControl.idGuiaAutoaseguramientoControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioArea() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblGuiaAutoaseguramientoControl.idEstudioAreaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioArea' de la tabla 'TblGuiaAutoaseguramientoControl"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblGuiaAutoaseguramientoControl.idEstudioAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idArea() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblGuiaAutoaseguramientoControl.idAreaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idArea' de la tabla 'TblGuiaAutoaseguramientoControl' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblGuiaAutoaseguramientoControl.idAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioOficina() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblGuiaAutoaseguramientoControl.idEstudioOficinaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioOficina' de la tabla 'TblGuiaAutoaseguramientoCont"& _ 
                            "rol' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblGuiaAutoaseguramientoControl.idEstudioOficinaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idOficina() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblGuiaAutoaseguramientoControl.idOficinaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idOficina' de la tabla 'TblGuiaAutoaseguramientoControl' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblGuiaAutoaseguramientoControl.idOficinaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioAmenaza() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblGuiaAutoaseguramientoControl.idEstudioAmenazaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioAmenaza' de la tabla 'TblGuiaAutoaseguramientoCont"& _ 
                            "rol' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblGuiaAutoaseguramientoControl.idEstudioAmenazaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idAmenaza() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblGuiaAutoaseguramientoControl.idAmenazaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idAmenaza' de la tabla 'TblGuiaAutoaseguramientoControl' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblGuiaAutoaseguramientoControl.idAmenazaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioAreaControl() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblGuiaAutoaseguramientoControl.idEstudioAreaControlColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioAreaControl' de la tabla 'TblGuiaAutoaseguramient"& _ 
                            "oControl' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblGuiaAutoaseguramientoControl.idEstudioAreaControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioControl() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblGuiaAutoaseguramientoControl.idEstudioControlColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioControl' de la tabla 'TblGuiaAutoaseguramientoCont"& _ 
                            "rol' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblGuiaAutoaseguramientoControl.idEstudioControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idControl() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblGuiaAutoaseguramientoControl.idControlColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idControl' de la tabla 'TblGuiaAutoaseguramientoControl' es"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblGuiaAutoaseguramientoControl.idControlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idRespuestaEmpresa() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblGuiaAutoaseguramientoControl.idRespuestaEmpresaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idRespuestaEmpresa' de la tabla 'TblGuiaAutoaseguramientoC"& _ 
                            "ontrol' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblGuiaAutoaseguramientoControl.idRespuestaEmpresaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idRespuesta() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblGuiaAutoaseguramientoControl.idRespuestaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idRespuesta' de la tabla 'TblGuiaAutoaseguramientoControl"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblGuiaAutoaseguramientoControl.idRespuestaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property comentario() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblGuiaAutoaseguramientoControl.comentarioColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'comentario' de la tabla 'TblGuiaAutoaseguramientoControl' "& _ 
                            "es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblGuiaAutoaseguramientoControl.comentarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idMonitoreo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblGuiaAutoaseguramientoControl.idMonitoreoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idMonitoreo' de la tabla 'TblGuiaAutoaseguramientoControl' "& _ 
                            "es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblGuiaAutoaseguramientoControl.idMonitoreoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudio() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblGuiaAutoaseguramientoControl.idEstudioColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudio' de la tabla 'TblGuiaAutoaseguramientoControl' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblGuiaAutoaseguramientoControl.idEstudioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCargoSupervisor() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblGuiaAutoaseguramientoControl.idCargoSupervisorColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idCargoSupervisor' de la tabla 'TblGuiaAutoaseguramientoCo"& _ 
                            "ntrol' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblGuiaAutoaseguramientoControl.idCargoSupervisorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombreCargoSupervisor() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblGuiaAutoaseguramientoControl.nombreCargoSupervisorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreCargoSupervisor' de la tabla 'TblGuiaAutoasegurami"& _ 
                            "entoControl' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblGuiaAutoaseguramientoControl.nombreCargoSupervisorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCargoEjecutor() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblGuiaAutoaseguramientoControl.idCargoEjecutorColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idCargoEjecutor' de la tabla 'TblGuiaAutoaseguramientoCont"& _ 
                            "rol' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblGuiaAutoaseguramientoControl.idCargoEjecutorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombreCargoEjecutor() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblGuiaAutoaseguramientoControl.nombreCargoEjecutorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreCargoEjecutor' de la tabla 'TblGuiaAutoasegurami"& _ 
                            "entoControl' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblGuiaAutoaseguramientoControl.nombreCargoEjecutorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionAmenaza() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblGuiaAutoaseguramientoControl.descripcionAmenazaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionAmenaza' de la tabla 'TblGuiaAutoaseguramientoC"& _ 
                            "ontrol' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblGuiaAutoaseguramientoControl.descripcionAmenazaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property respondida() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblGuiaAutoaseguramientoControl.respondidaColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'respondida' de la tabla 'TblGuiaAutoaseguramientoControl"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblGuiaAutoaseguramientoControl.respondidaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valorRespuesta() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblGuiaAutoaseguramientoControl.valorRespuestaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorRespuesta' de la tabla 'TblGuiaAutoaseguramientoCont"& _ 
                            "rol' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblGuiaAutoaseguramientoControl.valorRespuestaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioAmenazaArea() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblGuiaAutoaseguramientoControl.idEstudioAmenazaAreaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioAmenazaArea' de la tabla 'TblGuiaAutoasegurami"& _ 
                            "entoControl' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblGuiaAutoaseguramientoControl.idEstudioAmenazaAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioAmenazaOficina() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblGuiaAutoaseguramientoControl.idEstudioAmenazaOficinaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioAmenazaOficina' de la tabla 'TblGuiaAutoasegura"& _ 
                            "mientoControl' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblGuiaAutoaseguramientoControl.idEstudioAmenazaOficinaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioOficinaAuditoria() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblGuiaAutoaseguramientoControl.idEstudioOficinaAuditoriaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioOficinaAuditoria' de la tabla 'TblGuiaAutoasegur"& _ 
                            "amientoControl' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblGuiaAutoaseguramientoControl.idEstudioOficinaAuditoriaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idPlanAuditoria() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblGuiaAutoaseguramientoControl.idPlanAuditoriaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idPlanAuditoria' de la tabla 'TblGuiaAutoaseguramientoCon"& _ 
                            "trol' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblGuiaAutoaseguramientoControl.idPlanAuditoriaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idGuiaCumplControlAud() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblGuiaAutoaseguramientoControl.idGuiaCumplControlAudColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idGuiaCumplControlAud' de la tabla 'TblGuiaAutoasegurami"& _ 
                            "entoControl' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblGuiaAutoaseguramientoControl.idGuiaCumplControlAudColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidGuiaAutoaseguramientoControlNull() As Boolean
            Return Me.IsNull(Me.tableTblGuiaAutoaseguramientoControl.idGuiaAutoaseguramientoControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidGuiaAutoaseguramientoControlNull()
            Me(Me.tableTblGuiaAutoaseguramientoControl.idGuiaAutoaseguramientoControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblGuiaAutoaseguramientoControl.idEstudioAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioAreaNull()
            Me(Me.tableTblGuiaAutoaseguramientoControl.idEstudioAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblGuiaAutoaseguramientoControl.idAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidAreaNull()
            Me(Me.tableTblGuiaAutoaseguramientoControl.idAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioOficinaNull() As Boolean
            Return Me.IsNull(Me.tableTblGuiaAutoaseguramientoControl.idEstudioOficinaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioOficinaNull()
            Me(Me.tableTblGuiaAutoaseguramientoControl.idEstudioOficinaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidOficinaNull() As Boolean
            Return Me.IsNull(Me.tableTblGuiaAutoaseguramientoControl.idOficinaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidOficinaNull()
            Me(Me.tableTblGuiaAutoaseguramientoControl.idOficinaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblGuiaAutoaseguramientoControl.idEstudioAmenazaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioAmenazaNull()
            Me(Me.tableTblGuiaAutoaseguramientoControl.idEstudioAmenazaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblGuiaAutoaseguramientoControl.idAmenazaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidAmenazaNull()
            Me(Me.tableTblGuiaAutoaseguramientoControl.idAmenazaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioAreaControlNull() As Boolean
            Return Me.IsNull(Me.tableTblGuiaAutoaseguramientoControl.idEstudioAreaControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioAreaControlNull()
            Me(Me.tableTblGuiaAutoaseguramientoControl.idEstudioAreaControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioControlNull() As Boolean
            Return Me.IsNull(Me.tableTblGuiaAutoaseguramientoControl.idEstudioControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioControlNull()
            Me(Me.tableTblGuiaAutoaseguramientoControl.idEstudioControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidControlNull() As Boolean
            Return Me.IsNull(Me.tableTblGuiaAutoaseguramientoControl.idControlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidControlNull()
            Me(Me.tableTblGuiaAutoaseguramientoControl.idControlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidRespuestaEmpresaNull() As Boolean
            Return Me.IsNull(Me.tableTblGuiaAutoaseguramientoControl.idRespuestaEmpresaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidRespuestaEmpresaNull()
            Me(Me.tableTblGuiaAutoaseguramientoControl.idRespuestaEmpresaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidRespuestaNull() As Boolean
            Return Me.IsNull(Me.tableTblGuiaAutoaseguramientoControl.idRespuestaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidRespuestaNull()
            Me(Me.tableTblGuiaAutoaseguramientoControl.idRespuestaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscomentarioNull() As Boolean
            Return Me.IsNull(Me.tableTblGuiaAutoaseguramientoControl.comentarioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcomentarioNull()
            Me(Me.tableTblGuiaAutoaseguramientoControl.comentarioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidMonitoreoNull() As Boolean
            Return Me.IsNull(Me.tableTblGuiaAutoaseguramientoControl.idMonitoreoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidMonitoreoNull()
            Me(Me.tableTblGuiaAutoaseguramientoControl.idMonitoreoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioNull() As Boolean
            Return Me.IsNull(Me.tableTblGuiaAutoaseguramientoControl.idEstudioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioNull()
            Me(Me.tableTblGuiaAutoaseguramientoControl.idEstudioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCargoSupervisorNull() As Boolean
            Return Me.IsNull(Me.tableTblGuiaAutoaseguramientoControl.idCargoSupervisorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCargoSupervisorNull()
            Me(Me.tableTblGuiaAutoaseguramientoControl.idCargoSupervisorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreCargoSupervisorNull() As Boolean
            Return Me.IsNull(Me.tableTblGuiaAutoaseguramientoControl.nombreCargoSupervisorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreCargoSupervisorNull()
            Me(Me.tableTblGuiaAutoaseguramientoControl.nombreCargoSupervisorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCargoEjecutorNull() As Boolean
            Return Me.IsNull(Me.tableTblGuiaAutoaseguramientoControl.idCargoEjecutorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCargoEjecutorNull()
            Me(Me.tableTblGuiaAutoaseguramientoControl.idCargoEjecutorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreCargoEjecutorNull() As Boolean
            Return Me.IsNull(Me.tableTblGuiaAutoaseguramientoControl.nombreCargoEjecutorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreCargoEjecutorNull()
            Me(Me.tableTblGuiaAutoaseguramientoControl.nombreCargoEjecutorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblGuiaAutoaseguramientoControl.descripcionAmenazaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionAmenazaNull()
            Me(Me.tableTblGuiaAutoaseguramientoControl.descripcionAmenazaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsrespondidaNull() As Boolean
            Return Me.IsNull(Me.tableTblGuiaAutoaseguramientoControl.respondidaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetrespondidaNull()
            Me(Me.tableTblGuiaAutoaseguramientoControl.respondidaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorRespuestaNull() As Boolean
            Return Me.IsNull(Me.tableTblGuiaAutoaseguramientoControl.valorRespuestaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorRespuestaNull()
            Me(Me.tableTblGuiaAutoaseguramientoControl.valorRespuestaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioAmenazaAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblGuiaAutoaseguramientoControl.idEstudioAmenazaAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioAmenazaAreaNull()
            Me(Me.tableTblGuiaAutoaseguramientoControl.idEstudioAmenazaAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioAmenazaOficinaNull() As Boolean
            Return Me.IsNull(Me.tableTblGuiaAutoaseguramientoControl.idEstudioAmenazaOficinaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioAmenazaOficinaNull()
            Me(Me.tableTblGuiaAutoaseguramientoControl.idEstudioAmenazaOficinaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioOficinaAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblGuiaAutoaseguramientoControl.idEstudioOficinaAuditoriaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioOficinaAuditoriaNull()
            Me(Me.tableTblGuiaAutoaseguramientoControl.idEstudioOficinaAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidPlanAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblGuiaAutoaseguramientoControl.idPlanAuditoriaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidPlanAuditoriaNull()
            Me(Me.tableTblGuiaAutoaseguramientoControl.idPlanAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidGuiaCumplControlAudNull() As Boolean
            Return Me.IsNull(Me.tableTblGuiaAutoaseguramientoControl.idGuiaCumplControlAudColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidGuiaCumplControlAudNull()
            Me(Me.tableTblGuiaAutoaseguramientoControl.idGuiaCumplControlAudColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblGuiaAutoaseguramientoControlRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TblGuiaAutoaseguramientoControlRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblGuiaAutoaseguramientoControlRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblGuiaAutoaseguramientoControlRow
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
