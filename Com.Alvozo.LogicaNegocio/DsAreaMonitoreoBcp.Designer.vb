Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsAreaMonitoreoBcp"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class DsAreaMonitoreoBcp
    Inherits Global.System.Data.DataSet
    
    Private tableTblAreaMonitoreoBcp As TblAreaMonitoreoBcpDataTable
    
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
            If (Not (ds.Tables("TblAreaMonitoreoBcp")) Is Nothing) Then
                MyBase.Tables.Add(New TblAreaMonitoreoBcpDataTable(ds.Tables("TblAreaMonitoreoBcp")))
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
    Public ReadOnly Property TblAreaMonitoreoBcp() As TblAreaMonitoreoBcpDataTable
        Get
            Return Me.tableTblAreaMonitoreoBcp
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
        Dim cln As DsAreaMonitoreoBcp = CType(MyBase.Clone,DsAreaMonitoreoBcp)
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
            If (Not (ds.Tables("TblAreaMonitoreoBcp")) Is Nothing) Then
                MyBase.Tables.Add(New TblAreaMonitoreoBcpDataTable(ds.Tables("TblAreaMonitoreoBcp")))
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
        Me.tableTblAreaMonitoreoBcp = CType(MyBase.Tables("TblAreaMonitoreoBcp"),TblAreaMonitoreoBcpDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblAreaMonitoreoBcp) Is Nothing) Then
                Me.tableTblAreaMonitoreoBcp.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsAreaMonitoreoBcp"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsAreaMonitoreoBcp.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblAreaMonitoreoBcp = New TblAreaMonitoreoBcpDataTable()
        MyBase.Tables.Add(Me.tableTblAreaMonitoreoBcp)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblAreaMonitoreoBcp() As Boolean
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
        Dim ds As DsAreaMonitoreoBcp = New DsAreaMonitoreoBcp()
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
    Public Delegate Sub TblAreaMonitoreoBcpRowChangeEventHandler(ByVal sender As Object, ByVal e As TblAreaMonitoreoBcpRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TblAreaMonitoreoBcpDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnidAreaMonitoreoBcp As Global.System.Data.DataColumn
        
        Private columnidArea As Global.System.Data.DataColumn
        
        Private columnidMonitoreoBcp As Global.System.Data.DataColumn
        
        Private columnproteccionExistenteMonitoreo As Global.System.Data.DataColumn
        
        Private columnriesgoResidualMonitoreo As Global.System.Data.DataColumn
        
        Private columnidProteccionEmpresaMonitoreo As Global.System.Data.DataColumn
        
        Private columntotalActividades As Global.System.Data.DataColumn
        
        Private columntotalCategorias As Global.System.Data.DataColumn
        
        Private columntotalRequerimientos As Global.System.Data.DataColumn
        
        Private columnidActividadCritica As Global.System.Data.DataColumn
        
        Private columnidCategoriaBcp As Global.System.Data.DataColumn
        
        Private columnidCategoriaRiesgo As Global.System.Data.DataColumn
        
        Private columnporcentajePE As Global.System.Data.DataColumn
        
        Private columnporcentajeRR As Global.System.Data.DataColumn
        
        Private columnnombreArea As Global.System.Data.DataColumn
        
        Private columnvalorExpoRiesgo As Global.System.Data.DataColumn
        
        Private columnponderacionExpoRiesgo As Global.System.Data.DataColumn
        
        Private columnidRequerimientoBcp As Global.System.Data.DataColumn
        
        Private columndescripcionCategoria As Global.System.Data.DataColumn
        
        Private columndescripcionActividad As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblAreaMonitoreoBcp"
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
        Public ReadOnly Property idAreaMonitoreoBcpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidAreaMonitoreoBcp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idMonitoreoBcpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidMonitoreoBcp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property proteccionExistenteMonitoreoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnproteccionExistenteMonitoreo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property riesgoResidualMonitoreoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnriesgoResidualMonitoreo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idProteccionEmpresaMonitoreoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidProteccionEmpresaMonitoreo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property totalActividadesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntotalActividades
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property totalCategoriasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntotalCategorias
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property totalRequerimientosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntotalRequerimientos
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idActividadCriticaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidActividadCritica
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idCategoriaBcpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidCategoriaBcp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idCategoriaRiesgoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidCategoriaRiesgo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property porcentajePEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnporcentajePE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property porcentajeRRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnporcentajeRR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nombreAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreArea
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valorExpoRiesgoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalorExpoRiesgo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ponderacionExpoRiesgoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnponderacionExpoRiesgo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idRequerimientoBcpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidRequerimientoBcp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionCategoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionCategoria
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionActividadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionActividad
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblAreaMonitoreoBcpRow
            Get
                Return CType(Me.Rows(index),TblAreaMonitoreoBcpRow)
            End Get
        End Property
        
        Public Event TblAreaMonitoreoBcpRowChanging As TblAreaMonitoreoBcpRowChangeEventHandler
        
        Public Event TblAreaMonitoreoBcpRowChanged As TblAreaMonitoreoBcpRowChangeEventHandler
        
        Public Event TblAreaMonitoreoBcpRowDeleting As TblAreaMonitoreoBcpRowChangeEventHandler
        
        Public Event TblAreaMonitoreoBcpRowDeleted As TblAreaMonitoreoBcpRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblAreaMonitoreoBcpRow(ByVal row As TblAreaMonitoreoBcpRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblAreaMonitoreoBcpRow(ByVal idAreaMonitoreoBcp As Integer, ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer, ByVal proteccionExistenteMonitoreo As Decimal, ByVal riesgoResidualMonitoreo As Decimal, ByVal idProteccionEmpresaMonitoreo As Integer, ByVal totalActividades As Integer, ByVal totalCategorias As Integer, ByVal totalRequerimientos As Integer, ByVal idActividadCritica As Integer, ByVal idCategoriaBcp As Integer, ByVal idCategoriaRiesgo As Integer, ByVal porcentajePE As Decimal, ByVal porcentajeRR As Decimal, ByVal nombreArea As String, ByVal valorExpoRiesgo As Decimal, ByVal ponderacionExpoRiesgo As Decimal, ByVal idRequerimientoBcp As Integer, ByVal descripcionCategoria As String, ByVal descripcionActividad As String) As TblAreaMonitoreoBcpRow
            Dim rowTblAreaMonitoreoBcpRow As TblAreaMonitoreoBcpRow = CType(Me.NewRow,TblAreaMonitoreoBcpRow)
            Dim columnValuesArray() As Object = New Object() {idAreaMonitoreoBcp, idArea, idMonitoreoBcp, proteccionExistenteMonitoreo, riesgoResidualMonitoreo, idProteccionEmpresaMonitoreo, totalActividades, totalCategorias, totalRequerimientos, idActividadCritica, idCategoriaBcp, idCategoriaRiesgo, porcentajePE, porcentajeRR, nombreArea, valorExpoRiesgo, ponderacionExpoRiesgo, idRequerimientoBcp, descripcionCategoria, descripcionActividad}
            rowTblAreaMonitoreoBcpRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblAreaMonitoreoBcpRow)
            Return rowTblAreaMonitoreoBcpRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblAreaMonitoreoBcpDataTable = CType(MyBase.Clone,TblAreaMonitoreoBcpDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblAreaMonitoreoBcpDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnidAreaMonitoreoBcp = MyBase.Columns("idAreaMonitoreoBcp")
            Me.columnidArea = MyBase.Columns("idArea")
            Me.columnidMonitoreoBcp = MyBase.Columns("idMonitoreoBcp")
            Me.columnproteccionExistenteMonitoreo = MyBase.Columns("proteccionExistenteMonitoreo")
            Me.columnriesgoResidualMonitoreo = MyBase.Columns("riesgoResidualMonitoreo")
            Me.columnidProteccionEmpresaMonitoreo = MyBase.Columns("idProteccionEmpresaMonitoreo")
            Me.columntotalActividades = MyBase.Columns("totalActividades")
            Me.columntotalCategorias = MyBase.Columns("totalCategorias")
            Me.columntotalRequerimientos = MyBase.Columns("totalRequerimientos")
            Me.columnidActividadCritica = MyBase.Columns("idActividadCritica")
            Me.columnidCategoriaBcp = MyBase.Columns("idCategoriaBcp")
            Me.columnidCategoriaRiesgo = MyBase.Columns("idCategoriaRiesgo")
            Me.columnporcentajePE = MyBase.Columns("porcentajePE")
            Me.columnporcentajeRR = MyBase.Columns("porcentajeRR")
            Me.columnnombreArea = MyBase.Columns("nombreArea")
            Me.columnvalorExpoRiesgo = MyBase.Columns("valorExpoRiesgo")
            Me.columnponderacionExpoRiesgo = MyBase.Columns("ponderacionExpoRiesgo")
            Me.columnidRequerimientoBcp = MyBase.Columns("idRequerimientoBcp")
            Me.columndescripcionCategoria = MyBase.Columns("descripcionCategoria")
            Me.columndescripcionActividad = MyBase.Columns("descripcionActividad")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnidAreaMonitoreoBcp = New Global.System.Data.DataColumn("idAreaMonitoreoBcp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidAreaMonitoreoBcp)
            Me.columnidArea = New Global.System.Data.DataColumn("idArea", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidArea)
            Me.columnidMonitoreoBcp = New Global.System.Data.DataColumn("idMonitoreoBcp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidMonitoreoBcp)
            Me.columnproteccionExistenteMonitoreo = New Global.System.Data.DataColumn("proteccionExistenteMonitoreo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnproteccionExistenteMonitoreo)
            Me.columnriesgoResidualMonitoreo = New Global.System.Data.DataColumn("riesgoResidualMonitoreo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnriesgoResidualMonitoreo)
            Me.columnidProteccionEmpresaMonitoreo = New Global.System.Data.DataColumn("idProteccionEmpresaMonitoreo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidProteccionEmpresaMonitoreo)
            Me.columntotalActividades = New Global.System.Data.DataColumn("totalActividades", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntotalActividades)
            Me.columntotalCategorias = New Global.System.Data.DataColumn("totalCategorias", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntotalCategorias)
            Me.columntotalRequerimientos = New Global.System.Data.DataColumn("totalRequerimientos", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntotalRequerimientos)
            Me.columnidActividadCritica = New Global.System.Data.DataColumn("idActividadCritica", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidActividadCritica)
            Me.columnidCategoriaBcp = New Global.System.Data.DataColumn("idCategoriaBcp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCategoriaBcp)
            Me.columnidCategoriaRiesgo = New Global.System.Data.DataColumn("idCategoriaRiesgo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCategoriaRiesgo)
            Me.columnporcentajePE = New Global.System.Data.DataColumn("porcentajePE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnporcentajePE)
            Me.columnporcentajeRR = New Global.System.Data.DataColumn("porcentajeRR", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnporcentajeRR)
            Me.columnnombreArea = New Global.System.Data.DataColumn("nombreArea", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreArea)
            Me.columnvalorExpoRiesgo = New Global.System.Data.DataColumn("valorExpoRiesgo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorExpoRiesgo)
            Me.columnponderacionExpoRiesgo = New Global.System.Data.DataColumn("ponderacionExpoRiesgo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnponderacionExpoRiesgo)
            Me.columnidRequerimientoBcp = New Global.System.Data.DataColumn("idRequerimientoBcp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidRequerimientoBcp)
            Me.columndescripcionCategoria = New Global.System.Data.DataColumn("descripcionCategoria", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionCategoria)
            Me.columndescripcionActividad = New Global.System.Data.DataColumn("descripcionActividad", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionActividad)
            Me.columnnombreArea.DefaultValue = CType("",String)
            Me.columndescripcionCategoria.DefaultValue = CType("",String)
            Me.columndescripcionActividad.DefaultValue = CType("",String)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblAreaMonitoreoBcpRow() As TblAreaMonitoreoBcpRow
            Return CType(Me.NewRow,TblAreaMonitoreoBcpRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblAreaMonitoreoBcpRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblAreaMonitoreoBcpRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblAreaMonitoreoBcpRowChangedEvent) Is Nothing) Then
                RaiseEvent TblAreaMonitoreoBcpRowChanged(Me, New TblAreaMonitoreoBcpRowChangeEvent(CType(e.Row,TblAreaMonitoreoBcpRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblAreaMonitoreoBcpRowChangingEvent) Is Nothing) Then
                RaiseEvent TblAreaMonitoreoBcpRowChanging(Me, New TblAreaMonitoreoBcpRowChangeEvent(CType(e.Row,TblAreaMonitoreoBcpRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblAreaMonitoreoBcpRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblAreaMonitoreoBcpRowDeleted(Me, New TblAreaMonitoreoBcpRowChangeEvent(CType(e.Row,TblAreaMonitoreoBcpRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblAreaMonitoreoBcpRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblAreaMonitoreoBcpRowDeleting(Me, New TblAreaMonitoreoBcpRowChangeEvent(CType(e.Row,TblAreaMonitoreoBcpRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblAreaMonitoreoBcpRow(ByVal row As TblAreaMonitoreoBcpRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsAreaMonitoreoBcp = New DsAreaMonitoreoBcp()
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
            attribute2.FixedValue = "TblAreaMonitoreoBcpDataTable"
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
        
        Private Sub TblAreaMonitoreoBcpDataTable_TblAreaMonitoreoBcpRowChanging(ByVal sender As Object, ByVal e As TblAreaMonitoreoBcpRowChangeEvent) Handles Me.TblAreaMonitoreoBcpRowChanging
        End Sub
        
        Private Sub TblAreaMonitoreoBcpDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idAreaMonitoreoBcpColumn.ColumnName) Then
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TblAreaMonitoreoBcpRow
        Inherits Global.System.Data.DataRow
        
        Private tableTblAreaMonitoreoBcp As TblAreaMonitoreoBcpDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblAreaMonitoreoBcp = CType(Me.Table,TblAreaMonitoreoBcpDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idAreaMonitoreoBcp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAreaMonitoreoBcp.idAreaMonitoreoBcpColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idAreaMonitoreoBcp' de la tabla 'TblAreaMonitoreoBcp' es D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAreaMonitoreoBcp.idAreaMonitoreoBcpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idArea() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAreaMonitoreoBcp.idAreaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idArea' de la tabla 'TblAreaMonitoreoBcp' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAreaMonitoreoBcp.idAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idMonitoreoBcp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAreaMonitoreoBcp.idMonitoreoBcpColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idMonitoreoBcp' de la tabla 'TblAreaMonitoreoBcp' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAreaMonitoreoBcp.idMonitoreoBcpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property proteccionExistenteMonitoreo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblAreaMonitoreoBcp.proteccionExistenteMonitoreoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'proteccionExistenteMonitoreo' de la tabla 'TblAreaMonitore"& _ 
                            "oBcp' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAreaMonitoreoBcp.proteccionExistenteMonitoreoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property riesgoResidualMonitoreo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblAreaMonitoreoBcp.riesgoResidualMonitoreoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'riesgoResidualMonitoreo' de la tabla 'TblAreaMonitoreoBcp"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAreaMonitoreoBcp.riesgoResidualMonitoreoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idProteccionEmpresaMonitoreo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAreaMonitoreoBcp.idProteccionEmpresaMonitoreoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idProteccionEmpresaMonitoreo' de la tabla 'TblAreaMonitore"& _ 
                            "oBcp' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAreaMonitoreoBcp.idProteccionEmpresaMonitoreoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property totalActividades() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAreaMonitoreoBcp.totalActividadesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'totalActividades' de la tabla 'TblAreaMonitoreoBcp' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAreaMonitoreoBcp.totalActividadesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property totalCategorias() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAreaMonitoreoBcp.totalCategoriasColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'totalCategorias' de la tabla 'TblAreaMonitoreoBcp' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAreaMonitoreoBcp.totalCategoriasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property totalRequerimientos() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAreaMonitoreoBcp.totalRequerimientosColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'totalRequerimientos' de la tabla 'TblAreaMonitoreoBcp' es"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAreaMonitoreoBcp.totalRequerimientosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idActividadCritica() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAreaMonitoreoBcp.idActividadCriticaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idActividadCritica' de la tabla 'TblAreaMonitoreoBcp' es D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAreaMonitoreoBcp.idActividadCriticaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCategoriaBcp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAreaMonitoreoBcp.idCategoriaBcpColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idCategoriaBcp' de la tabla 'TblAreaMonitoreoBcp' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAreaMonitoreoBcp.idCategoriaBcpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCategoriaRiesgo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAreaMonitoreoBcp.idCategoriaRiesgoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idCategoriaRiesgo' de la tabla 'TblAreaMonitoreoBcp' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAreaMonitoreoBcp.idCategoriaRiesgoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property porcentajePE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblAreaMonitoreoBcp.porcentajePEColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'porcentajePE' de la tabla 'TblAreaMonitoreoBcp' es DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAreaMonitoreoBcp.porcentajePEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property porcentajeRR() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblAreaMonitoreoBcp.porcentajeRRColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'porcentajeRR' de la tabla 'TblAreaMonitoreoBcp' es DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAreaMonitoreoBcp.porcentajeRRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombreArea() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblAreaMonitoreoBcp.nombreAreaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreArea' de la tabla 'TblAreaMonitoreoBcp' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAreaMonitoreoBcp.nombreAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valorExpoRiesgo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblAreaMonitoreoBcp.valorExpoRiesgoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorExpoRiesgo' de la tabla 'TblAreaMonitoreoBcp' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAreaMonitoreoBcp.valorExpoRiesgoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ponderacionExpoRiesgo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblAreaMonitoreoBcp.ponderacionExpoRiesgoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ponderacionExpoRiesgo' de la tabla 'TblAreaMonitoreoBcp' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAreaMonitoreoBcp.ponderacionExpoRiesgoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idRequerimientoBcp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblAreaMonitoreoBcp.idRequerimientoBcpColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idRequerimientoBcp' de la tabla 'TblAreaMonitoreoBcp' es D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAreaMonitoreoBcp.idRequerimientoBcpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionCategoria() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblAreaMonitoreoBcp.descripcionCategoriaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionCategoria' de la tabla 'TblAreaMonitoreoBcp' es"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAreaMonitoreoBcp.descripcionCategoriaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionActividad() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblAreaMonitoreoBcp.descripcionActividadColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionActividad' de la tabla 'TblAreaMonitoreoBcp' es"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblAreaMonitoreoBcp.descripcionActividadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidAreaMonitoreoBcpNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaMonitoreoBcp.idAreaMonitoreoBcpColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidAreaMonitoreoBcpNull()
            Me(Me.tableTblAreaMonitoreoBcp.idAreaMonitoreoBcpColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaMonitoreoBcp.idAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidAreaNull()
            Me(Me.tableTblAreaMonitoreoBcp.idAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidMonitoreoBcpNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaMonitoreoBcp.idMonitoreoBcpColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidMonitoreoBcpNull()
            Me(Me.tableTblAreaMonitoreoBcp.idMonitoreoBcpColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsproteccionExistenteMonitoreoNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaMonitoreoBcp.proteccionExistenteMonitoreoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetproteccionExistenteMonitoreoNull()
            Me(Me.tableTblAreaMonitoreoBcp.proteccionExistenteMonitoreoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsriesgoResidualMonitoreoNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaMonitoreoBcp.riesgoResidualMonitoreoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetriesgoResidualMonitoreoNull()
            Me(Me.tableTblAreaMonitoreoBcp.riesgoResidualMonitoreoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidProteccionEmpresaMonitoreoNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaMonitoreoBcp.idProteccionEmpresaMonitoreoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidProteccionEmpresaMonitoreoNull()
            Me(Me.tableTblAreaMonitoreoBcp.idProteccionEmpresaMonitoreoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstotalActividadesNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaMonitoreoBcp.totalActividadesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettotalActividadesNull()
            Me(Me.tableTblAreaMonitoreoBcp.totalActividadesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstotalCategoriasNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaMonitoreoBcp.totalCategoriasColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettotalCategoriasNull()
            Me(Me.tableTblAreaMonitoreoBcp.totalCategoriasColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstotalRequerimientosNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaMonitoreoBcp.totalRequerimientosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettotalRequerimientosNull()
            Me(Me.tableTblAreaMonitoreoBcp.totalRequerimientosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidActividadCriticaNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaMonitoreoBcp.idActividadCriticaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidActividadCriticaNull()
            Me(Me.tableTblAreaMonitoreoBcp.idActividadCriticaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCategoriaBcpNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaMonitoreoBcp.idCategoriaBcpColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCategoriaBcpNull()
            Me(Me.tableTblAreaMonitoreoBcp.idCategoriaBcpColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCategoriaRiesgoNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaMonitoreoBcp.idCategoriaRiesgoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCategoriaRiesgoNull()
            Me(Me.tableTblAreaMonitoreoBcp.idCategoriaRiesgoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsporcentajePENull() As Boolean
            Return Me.IsNull(Me.tableTblAreaMonitoreoBcp.porcentajePEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetporcentajePENull()
            Me(Me.tableTblAreaMonitoreoBcp.porcentajePEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsporcentajeRRNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaMonitoreoBcp.porcentajeRRColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetporcentajeRRNull()
            Me(Me.tableTblAreaMonitoreoBcp.porcentajeRRColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaMonitoreoBcp.nombreAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreAreaNull()
            Me(Me.tableTblAreaMonitoreoBcp.nombreAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorExpoRiesgoNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaMonitoreoBcp.valorExpoRiesgoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorExpoRiesgoNull()
            Me(Me.tableTblAreaMonitoreoBcp.valorExpoRiesgoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsponderacionExpoRiesgoNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaMonitoreoBcp.ponderacionExpoRiesgoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetponderacionExpoRiesgoNull()
            Me(Me.tableTblAreaMonitoreoBcp.ponderacionExpoRiesgoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidRequerimientoBcpNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaMonitoreoBcp.idRequerimientoBcpColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidRequerimientoBcpNull()
            Me(Me.tableTblAreaMonitoreoBcp.idRequerimientoBcpColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionCategoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaMonitoreoBcp.descripcionCategoriaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionCategoriaNull()
            Me(Me.tableTblAreaMonitoreoBcp.descripcionCategoriaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionActividadNull() As Boolean
            Return Me.IsNull(Me.tableTblAreaMonitoreoBcp.descripcionActividadColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionActividadNull()
            Me(Me.tableTblAreaMonitoreoBcp.descripcionActividadColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblAreaMonitoreoBcpRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TblAreaMonitoreoBcpRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblAreaMonitoreoBcpRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblAreaMonitoreoBcpRow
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
