'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsAreaImplantaControl"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class DsAreaImplantaControl
    Inherits Global.System.Data.DataSet

    Private tableTblAreaImplantaControl As TblAreaImplantaControlDataTable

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
            If (Not (ds.Tables("TblAreaImplantaControl")) Is Nothing) Then
                MyBase.Tables.Add(New TblAreaImplantaControlDataTable(ds.Tables("TblAreaImplantaControl")))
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
    Public ReadOnly Property TblAreaImplantaControl() As TblAreaImplantaControlDataTable
        Get
            Return Me.tableTblAreaImplantaControl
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
        Dim cln As DsAreaImplantaControl = CType(MyBase.Clone, DsAreaImplantaControl)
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
            If (Not (ds.Tables("TblAreaImplantaControl")) Is Nothing) Then
                MyBase.Tables.Add(New TblAreaImplantaControlDataTable(ds.Tables("TblAreaImplantaControl")))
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
        Me.tableTblAreaImplantaControl = CType(MyBase.Tables("TblAreaImplantaControl"), TblAreaImplantaControlDataTable)
        If (initTable = True) Then
            If (Not (Me.tableTblAreaImplantaControl) Is Nothing) Then
                Me.tableTblAreaImplantaControl.InitVars()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "DsAreaImplantaControl"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsAreaImplantaControl.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblAreaImplantaControl = New TblAreaImplantaControlDataTable()
        MyBase.Tables.Add(Me.tableTblAreaImplantaControl)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeTblAreaImplantaControl() As Boolean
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
        Dim ds As DsAreaImplantaControl = New DsAreaImplantaControl()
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

    Public Delegate Sub TblAreaImplantaControlRowChangeEventHandler(ByVal sender As Object, ByVal e As TblAreaImplantaControlRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class TblAreaImplantaControlDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnidImplantacionControl As Global.System.Data.DataColumn

        Private columnidEstudioControl As Global.System.Data.DataColumn

        Private columnidEstudioArea As Global.System.Data.DataColumn

        Private columnidCargo As Global.System.Data.DataColumn

        Private columnpuntoInstalacion As Global.System.Data.DataColumn

        Private columncriterioActivacion As Global.System.Data.DataColumn

        Private columnmensajeActivacion As Global.System.Data.DataColumn

        Private columnaccionesCorrectivas As Global.System.Data.DataColumn

        Private columnevidenciaActivacion As Global.System.Data.DataColumn

        Private columnfechaDefinicion As Global.System.Data.DataColumn

        Private columnnombreArea As Global.System.Data.DataColumn

        Private columncargo As Global.System.Data.DataColumn

        Private columnidControl As Global.System.Data.DataColumn

        Private columndescripcionControl As Global.System.Data.DataColumn

        Private columndetalleControl As Global.System.Data.DataColumn

        Private columntipoControl As Global.System.Data.DataColumn

        Private columnclaseControl As Global.System.Data.DataColumn

        Private columnefectividadControl As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "TblAreaImplantaControl"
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
        Public ReadOnly Property idImplantacionControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidImplantacionControl
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idEstudioControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioControl
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idEstudioAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioArea
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idCargoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidCargo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property puntoInstalacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpuntoInstalacion
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property criterioActivacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncriterioActivacion
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property mensajeActivacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmensajeActivacion
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property accionesCorrectivasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnaccionesCorrectivas
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property evidenciaActivacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnevidenciaActivacion
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property fechaDefinicionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfechaDefinicion
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property nombreAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreArea
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property cargoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncargo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property idControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidControl
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property descripcionControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionControl
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property detalleControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndetalleControl
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property tipoControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntipoControl
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property claseControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnclaseControl
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property efectividadControlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnefectividadControl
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblAreaImplantaControlRow
            Get
                Return CType(Me.Rows(index), TblAreaImplantaControlRow)
            End Get
        End Property

        Public Event TblAreaImplantaControlRowChanging As TblAreaImplantaControlRowChangeEventHandler

        Public Event TblAreaImplantaControlRowChanged As TblAreaImplantaControlRowChangeEventHandler

        Public Event TblAreaImplantaControlRowDeleting As TblAreaImplantaControlRowChangeEventHandler

        Public Event TblAreaImplantaControlRowDeleted As TblAreaImplantaControlRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddTblAreaImplantaControlRow(ByVal row As TblAreaImplantaControlRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddTblAreaImplantaControlRow( _
                    ByVal idImplantacionControl As Integer, _
                    ByVal idEstudioControl As Integer, _
                    ByVal idEstudioArea As Integer, _
                    ByVal idCargo As Integer, _
                    ByVal puntoInstalacion As String, _
                    ByVal criterioActivacion As String, _
                    ByVal mensajeActivacion As String, _
                    ByVal accionesCorrectivas As String, _
                    ByVal evidenciaActivacion As String, _
                    ByVal fechaDefinicion As Date, _
                    ByVal nombreArea As String, _
                    ByVal cargo As String, _
                    ByVal idControl As Integer, _
                    ByVal descripcionControl As String, _
                    ByVal detalleControl As String, _
                    ByVal tipoControl As String, _
                    ByVal claseControl As String, _
                    ByVal efectividadControl As String) As TblAreaImplantaControlRow
            Dim rowTblAreaImplantaControlRow As TblAreaImplantaControlRow = CType(Me.NewRow, TblAreaImplantaControlRow)
            Dim columnValuesArray() As Object = New Object() {idImplantacionControl, idEstudioControl, idEstudioArea, idCargo, puntoInstalacion, criterioActivacion, mensajeActivacion, accionesCorrectivas, evidenciaActivacion, fechaDefinicion, nombreArea, cargo, idControl, descripcionControl, detalleControl, tipoControl, claseControl, efectividadControl}
            rowTblAreaImplantaControlRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblAreaImplantaControlRow)
            Return rowTblAreaImplantaControlRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblAreaImplantaControlDataTable = CType(MyBase.Clone, TblAreaImplantaControlDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblAreaImplantaControlDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnidImplantacionControl = MyBase.Columns("idImplantacionControl")
            Me.columnidEstudioControl = MyBase.Columns("idEstudioControl")
            Me.columnidEstudioArea = MyBase.Columns("idEstudioArea")
            Me.columnidCargo = MyBase.Columns("idCargo")
            Me.columnpuntoInstalacion = MyBase.Columns("puntoInstalacion")
            Me.columncriterioActivacion = MyBase.Columns("criterioActivacion")
            Me.columnmensajeActivacion = MyBase.Columns("mensajeActivacion")
            Me.columnaccionesCorrectivas = MyBase.Columns("accionesCorrectivas")
            Me.columnevidenciaActivacion = MyBase.Columns("evidenciaActivacion")
            Me.columnfechaDefinicion = MyBase.Columns("fechaDefinicion")
            Me.columnnombreArea = MyBase.Columns("nombreArea")
            Me.columncargo = MyBase.Columns("cargo")
            Me.columnidControl = MyBase.Columns("idControl")
            Me.columndescripcionControl = MyBase.Columns("descripcionControl")
            Me.columndetalleControl = MyBase.Columns("detalleControl")
            Me.columntipoControl = MyBase.Columns("tipoControl")
            Me.columnclaseControl = MyBase.Columns("claseControl")
            Me.columnefectividadControl = MyBase.Columns("efectividadControl")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnidImplantacionControl = New Global.System.Data.DataColumn("idImplantacionControl", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidImplantacionControl)
            Me.columnidEstudioControl = New Global.System.Data.DataColumn("idEstudioControl", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioControl)
            Me.columnidEstudioArea = New Global.System.Data.DataColumn("idEstudioArea", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioArea)
            Me.columnidCargo = New Global.System.Data.DataColumn("idCargo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCargo)
            Me.columnpuntoInstalacion = New Global.System.Data.DataColumn("puntoInstalacion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpuntoInstalacion)
            Me.columncriterioActivacion = New Global.System.Data.DataColumn("criterioActivacion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncriterioActivacion)
            Me.columnmensajeActivacion = New Global.System.Data.DataColumn("mensajeActivacion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmensajeActivacion)
            Me.columnaccionesCorrectivas = New Global.System.Data.DataColumn("accionesCorrectivas", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnaccionesCorrectivas)
            Me.columnevidenciaActivacion = New Global.System.Data.DataColumn("evidenciaActivacion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnevidenciaActivacion)
            Me.columnfechaDefinicion = New Global.System.Data.DataColumn("fechaDefinicion", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfechaDefinicion)
            Me.columnnombreArea = New Global.System.Data.DataColumn("nombreArea", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreArea)
            Me.columncargo = New Global.System.Data.DataColumn("cargo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncargo)
            Me.columnidControl = New Global.System.Data.DataColumn("idControl", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidControl)
            Me.columndescripcionControl = New Global.System.Data.DataColumn("descripcionControl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionControl)
            Me.columndetalleControl = New Global.System.Data.DataColumn("detalleControl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndetalleControl)
            Me.columntipoControl = New Global.System.Data.DataColumn("tipoControl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntipoControl)
            Me.columnclaseControl = New Global.System.Data.DataColumn("claseControl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnclaseControl)
            Me.columnefectividadControl = New Global.System.Data.DataColumn("efectividadControl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnefectividadControl)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewTblAreaImplantaControlRow() As TblAreaImplantaControlRow
            Return CType(Me.NewRow, TblAreaImplantaControlRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblAreaImplantaControlRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblAreaImplantaControlRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblAreaImplantaControlRowChangedEvent) Is Nothing) Then
                RaiseEvent TblAreaImplantaControlRowChanged(Me, New TblAreaImplantaControlRowChangeEvent(CType(e.Row, TblAreaImplantaControlRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblAreaImplantaControlRowChangingEvent) Is Nothing) Then
                RaiseEvent TblAreaImplantaControlRowChanging(Me, New TblAreaImplantaControlRowChangeEvent(CType(e.Row, TblAreaImplantaControlRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblAreaImplantaControlRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblAreaImplantaControlRowDeleted(Me, New TblAreaImplantaControlRowChangeEvent(CType(e.Row, TblAreaImplantaControlRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblAreaImplantaControlRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblAreaImplantaControlRowDeleting(Me, New TblAreaImplantaControlRowChangeEvent(CType(e.Row, TblAreaImplantaControlRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveTblAreaImplantaControlRow(ByVal row As TblAreaImplantaControlRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsAreaImplantaControl = New DsAreaImplantaControl()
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
            attribute2.FixedValue = "TblAreaImplantaControlDataTable"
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

        Private Sub TblAreaImplantaControlDataTable_TblAreaImplantaControlRowChanging(ByVal sender As Object, ByVal e As TblAreaImplantaControlRowChangeEvent) Handles Me.TblAreaImplantaControlRowChanging

        End Sub

        Private Sub TblAreaImplantaControlDataTable_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idImplantacionControlColumn.ColumnName) Then

            End If
        End Sub

    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class TblAreaImplantaControlRow
        Inherits Global.System.Data.DataRow

        Private tableTblAreaImplantaControl As TblAreaImplantaControlDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblAreaImplantaControl = CType(Me.Table, TblAreaImplantaControlDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idImplantacionControl() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAreaImplantaControl.idImplantacionControlColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idImplantacionControl' de la tabla 'TblAreaImplantaControl' es DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblAreaImplantaControl.idImplantacionControlColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idEstudioControl() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAreaImplantaControl.idEstudioControlColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioControl' de la tabla 'TblAreaImplantaControl' es DBNull" & _
                            ".", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblAreaImplantaControl.idEstudioControlColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idEstudioArea() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAreaImplantaControl.idEstudioAreaColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioArea' de la tabla 'TblAreaImplantaControl' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblAreaImplantaControl.idEstudioAreaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idCargo() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAreaImplantaControl.idCargoColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idCargo' de la tabla 'TblAreaImplantaControl' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblAreaImplantaControl.idCargoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property puntoInstalacion() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAreaImplantaControl.puntoInstalacionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'puntoInstalacion' de la tabla 'TblAreaImplantaControl' es DBNul" & _
                            "l.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAreaImplantaControl.puntoInstalacionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property criterioActivacion() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAreaImplantaControl.criterioActivacionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'criterioActivacion' de la tabla 'TblAreaImplantaControl' es DBN" & _
                            "ull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAreaImplantaControl.criterioActivacionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property mensajeActivacion() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAreaImplantaControl.mensajeActivacionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'mensajeActivacion' de la tabla 'TblAreaImplantaControl' es DBN" & _
                            "ull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAreaImplantaControl.mensajeActivacionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property accionesCorrectivas() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAreaImplantaControl.accionesCorrectivasColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'accionesCorrectivas' de la tabla 'TblAreaImplantaControl' es D" & _
                            "BNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAreaImplantaControl.accionesCorrectivasColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property evidenciaActivacion() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAreaImplantaControl.evidenciaActivacionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'evidenciaActivacion' de la tabla 'TblAreaImplantaControl' es D" & _
                            "BNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAreaImplantaControl.evidenciaActivacionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property fechaDefinicion() As Date
            Get
                Try
                    Return CType(Me(Me.tableTblAreaImplantaControl.fechaDefinicionColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'fechaDefinicion' de la tabla 'TblAreaImplantaControl' es DBNul" & _
                            "l.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableTblAreaImplantaControl.fechaDefinicionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property nombreArea() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAreaImplantaControl.nombreAreaColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreArea' de la tabla 'TblAreaImplantaControl' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAreaImplantaControl.nombreAreaColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property cargo() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAreaImplantaControl.cargoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'cargo' de la tabla 'TblAreaImplantaControl' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAreaImplantaControl.cargoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property idControl() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTblAreaImplantaControl.idControlColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idControl' de la tabla 'TblAreaImplantaControl' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTblAreaImplantaControl.idControlColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property descripcionControl() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAreaImplantaControl.descripcionControlColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionControl' de la tabla 'TblAreaImplantaControl' es DBN" & _
                            "ull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAreaImplantaControl.descripcionControlColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property detalleControl() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAreaImplantaControl.detalleControlColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'detalleControl' de la tabla 'TblAreaImplantaControl' es DBNul" & _
                            "l.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAreaImplantaControl.detalleControlColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property tipoControl() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAreaImplantaControl.tipoControlColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'tipoControl' de la tabla 'TblAreaImplantaControl' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAreaImplantaControl.tipoControlColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property claseControl() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAreaImplantaControl.claseControlColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'claseControl' de la tabla 'TblAreaImplantaControl' es DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAreaImplantaControl.claseControlColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property efectividadControl() As String
            Get
                Try
                    Return CType(Me(Me.tableTblAreaImplantaControl.efectividadControlColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'efectividadControl' de la tabla 'TblAreaImplantaControl' es DB" & _
                            "Null.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTblAreaImplantaControl.efectividadControlColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidImplantacionControlNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaImplantaControl.idImplantacionControlColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidImplantacionControlNull()
            Me(Me.tableTblAreaImplantaControl.idImplantacionControlColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidEstudioControlNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaImplantaControl.idEstudioControlColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidEstudioControlNull()
            Me(Me.tableTblAreaImplantaControl.idEstudioControlColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidEstudioAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaImplantaControl.idEstudioAreaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidEstudioAreaNull()
            Me(Me.tableTblAreaImplantaControl.idEstudioAreaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidCargoNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaImplantaControl.idCargoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidCargoNull()
            Me(Me.tableTblAreaImplantaControl.idCargoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IspuntoInstalacionNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaImplantaControl.puntoInstalacionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetpuntoInstalacionNull()
            Me(Me.tableTblAreaImplantaControl.puntoInstalacionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscriterioActivacionNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaImplantaControl.criterioActivacionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcriterioActivacionNull()
            Me(Me.tableTblAreaImplantaControl.criterioActivacionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsmensajeActivacionNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaImplantaControl.mensajeActivacionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetmensajeActivacionNull()
            Me(Me.tableTblAreaImplantaControl.mensajeActivacionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsaccionesCorrectivasNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaImplantaControl.accionesCorrectivasColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetaccionesCorrectivasNull()
            Me(Me.tableTblAreaImplantaControl.accionesCorrectivasColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsevidenciaActivacionNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaImplantaControl.evidenciaActivacionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetevidenciaActivacionNull()
            Me(Me.tableTblAreaImplantaControl.evidenciaActivacionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsfechaDefinicionNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaImplantaControl.fechaDefinicionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetfechaDefinicionNull()
            Me(Me.tableTblAreaImplantaControl.fechaDefinicionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsnombreAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaImplantaControl.nombreAreaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetnombreAreaNull()
            Me(Me.tableTblAreaImplantaControl.nombreAreaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscargoNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaImplantaControl.cargoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcargoNull()
            Me(Me.tableTblAreaImplantaControl.cargoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsidControlNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaImplantaControl.idControlColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetidControlNull()
            Me(Me.tableTblAreaImplantaControl.idControlColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdescripcionControlNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaImplantaControl.descripcionControlColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdescripcionControlNull()
            Me(Me.tableTblAreaImplantaControl.descripcionControlColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdetalleControlNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaImplantaControl.detalleControlColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdetalleControlNull()
            Me(Me.tableTblAreaImplantaControl.detalleControlColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IstipoControlNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaImplantaControl.tipoControlColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SettipoControlNull()
            Me(Me.tableTblAreaImplantaControl.tipoControlColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsclaseControlNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaImplantaControl.claseControlColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetclaseControlNull()
            Me(Me.tableTblAreaImplantaControl.claseControlColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsefectividadControlNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaImplantaControl.efectividadControlColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetefectividadControlNull()
            Me(Me.tableTblAreaImplantaControl.efectividadControlColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class TblAreaImplantaControlRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As TblAreaImplantaControlRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As TblAreaImplantaControlRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As TblAreaImplantaControlRow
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
