'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsProceso"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class DsProceso
    Inherits Global.System.Data.DataSet
    
    Private tableTblProceso As TblProcesoDataTable
    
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
            If (Not (ds.Tables("TblProceso")) Is Nothing) Then
                MyBase.Tables.Add(New TblProcesoDataTable(ds.Tables("TblProceso")))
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
    Public ReadOnly Property TblProceso() As TblProcesoDataTable
        Get
            Return Me.tableTblProceso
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
        Dim cln As DsProceso = CType(MyBase.Clone,DsProceso)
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
            If (Not (ds.Tables("TblProceso")) Is Nothing) Then
                MyBase.Tables.Add(New TblProcesoDataTable(ds.Tables("TblProceso")))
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
        Me.tableTblProceso = CType(MyBase.Tables("TblProceso"),TblProcesoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblProceso) Is Nothing) Then
                Me.tableTblProceso.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsProceso"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsProceso.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblProceso = New TblProcesoDataTable()
        MyBase.Tables.Add(Me.tableTblProceso)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblProceso() As Boolean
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
        Dim ds As DsProceso = New DsProceso()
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
    Public Delegate Sub TblProcesoRowChangeEventHandler(ByVal sender As Object, ByVal e As TblProcesoRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblProcesoDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnidEstudio As Global.System.Data.DataColumn
        
        Private columnidProceso As Global.System.Data.DataColumn
        
        Private columnnombreProceso As Global.System.Data.DataColumn
        
        Private columnobjetivoEstudio As Global.System.Data.DataColumn
        
        Private columninicioEstudio As Global.System.Data.DataColumn
        
        Private columnfinEstudio As Global.System.Data.DataColumn
        
        Private columnentradaEstudio As Global.System.Data.DataColumn
        
        Private columnsalidaEstudio As Global.System.Data.DataColumn
        
        Private columnproveedorEstudio As Global.System.Data.DataColumn
        
        Private columnclienteEstudio As Global.System.Data.DataColumn
        
        Private columnrequerimientoCliente As Global.System.Data.DataColumn
        
        Private columnrequerimientoLegal As Global.System.Data.DataColumn
        
        Private columnrequerimientoEmpresa As Global.System.Data.DataColumn
        
        Private columnindicador As Global.System.Data.DataColumn
        
        Private columnrecurso As Global.System.Data.DataColumn
        
        Private columnmetodoSeguimiento As Global.System.Data.DataColumn
        
        Private columnprocesoApoyo As Global.System.Data.DataColumn
        
        Private columndocumentacionEstudio As Global.System.Data.DataColumn
        
        Private columnidTipoEstudio As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblProceso"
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
        Public ReadOnly Property idEstudioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idProcesoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidProceso
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nombreProcesoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreProceso
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property objetivoEstudioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnobjetivoEstudio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property inicioEstudioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columninicioEstudio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property finEstudioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfinEstudio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property entradaEstudioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnentradaEstudio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property salidaEstudioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsalidaEstudio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property proveedorEstudioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnproveedorEstudio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property clienteEstudioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnclienteEstudio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property requerimientoClienteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrequerimientoCliente
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property requerimientoLegalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrequerimientoLegal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property requerimientoEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrequerimientoEmpresa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property indicadorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnindicador
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property recursoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrecurso
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property metodoSeguimientoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmetodoSeguimiento
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property procesoApoyoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnprocesoApoyo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property documentacionEstudioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndocumentacionEstudio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idTipoEstudioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidTipoEstudio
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblProcesoRow
            Get
                Return CType(Me.Rows(index),TblProcesoRow)
            End Get
        End Property
        
        Public Event TblProcesoRowChanging As TblProcesoRowChangeEventHandler
        
        Public Event TblProcesoRowChanged As TblProcesoRowChangeEventHandler
        
        Public Event TblProcesoRowDeleting As TblProcesoRowChangeEventHandler
        
        Public Event TblProcesoRowDeleted As TblProcesoRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblProcesoRow(ByVal row As TblProcesoRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblProcesoRow(ByVal idEstudio As Integer, ByVal idProceso As Integer, ByVal nombreProceso As String, ByVal objetivoEstudio As String, ByVal inicioEstudio As String, ByVal finEstudio As String, ByVal entradaEstudio As String, ByVal salidaEstudio As String, ByVal proveedorEstudio As String, ByVal clienteEstudio As String, ByVal requerimientoCliente As String, ByVal requerimientoLegal As String, ByVal requerimientoEmpresa As String, ByVal indicador As String, ByVal recurso As String, ByVal metodoSeguimiento As String, ByVal procesoApoyo As String, ByVal documentacionEstudio As String, ByVal idTipoEstudio As Integer) As TblProcesoRow
            Dim rowTblProcesoRow As TblProcesoRow = CType(Me.NewRow,TblProcesoRow)
            Dim columnValuesArray() As Object = New Object() {idEstudio, idProceso, nombreProceso, objetivoEstudio, inicioEstudio, finEstudio, entradaEstudio, salidaEstudio, proveedorEstudio, clienteEstudio, requerimientoCliente, requerimientoLegal, requerimientoEmpresa, indicador, recurso, metodoSeguimiento, procesoApoyo, documentacionEstudio, idTipoEstudio}
            rowTblProcesoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblProcesoRow)
            Return rowTblProcesoRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblProcesoDataTable = CType(MyBase.Clone,TblProcesoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblProcesoDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnidEstudio = MyBase.Columns("idEstudio")
            Me.columnidProceso = MyBase.Columns("idProceso")
            Me.columnnombreProceso = MyBase.Columns("nombreProceso")
            Me.columnobjetivoEstudio = MyBase.Columns("objetivoEstudio")
            Me.columninicioEstudio = MyBase.Columns("inicioEstudio")
            Me.columnfinEstudio = MyBase.Columns("finEstudio")
            Me.columnentradaEstudio = MyBase.Columns("entradaEstudio")
            Me.columnsalidaEstudio = MyBase.Columns("salidaEstudio")
            Me.columnproveedorEstudio = MyBase.Columns("proveedorEstudio")
            Me.columnclienteEstudio = MyBase.Columns("clienteEstudio")
            Me.columnrequerimientoCliente = MyBase.Columns("requerimientoCliente")
            Me.columnrequerimientoLegal = MyBase.Columns("requerimientoLegal")
            Me.columnrequerimientoEmpresa = MyBase.Columns("requerimientoEmpresa")
            Me.columnindicador = MyBase.Columns("indicador")
            Me.columnrecurso = MyBase.Columns("recurso")
            Me.columnmetodoSeguimiento = MyBase.Columns("metodoSeguimiento")
            Me.columnprocesoApoyo = MyBase.Columns("procesoApoyo")
            Me.columndocumentacionEstudio = MyBase.Columns("documentacionEstudio")
            Me.columnidTipoEstudio = MyBase.Columns("idTipoEstudio")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnidEstudio = New Global.System.Data.DataColumn("idEstudio", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudio)
            Me.columnidProceso = New Global.System.Data.DataColumn("idProceso", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidProceso)
            Me.columnnombreProceso = New Global.System.Data.DataColumn("nombreProceso", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreProceso)
            Me.columnobjetivoEstudio = New Global.System.Data.DataColumn("objetivoEstudio", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnobjetivoEstudio)
            Me.columninicioEstudio = New Global.System.Data.DataColumn("inicioEstudio", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columninicioEstudio)
            Me.columnfinEstudio = New Global.System.Data.DataColumn("finEstudio", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfinEstudio)
            Me.columnentradaEstudio = New Global.System.Data.DataColumn("entradaEstudio", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnentradaEstudio)
            Me.columnsalidaEstudio = New Global.System.Data.DataColumn("salidaEstudio", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsalidaEstudio)
            Me.columnproveedorEstudio = New Global.System.Data.DataColumn("proveedorEstudio", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnproveedorEstudio)
            Me.columnclienteEstudio = New Global.System.Data.DataColumn("clienteEstudio", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnclienteEstudio)
            Me.columnrequerimientoCliente = New Global.System.Data.DataColumn("requerimientoCliente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrequerimientoCliente)
            Me.columnrequerimientoLegal = New Global.System.Data.DataColumn("requerimientoLegal", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrequerimientoLegal)
            Me.columnrequerimientoEmpresa = New Global.System.Data.DataColumn("requerimientoEmpresa", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrequerimientoEmpresa)
            Me.columnindicador = New Global.System.Data.DataColumn("indicador", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnindicador)
            Me.columnrecurso = New Global.System.Data.DataColumn("recurso", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrecurso)
            Me.columnmetodoSeguimiento = New Global.System.Data.DataColumn("metodoSeguimiento", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmetodoSeguimiento)
            Me.columnprocesoApoyo = New Global.System.Data.DataColumn("procesoApoyo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnprocesoApoyo)
            Me.columndocumentacionEstudio = New Global.System.Data.DataColumn("documentacionEstudio", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndocumentacionEstudio)
            Me.columnidTipoEstudio = New Global.System.Data.DataColumn("idTipoEstudio", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidTipoEstudio)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblProcesoRow() As TblProcesoRow
            Return CType(Me.NewRow,TblProcesoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblProcesoRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblProcesoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblProcesoRowChangedEvent) Is Nothing) Then
                RaiseEvent TblProcesoRowChanged(Me, New TblProcesoRowChangeEvent(CType(e.Row,TblProcesoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblProcesoRowChangingEvent) Is Nothing) Then
                RaiseEvent TblProcesoRowChanging(Me, New TblProcesoRowChangeEvent(CType(e.Row,TblProcesoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblProcesoRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblProcesoRowDeleted(Me, New TblProcesoRowChangeEvent(CType(e.Row,TblProcesoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblProcesoRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblProcesoRowDeleting(Me, New TblProcesoRowChangeEvent(CType(e.Row,TblProcesoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblProcesoRow(ByVal row As TblProcesoRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsProceso = New DsProceso()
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
            attribute2.FixedValue = "TblProcesoDataTable"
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
    Public Class TblProcesoRow
        Inherits Global.System.Data.DataRow
        
        Private tableTblProceso As TblProcesoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblProceso = CType(Me.Table,TblProcesoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudio() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblProceso.idEstudioColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudio' de la tabla 'TblProceso' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblProceso.idEstudioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idProceso() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblProceso.idProcesoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idProceso' de la tabla 'TblProceso' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblProceso.idProcesoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombreProceso() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblProceso.nombreProcesoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreProceso' de la tabla 'TblProceso' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblProceso.nombreProcesoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property objetivoEstudio() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblProceso.objetivoEstudioColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'objetivoEstudio' de la tabla 'TblProceso' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblProceso.objetivoEstudioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property inicioEstudio() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblProceso.inicioEstudioColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'inicioEstudio' de la tabla 'TblProceso' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblProceso.inicioEstudioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property finEstudio() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblProceso.finEstudioColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'finEstudio' de la tabla 'TblProceso' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblProceso.finEstudioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property entradaEstudio() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblProceso.entradaEstudioColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'entradaEstudio' de la tabla 'TblProceso' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblProceso.entradaEstudioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property salidaEstudio() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblProceso.salidaEstudioColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'salidaEstudio' de la tabla 'TblProceso' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblProceso.salidaEstudioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property proveedorEstudio() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblProceso.proveedorEstudioColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'proveedorEstudio' de la tabla 'TblProceso' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblProceso.proveedorEstudioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property clienteEstudio() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblProceso.clienteEstudioColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'clienteEstudio' de la tabla 'TblProceso' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblProceso.clienteEstudioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property requerimientoCliente() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblProceso.requerimientoClienteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'requerimientoCliente' de la tabla 'TblProceso' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblProceso.requerimientoClienteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property requerimientoLegal() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblProceso.requerimientoLegalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'requerimientoLegal' de la tabla 'TblProceso' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblProceso.requerimientoLegalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property requerimientoEmpresa() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblProceso.requerimientoEmpresaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'requerimientoEmpresa' de la tabla 'TblProceso' es DBNu"&
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblProceso.requerimientoEmpresaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property indicador() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblProceso.indicadorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'indicador' de la tabla 'TblProceso' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblProceso.indicadorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property recurso() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblProceso.recursoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'recurso' de la tabla 'TblProceso' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblProceso.recursoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property metodoSeguimiento() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblProceso.metodoSeguimientoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'metodoSeguimiento' de la tabla 'TblProceso' es DBNull."&
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableTblProceso.metodoSeguimientoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property procesoApoyo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblProceso.procesoApoyoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'procesoApoyo' de la tabla 'TblProceso' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblProceso.procesoApoyoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property documentacionEstudio() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblProceso.documentacionEstudioColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'documentacionEstudio' de la tabla 'TblProceso' es DBNu"&
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblProceso.documentacionEstudioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idTipoEstudio() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblProceso.idTipoEstudioColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idTipoEstudio' de la tabla 'TblProceso' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblProceso.idTipoEstudioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioNull() As Boolean
            Return Me.IsNull(Me.tableTblProceso.idEstudioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioNull()
            Me(Me.tableTblProceso.idEstudioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidProcesoNull() As Boolean
            Return Me.IsNull(Me.tableTblProceso.idProcesoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidProcesoNull()
            Me(Me.tableTblProceso.idProcesoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreProcesoNull() As Boolean
            Return Me.IsNull(Me.tableTblProceso.nombreProcesoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreProcesoNull()
            Me(Me.tableTblProceso.nombreProcesoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsobjetivoEstudioNull() As Boolean
            Return Me.IsNull(Me.tableTblProceso.objetivoEstudioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetobjetivoEstudioNull()
            Me(Me.tableTblProceso.objetivoEstudioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsinicioEstudioNull() As Boolean
            Return Me.IsNull(Me.tableTblProceso.inicioEstudioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetinicioEstudioNull()
            Me(Me.tableTblProceso.inicioEstudioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfinEstudioNull() As Boolean
            Return Me.IsNull(Me.tableTblProceso.finEstudioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfinEstudioNull()
            Me(Me.tableTblProceso.finEstudioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsentradaEstudioNull() As Boolean
            Return Me.IsNull(Me.tableTblProceso.entradaEstudioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetentradaEstudioNull()
            Me(Me.tableTblProceso.entradaEstudioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssalidaEstudioNull() As Boolean
            Return Me.IsNull(Me.tableTblProceso.salidaEstudioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsalidaEstudioNull()
            Me(Me.tableTblProceso.salidaEstudioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsproveedorEstudioNull() As Boolean
            Return Me.IsNull(Me.tableTblProceso.proveedorEstudioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetproveedorEstudioNull()
            Me(Me.tableTblProceso.proveedorEstudioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsclienteEstudioNull() As Boolean
            Return Me.IsNull(Me.tableTblProceso.clienteEstudioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetclienteEstudioNull()
            Me(Me.tableTblProceso.clienteEstudioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsrequerimientoClienteNull() As Boolean
            Return Me.IsNull(Me.tableTblProceso.requerimientoClienteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetrequerimientoClienteNull()
            Me(Me.tableTblProceso.requerimientoClienteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsrequerimientoLegalNull() As Boolean
            Return Me.IsNull(Me.tableTblProceso.requerimientoLegalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetrequerimientoLegalNull()
            Me(Me.tableTblProceso.requerimientoLegalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsrequerimientoEmpresaNull() As Boolean
            Return Me.IsNull(Me.tableTblProceso.requerimientoEmpresaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetrequerimientoEmpresaNull()
            Me(Me.tableTblProceso.requerimientoEmpresaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsindicadorNull() As Boolean
            Return Me.IsNull(Me.tableTblProceso.indicadorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetindicadorNull()
            Me(Me.tableTblProceso.indicadorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsrecursoNull() As Boolean
            Return Me.IsNull(Me.tableTblProceso.recursoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetrecursoNull()
            Me(Me.tableTblProceso.recursoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmetodoSeguimientoNull() As Boolean
            Return Me.IsNull(Me.tableTblProceso.metodoSeguimientoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmetodoSeguimientoNull()
            Me(Me.tableTblProceso.metodoSeguimientoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsprocesoApoyoNull() As Boolean
            Return Me.IsNull(Me.tableTblProceso.procesoApoyoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetprocesoApoyoNull()
            Me(Me.tableTblProceso.procesoApoyoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdocumentacionEstudioNull() As Boolean
            Return Me.IsNull(Me.tableTblProceso.documentacionEstudioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdocumentacionEstudioNull()
            Me(Me.tableTblProceso.documentacionEstudioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidTipoEstudioNull() As Boolean
            Return Me.IsNull(Me.tableTblProceso.idTipoEstudioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidTipoEstudioNull()
            Me(Me.tableTblProceso.idTipoEstudioColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblProcesoRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TblProcesoRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblProcesoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblProcesoRow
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
