'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsCategoriaMonitoreoBcp"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class DsCategoriaMonitoreoBcp
    Inherits Global.System.Data.DataSet
    
    Private tableTblCategoriaMonitoreoBcp As TblCategoriaMonitoreoBcpDataTable
    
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
            If (Not (ds.Tables("TblCategoriaMonitoreoBcp")) Is Nothing) Then
                MyBase.Tables.Add(New TblCategoriaMonitoreoBcpDataTable(ds.Tables("TblCategoriaMonitoreoBcp")))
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
    Public ReadOnly Property TblCategoriaMonitoreoBcp() As TblCategoriaMonitoreoBcpDataTable
        Get
            Return Me.tableTblCategoriaMonitoreoBcp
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
        Dim cln As DsCategoriaMonitoreoBcp = CType(MyBase.Clone,DsCategoriaMonitoreoBcp)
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
            If (Not (ds.Tables("TblCategoriaMonitoreoBcp")) Is Nothing) Then
                MyBase.Tables.Add(New TblCategoriaMonitoreoBcpDataTable(ds.Tables("TblCategoriaMonitoreoBcp")))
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
        Me.tableTblCategoriaMonitoreoBcp = CType(MyBase.Tables("TblCategoriaMonitoreoBcp"),TblCategoriaMonitoreoBcpDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblCategoriaMonitoreoBcp) Is Nothing) Then
                Me.tableTblCategoriaMonitoreoBcp.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsCategoriaMonitoreoBcp"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsCategoriaMonitoreoBcp.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblCategoriaMonitoreoBcp = New TblCategoriaMonitoreoBcpDataTable()
        MyBase.Tables.Add(Me.tableTblCategoriaMonitoreoBcp)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblCategoriaMonitoreoBcp() As Boolean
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
        Dim ds As DsCategoriaMonitoreoBcp = New DsCategoriaMonitoreoBcp()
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
    
    Public Delegate Sub TblCategoriaMonitoreoBcpRowChangeEventHandler(ByVal sender As Object, ByVal e As TblCategoriaMonitoreoBcpRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblCategoriaMonitoreoBcpDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnidCategoriaMonitoreoBcp As Global.System.Data.DataColumn
        
        Private columnidCategoriaBcp As Global.System.Data.DataColumn
        
        Private columnidMonitoreoBcp As Global.System.Data.DataColumn
        
        Private columnidProteccionEmpresaMonitoreo As Global.System.Data.DataColumn
        
        Private columnproteccionExistenteMonitoreo As Global.System.Data.DataColumn
        
        Private columnriesgoResidualMonitoreo As Global.System.Data.DataColumn
        
        Private columnproteccionExistente As Global.System.Data.DataColumn
        
        Private columntotalActividades As Global.System.Data.DataColumn
        
        Private columntotalAreas As Global.System.Data.DataColumn
        
        Private columnidActividadCritica As Global.System.Data.DataColumn
        
        Private columntotalRequerimientos As Global.System.Data.DataColumn
        
        Private columnidArea As Global.System.Data.DataColumn
        
        Private columnporcentajePE As Global.System.Data.DataColumn
        
        Private columnporcentajeRR As Global.System.Data.DataColumn
        
        Private columnidCategoriaRiesgo As Global.System.Data.DataColumn
        
        Private columndescripcionCategoria As Global.System.Data.DataColumn
        
        Private columnvalorExpoRiesgo As Global.System.Data.DataColumn
        
        Private columnponderacionExpoRiesgo As Global.System.Data.DataColumn
        
        Private columnnombreArea As Global.System.Data.DataColumn
        
        Private columndescripcionActividad As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblCategoriaMonitoreoBcp"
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
        Public ReadOnly Property idCategoriaMonitoreoBcpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidCategoriaMonitoreoBcp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idCategoriaBcpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidCategoriaBcp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idMonitoreoBcpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidMonitoreoBcp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idProteccionEmpresaMonitoreoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidProteccionEmpresaMonitoreo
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
        Public ReadOnly Property proteccionExistenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnproteccionExistente
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property totalActividadesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntotalActividades
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property totalAreasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntotalAreas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idActividadCriticaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidActividadCritica
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property totalRequerimientosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntotalRequerimientos
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidArea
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
        Public ReadOnly Property nombreAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreArea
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblCategoriaMonitoreoBcpRow
            Get
                Return CType(Me.Rows(index),TblCategoriaMonitoreoBcpRow)
            End Get
        End Property
        
        Public Event TblCategoriaMonitoreoBcpRowChanging As TblCategoriaMonitoreoBcpRowChangeEventHandler
        
        Public Event TblCategoriaMonitoreoBcpRowChanged As TblCategoriaMonitoreoBcpRowChangeEventHandler
        
        Public Event TblCategoriaMonitoreoBcpRowDeleting As TblCategoriaMonitoreoBcpRowChangeEventHandler
        
        Public Event TblCategoriaMonitoreoBcpRowDeleted As TblCategoriaMonitoreoBcpRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblCategoriaMonitoreoBcpRow(ByVal row As TblCategoriaMonitoreoBcpRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblCategoriaMonitoreoBcpRow( _
                    ByVal idCategoriaMonitoreoBcp As Integer,  _
                    ByVal idCategoriaBcp As Integer,  _
                    ByVal idMonitoreoBcp As Integer,  _
                    ByVal idProteccionEmpresaMonitoreo As Integer,  _
                    ByVal proteccionExistenteMonitoreo As Decimal,  _
                    ByVal riesgoResidualMonitoreo As Decimal,  _
                    ByVal proteccionExistente As Double,  _
                    ByVal totalActividades As Integer,  _
                    ByVal totalAreas As Integer,  _
                    ByVal idActividadCritica As Integer,  _
                    ByVal totalRequerimientos As Integer,  _
                    ByVal idArea As Integer,  _
                    ByVal porcentajePE As Decimal,  _
                    ByVal porcentajeRR As Decimal,  _
                    ByVal idCategoriaRiesgo As Integer,  _
                    ByVal descripcionCategoria As String,  _
                    ByVal valorExpoRiesgo As Decimal,  _
                    ByVal ponderacionExpoRiesgo As Decimal,  _
                    ByVal nombreArea As String,  _
                    ByVal descripcionActividad As String) As TblCategoriaMonitoreoBcpRow
            Dim rowTblCategoriaMonitoreoBcpRow As TblCategoriaMonitoreoBcpRow = CType(Me.NewRow,TblCategoriaMonitoreoBcpRow)
            Dim columnValuesArray() As Object = New Object() {idCategoriaMonitoreoBcp, idCategoriaBcp, idMonitoreoBcp, idProteccionEmpresaMonitoreo, proteccionExistenteMonitoreo, riesgoResidualMonitoreo, proteccionExistente, totalActividades, totalAreas, idActividadCritica, totalRequerimientos, idArea, porcentajePE, porcentajeRR, idCategoriaRiesgo, descripcionCategoria, valorExpoRiesgo, ponderacionExpoRiesgo, nombreArea, descripcionActividad}
            rowTblCategoriaMonitoreoBcpRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblCategoriaMonitoreoBcpRow)
            Return rowTblCategoriaMonitoreoBcpRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblCategoriaMonitoreoBcpDataTable = CType(MyBase.Clone,TblCategoriaMonitoreoBcpDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblCategoriaMonitoreoBcpDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnidCategoriaMonitoreoBcp = MyBase.Columns("idCategoriaMonitoreoBcp")
            Me.columnidCategoriaBcp = MyBase.Columns("idCategoriaBcp")
            Me.columnidMonitoreoBcp = MyBase.Columns("idMonitoreoBcp")
            Me.columnidProteccionEmpresaMonitoreo = MyBase.Columns("idProteccionEmpresaMonitoreo")
            Me.columnproteccionExistenteMonitoreo = MyBase.Columns("proteccionExistenteMonitoreo")
            Me.columnriesgoResidualMonitoreo = MyBase.Columns("riesgoResidualMonitoreo")
            Me.columnproteccionExistente = MyBase.Columns("proteccionExistente")
            Me.columntotalActividades = MyBase.Columns("totalActividades")
            Me.columntotalAreas = MyBase.Columns("totalAreas")
            Me.columnidActividadCritica = MyBase.Columns("idActividadCritica")
            Me.columntotalRequerimientos = MyBase.Columns("totalRequerimientos")
            Me.columnidArea = MyBase.Columns("idArea")
            Me.columnporcentajePE = MyBase.Columns("porcentajePE")
            Me.columnporcentajeRR = MyBase.Columns("porcentajeRR")
            Me.columnidCategoriaRiesgo = MyBase.Columns("idCategoriaRiesgo")
            Me.columndescripcionCategoria = MyBase.Columns("descripcionCategoria")
            Me.columnvalorExpoRiesgo = MyBase.Columns("valorExpoRiesgo")
            Me.columnponderacionExpoRiesgo = MyBase.Columns("ponderacionExpoRiesgo")
            Me.columnnombreArea = MyBase.Columns("nombreArea")
            Me.columndescripcionActividad = MyBase.Columns("descripcionActividad")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnidCategoriaMonitoreoBcp = New Global.System.Data.DataColumn("idCategoriaMonitoreoBcp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCategoriaMonitoreoBcp)
            Me.columnidCategoriaBcp = New Global.System.Data.DataColumn("idCategoriaBcp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCategoriaBcp)
            Me.columnidMonitoreoBcp = New Global.System.Data.DataColumn("idMonitoreoBcp", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidMonitoreoBcp)
            Me.columnidProteccionEmpresaMonitoreo = New Global.System.Data.DataColumn("idProteccionEmpresaMonitoreo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidProteccionEmpresaMonitoreo)
            Me.columnproteccionExistenteMonitoreo = New Global.System.Data.DataColumn("proteccionExistenteMonitoreo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnproteccionExistenteMonitoreo)
            Me.columnriesgoResidualMonitoreo = New Global.System.Data.DataColumn("riesgoResidualMonitoreo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnriesgoResidualMonitoreo)
            Me.columnproteccionExistente = New Global.System.Data.DataColumn("proteccionExistente", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnproteccionExistente)
            Me.columntotalActividades = New Global.System.Data.DataColumn("totalActividades", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntotalActividades)
            Me.columntotalAreas = New Global.System.Data.DataColumn("totalAreas", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntotalAreas)
            Me.columnidActividadCritica = New Global.System.Data.DataColumn("idActividadCritica", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidActividadCritica)
            Me.columntotalRequerimientos = New Global.System.Data.DataColumn("totalRequerimientos", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntotalRequerimientos)
            Me.columnidArea = New Global.System.Data.DataColumn("idArea", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidArea)
            Me.columnporcentajePE = New Global.System.Data.DataColumn("porcentajePE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnporcentajePE)
            Me.columnporcentajeRR = New Global.System.Data.DataColumn("porcentajeRR", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnporcentajeRR)
            Me.columnidCategoriaRiesgo = New Global.System.Data.DataColumn("idCategoriaRiesgo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCategoriaRiesgo)
            Me.columndescripcionCategoria = New Global.System.Data.DataColumn("descripcionCategoria", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionCategoria)
            Me.columnvalorExpoRiesgo = New Global.System.Data.DataColumn("valorExpoRiesgo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalorExpoRiesgo)
            Me.columnponderacionExpoRiesgo = New Global.System.Data.DataColumn("ponderacionExpoRiesgo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnponderacionExpoRiesgo)
            Me.columnnombreArea = New Global.System.Data.DataColumn("nombreArea", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreArea)
            Me.columndescripcionActividad = New Global.System.Data.DataColumn("descripcionActividad", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionActividad)
            Me.columndescripcionCategoria.DefaultValue = CType("",String)
            Me.columnnombreArea.DefaultValue = CType("",String)
            Me.columndescripcionActividad.DefaultValue = CType("",String)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblCategoriaMonitoreoBcpRow() As TblCategoriaMonitoreoBcpRow
            Return CType(Me.NewRow,TblCategoriaMonitoreoBcpRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblCategoriaMonitoreoBcpRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblCategoriaMonitoreoBcpRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent TblCategoriaMonitoreoBcpRowChanged(Me, New TblCategoriaMonitoreoBcpRowChangeEvent(CType(e.Row,TblCategoriaMonitoreoBcpRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent TblCategoriaMonitoreoBcpRowChanging(Me, New TblCategoriaMonitoreoBcpRowChangeEvent(CType(e.Row,TblCategoriaMonitoreoBcpRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent TblCategoriaMonitoreoBcpRowDeleted(Me, New TblCategoriaMonitoreoBcpRowChangeEvent(CType(e.Row,TblCategoriaMonitoreoBcpRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent TblCategoriaMonitoreoBcpRowDeleting(Me, New TblCategoriaMonitoreoBcpRowChangeEvent(CType(e.Row,TblCategoriaMonitoreoBcpRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblCategoriaMonitoreoBcpRow(ByVal row As TblCategoriaMonitoreoBcpRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsCategoriaMonitoreoBcp = New DsCategoriaMonitoreoBcp()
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
            attribute2.FixedValue = "TblCategoriaMonitoreoBcpDataTable"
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
        
        Private Sub TblCategoriaMonitoreoBcpDataTable_TblCategoriaMonitoreoBcpRowChanging(ByVal sender As System.Object, ByVal e As TblCategoriaMonitoreoBcpRowChangeEvent) Handles Me.TblCategoriaMonitoreoBcpRowChanging
            
        End Sub
        
        Private Sub TblCategoriaMonitoreoBcpDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idCategoriaMonitoreoBcpColumn.ColumnName) Then
                
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblCategoriaMonitoreoBcpRow
        Inherits Global.System.Data.DataRow
        
        Private tableTblCategoriaMonitoreoBcp As TblCategoriaMonitoreoBcpDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblCategoriaMonitoreoBcp = CType(Me.Table,TblCategoriaMonitoreoBcpDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCategoriaMonitoreoBcp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblCategoriaMonitoreoBcp.idCategoriaMonitoreoBcpColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idCategoriaMonitoreoBcp' de la tabla 'TblCategoriaMonitoreoBc"& _ 
                            "p' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCategoriaMonitoreoBcp.idCategoriaMonitoreoBcpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCategoriaBcp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblCategoriaMonitoreoBcp.idCategoriaBcpColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idCategoriaBcp' de la tabla 'TblCategoriaMonitoreoBcp' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCategoriaMonitoreoBcp.idCategoriaBcpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idMonitoreoBcp() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblCategoriaMonitoreoBcp.idMonitoreoBcpColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idMonitoreoBcp' de la tabla 'TblCategoriaMonitoreoBcp' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCategoriaMonitoreoBcp.idMonitoreoBcpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idProteccionEmpresaMonitoreo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblCategoriaMonitoreoBcp.idProteccionEmpresaMonitoreoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idProteccionEmpresaMonitoreo' de la tabla 'TblCategoriaMoni"& _ 
                            "toreoBcp' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCategoriaMonitoreoBcp.idProteccionEmpresaMonitoreoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property proteccionExistenteMonitoreo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblCategoriaMonitoreoBcp.proteccionExistenteMonitoreoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'proteccionExistenteMonitoreo' de la tabla 'TblCategoriaMonito"& _ 
                            "reoBcp' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCategoriaMonitoreoBcp.proteccionExistenteMonitoreoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property riesgoResidualMonitoreo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblCategoriaMonitoreoBcp.riesgoResidualMonitoreoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'riesgoResidualMonitoreo' de la tabla 'TblCategoriaMonitoreoBc"& _ 
                            "p' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCategoriaMonitoreoBcp.riesgoResidualMonitoreoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property proteccionExistente() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTblCategoriaMonitoreoBcp.proteccionExistenteColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'proteccionExistente' de la tabla 'TblCategoriaMonitoreoBcp'"& _ 
                            " es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCategoriaMonitoreoBcp.proteccionExistenteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property totalActividades() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblCategoriaMonitoreoBcp.totalActividadesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'totalActividades' de la tabla 'TblCategoriaMonitoreoBcp' es"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCategoriaMonitoreoBcp.totalActividadesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property totalAreas() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblCategoriaMonitoreoBcp.totalAreasColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'totalAreas' de la tabla 'TblCategoriaMonitoreoBcp' es DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCategoriaMonitoreoBcp.totalAreasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idActividadCritica() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblCategoriaMonitoreoBcp.idActividadCriticaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idActividadCritica' de la tabla 'TblCategoriaMonitoreoBcp' "& _ 
                            "es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCategoriaMonitoreoBcp.idActividadCriticaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property totalRequerimientos() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblCategoriaMonitoreoBcp.totalRequerimientosColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'totalRequerimientos' de la tabla 'TblCategoriaMonitoreoBcp'"& _ 
                            " es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCategoriaMonitoreoBcp.totalRequerimientosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idArea() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblCategoriaMonitoreoBcp.idAreaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idArea' de la tabla 'TblCategoriaMonitoreoBcp' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCategoriaMonitoreoBcp.idAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property porcentajePE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblCategoriaMonitoreoBcp.porcentajePEColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'porcentajePE' de la tabla 'TblCategoriaMonitoreoBcp' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCategoriaMonitoreoBcp.porcentajePEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property porcentajeRR() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblCategoriaMonitoreoBcp.porcentajeRRColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'porcentajeRR' de la tabla 'TblCategoriaMonitoreoBcp' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCategoriaMonitoreoBcp.porcentajeRRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCategoriaRiesgo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblCategoriaMonitoreoBcp.idCategoriaRiesgoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idCategoriaRiesgo' de la tabla 'TblCategoriaMonitoreoBcp' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCategoriaMonitoreoBcp.idCategoriaRiesgoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionCategoria() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblCategoriaMonitoreoBcp.descripcionCategoriaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionCategoria' de la tabla 'TblCategoriaMonitoreoBcp"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCategoriaMonitoreoBcp.descripcionCategoriaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valorExpoRiesgo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblCategoriaMonitoreoBcp.valorExpoRiesgoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'valorExpoRiesgo' de la tabla 'TblCategoriaMonitoreoBcp' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCategoriaMonitoreoBcp.valorExpoRiesgoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ponderacionExpoRiesgo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblCategoriaMonitoreoBcp.ponderacionExpoRiesgoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'ponderacionExpoRiesgo' de la tabla 'TblCategoriaMonitoreoBc"& _ 
                            "p' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCategoriaMonitoreoBcp.ponderacionExpoRiesgoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombreArea() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblCategoriaMonitoreoBcp.nombreAreaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreArea' de la tabla 'TblCategoriaMonitoreoBcp' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCategoriaMonitoreoBcp.nombreAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionActividad() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblCategoriaMonitoreoBcp.descripcionActividadColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionActividad' de la tabla 'TblCategoriaMonitoreoBcp"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCategoriaMonitoreoBcp.descripcionActividadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCategoriaMonitoreoBcpNull() As Boolean
            Return Me.IsNull(Me.tableTblCategoriaMonitoreoBcp.idCategoriaMonitoreoBcpColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCategoriaMonitoreoBcpNull()
            Me(Me.tableTblCategoriaMonitoreoBcp.idCategoriaMonitoreoBcpColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCategoriaBcpNull() As Boolean
            Return Me.IsNull(Me.tableTblCategoriaMonitoreoBcp.idCategoriaBcpColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCategoriaBcpNull()
            Me(Me.tableTblCategoriaMonitoreoBcp.idCategoriaBcpColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidMonitoreoBcpNull() As Boolean
            Return Me.IsNull(Me.tableTblCategoriaMonitoreoBcp.idMonitoreoBcpColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidMonitoreoBcpNull()
            Me(Me.tableTblCategoriaMonitoreoBcp.idMonitoreoBcpColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidProteccionEmpresaMonitoreoNull() As Boolean
            Return Me.IsNull(Me.tableTblCategoriaMonitoreoBcp.idProteccionEmpresaMonitoreoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidProteccionEmpresaMonitoreoNull()
            Me(Me.tableTblCategoriaMonitoreoBcp.idProteccionEmpresaMonitoreoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsproteccionExistenteMonitoreoNull() As Boolean
            Return Me.IsNull(Me.tableTblCategoriaMonitoreoBcp.proteccionExistenteMonitoreoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetproteccionExistenteMonitoreoNull()
            Me(Me.tableTblCategoriaMonitoreoBcp.proteccionExistenteMonitoreoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsriesgoResidualMonitoreoNull() As Boolean
            Return Me.IsNull(Me.tableTblCategoriaMonitoreoBcp.riesgoResidualMonitoreoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetriesgoResidualMonitoreoNull()
            Me(Me.tableTblCategoriaMonitoreoBcp.riesgoResidualMonitoreoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsproteccionExistenteNull() As Boolean
            Return Me.IsNull(Me.tableTblCategoriaMonitoreoBcp.proteccionExistenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetproteccionExistenteNull()
            Me(Me.tableTblCategoriaMonitoreoBcp.proteccionExistenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstotalActividadesNull() As Boolean
            Return Me.IsNull(Me.tableTblCategoriaMonitoreoBcp.totalActividadesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettotalActividadesNull()
            Me(Me.tableTblCategoriaMonitoreoBcp.totalActividadesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstotalAreasNull() As Boolean
            Return Me.IsNull(Me.tableTblCategoriaMonitoreoBcp.totalAreasColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettotalAreasNull()
            Me(Me.tableTblCategoriaMonitoreoBcp.totalAreasColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidActividadCriticaNull() As Boolean
            Return Me.IsNull(Me.tableTblCategoriaMonitoreoBcp.idActividadCriticaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidActividadCriticaNull()
            Me(Me.tableTblCategoriaMonitoreoBcp.idActividadCriticaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstotalRequerimientosNull() As Boolean
            Return Me.IsNull(Me.tableTblCategoriaMonitoreoBcp.totalRequerimientosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettotalRequerimientosNull()
            Me(Me.tableTblCategoriaMonitoreoBcp.totalRequerimientosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblCategoriaMonitoreoBcp.idAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidAreaNull()
            Me(Me.tableTblCategoriaMonitoreoBcp.idAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsporcentajePENull() As Boolean
            Return Me.IsNull(Me.tableTblCategoriaMonitoreoBcp.porcentajePEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetporcentajePENull()
            Me(Me.tableTblCategoriaMonitoreoBcp.porcentajePEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsporcentajeRRNull() As Boolean
            Return Me.IsNull(Me.tableTblCategoriaMonitoreoBcp.porcentajeRRColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetporcentajeRRNull()
            Me(Me.tableTblCategoriaMonitoreoBcp.porcentajeRRColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCategoriaRiesgoNull() As Boolean
            Return Me.IsNull(Me.tableTblCategoriaMonitoreoBcp.idCategoriaRiesgoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCategoriaRiesgoNull()
            Me(Me.tableTblCategoriaMonitoreoBcp.idCategoriaRiesgoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionCategoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblCategoriaMonitoreoBcp.descripcionCategoriaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionCategoriaNull()
            Me(Me.tableTblCategoriaMonitoreoBcp.descripcionCategoriaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorExpoRiesgoNull() As Boolean
            Return Me.IsNull(Me.tableTblCategoriaMonitoreoBcp.valorExpoRiesgoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorExpoRiesgoNull()
            Me(Me.tableTblCategoriaMonitoreoBcp.valorExpoRiesgoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsponderacionExpoRiesgoNull() As Boolean
            Return Me.IsNull(Me.tableTblCategoriaMonitoreoBcp.ponderacionExpoRiesgoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetponderacionExpoRiesgoNull()
            Me(Me.tableTblCategoriaMonitoreoBcp.ponderacionExpoRiesgoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblCategoriaMonitoreoBcp.nombreAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreAreaNull()
            Me(Me.tableTblCategoriaMonitoreoBcp.nombreAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionActividadNull() As Boolean
            Return Me.IsNull(Me.tableTblCategoriaMonitoreoBcp.descripcionActividadColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionActividadNull()
            Me(Me.tableTblCategoriaMonitoreoBcp.descripcionActividadColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblCategoriaMonitoreoBcpRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TblCategoriaMonitoreoBcpRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblCategoriaMonitoreoBcpRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblCategoriaMonitoreoBcpRow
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
