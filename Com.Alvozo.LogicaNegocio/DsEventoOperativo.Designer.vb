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
 Global.System.Xml.Serialization.XmlRootAttribute("DsEventoOperativo"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class DsEventoOperativo
    Inherits Global.System.Data.DataSet
    
    Private tableTblEventoOperativo As TblEventoOperativoDataTable
    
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
            If (Not (ds.Tables("TblEventoOperativo")) Is Nothing) Then
                MyBase.Tables.Add(New TblEventoOperativoDataTable(ds.Tables("TblEventoOperativo")))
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
    Public ReadOnly Property TblEventoOperativo() As TblEventoOperativoDataTable
        Get
            Return Me.tableTblEventoOperativo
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
        Dim cln As DsEventoOperativo = CType(MyBase.Clone,DsEventoOperativo)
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
            If (Not (ds.Tables("TblEventoOperativo")) Is Nothing) Then
                MyBase.Tables.Add(New TblEventoOperativoDataTable(ds.Tables("TblEventoOperativo")))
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
        Me.tableTblEventoOperativo = CType(MyBase.Tables("TblEventoOperativo"),TblEventoOperativoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblEventoOperativo) Is Nothing) Then
                Me.tableTblEventoOperativo.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsEventoOperativo"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsEventoOperativo.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblEventoOperativo = New TblEventoOperativoDataTable()
        MyBase.Tables.Add(Me.tableTblEventoOperativo)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblEventoOperativo() As Boolean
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
        Dim ds As DsEventoOperativo = New DsEventoOperativo()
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
    
    Public Delegate Sub TblEventoOperativoRowChangeEventHandler(ByVal sender As Object, ByVal e As TblEventoOperativoRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class TblEventoOperativoDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnidEventoOperativo As Global.System.Data.DataColumn
        
        Private columndescripcionEvento As Global.System.Data.DataColumn
        
        Private columndetalleEvento As Global.System.Data.DataColumn
        
        Private columnprovisionUtilizada As Global.System.Data.DataColumn
        
        Private columnperdidaNeta As Global.System.Data.DataColumn
        
        Private columnfechaInicio As Global.System.Data.DataColumn
        
        Private columnfechaFin As Global.System.Data.DataColumn
        
        Private columnfechaDescubrimiento As Global.System.Data.DataColumn
        
        Private columnfechaContabilizacion As Global.System.Data.DataColumn
        
        Private columncuantiaMonedaLegal As Global.System.Data.DataColumn
        
        Private columncuantiaMonedaExtranjera As Global.System.Data.DataColumn
        
        Private columnidDivisa As Global.System.Data.DataColumn
        
        Private columncuantiaRecuperada As Global.System.Data.DataColumn
        
        Private columncuantiaRecuperadaPorseguro As Global.System.Data.DataColumn
        
        Private columnidCategoriaRiesgo As Global.System.Data.DataColumn
        
        Private columndescripcionCategoria As Global.System.Data.DataColumn
        
        Private columnnombreDivisa As Global.System.Data.DataColumn
        
        Private columnidEmpresa As Global.System.Data.DataColumn
        
        Private columnsaldoProvision As Global.System.Data.DataColumn
        
        Private columnidTipoPerdida As Global.System.Data.DataColumn
        
        Private columnidLineaOperativa As Global.System.Data.DataColumn
        
        Private columnnombreLinea As Global.System.Data.DataColumn
        
        Private columnidArea As Global.System.Data.DataColumn
        
        Private columnnombreArea As Global.System.Data.DataColumn
        
        Private columnidOficina As Global.System.Data.DataColumn
        
        Private columnnombreOficina As Global.System.Data.DataColumn
        
        Private columndescripcionTipo As Global.System.Data.DataColumn
        
        Private columncreadaPorUsuario As Global.System.Data.DataColumn
        
        Private columnnombreZona As Global.System.Data.DataColumn
        
        Private columnintervencionTerceros As Global.System.Data.DataColumn
        
        Private columndescripcionIntervencion As Global.System.Data.DataColumn
        
        Private columninactivo As Global.System.Data.DataColumn
        
        Private columncumpleControles As Global.System.Data.DataColumn
        
        Private columnrecomendaciones As Global.System.Data.DataColumn
        
        Private columncodigo As Global.System.Data.DataColumn
        
        Private columnidProcesoEmpresa As Global.System.Data.DataColumn
        
        Private columnidUsuario As Global.System.Data.DataColumn
        
        Private columnvalorTotalML As Global.System.Data.DataColumn
        
        Private columndescripcionProceso As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblEventoOperativo"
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
        Public ReadOnly Property idEventoOperativoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEventoOperativo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionEventoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionEvento
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property detalleEventoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndetalleEvento
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property provisionUtilizadaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnprovisionUtilizada
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property perdidaNetaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnperdidaNeta
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fechaInicioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfechaInicio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fechaFinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfechaFin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fechaDescubrimientoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfechaDescubrimiento
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fechaContabilizacionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfechaContabilizacion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cuantiaMonedaLegalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncuantiaMonedaLegal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cuantiaMonedaExtranjeraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncuantiaMonedaExtranjera
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idDivisaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidDivisa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cuantiaRecuperadaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncuantiaRecuperada
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cuantiaRecuperadaPorseguroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncuantiaRecuperadaPorseguro
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idCategoriaRiesgoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidCategoriaRiesgo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionCategoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionCategoria
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nombreDivisaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreDivisa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEmpresa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property saldoProvisionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsaldoProvision
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idTipoPerdidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidTipoPerdida
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idLineaOperativaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidLineaOperativa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nombreLineaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreLinea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nombreAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idOficinaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidOficina
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nombreOficinaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreOficina
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionTipoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionTipo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property creadaPorUsuarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncreadaPorUsuario
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nombreZonaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreZona
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property intervencionTercerosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnintervencionTerceros
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionIntervencionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionIntervencion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property inactivoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columninactivo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cumpleControlesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncumpleControles
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property recomendacionesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrecomendaciones
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property codigoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncodigo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idProcesoEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidProcesoEmpresa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idUsuarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidUsuario
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valorTotalMLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorTotalML
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionProcesoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionProceso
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblEventoOperativoRow
            Get
                Return CType(Me.Rows(index),TblEventoOperativoRow)
            End Get
        End Property
        
        Public Event TblEventoOperativoRowChanging As TblEventoOperativoRowChangeEventHandler
        
        Public Event TblEventoOperativoRowChanged As TblEventoOperativoRowChangeEventHandler
        
        Public Event TblEventoOperativoRowDeleting As TblEventoOperativoRowChangeEventHandler
        
        Public Event TblEventoOperativoRowDeleted As TblEventoOperativoRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblEventoOperativoRow(ByVal row As TblEventoOperativoRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblEventoOperativoRow( _
                    ByVal idEventoOperativo As Integer,  _
                    ByVal descripcionEvento As String,  _
                    ByVal detalleEvento As String,  _
                    ByVal provisionUtilizada As Decimal,  _
                    ByVal perdidaNeta As Decimal,  _
                    ByVal fechaInicio As Date,  _
                    ByVal fechaFin As Date,  _
                    ByVal fechaDescubrimiento As Date,  _
                    ByVal fechaContabilizacion As Date,  _
                    ByVal cuantiaMonedaLegal As Decimal,  _
                    ByVal cuantiaMonedaExtranjera As Decimal,  _
                    ByVal idDivisa As Integer,  _
                    ByVal cuantiaRecuperada As Decimal,  _
                    ByVal cuantiaRecuperadaPorseguro As Decimal,  _
                    ByVal idCategoriaRiesgo As Integer,  _
                    ByVal descripcionCategoria As String,  _
                    ByVal nombreDivisa As String,  _
                    ByVal idEmpresa As Integer,  _
                    ByVal saldoProvision As Decimal,  _
                    ByVal idTipoPerdida As Integer,  _
                    ByVal idLineaOperativa As Integer,  _
                    ByVal nombreLinea As String,  _
                    ByVal idArea As Integer,  _
                    ByVal nombreArea As String,  _
                    ByVal idOficina As Integer,  _
                    ByVal nombreOficina As String,  _
                    ByVal descripcionTipo As String,  _
                    ByVal creadaPorUsuario As Boolean,  _
                    ByVal nombreZona As String,  _
                    ByVal intervencionTerceros As Boolean,  _
                    ByVal descripcionIntervencion As String,  _
                    ByVal inactivo As Boolean,  _
                    ByVal cumpleControles As Boolean,  _
                    ByVal recomendaciones As String,  _
                    ByVal codigo As String,  _
                    ByVal idProcesoEmpresa As Integer,  _
                    ByVal idUsuario As Integer,  _
                    ByVal valorTotalML As Decimal,  _
                    ByVal descripcionProceso As String) As TblEventoOperativoRow
            Dim rowTblEventoOperativoRow As TblEventoOperativoRow = CType(Me.NewRow,TblEventoOperativoRow)
            Dim columnValuesArray() As Object = New Object() {idEventoOperativo, descripcionEvento, detalleEvento, provisionUtilizada, perdidaNeta, fechaInicio, fechaFin, fechaDescubrimiento, fechaContabilizacion, cuantiaMonedaLegal, cuantiaMonedaExtranjera, idDivisa, cuantiaRecuperada, cuantiaRecuperadaPorseguro, idCategoriaRiesgo, descripcionCategoria, nombreDivisa, idEmpresa, saldoProvision, idTipoPerdida, idLineaOperativa, nombreLinea, idArea, nombreArea, idOficina, nombreOficina, descripcionTipo, creadaPorUsuario, nombreZona, intervencionTerceros, descripcionIntervencion, inactivo, cumpleControles, recomendaciones, codigo, idProcesoEmpresa, idUsuario, valorTotalML, descripcionProceso}
            rowTblEventoOperativoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblEventoOperativoRow)
            Return rowTblEventoOperativoRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblEventoOperativoDataTable = CType(MyBase.Clone,TblEventoOperativoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblEventoOperativoDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnidEventoOperativo = MyBase.Columns("idEventoOperativo")
            Me.columndescripcionEvento = MyBase.Columns("descripcionEvento")
            Me.columndetalleEvento = MyBase.Columns("detalleEvento")
            Me.columnprovisionUtilizada = MyBase.Columns("provisionUtilizada")
            Me.columnperdidaNeta = MyBase.Columns("perdidaNeta")
            Me.columnfechaInicio = MyBase.Columns("fechaInicio")
            Me.columnfechaFin = MyBase.Columns("fechaFin")
            Me.columnfechaDescubrimiento = MyBase.Columns("fechaDescubrimiento")
            Me.columnfechaContabilizacion = MyBase.Columns("fechaContabilizacion")
            Me.columncuantiaMonedaLegal = MyBase.Columns("cuantiaMonedaLegal")
            Me.columncuantiaMonedaExtranjera = MyBase.Columns("cuantiaMonedaExtranjera")
            Me.columnidDivisa = MyBase.Columns("idDivisa")
            Me.columncuantiaRecuperada = MyBase.Columns("cuantiaRecuperada")
            Me.columncuantiaRecuperadaPorseguro = MyBase.Columns("cuantiaRecuperadaPorSeguro")
            Me.columnidCategoriaRiesgo = MyBase.Columns("idCategoriaRiesgo")
            Me.columndescripcionCategoria = MyBase.Columns("descripcionCategoria")
            Me.columnnombreDivisa = MyBase.Columns("nombreDivisa")
            Me.columnidEmpresa = MyBase.Columns("idEmpresa")
            Me.columnsaldoProvision = MyBase.Columns("saldoProvision")
            Me.columnidTipoPerdida = MyBase.Columns("idTipoPerdida")
            Me.columnidLineaOperativa = MyBase.Columns("idLineaOperativa")
            Me.columnnombreLinea = MyBase.Columns("nombreLinea")
            Me.columnidArea = MyBase.Columns("idArea")
            Me.columnnombreArea = MyBase.Columns("nombreArea")
            Me.columnidOficina = MyBase.Columns("idOficina")
            Me.columnnombreOficina = MyBase.Columns("nombreOficina")
            Me.columndescripcionTipo = MyBase.Columns("descripcionTipo")
            Me.columncreadaPorUsuario = MyBase.Columns("creadaPorUsuario")
            Me.columnnombreZona = MyBase.Columns("nombreZona")
            Me.columnintervencionTerceros = MyBase.Columns("intervencionTerceros")
            Me.columndescripcionIntervencion = MyBase.Columns("descripcionIntervencion")
            Me.columninactivo = MyBase.Columns("inactivo")
            Me.columncumpleControles = MyBase.Columns("cumpleControles")
            Me.columnrecomendaciones = MyBase.Columns("recomendaciones")
            Me.columncodigo = MyBase.Columns("codigo")
            Me.columnidProcesoEmpresa = MyBase.Columns("idProcesoEmpresa")
            Me.columnidUsuario = MyBase.Columns("idUsuario")
            Me.columnvalorTotalML = MyBase.Columns("valorTotalML")
            Me.columndescripcionProceso = MyBase.Columns("descripcionProceso")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnidEventoOperativo = New Global.System.Data.DataColumn("idEventoOperativo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEventoOperativo)
            Me.columndescripcionEvento = New Global.System.Data.DataColumn("descripcionEvento", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionEvento)
            Me.columndetalleEvento = New Global.System.Data.DataColumn("detalleEvento", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndetalleEvento)
            Me.columnprovisionUtilizada = New Global.System.Data.DataColumn("provisionUtilizada", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnprovisionUtilizada)
            Me.columnperdidaNeta = New Global.System.Data.DataColumn("perdidaNeta", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnperdidaNeta)
            Me.columnfechaInicio = New Global.System.Data.DataColumn("fechaInicio", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfechaInicio)
            Me.columnfechaFin = New Global.System.Data.DataColumn("fechaFin", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfechaFin)
            Me.columnfechaDescubrimiento = New Global.System.Data.DataColumn("fechaDescubrimiento", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfechaDescubrimiento)
            Me.columnfechaContabilizacion = New Global.System.Data.DataColumn("fechaContabilizacion", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfechaContabilizacion)
            Me.columncuantiaMonedaLegal = New Global.System.Data.DataColumn("cuantiaMonedaLegal", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncuantiaMonedaLegal)
            Me.columncuantiaMonedaExtranjera = New Global.System.Data.DataColumn("cuantiaMonedaExtranjera", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncuantiaMonedaExtranjera)
            Me.columnidDivisa = New Global.System.Data.DataColumn("idDivisa", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidDivisa)
            Me.columncuantiaRecuperada = New Global.System.Data.DataColumn("cuantiaRecuperada", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncuantiaRecuperada)
            Me.columncuantiaRecuperadaPorseguro = New Global.System.Data.DataColumn("cuantiaRecuperadaPorSeguro", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.columncuantiaRecuperadaPorseguro.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "cuantiaRecuperadaPorseguro")
            Me.columncuantiaRecuperadaPorseguro.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "cuantiaRecuperadaPorseguroColumn")
            Me.columncuantiaRecuperadaPorseguro.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columncuantiaRecuperadaPorseguro")
            Me.columncuantiaRecuperadaPorseguro.ExtendedProperties.Add("Generator_UserColumnName", "cuantiaRecuperadaPorSeguro")
            MyBase.Columns.Add(Me.columncuantiaRecuperadaPorseguro)
            Me.columnidCategoriaRiesgo = New Global.System.Data.DataColumn("idCategoriaRiesgo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCategoriaRiesgo)
            Me.columndescripcionCategoria = New Global.System.Data.DataColumn("descripcionCategoria", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionCategoria)
            Me.columnnombreDivisa = New Global.System.Data.DataColumn("nombreDivisa", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreDivisa)
            Me.columnidEmpresa = New Global.System.Data.DataColumn("idEmpresa", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEmpresa)
            Me.columnsaldoProvision = New Global.System.Data.DataColumn("saldoProvision", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsaldoProvision)
            Me.columnidTipoPerdida = New Global.System.Data.DataColumn("idTipoPerdida", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidTipoPerdida)
            Me.columnidLineaOperativa = New Global.System.Data.DataColumn("idLineaOperativa", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidLineaOperativa)
            Me.columnnombreLinea = New Global.System.Data.DataColumn("nombreLinea", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreLinea)
            Me.columnidArea = New Global.System.Data.DataColumn("idArea", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidArea)
            Me.columnnombreArea = New Global.System.Data.DataColumn("nombreArea", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreArea)
            Me.columnidOficina = New Global.System.Data.DataColumn("idOficina", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidOficina)
            Me.columnnombreOficina = New Global.System.Data.DataColumn("nombreOficina", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreOficina)
            Me.columndescripcionTipo = New Global.System.Data.DataColumn("descripcionTipo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionTipo)
            Me.columncreadaPorUsuario = New Global.System.Data.DataColumn("creadaPorUsuario", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncreadaPorUsuario)
            Me.columnnombreZona = New Global.System.Data.DataColumn("nombreZona", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreZona)
            Me.columnintervencionTerceros = New Global.System.Data.DataColumn("intervencionTerceros", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnintervencionTerceros)
            Me.columndescripcionIntervencion = New Global.System.Data.DataColumn("descripcionIntervencion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionIntervencion)
            Me.columninactivo = New Global.System.Data.DataColumn("inactivo", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columninactivo)
            Me.columncumpleControles = New Global.System.Data.DataColumn("cumpleControles", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncumpleControles)
            Me.columnrecomendaciones = New Global.System.Data.DataColumn("recomendaciones", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrecomendaciones)
            Me.columncodigo = New Global.System.Data.DataColumn("codigo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncodigo)
            Me.columnidProcesoEmpresa = New Global.System.Data.DataColumn("idProcesoEmpresa", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidProcesoEmpresa)
            Me.columnidUsuario = New Global.System.Data.DataColumn("idUsuario", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidUsuario)
            Me.columnvalorTotalML = New Global.System.Data.DataColumn("valorTotalML", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorTotalML)
            Me.columndescripcionProceso = New Global.System.Data.DataColumn("descripcionProceso", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionProceso)
            Me.columndescripcionEvento.DefaultValue = CType("",String)
            Me.columnidOficina.DefaultValue = CType(0,Integer)
            Me.columndescripcionIntervencion.DefaultValue = CType("",String)
            Me.columnrecomendaciones.DefaultValue = CType("",String)
            Me.columndescripcionProceso.DefaultValue = CType("",String)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblEventoOperativoRow() As TblEventoOperativoRow
            Return CType(Me.NewRow,TblEventoOperativoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblEventoOperativoRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblEventoOperativoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent TblEventoOperativoRowChanged(Me, New TblEventoOperativoRowChangeEvent(CType(e.Row,TblEventoOperativoRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent TblEventoOperativoRowChanging(Me, New TblEventoOperativoRowChangeEvent(CType(e.Row,TblEventoOperativoRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent TblEventoOperativoRowDeleted(Me, New TblEventoOperativoRowChangeEvent(CType(e.Row,TblEventoOperativoRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent TblEventoOperativoRowDeleting(Me, New TblEventoOperativoRowChangeEvent(CType(e.Row,TblEventoOperativoRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblEventoOperativoRow(ByVal row As TblEventoOperativoRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsEventoOperativo = New DsEventoOperativo()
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
            attribute2.FixedValue = "TblEventoOperativoDataTable"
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
        
        Private Sub TblEventoOperativoDataTable_TblEventoOperativoRowChanging(ByVal sender As Object, ByVal e As TblEventoOperativoRowChangeEvent) Handles Me.TblEventoOperativoRowChanging
        End Sub
        
        Private Sub TblEventoOperativoDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idEventoOperativoColumn.ColumnName) Then
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblEventoOperativoRow
        Inherits Global.System.Data.DataRow
        
        Private tableTblEventoOperativo As TblEventoOperativoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblEventoOperativo = CType(Me.Table,TblEventoOperativoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEventoOperativo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.idEventoOperativoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEventoOperativo' de la tabla 'TblEventoOperativo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.idEventoOperativoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionEvento() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.descripcionEventoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionEvento' de la tabla 'TblEventoOperativo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.descripcionEventoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property detalleEvento() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.detalleEventoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'detalleEvento' de la tabla 'TblEventoOperativo' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.detalleEventoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property provisionUtilizada() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.provisionUtilizadaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'provisionUtilizada' de la tabla 'TblEventoOperativo' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.provisionUtilizadaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property perdidaNeta() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.perdidaNetaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'perdidaNeta' de la tabla 'TblEventoOperativo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.perdidaNetaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fechaInicio() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.fechaInicioColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'fechaInicio' de la tabla 'TblEventoOperativo' es DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.fechaInicioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fechaFin() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.fechaFinColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'fechaFin' de la tabla 'TblEventoOperativo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.fechaFinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fechaDescubrimiento() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.fechaDescubrimientoColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'fechaDescubrimiento' de la tabla 'TblEventoOperativo' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.fechaDescubrimientoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fechaContabilizacion() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.fechaContabilizacionColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'fechaContabilizacion' de la tabla 'TblEventoOperativo' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.fechaContabilizacionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cuantiaMonedaLegal() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.cuantiaMonedaLegalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'cuantiaMonedaLegal' de la tabla 'TblEventoOperativo' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.cuantiaMonedaLegalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cuantiaMonedaExtranjera() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.cuantiaMonedaExtranjeraColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'cuantiaMonedaExtranjera' de la tabla 'TblEventoOperativo'"& _ 
                            " es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.cuantiaMonedaExtranjeraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idDivisa() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.idDivisaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idDivisa' de la tabla 'TblEventoOperativo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.idDivisaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cuantiaRecuperada() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.cuantiaRecuperadaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'cuantiaRecuperada' de la tabla 'TblEventoOperativo' es D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.cuantiaRecuperadaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cuantiaRecuperadaPorseguro() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.cuantiaRecuperadaPorseguroColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'cuantiaRecuperadaPorSeguro' de la tabla 'TblEventoOperati"& _ 
                            "vo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.cuantiaRecuperadaPorseguroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCategoriaRiesgo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.idCategoriaRiesgoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idCategoriaRiesgo' de la tabla 'TblEventoOperativo' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.idCategoriaRiesgoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionCategoria() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.descripcionCategoriaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionCategoria' de la tabla 'TblEventoOperativo' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.descripcionCategoriaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombreDivisa() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.nombreDivisaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreDivisa' de la tabla 'TblEventoOperativo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.nombreDivisaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEmpresa() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.idEmpresaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEmpresa' de la tabla 'TblEventoOperativo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.idEmpresaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property saldoProvision() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.saldoProvisionColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'saldoProvision' de la tabla 'TblEventoOperativo' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.saldoProvisionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idTipoPerdida() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.idTipoPerdidaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idTipoPerdida' de la tabla 'TblEventoOperativo' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.idTipoPerdidaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idLineaOperativa() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.idLineaOperativaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idLineaOperativa' de la tabla 'TblEventoOperativo' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.idLineaOperativaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombreLinea() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.nombreLineaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreLinea' de la tabla 'TblEventoOperativo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.nombreLineaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idArea() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.idAreaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idArea' de la tabla 'TblEventoOperativo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.idAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombreArea() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.nombreAreaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreArea' de la tabla 'TblEventoOperativo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.nombreAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idOficina() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.idOficinaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idOficina' de la tabla 'TblEventoOperativo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.idOficinaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombreOficina() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.nombreOficinaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreOficina' de la tabla 'TblEventoOperativo' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.nombreOficinaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionTipo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.descripcionTipoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionTipo' de la tabla 'TblEventoOperativo' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.descripcionTipoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property creadaPorUsuario() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.creadaPorUsuarioColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'creadaPorUsuario' de la tabla 'TblEventoOperativo' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.creadaPorUsuarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombreZona() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.nombreZonaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreZona' de la tabla 'TblEventoOperativo' es DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.nombreZonaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property intervencionTerceros() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.intervencionTercerosColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'intervencionTerceros' de la tabla 'TblEventoOperativo' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.intervencionTercerosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionIntervencion() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.descripcionIntervencionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionIntervencion' de la tabla 'TblEventoOperativo"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.descripcionIntervencionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property inactivo() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.inactivoColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'inactivo' de la tabla 'TblEventoOperativo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.inactivoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cumpleControles() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.cumpleControlesColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'cumpleControles' de la tabla 'TblEventoOperativo' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.cumpleControlesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property recomendaciones() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.recomendacionesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'recomendaciones' de la tabla 'TblEventoOperativo' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.recomendacionesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property codigo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.codigoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'codigo' de la tabla 'TblEventoOperativo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.codigoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idProcesoEmpresa() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.idProcesoEmpresaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idProcesoEmpresa' de la tabla 'TblEventoOperativo' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.idProcesoEmpresaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idUsuario() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.idUsuarioColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idUsuario' de la tabla 'TblEventoOperativo' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.idUsuarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valorTotalML() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.valorTotalMLColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorTotalML' de la tabla 'TblEventoOperativo' es DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.valorTotalMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionProceso() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEventoOperativo.descripcionProcesoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionProceso' de la tabla 'TblEventoOperativo' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEventoOperativo.descripcionProcesoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEventoOperativoNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.idEventoOperativoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEventoOperativoNull()
            Me(Me.tableTblEventoOperativo.idEventoOperativoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionEventoNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.descripcionEventoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionEventoNull()
            Me(Me.tableTblEventoOperativo.descripcionEventoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdetalleEventoNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.detalleEventoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdetalleEventoNull()
            Me(Me.tableTblEventoOperativo.detalleEventoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsprovisionUtilizadaNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.provisionUtilizadaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetprovisionUtilizadaNull()
            Me(Me.tableTblEventoOperativo.provisionUtilizadaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsperdidaNetaNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.perdidaNetaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetperdidaNetaNull()
            Me(Me.tableTblEventoOperativo.perdidaNetaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfechaInicioNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.fechaInicioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfechaInicioNull()
            Me(Me.tableTblEventoOperativo.fechaInicioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfechaFinNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.fechaFinColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfechaFinNull()
            Me(Me.tableTblEventoOperativo.fechaFinColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfechaDescubrimientoNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.fechaDescubrimientoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfechaDescubrimientoNull()
            Me(Me.tableTblEventoOperativo.fechaDescubrimientoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfechaContabilizacionNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.fechaContabilizacionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfechaContabilizacionNull()
            Me(Me.tableTblEventoOperativo.fechaContabilizacionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscuantiaMonedaLegalNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.cuantiaMonedaLegalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcuantiaMonedaLegalNull()
            Me(Me.tableTblEventoOperativo.cuantiaMonedaLegalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscuantiaMonedaExtranjeraNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.cuantiaMonedaExtranjeraColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcuantiaMonedaExtranjeraNull()
            Me(Me.tableTblEventoOperativo.cuantiaMonedaExtranjeraColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidDivisaNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.idDivisaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidDivisaNull()
            Me(Me.tableTblEventoOperativo.idDivisaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscuantiaRecuperadaNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.cuantiaRecuperadaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcuantiaRecuperadaNull()
            Me(Me.tableTblEventoOperativo.cuantiaRecuperadaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscuantiaRecuperadaPorseguroNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.cuantiaRecuperadaPorseguroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcuantiaRecuperadaPorseguroNull()
            Me(Me.tableTblEventoOperativo.cuantiaRecuperadaPorseguroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCategoriaRiesgoNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.idCategoriaRiesgoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCategoriaRiesgoNull()
            Me(Me.tableTblEventoOperativo.idCategoriaRiesgoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionCategoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.descripcionCategoriaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionCategoriaNull()
            Me(Me.tableTblEventoOperativo.descripcionCategoriaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreDivisaNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.nombreDivisaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreDivisaNull()
            Me(Me.tableTblEventoOperativo.nombreDivisaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEmpresaNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.idEmpresaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEmpresaNull()
            Me(Me.tableTblEventoOperativo.idEmpresaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssaldoProvisionNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.saldoProvisionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsaldoProvisionNull()
            Me(Me.tableTblEventoOperativo.saldoProvisionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidTipoPerdidaNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.idTipoPerdidaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidTipoPerdidaNull()
            Me(Me.tableTblEventoOperativo.idTipoPerdidaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidLineaOperativaNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.idLineaOperativaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidLineaOperativaNull()
            Me(Me.tableTblEventoOperativo.idLineaOperativaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreLineaNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.nombreLineaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreLineaNull()
            Me(Me.tableTblEventoOperativo.nombreLineaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.idAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidAreaNull()
            Me(Me.tableTblEventoOperativo.idAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.nombreAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreAreaNull()
            Me(Me.tableTblEventoOperativo.nombreAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidOficinaNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.idOficinaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidOficinaNull()
            Me(Me.tableTblEventoOperativo.idOficinaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreOficinaNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.nombreOficinaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreOficinaNull()
            Me(Me.tableTblEventoOperativo.nombreOficinaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionTipoNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.descripcionTipoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionTipoNull()
            Me(Me.tableTblEventoOperativo.descripcionTipoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscreadaPorUsuarioNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.creadaPorUsuarioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcreadaPorUsuarioNull()
            Me(Me.tableTblEventoOperativo.creadaPorUsuarioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreZonaNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.nombreZonaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreZonaNull()
            Me(Me.tableTblEventoOperativo.nombreZonaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsintervencionTercerosNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.intervencionTercerosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetintervencionTercerosNull()
            Me(Me.tableTblEventoOperativo.intervencionTercerosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionIntervencionNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.descripcionIntervencionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionIntervencionNull()
            Me(Me.tableTblEventoOperativo.descripcionIntervencionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsinactivoNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.inactivoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetinactivoNull()
            Me(Me.tableTblEventoOperativo.inactivoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscumpleControlesNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.cumpleControlesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcumpleControlesNull()
            Me(Me.tableTblEventoOperativo.cumpleControlesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsrecomendacionesNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.recomendacionesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetrecomendacionesNull()
            Me(Me.tableTblEventoOperativo.recomendacionesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscodigoNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.codigoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcodigoNull()
            Me(Me.tableTblEventoOperativo.codigoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidProcesoEmpresaNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.idProcesoEmpresaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidProcesoEmpresaNull()
            Me(Me.tableTblEventoOperativo.idProcesoEmpresaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidUsuarioNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.idUsuarioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidUsuarioNull()
            Me(Me.tableTblEventoOperativo.idUsuarioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorTotalMLNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.valorTotalMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorTotalMLNull()
            Me(Me.tableTblEventoOperativo.valorTotalMLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionProcesoNull() As Boolean
            Return Me.IsNull(Me.tableTblEventoOperativo.descripcionProcesoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionProcesoNull()
            Me(Me.tableTblEventoOperativo.descripcionProcesoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblEventoOperativoRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TblEventoOperativoRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblEventoOperativoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblEventoOperativoRow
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
