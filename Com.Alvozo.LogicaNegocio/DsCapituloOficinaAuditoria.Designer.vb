Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsCapituloOficinaAuditoria"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class DsCapituloOficinaAuditoria
    Inherits Global.System.Data.DataSet
    
    Private tableTblCapituloOficinaAuditoria As TblCapituloOficinaAuditoriaDataTable
    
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
            If (Not (ds.Tables("TblCapituloOficinaAuditoria")) Is Nothing) Then
                MyBase.Tables.Add(New TblCapituloOficinaAuditoriaDataTable(ds.Tables("TblCapituloOficinaAuditoria")))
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
    Public ReadOnly Property TblCapituloOficinaAuditoria() As TblCapituloOficinaAuditoriaDataTable
        Get
            Return Me.tableTblCapituloOficinaAuditoria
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
        Dim cln As DsCapituloOficinaAuditoria = CType(MyBase.Clone,DsCapituloOficinaAuditoria)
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
            If (Not (ds.Tables("TblCapituloOficinaAuditoria")) Is Nothing) Then
                MyBase.Tables.Add(New TblCapituloOficinaAuditoriaDataTable(ds.Tables("TblCapituloOficinaAuditoria")))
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
        Me.tableTblCapituloOficinaAuditoria = CType(MyBase.Tables("TblCapituloOficinaAuditoria"),TblCapituloOficinaAuditoriaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblCapituloOficinaAuditoria) Is Nothing) Then
                Me.tableTblCapituloOficinaAuditoria.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsCapituloOficinaAuditoria"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsCapituloOficinaAuditoria.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblCapituloOficinaAuditoria = New TblCapituloOficinaAuditoriaDataTable()
        MyBase.Tables.Add(Me.tableTblCapituloOficinaAuditoria)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblCapituloOficinaAuditoria() As Boolean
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
        Dim ds As DsCapituloOficinaAuditoria = New DsCapituloOficinaAuditoria()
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
    Public Delegate Sub TblCapituloOficinaAuditoriaRowChangeEventHandler(ByVal sender As Object, ByVal e As TblCapituloOficinaAuditoriaRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TblCapituloOficinaAuditoriaDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnidCapituloOficinaAuditoria As Global.System.Data.DataColumn
        
        Private columnidOficinaAuditoria As Global.System.Data.DataColumn
        
        Private columnidCapitulo As Global.System.Data.DataColumn
        
        Private columnidProteccionEmpresaAuditoria As Global.System.Data.DataColumn
        
        Private columnproteccionExsistenteAuditoria As Global.System.Data.DataColumn
        
        Private columnriesgoResidualAuditoria As Global.System.Data.DataColumn
        
        Private columnrespondida As Global.System.Data.DataColumn
        
        Private columndescripcionCapitulo As Global.System.Data.DataColumn
        
        Private columndescripcionRiesgo As Global.System.Data.DataColumn
        
        Private columntieneHallazgo As Global.System.Data.DataColumn
        
        Private columnidOficina As Global.System.Data.DataColumn
        
        Private columnnombreOficina As Global.System.Data.DataColumn
        
        Private columncreadaPorUsuario As Global.System.Data.DataColumn
        
        Private columnnombreArea As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblCapituloOficinaAuditoria"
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
        Public ReadOnly Property idCapituloOficinaAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidCapituloOficinaAuditoria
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
        Public ReadOnly Property idProteccionEmpresaAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidProteccionEmpresaAuditoria
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property proteccionExsistenteAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnproteccionExsistenteAuditoria
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property riesgoResidualAuditoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnriesgoResidualAuditoria
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property respondidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrespondida
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionCapituloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionCapitulo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descripcionRiesgoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescripcionRiesgo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tieneHallazgoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntieneHallazgo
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
        Public ReadOnly Property creadaPorUsuarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncreadaPorUsuario
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nombreAreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreArea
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblCapituloOficinaAuditoriaRow
            Get
                Return CType(Me.Rows(index),TblCapituloOficinaAuditoriaRow)
            End Get
        End Property
        
        Public Event TblCapituloOficinaAuditoriaRowChanging As TblCapituloOficinaAuditoriaRowChangeEventHandler
        
        Public Event TblCapituloOficinaAuditoriaRowChanged As TblCapituloOficinaAuditoriaRowChangeEventHandler
        
        Public Event TblCapituloOficinaAuditoriaRowDeleting As TblCapituloOficinaAuditoriaRowChangeEventHandler
        
        Public Event TblCapituloOficinaAuditoriaRowDeleted As TblCapituloOficinaAuditoriaRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblCapituloOficinaAuditoriaRow(ByVal row As TblCapituloOficinaAuditoriaRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblCapituloOficinaAuditoriaRow( _
                    ByVal idCapituloOficinaAuditoria As Integer,  _
                    ByVal idOficinaAuditoria As Integer,  _
                    ByVal idCapitulo As Integer,  _
                    ByVal idProteccionEmpresaAuditoria As Integer,  _
                    ByVal proteccionExsistenteAuditoria As Decimal,  _
                    ByVal riesgoResidualAuditoria As Decimal,  _
                    ByVal respondida As Boolean,  _
                    ByVal descripcionCapitulo As String,  _
                    ByVal descripcionRiesgo As String,  _
                    ByVal tieneHallazgo As Boolean,  _
                    ByVal idOficina As Integer,  _
                    ByVal nombreOficina As String,  _
                    ByVal creadaPorUsuario As Boolean,  _
                    ByVal nombreArea As String) As TblCapituloOficinaAuditoriaRow
            Dim rowTblCapituloOficinaAuditoriaRow As TblCapituloOficinaAuditoriaRow = CType(Me.NewRow,TblCapituloOficinaAuditoriaRow)
            Dim columnValuesArray() As Object = New Object() {idCapituloOficinaAuditoria, idOficinaAuditoria, idCapitulo, idProteccionEmpresaAuditoria, proteccionExsistenteAuditoria, riesgoResidualAuditoria, respondida, descripcionCapitulo, descripcionRiesgo, tieneHallazgo, idOficina, nombreOficina, creadaPorUsuario, nombreArea}
            rowTblCapituloOficinaAuditoriaRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblCapituloOficinaAuditoriaRow)
            Return rowTblCapituloOficinaAuditoriaRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblCapituloOficinaAuditoriaDataTable = CType(MyBase.Clone,TblCapituloOficinaAuditoriaDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblCapituloOficinaAuditoriaDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnidCapituloOficinaAuditoria = MyBase.Columns("idCapituloOficinaAuditoria")
            Me.columnidOficinaAuditoria = MyBase.Columns("idOficinaAuditoria")
            Me.columnidCapitulo = MyBase.Columns("idCapitulo")
            Me.columnidProteccionEmpresaAuditoria = MyBase.Columns("idProteccionEmpresaAuditoria")
            Me.columnproteccionExsistenteAuditoria = MyBase.Columns("proteccionExsistenteAuditoria")
            Me.columnriesgoResidualAuditoria = MyBase.Columns("riesgoResidualAuditoria")
            Me.columnrespondida = MyBase.Columns("respondida")
            Me.columndescripcionCapitulo = MyBase.Columns("descripcionCapitulo")
            Me.columndescripcionRiesgo = MyBase.Columns("descripcionRiesgo")
            Me.columntieneHallazgo = MyBase.Columns("tieneHallazgo")
            Me.columnidOficina = MyBase.Columns("idOficina")
            Me.columnnombreOficina = MyBase.Columns("nombreOficina")
            Me.columncreadaPorUsuario = MyBase.Columns("creadaPorUsuario")
            Me.columnnombreArea = MyBase.Columns("nombreArea")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnidCapituloOficinaAuditoria = New Global.System.Data.DataColumn("idCapituloOficinaAuditoria", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCapituloOficinaAuditoria)
            Me.columnidOficinaAuditoria = New Global.System.Data.DataColumn("idOficinaAuditoria", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidOficinaAuditoria)
            Me.columnidCapitulo = New Global.System.Data.DataColumn("idCapitulo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidCapitulo)
            Me.columnidProteccionEmpresaAuditoria = New Global.System.Data.DataColumn("idProteccionEmpresaAuditoria", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidProteccionEmpresaAuditoria)
            Me.columnproteccionExsistenteAuditoria = New Global.System.Data.DataColumn("proteccionExsistenteAuditoria", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnproteccionExsistenteAuditoria)
            Me.columnriesgoResidualAuditoria = New Global.System.Data.DataColumn("riesgoResidualAuditoria", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnriesgoResidualAuditoria)
            Me.columnrespondida = New Global.System.Data.DataColumn("respondida", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrespondida)
            Me.columndescripcionCapitulo = New Global.System.Data.DataColumn("descripcionCapitulo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionCapitulo)
            Me.columndescripcionRiesgo = New Global.System.Data.DataColumn("descripcionRiesgo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescripcionRiesgo)
            Me.columntieneHallazgo = New Global.System.Data.DataColumn("tieneHallazgo", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntieneHallazgo)
            Me.columnidOficina = New Global.System.Data.DataColumn("idOficina", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidOficina)
            Me.columnnombreOficina = New Global.System.Data.DataColumn("nombreOficina", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreOficina)
            Me.columncreadaPorUsuario = New Global.System.Data.DataColumn("creadaPorUsuario", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncreadaPorUsuario)
            Me.columnnombreArea = New Global.System.Data.DataColumn("nombreArea", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreArea)
            Me.columndescripcionCapitulo.DefaultValue = CType("",String)
            Me.columndescripcionRiesgo.DefaultValue = CType("",String)
            Me.columnnombreOficina.DefaultValue = CType("",String)
            Me.columnnombreArea.DefaultValue = CType("",String)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblCapituloOficinaAuditoriaRow() As TblCapituloOficinaAuditoriaRow
            Return CType(Me.NewRow,TblCapituloOficinaAuditoriaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblCapituloOficinaAuditoriaRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblCapituloOficinaAuditoriaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblCapituloOficinaAuditoriaRowChangedEvent) Is Nothing) Then
                RaiseEvent TblCapituloOficinaAuditoriaRowChanged(Me, New TblCapituloOficinaAuditoriaRowChangeEvent(CType(e.Row,TblCapituloOficinaAuditoriaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblCapituloOficinaAuditoriaRowChangingEvent) Is Nothing) Then
                RaiseEvent TblCapituloOficinaAuditoriaRowChanging(Me, New TblCapituloOficinaAuditoriaRowChangeEvent(CType(e.Row,TblCapituloOficinaAuditoriaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblCapituloOficinaAuditoriaRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblCapituloOficinaAuditoriaRowDeleted(Me, New TblCapituloOficinaAuditoriaRowChangeEvent(CType(e.Row,TblCapituloOficinaAuditoriaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblCapituloOficinaAuditoriaRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblCapituloOficinaAuditoriaRowDeleting(Me, New TblCapituloOficinaAuditoriaRowChangeEvent(CType(e.Row,TblCapituloOficinaAuditoriaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblCapituloOficinaAuditoriaRow(ByVal row As TblCapituloOficinaAuditoriaRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsCapituloOficinaAuditoria = New DsCapituloOficinaAuditoria()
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
            attribute2.FixedValue = "TblCapituloOficinaAuditoriaDataTable"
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
    Partial Public Class TblCapituloOficinaAuditoriaRow
        Inherits Global.System.Data.DataRow
        
        Private tableTblCapituloOficinaAuditoria As TblCapituloOficinaAuditoriaDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblCapituloOficinaAuditoria = CType(Me.Table,TblCapituloOficinaAuditoriaDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCapituloOficinaAuditoria() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblCapituloOficinaAuditoria.idCapituloOficinaAuditoriaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idCapituloOficinaAuditoria' de la tabla 'TblCapituloOficinaAuditoria' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCapituloOficinaAuditoria.idCapituloOficinaAuditoriaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idOficinaAuditoria() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblCapituloOficinaAuditoria.idOficinaAuditoriaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idOficinaAuditoria' de la tabla 'TblCapituloOficinaAuditoria' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCapituloOficinaAuditoria.idOficinaAuditoriaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCapitulo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblCapituloOficinaAuditoria.idCapituloColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idCapitulo' de la tabla 'TblCapituloOficinaAuditoria' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCapituloOficinaAuditoria.idCapituloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idProteccionEmpresaAuditoria() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblCapituloOficinaAuditoria.idProteccionEmpresaAuditoriaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idProteccionEmpresaAuditoria' de la tabla 'TblCapituloOficinaAuditoria"& _ 
                            "' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCapituloOficinaAuditoria.idProteccionEmpresaAuditoriaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property proteccionExsistenteAuditoria() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblCapituloOficinaAuditoria.proteccionExsistenteAuditoriaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'proteccionExsistenteAuditoria' de la tabla 'TblCapituloOficinaAuditor"& _ 
                            "ia' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCapituloOficinaAuditoria.proteccionExsistenteAuditoriaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property riesgoResidualAuditoria() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTblCapituloOficinaAuditoria.riesgoResidualAuditoriaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'riesgoResidualAuditoria' de la tabla 'TblCapituloOficinaAuditoria' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCapituloOficinaAuditoria.riesgoResidualAuditoriaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property respondida() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblCapituloOficinaAuditoria.respondidaColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'respondida' de la tabla 'TblCapituloOficinaAuditoria' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCapituloOficinaAuditoria.respondidaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionCapitulo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblCapituloOficinaAuditoria.descripcionCapituloColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionCapitulo' de la tabla 'TblCapituloOficinaAuditoria' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCapituloOficinaAuditoria.descripcionCapituloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descripcionRiesgo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblCapituloOficinaAuditoria.descripcionRiesgoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'descripcionRiesgo' de la tabla 'TblCapituloOficinaAuditoria' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCapituloOficinaAuditoria.descripcionRiesgoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tieneHallazgo() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblCapituloOficinaAuditoria.tieneHallazgoColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'tieneHallazgo' de la tabla 'TblCapituloOficinaAuditoria' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCapituloOficinaAuditoria.tieneHallazgoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idOficina() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblCapituloOficinaAuditoria.idOficinaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idOficina' de la tabla 'TblCapituloOficinaAuditoria' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCapituloOficinaAuditoria.idOficinaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombreOficina() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblCapituloOficinaAuditoria.nombreOficinaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreOficina' de la tabla 'TblCapituloOficinaAuditoria' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCapituloOficinaAuditoria.nombreOficinaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property creadaPorUsuario() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblCapituloOficinaAuditoria.creadaPorUsuarioColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'creadaPorUsuario' de la tabla 'TblCapituloOficinaAuditoria' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCapituloOficinaAuditoria.creadaPorUsuarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombreArea() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblCapituloOficinaAuditoria.nombreAreaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreArea' de la tabla 'TblCapituloOficinaAuditoria' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblCapituloOficinaAuditoria.nombreAreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCapituloOficinaAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblCapituloOficinaAuditoria.idCapituloOficinaAuditoriaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCapituloOficinaAuditoriaNull()
            Me(Me.tableTblCapituloOficinaAuditoria.idCapituloOficinaAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidOficinaAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblCapituloOficinaAuditoria.idOficinaAuditoriaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidOficinaAuditoriaNull()
            Me(Me.tableTblCapituloOficinaAuditoria.idOficinaAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCapituloNull() As Boolean
            Return Me.IsNull(Me.tableTblCapituloOficinaAuditoria.idCapituloColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCapituloNull()
            Me(Me.tableTblCapituloOficinaAuditoria.idCapituloColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidProteccionEmpresaAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblCapituloOficinaAuditoria.idProteccionEmpresaAuditoriaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidProteccionEmpresaAuditoriaNull()
            Me(Me.tableTblCapituloOficinaAuditoria.idProteccionEmpresaAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsproteccionExsistenteAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblCapituloOficinaAuditoria.proteccionExsistenteAuditoriaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetproteccionExsistenteAuditoriaNull()
            Me(Me.tableTblCapituloOficinaAuditoria.proteccionExsistenteAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsriesgoResidualAuditoriaNull() As Boolean
            Return Me.IsNull(Me.tableTblCapituloOficinaAuditoria.riesgoResidualAuditoriaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetriesgoResidualAuditoriaNull()
            Me(Me.tableTblCapituloOficinaAuditoria.riesgoResidualAuditoriaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsrespondidaNull() As Boolean
            Return Me.IsNull(Me.tableTblCapituloOficinaAuditoria.respondidaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetrespondidaNull()
            Me(Me.tableTblCapituloOficinaAuditoria.respondidaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionCapituloNull() As Boolean
            Return Me.IsNull(Me.tableTblCapituloOficinaAuditoria.descripcionCapituloColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionCapituloNull()
            Me(Me.tableTblCapituloOficinaAuditoria.descripcionCapituloColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescripcionRiesgoNull() As Boolean
            Return Me.IsNull(Me.tableTblCapituloOficinaAuditoria.descripcionRiesgoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescripcionRiesgoNull()
            Me(Me.tableTblCapituloOficinaAuditoria.descripcionRiesgoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstieneHallazgoNull() As Boolean
            Return Me.IsNull(Me.tableTblCapituloOficinaAuditoria.tieneHallazgoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettieneHallazgoNull()
            Me(Me.tableTblCapituloOficinaAuditoria.tieneHallazgoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidOficinaNull() As Boolean
            Return Me.IsNull(Me.tableTblCapituloOficinaAuditoria.idOficinaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidOficinaNull()
            Me(Me.tableTblCapituloOficinaAuditoria.idOficinaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreOficinaNull() As Boolean
            Return Me.IsNull(Me.tableTblCapituloOficinaAuditoria.nombreOficinaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreOficinaNull()
            Me(Me.tableTblCapituloOficinaAuditoria.nombreOficinaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscreadaPorUsuarioNull() As Boolean
            Return Me.IsNull(Me.tableTblCapituloOficinaAuditoria.creadaPorUsuarioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcreadaPorUsuarioNull()
            Me(Me.tableTblCapituloOficinaAuditoria.creadaPorUsuarioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreAreaNull() As Boolean
            Return Me.IsNull(Me.tableTblCapituloOficinaAuditoria.nombreAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreAreaNull()
            Me(Me.tableTblCapituloOficinaAuditoria.nombreAreaColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblCapituloOficinaAuditoriaRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TblCapituloOficinaAuditoriaRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblCapituloOficinaAuditoriaRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblCapituloOficinaAuditoriaRow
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
