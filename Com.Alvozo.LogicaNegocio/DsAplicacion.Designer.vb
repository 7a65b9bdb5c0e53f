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
 Global.System.Xml.Serialization.XmlRootAttribute("DsAplicacion"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class DsAplicacion
    Inherits Global.System.Data.DataSet

    Private tableTblAplicacion As TblAplicacionDataTable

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
            If (Not (ds.Tables("TblAplicacion")) Is Nothing) Then
                MyBase.Tables.Add(New TblAplicacionDataTable(ds.Tables("TblAplicacion")))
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
    Public ReadOnly Property TblAplicacion() As TblAplicacionDataTable
        Get
            Return Me.tableTblAplicacion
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
        Dim cln As DsAplicacion = CType(MyBase.Clone, DsAplicacion)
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
            If (Not (ds.Tables("TblAplicacion")) Is Nothing) Then
                MyBase.Tables.Add(New TblAplicacionDataTable(ds.Tables("TblAplicacion")))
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
        Me.tableTblAplicacion = CType(MyBase.Tables("TblAplicacion"), TblAplicacionDataTable)
        If (initTable = True) Then
            If (Not (Me.tableTblAplicacion) Is Nothing) Then
                Me.tableTblAplicacion.InitVars()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "DsAplicacion"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsAplicacion.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblAplicacion = New TblAplicacionDataTable()
        MyBase.Tables.Add(Me.tableTblAplicacion)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeTblAplicacion() As Boolean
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
        Dim ds As DsAplicacion = New DsAplicacion()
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

    Public Delegate Sub TblAplicacionRowChangeEventHandler(ByVal sender As Object, ByVal e As TblAplicacionRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Public Class TblAplicacionDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnidAplicacion As Global.System.Data.DataColumn

        Private columnidEstudio As Global.System.Data.DataColumn

        Private columnnombreAplicacion As Global.System.Data.DataColumn

        Private columnprocesonegocioApoyo As Global.System.Data.DataColumn

        Private columnobjetivoAplicacion As Global.System.Data.DataColumn

        Private columninformacionManeja As Global.System.Data.DataColumn

        Private columnentradaAplicacion As Global.System.Data.DataColumn

        Private columnsalidaAplicacion As Global.System.Data.DataColumn

        Private columnproveedorAplicacion As Global.System.Data.DataColumn

        Private columnclienteAplicacion As Global.System.Data.DataColumn

        Private columnnormatividadInterna As Global.System.Data.DataColumn

        Private columnnormatividadExterna As Global.System.Data.DataColumn

        Private columnindicador As Global.System.Data.DataColumn

        Private columnfechaInicioProyecto As Global.System.Data.DataColumn

        Private columnduracionProyecto As Global.System.Data.DataColumn

        Private columncostoProyecto As Global.System.Data.DataColumn

        Private columnjefeProyecto As Global.System.Data.DataColumn

        Private columnparticipante As Global.System.Data.DataColumn

        Private columnprocesamientoPorLotes As Global.System.Data.DataColumn

        Private columnprocesamientoEnLinea As Global.System.Data.DataColumn

        Private columnusuarioInterno As Global.System.Data.DataColumn

        Private columnusuarioExterno As Global.System.Data.DataColumn

        Private columnidRequerimiento As Global.System.Data.DataColumn

        Private columnidDocumentacion As Global.System.Data.DataColumn

        Private columnidOrigenSistema As Global.System.Data.DataColumn

        Private columnorigenSistema As Global.System.Data.DataColumn

        Private columnrequerimientoAplicacion As Global.System.Data.DataColumn

        Private columnnombreEstudio As Global.System.Data.DataColumn

        Private columnnombreEmpresa As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "TblAplicacion"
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
        Public ReadOnly Property idAplicacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidAplicacion
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idEstudioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudio
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property nombreAplicacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreAplicacion
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property procesonegocioApoyoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnprocesonegocioApoyo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property objetivoAplicacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnobjetivoAplicacion
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property informacionManejaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columninformacionManeja
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property entradaAplicacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnentradaAplicacion
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property salidaAplicacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsalidaAplicacion
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property proveedorAplicacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnproveedorAplicacion
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property clienteAplicacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnclienteAplicacion
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property normatividadInternaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnormatividadInterna
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property normatividadExternaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnormatividadExterna
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property indicadorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnindicador
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property fechaInicioProyectoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfechaInicioProyecto
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property duracionProyectoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnduracionProyecto
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property costoProyectoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncostoProyecto
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property jefeProyectoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnjefeProyecto
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property participanteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnparticipante
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property procesamientoPorLotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnprocesamientoPorLotes
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property procesamientoEnLineaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnprocesamientoEnLinea
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property usuarioInternoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnusuarioInterno
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property usuarioExternoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnusuarioExterno
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idRequerimientoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidRequerimiento
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idDocumentacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidDocumentacion
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idOrigenSistemaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidOrigenSistema
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property origenSistemaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnorigenSistema
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property requerimientoAplicacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrequerimientoAplicacion
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property nombreEstudioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreEstudio
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property nombreEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreEmpresa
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblAplicacionRow
            Get
                Return CType(Me.Rows(index), TblAplicacionRow)
            End Get
        End Property

        Public Event TblAplicacionRowChanging As TblAplicacionRowChangeEventHandler

        Public Event TblAplicacionRowChanged As TblAplicacionRowChangeEventHandler

        Public Event TblAplicacionRowDeleting As TblAplicacionRowChangeEventHandler

        Public Event TblAplicacionRowDeleted As TblAplicacionRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddTblAplicacionRow(ByVal row As TblAplicacionRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddTblAplicacionRow(ByVal idAplicacion As Integer, ByVal idEstudio As Integer, ByVal nombreAplicacion As String, ByVal procesonegocioApoyo As String, ByVal objetivoAplicacion As String, ByVal informacionManeja As String, ByVal entradaAplicacion As String, ByVal salidaAplicacion As String, ByVal proveedorAplicacion As String, ByVal clienteAplicacion As String, ByVal normatividadInterna As String, ByVal normatividadExterna As String, ByVal indicador As String, ByVal fechaInicioProyecto As Date, ByVal duracionProyecto As String, ByVal costoProyecto As String, ByVal jefeProyecto As String, ByVal participante As String, ByVal procesamientoPorLotes As Boolean, ByVal procesamientoEnLinea As Boolean, ByVal usuarioInterno As Boolean, ByVal usuarioExterno As Boolean, ByVal idRequerimiento As Integer, ByVal idDocumentacion As Integer, ByVal idOrigenSistema As Integer, ByVal origenSistema As String, ByVal requerimientoAplicacion As Integer, ByVal nombreEstudio As String, ByVal nombreEmpresa As String) As TblAplicacionRow
            Dim rowTblAplicacionRow As TblAplicacionRow = CType(Me.NewRow, TblAplicacionRow)
            Dim columnValuesArray() As Object = New Object() {idAplicacion, idEstudio, nombreAplicacion, procesonegocioApoyo, objetivoAplicacion, informacionManeja, entradaAplicacion, salidaAplicacion, proveedorAplicacion, clienteAplicacion, normatividadInterna, normatividadExterna, indicador, fechaInicioProyecto, duracionProyecto, costoProyecto, jefeProyecto, participante, procesamientoPorLotes, procesamientoEnLinea, usuarioInterno, usuarioExterno, idRequerimiento, idDocumentacion, idOrigenSistema, origenSistema, requerimientoAplicacion, nombreEstudio, nombreEmpresa}
            rowTblAplicacionRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblAplicacionRow)
            Return rowTblAplicacionRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblAplicacionDataTable = CType(MyBase.Clone, TblAplicacionDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblAplicacionDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnidAplicacion = MyBase.Columns("idAplicacion")
            Me.columnidEstudio = MyBase.Columns("idEstudio")
            Me.columnnombreAplicacion = MyBase.Columns("nombreAplicacion")
            Me.columnprocesonegocioApoyo = MyBase.Columns("procesoNegocioApoyo")
            Me.columnobjetivoAplicacion = MyBase.Columns("objetivoAplicacion")
            Me.columninformacionManeja = MyBase.Columns("informacionManeja")
            Me.columnentradaAplicacion = MyBase.Columns("entradaAplicacion")
            Me.columnsalidaAplicacion = MyBase.Columns("salidaAplicacion")
            Me.columnproveedorAplicacion = MyBase.Columns("proveedorAplicacion")
            Me.columnclienteAplicacion = MyBase.Columns("clienteAplicacion")
            Me.columnnormatividadInterna = MyBase.Columns("normatividadInterna")
            Me.columnnormatividadExterna = MyBase.Columns("normatividadExterna")
            Me.columnindicador = MyBase.Columns("indicador")
            Me.columnfechaInicioProyecto = MyBase.Columns("fechaInicioProyecto")
            Me.columnduracionProyecto = MyBase.Columns("duracionProyecto")
            Me.columncostoProyecto = MyBase.Columns("costoProyecto")
            Me.columnjefeProyecto = MyBase.Columns("jefeProyecto")
            Me.columnparticipante = MyBase.Columns("participante")
            Me.columnprocesamientoPorLotes = MyBase.Columns("procesamientoPorLotes")
            Me.columnprocesamientoEnLinea = MyBase.Columns("procesamientoEnLinea")
            Me.columnusuarioInterno = MyBase.Columns("usuarioInterno")
            Me.columnusuarioExterno = MyBase.Columns("usuarioExterno")
            Me.columnidRequerimiento = MyBase.Columns("idRequerimiento")
            Me.columnidDocumentacion = MyBase.Columns("idDocumentacion")
            Me.columnidOrigenSistema = MyBase.Columns("idOrigenSistema")
            Me.columnorigenSistema = MyBase.Columns("origenSistema")
            Me.columnrequerimientoAplicacion = MyBase.Columns("requerimientoAplicacion")
            Me.columnnombreEstudio = MyBase.Columns("nombreEstudio")
            Me.columnnombreEmpresa = MyBase.Columns("nombreEmpresa")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnidAplicacion = New Global.System.Data.DataColumn("idAplicacion", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidAplicacion)
            Me.columnidEstudio = New Global.System.Data.DataColumn("idEstudio", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudio)
            Me.columnnombreAplicacion = New Global.System.Data.DataColumn("nombreAplicacion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreAplicacion)
            Me.columnprocesonegocioApoyo = New Global.System.Data.DataColumn("procesoNegocioApoyo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnprocesonegocioApoyo.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "procesonegocioApoyo")
            Me.columnprocesonegocioApoyo.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "procesonegocioApoyoColumn")
            Me.columnprocesonegocioApoyo.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnprocesonegocioApoyo")
            Me.columnprocesonegocioApoyo.ExtendedProperties.Add("Generator_UserColumnName", "procesoNegocioApoyo")
            MyBase.Columns.Add(Me.columnprocesonegocioApoyo)
            Me.columnobjetivoAplicacion = New Global.System.Data.DataColumn("objetivoAplicacion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnobjetivoAplicacion)
            Me.columninformacionManeja = New Global.System.Data.DataColumn("informacionManeja", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columninformacionManeja)
            Me.columnentradaAplicacion = New Global.System.Data.DataColumn("entradaAplicacion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnentradaAplicacion)
            Me.columnsalidaAplicacion = New Global.System.Data.DataColumn("salidaAplicacion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsalidaAplicacion)
            Me.columnproveedorAplicacion = New Global.System.Data.DataColumn("proveedorAplicacion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnproveedorAplicacion)
            Me.columnclienteAplicacion = New Global.System.Data.DataColumn("clienteAplicacion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnclienteAplicacion)
            Me.columnnormatividadInterna = New Global.System.Data.DataColumn("normatividadInterna", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnormatividadInterna)
            Me.columnnormatividadExterna = New Global.System.Data.DataColumn("normatividadExterna", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnormatividadExterna)
            Me.columnindicador = New Global.System.Data.DataColumn("indicador", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnindicador)
            Me.columnfechaInicioProyecto = New Global.System.Data.DataColumn("fechaInicioProyecto", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfechaInicioProyecto)
            Me.columnduracionProyecto = New Global.System.Data.DataColumn("duracionProyecto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnduracionProyecto)
            Me.columncostoProyecto = New Global.System.Data.DataColumn("costoProyecto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncostoProyecto)
            Me.columnjefeProyecto = New Global.System.Data.DataColumn("jefeProyecto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnjefeProyecto)
            Me.columnparticipante = New Global.System.Data.DataColumn("participante", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnparticipante)
            Me.columnprocesamientoPorLotes = New Global.System.Data.DataColumn("procesamientoPorLotes", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnprocesamientoPorLotes)
            Me.columnprocesamientoEnLinea = New Global.System.Data.DataColumn("procesamientoEnLinea", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnprocesamientoEnLinea)
            Me.columnusuarioInterno = New Global.System.Data.DataColumn("usuarioInterno", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnusuarioInterno)
            Me.columnusuarioExterno = New Global.System.Data.DataColumn("usuarioExterno", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnusuarioExterno)
            Me.columnidRequerimiento = New Global.System.Data.DataColumn("idRequerimiento", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidRequerimiento)
            Me.columnidDocumentacion = New Global.System.Data.DataColumn("idDocumentacion", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidDocumentacion)
            Me.columnidOrigenSistema = New Global.System.Data.DataColumn("idOrigenSistema", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidOrigenSistema)
            Me.columnorigenSistema = New Global.System.Data.DataColumn("origenSistema", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnorigenSistema)
            Me.columnrequerimientoAplicacion = New Global.System.Data.DataColumn("requerimientoAplicacion", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrequerimientoAplicacion)
            Me.columnnombreEstudio = New Global.System.Data.DataColumn("nombreEstudio", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreEstudio)
            Me.columnnombreEmpresa = New Global.System.Data.DataColumn("nombreEmpresa", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreEmpresa)
            Me.columnnombreEstudio.DefaultValue = CType("", String)
            Me.columnnombreEmpresa.DefaultValue = CType("", String)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewTblAplicacionRow() As TblAplicacionRow
            Return CType(Me.NewRow, TblAplicacionRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblAplicacionRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblAplicacionRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblAplicacionRowChangedEvent) Is Nothing) Then
                RaiseEvent TblAplicacionRowChanged(Me, New TblAplicacionRowChangeEvent(CType(e.Row, TblAplicacionRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblAplicacionRowChangingEvent) Is Nothing) Then
                RaiseEvent TblAplicacionRowChanging(Me, New TblAplicacionRowChangeEvent(CType(e.Row, TblAplicacionRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblAplicacionRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblAplicacionRowDeleted(Me, New TblAplicacionRowChangeEvent(CType(e.Row, TblAplicacionRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblAplicacionRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblAplicacionRowDeleting(Me, New TblAplicacionRowChangeEvent(CType(e.Row, TblAplicacionRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveTblAplicacionRow(ByVal row As TblAplicacionRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsAplicacion = New DsAplicacion()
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
            attribute2.FixedValue = "TblAplicacionDataTable"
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

        Private Sub TblAplicacionDataTable_TblAplicacionRowChanging(ByVal sender As Object, ByVal e As TblAplicacionRowChangeEvent) Handles Me.TblAplicacionRowChanging
        End Sub

        Private Sub TblAplicacionDataTable_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idAplicacionColumn.ColumnName) Then
            End If
        End Sub

    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class TblAplicacionRow
        Inherits Global.System.Data.DataRow

        Private tableTblAplicacion As TblAplicacionDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblAplicacion = CType(Me.Table, TblAplicacionDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idAplicacion() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.idAplicacionColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idAplicacion' de la tabla 'TblAplicacion' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblAplicacion.idAplicacionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idEstudio() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.idEstudioColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudio' de la tabla 'TblAplicacion' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblAplicacion.idEstudioColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property nombreAplicacion() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.nombreAplicacionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreAplicacion' de la tabla 'TblAplicacion' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAplicacion.nombreAplicacionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property procesonegocioApoyo() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.procesonegocioApoyoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'procesoNegocioApoyo' de la tabla 'TblAplicacion' es DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAplicacion.procesonegocioApoyoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property objetivoAplicacion() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.objetivoAplicacionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'objetivoAplicacion' de la tabla 'TblAplicacion' es DBNul" & _
                            "l.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAplicacion.objetivoAplicacionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property informacionManeja() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.informacionManejaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'informacionManeja' de la tabla 'TblAplicacion' es DBNull." & _
                            "", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAplicacion.informacionManejaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property entradaAplicacion() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.entradaAplicacionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'entradaAplicacion' de la tabla 'TblAplicacion' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAplicacion.entradaAplicacionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property salidaAplicacion() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.salidaAplicacionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'salidaAplicacion' de la tabla 'TblAplicacion' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAplicacion.salidaAplicacionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property proveedorAplicacion() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.proveedorAplicacionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'proveedorAplicacion' de la tabla 'TblAplicacion' es DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAplicacion.proveedorAplicacionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property clienteAplicacion() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.clienteAplicacionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'clienteAplicacion' de la tabla 'TblAplicacion' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAplicacion.clienteAplicacionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property normatividadInterna() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.normatividadInternaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'normatividadInterna' de la tabla 'TblAplicacion' es DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAplicacion.normatividadInternaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property normatividadExterna() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.normatividadExternaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'normatividadExterna' de la tabla 'TblAplicacion' es DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAplicacion.normatividadExternaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property indicador() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.indicadorColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'indicador' de la tabla 'TblAplicacion' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAplicacion.indicadorColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property fechaInicioProyecto() As Date
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.fechaInicioProyectoColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'fechaInicioProyecto' de la tabla 'TblAplicacion' es DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableTblAplicacion.fechaInicioProyectoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property duracionProyecto() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.duracionProyectoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'duracionProyecto' de la tabla 'TblAplicacion' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAplicacion.duracionProyectoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property costoProyecto() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.costoProyectoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'costoProyecto' de la tabla 'TblAplicacion' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAplicacion.costoProyectoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property jefeProyecto() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.jefeProyectoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'jefeProyecto' de la tabla 'TblAplicacion' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAplicacion.jefeProyectoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property participante() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.participanteColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'participante' de la tabla 'TblAplicacion' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAplicacion.participanteColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property procesamientoPorLotes() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.procesamientoPorLotesColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'procesamientoPorLotes' de la tabla 'TblAplicacion' es DBN" & _
                            "ull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTblAplicacion.procesamientoPorLotesColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property procesamientoEnLinea() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.procesamientoEnLineaColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'procesamientoEnLinea' de la tabla 'TblAplicacion' es DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTblAplicacion.procesamientoEnLineaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property usuarioInterno() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.usuarioInternoColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'usuarioInterno' de la tabla 'TblAplicacion' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTblAplicacion.usuarioInternoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property usuarioExterno() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.usuarioExternoColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'usuarioExterno' de la tabla 'TblAplicacion' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableTblAplicacion.usuarioExternoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idRequerimiento() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.idRequerimientoColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idRequerimiento' de la tabla 'TblAplicacion' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblAplicacion.idRequerimientoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idDocumentacion() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.idDocumentacionColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idDocumentacion' de la tabla 'TblAplicacion' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblAplicacion.idDocumentacionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idOrigenSistema() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.idOrigenSistemaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idOrigenSistema' de la tabla 'TblAplicacion' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblAplicacion.idOrigenSistemaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property origenSistema() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.origenSistemaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'origenSistema' de la tabla 'TblAplicacion' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAplicacion.origenSistemaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property requerimientoAplicacion() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.requerimientoAplicacionColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'requerimientoAplicacion' de la tabla 'TblAplicacion' es D" & _
                            "BNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblAplicacion.requerimientoAplicacionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property nombreEstudio() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.nombreEstudioColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreEstudio' de la tabla 'TblAplicacion' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAplicacion.nombreEstudioColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property nombreEmpresa() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAplicacion.nombreEmpresaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreEmpresa' de la tabla 'TblAplicacion' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAplicacion.nombreEmpresaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidAplicacionNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.idAplicacionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidAplicacionNull()
            Me(Me.tableTblAplicacion.idAplicacionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidEstudioNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.idEstudioColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidEstudioNull()
            Me(Me.tableTblAplicacion.idEstudioColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsnombreAplicacionNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.nombreAplicacionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetnombreAplicacionNull()
            Me(Me.tableTblAplicacion.nombreAplicacionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsprocesonegocioApoyoNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.procesonegocioApoyoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetprocesonegocioApoyoNull()
            Me(Me.tableTblAplicacion.procesonegocioApoyoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsobjetivoAplicacionNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.objetivoAplicacionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetobjetivoAplicacionNull()
            Me(Me.tableTblAplicacion.objetivoAplicacionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsinformacionManejaNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.informacionManejaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetinformacionManejaNull()
            Me(Me.tableTblAplicacion.informacionManejaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsentradaAplicacionNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.entradaAplicacionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetentradaAplicacionNull()
            Me(Me.tableTblAplicacion.entradaAplicacionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IssalidaAplicacionNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.salidaAplicacionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetsalidaAplicacionNull()
            Me(Me.tableTblAplicacion.salidaAplicacionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsproveedorAplicacionNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.proveedorAplicacionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetproveedorAplicacionNull()
            Me(Me.tableTblAplicacion.proveedorAplicacionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsclienteAplicacionNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.clienteAplicacionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetclienteAplicacionNull()
            Me(Me.tableTblAplicacion.clienteAplicacionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsnormatividadInternaNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.normatividadInternaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetnormatividadInternaNull()
            Me(Me.tableTblAplicacion.normatividadInternaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsnormatividadExternaNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.normatividadExternaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetnormatividadExternaNull()
            Me(Me.tableTblAplicacion.normatividadExternaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsindicadorNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.indicadorColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetindicadorNull()
            Me(Me.tableTblAplicacion.indicadorColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsfechaInicioProyectoNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.fechaInicioProyectoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetfechaInicioProyectoNull()
            Me(Me.tableTblAplicacion.fechaInicioProyectoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsduracionProyectoNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.duracionProyectoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetduracionProyectoNull()
            Me(Me.tableTblAplicacion.duracionProyectoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscostoProyectoNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.costoProyectoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcostoProyectoNull()
            Me(Me.tableTblAplicacion.costoProyectoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsjefeProyectoNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.jefeProyectoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetjefeProyectoNull()
            Me(Me.tableTblAplicacion.jefeProyectoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsparticipanteNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.participanteColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetparticipanteNull()
            Me(Me.tableTblAplicacion.participanteColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsprocesamientoPorLotesNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.procesamientoPorLotesColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetprocesamientoPorLotesNull()
            Me(Me.tableTblAplicacion.procesamientoPorLotesColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsprocesamientoEnLineaNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.procesamientoEnLineaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetprocesamientoEnLineaNull()
            Me(Me.tableTblAplicacion.procesamientoEnLineaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsusuarioInternoNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.usuarioInternoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetusuarioInternoNull()
            Me(Me.tableTblAplicacion.usuarioInternoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsusuarioExternoNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.usuarioExternoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetusuarioExternoNull()
            Me(Me.tableTblAplicacion.usuarioExternoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidRequerimientoNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.idRequerimientoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidRequerimientoNull()
            Me(Me.tableTblAplicacion.idRequerimientoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidDocumentacionNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.idDocumentacionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidDocumentacionNull()
            Me(Me.tableTblAplicacion.idDocumentacionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidOrigenSistemaNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.idOrigenSistemaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidOrigenSistemaNull()
            Me(Me.tableTblAplicacion.idOrigenSistemaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsorigenSistemaNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.origenSistemaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetorigenSistemaNull()
            Me(Me.tableTblAplicacion.origenSistemaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsrequerimientoAplicacionNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.requerimientoAplicacionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetrequerimientoAplicacionNull()
            Me(Me.tableTblAplicacion.requerimientoAplicacionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsnombreEstudioNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.nombreEstudioColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetnombreEstudioNull()
            Me(Me.tableTblAplicacion.nombreEstudioColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsnombreEmpresaNull() As Boolean
            Return Me.IsNull(Me.tableTblAplicacion.nombreEmpresaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetnombreEmpresaNull()
            Me(Me.tableTblAplicacion.nombreEmpresaColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class TblAplicacionRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As TblAplicacionRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As TblAplicacionRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As TblAplicacionRow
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
