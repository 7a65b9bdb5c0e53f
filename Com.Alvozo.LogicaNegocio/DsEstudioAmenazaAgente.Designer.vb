Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsEstudioAmenazaAgente"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class DsEstudioAmenazaAgente
    Inherits Global.System.Data.DataSet
    
    Private tableTblEstudioAmenazaAgente As TblEstudioAmenazaAgenteDataTable
    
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
            If (Not (ds.Tables("TblEstudioAmenazaAgente")) Is Nothing) Then
                MyBase.Tables.Add(New TblEstudioAmenazaAgenteDataTable(ds.Tables("TblEstudioAmenazaAgente")))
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
    Public ReadOnly Property TblEstudioAmenazaAgente() As TblEstudioAmenazaAgenteDataTable
        Get
            Return Me.tableTblEstudioAmenazaAgente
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
        Dim cln As DsEstudioAmenazaAgente = CType(MyBase.Clone,DsEstudioAmenazaAgente)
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
            If (Not (ds.Tables("TblEstudioAmenazaAgente")) Is Nothing) Then
                MyBase.Tables.Add(New TblEstudioAmenazaAgenteDataTable(ds.Tables("TblEstudioAmenazaAgente")))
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
        Me.tableTblEstudioAmenazaAgente = CType(MyBase.Tables("TblEstudioAmenazaAgente"),TblEstudioAmenazaAgenteDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTblEstudioAmenazaAgente) Is Nothing) Then
                Me.tableTblEstudioAmenazaAgente.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsEstudioAmenazaAgente"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DsEstudioAmenazaAgente.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTblEstudioAmenazaAgente = New TblEstudioAmenazaAgenteDataTable()
        MyBase.Tables.Add(Me.tableTblEstudioAmenazaAgente)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTblEstudioAmenazaAgente() As Boolean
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
        Dim ds As DsEstudioAmenazaAgente = New DsEstudioAmenazaAgente()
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
    
    Public Delegate Sub TblEstudioAmenazaAgenteRowChangeEventHandler(ByVal sender As Object, ByVal e As TblEstudioAmenazaAgenteRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class TblEstudioAmenazaAgenteDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnidEstudioAmenazaAgente As Global.System.Data.DataColumn
        
        Private columnidEstudioAmenaza As Global.System.Data.DataColumn
        
        Private columnidAgente As Global.System.Data.DataColumn
        
        Private columnnombreAgente As Global.System.Data.DataColumn
        
        Private columnseleccionado As Global.System.Data.DataColumn
        
        Private columnTotalAmenazas As Global.System.Data.DataColumn
        
        Private columnRiesgoInherente As Global.System.Data.DataColumn
        
        Private columnidRiesgo As Global.System.Data.DataColumn
        
        Private columnsignificadoRiesgo As Global.System.Data.DataColumn
        
        Private columnTotalAmenazasMuyAlto As Global.System.Data.DataColumn
        
        Private columnTotalAmenazasAlto As Global.System.Data.DataColumn
        
        Private columnTotalAmenazasAceptable As Global.System.Data.DataColumn
        
        Private columncolorNivelMuyAlto As Global.System.Data.DataColumn
        
        Private columncolorNivelAlto As Global.System.Data.DataColumn
        
        Private columncolorNivelAceptable As Global.System.Data.DataColumn
        
        Private columnTotalAmenazasGrave As Global.System.Data.DataColumn
        
        Private columncolorNivelGrave As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TblEstudioAmenazaAgente"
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
        Public ReadOnly Property idEstudioAmenazaAgenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioAmenazaAgente
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idEstudioAmenazaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidEstudioAmenaza
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idAgenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidAgente
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nombreAgenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombreAgente
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property seleccionadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnseleccionado
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalAmenazasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalAmenazas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RiesgoInherenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRiesgoInherente
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idRiesgoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnidRiesgo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property significadoRiesgoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsignificadoRiesgo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalAmenazasMuyAltoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalAmenazasMuyAlto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalAmenazasAltoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalAmenazasAlto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalAmenazasAceptableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalAmenazasAceptable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colorNivelMuyAltoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolorNivelMuyAlto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colorNivelAltoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolorNivelAlto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colorNivelAceptableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolorNivelAceptable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalAmenazasGraveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalAmenazasGrave
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property colorNivelGraveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncolorNivelGrave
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TblEstudioAmenazaAgenteRow
            Get
                Return CType(Me.Rows(index),TblEstudioAmenazaAgenteRow)
            End Get
        End Property
        
        Public Event TblEstudioAmenazaAgenteRowChanging As TblEstudioAmenazaAgenteRowChangeEventHandler
        
        Public Event TblEstudioAmenazaAgenteRowChanged As TblEstudioAmenazaAgenteRowChangeEventHandler
        
        Public Event TblEstudioAmenazaAgenteRowDeleting As TblEstudioAmenazaAgenteRowChangeEventHandler
        
        Public Event TblEstudioAmenazaAgenteRowDeleted As TblEstudioAmenazaAgenteRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTblEstudioAmenazaAgenteRow(ByVal row As TblEstudioAmenazaAgenteRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTblEstudioAmenazaAgenteRow( _
                    ByVal idEstudioAmenazaAgente As Integer,  _
                    ByVal idEstudioAmenaza As Integer,  _
                    ByVal idAgente As Integer,  _
                    ByVal nombreAgente As String,  _
                    ByVal seleccionado As Boolean,  _
                    ByVal TotalAmenazas As Integer,  _
                    ByVal RiesgoInherente As Double,  _
                    ByVal idRiesgo As Integer,  _
                    ByVal significadoRiesgo As String,  _
                    ByVal TotalAmenazasMuyAlto As Integer,  _
                    ByVal TotalAmenazasAlto As Integer,  _
                    ByVal TotalAmenazasAceptable As Integer,  _
                    ByVal colorNivelMuyAlto As String,  _
                    ByVal colorNivelAlto As String,  _
                    ByVal colorNivelAceptable As String,  _
                    ByVal TotalAmenazasGrave As Short,  _
                    ByVal colorNivelGrave As String) As TblEstudioAmenazaAgenteRow
            Dim rowTblEstudioAmenazaAgenteRow As TblEstudioAmenazaAgenteRow = CType(Me.NewRow,TblEstudioAmenazaAgenteRow)
            Dim columnValuesArray() As Object = New Object() {idEstudioAmenazaAgente, idEstudioAmenaza, idAgente, nombreAgente, seleccionado, TotalAmenazas, RiesgoInherente, idRiesgo, significadoRiesgo, TotalAmenazasMuyAlto, TotalAmenazasAlto, TotalAmenazasAceptable, colorNivelMuyAlto, colorNivelAlto, colorNivelAceptable, TotalAmenazasGrave, colorNivelGrave}
            rowTblEstudioAmenazaAgenteRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTblEstudioAmenazaAgenteRow)
            Return rowTblEstudioAmenazaAgenteRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TblEstudioAmenazaAgenteDataTable = CType(MyBase.Clone,TblEstudioAmenazaAgenteDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TblEstudioAmenazaAgenteDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnidEstudioAmenazaAgente = MyBase.Columns("idEstudioAmenazaAgente")
            Me.columnidEstudioAmenaza = MyBase.Columns("idEstudioAmenaza")
            Me.columnidAgente = MyBase.Columns("idAgente")
            Me.columnnombreAgente = MyBase.Columns("nombreAgente")
            Me.columnseleccionado = MyBase.Columns("seleccionado")
            Me.columnTotalAmenazas = MyBase.Columns("TotalAmenazas")
            Me.columnRiesgoInherente = MyBase.Columns("RiesgoInherente")
            Me.columnidRiesgo = MyBase.Columns("idRiesgo")
            Me.columnsignificadoRiesgo = MyBase.Columns("significadoRiesgo")
            Me.columnTotalAmenazasMuyAlto = MyBase.Columns("TotalAmenazasMuyAlto")
            Me.columnTotalAmenazasAlto = MyBase.Columns("TotalAmenazasAlto")
            Me.columnTotalAmenazasAceptable = MyBase.Columns("TotalAmenazasAceptable")
            Me.columncolorNivelMuyAlto = MyBase.Columns("colorNivelMuyAlto")
            Me.columncolorNivelAlto = MyBase.Columns("colorNivelAlto")
            Me.columncolorNivelAceptable = MyBase.Columns("colorNivelAceptable")
            Me.columnTotalAmenazasGrave = MyBase.Columns("TotalAmenazasGrave")
            Me.columncolorNivelGrave = MyBase.Columns("colorNivelGrave")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnidEstudioAmenazaAgente = New Global.System.Data.DataColumn("idEstudioAmenazaAgente", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioAmenazaAgente)
            Me.columnidEstudioAmenaza = New Global.System.Data.DataColumn("idEstudioAmenaza", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidEstudioAmenaza)
            Me.columnidAgente = New Global.System.Data.DataColumn("idAgente", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidAgente)
            Me.columnnombreAgente = New Global.System.Data.DataColumn("nombreAgente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombreAgente)
            Me.columnseleccionado = New Global.System.Data.DataColumn("seleccionado", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnseleccionado)
            Me.columnTotalAmenazas = New Global.System.Data.DataColumn("TotalAmenazas", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalAmenazas)
            Me.columnRiesgoInherente = New Global.System.Data.DataColumn("RiesgoInherente", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRiesgoInherente)
            Me.columnidRiesgo = New Global.System.Data.DataColumn("idRiesgo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnidRiesgo)
            Me.columnsignificadoRiesgo = New Global.System.Data.DataColumn("significadoRiesgo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsignificadoRiesgo)
            Me.columnTotalAmenazasMuyAlto = New Global.System.Data.DataColumn("TotalAmenazasMuyAlto", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalAmenazasMuyAlto)
            Me.columnTotalAmenazasAlto = New Global.System.Data.DataColumn("TotalAmenazasAlto", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalAmenazasAlto)
            Me.columnTotalAmenazasAceptable = New Global.System.Data.DataColumn("TotalAmenazasAceptable", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalAmenazasAceptable)
            Me.columncolorNivelMuyAlto = New Global.System.Data.DataColumn("colorNivelMuyAlto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolorNivelMuyAlto)
            Me.columncolorNivelAlto = New Global.System.Data.DataColumn("colorNivelAlto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolorNivelAlto)
            Me.columncolorNivelAceptable = New Global.System.Data.DataColumn("colorNivelAceptable", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolorNivelAceptable)
            Me.columnTotalAmenazasGrave = New Global.System.Data.DataColumn("TotalAmenazasGrave", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalAmenazasGrave)
            Me.columncolorNivelGrave = New Global.System.Data.DataColumn("colorNivelGrave", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncolorNivelGrave)
            Me.columnsignificadoRiesgo.DefaultValue = CType("",String)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTblEstudioAmenazaAgenteRow() As TblEstudioAmenazaAgenteRow
            Return CType(Me.NewRow,TblEstudioAmenazaAgenteRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TblEstudioAmenazaAgenteRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TblEstudioAmenazaAgenteRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TblEstudioAmenazaAgenteRowChangedEvent) Is Nothing) Then
                RaiseEvent TblEstudioAmenazaAgenteRowChanged(Me, New TblEstudioAmenazaAgenteRowChangeEvent(CType(e.Row,TblEstudioAmenazaAgenteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TblEstudioAmenazaAgenteRowChangingEvent) Is Nothing) Then
                RaiseEvent TblEstudioAmenazaAgenteRowChanging(Me, New TblEstudioAmenazaAgenteRowChangeEvent(CType(e.Row,TblEstudioAmenazaAgenteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TblEstudioAmenazaAgenteRowDeletedEvent) Is Nothing) Then
                RaiseEvent TblEstudioAmenazaAgenteRowDeleted(Me, New TblEstudioAmenazaAgenteRowChangeEvent(CType(e.Row,TblEstudioAmenazaAgenteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TblEstudioAmenazaAgenteRowDeletingEvent) Is Nothing) Then
                RaiseEvent TblEstudioAmenazaAgenteRowDeleting(Me, New TblEstudioAmenazaAgenteRowChangeEvent(CType(e.Row,TblEstudioAmenazaAgenteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTblEstudioAmenazaAgenteRow(ByVal row As TblEstudioAmenazaAgenteRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsEstudioAmenazaAgente = New DsEstudioAmenazaAgente()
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
            attribute2.FixedValue = "TblEstudioAmenazaAgenteDataTable"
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
    Partial Public Class TblEstudioAmenazaAgenteRow
        Inherits Global.System.Data.DataRow
        
        Private tableTblEstudioAmenazaAgente As TblEstudioAmenazaAgenteDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTblEstudioAmenazaAgente = CType(Me.Table,TblEstudioAmenazaAgenteDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioAmenazaAgente() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaAgente.idEstudioAmenazaAgenteColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioAmenazaAgente' de la tabla 'TblEstudioAmenazaAgente' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaAgente.idEstudioAmenazaAgenteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idEstudioAmenaza() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaAgente.idEstudioAmenazaColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idEstudioAmenaza' de la tabla 'TblEstudioAmenazaAgente' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaAgente.idEstudioAmenazaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idAgente() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaAgente.idAgenteColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idAgente' de la tabla 'TblEstudioAmenazaAgente' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaAgente.idAgenteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nombreAgente() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaAgente.nombreAgenteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'nombreAgente' de la tabla 'TblEstudioAmenazaAgente' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaAgente.nombreAgenteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property seleccionado() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaAgente.seleccionadoColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'seleccionado' de la tabla 'TblEstudioAmenazaAgente' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaAgente.seleccionadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalAmenazas() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaAgente.TotalAmenazasColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TotalAmenazas' de la tabla 'TblEstudioAmenazaAgente' es DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaAgente.TotalAmenazasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RiesgoInherente() As Double
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaAgente.RiesgoInherenteColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'RiesgoInherente' de la tabla 'TblEstudioAmenazaAgente' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaAgente.RiesgoInherenteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idRiesgo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaAgente.idRiesgoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'idRiesgo' de la tabla 'TblEstudioAmenazaAgente' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaAgente.idRiesgoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property significadoRiesgo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaAgente.significadoRiesgoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'significadoRiesgo' de la tabla 'TblEstudioAmenazaAgente' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaAgente.significadoRiesgoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalAmenazasMuyAlto() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaAgente.TotalAmenazasMuyAltoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TotalAmenazasMuyAlto' de la tabla 'TblEstudioAmenazaAgente' es"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaAgente.TotalAmenazasMuyAltoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalAmenazasAlto() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaAgente.TotalAmenazasAltoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TotalAmenazasAlto' de la tabla 'TblEstudioAmenazaAgente' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaAgente.TotalAmenazasAltoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalAmenazasAceptable() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaAgente.TotalAmenazasAceptableColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TotalAmenazasAceptable' de la tabla 'TblEstudioAmenazaAgente' "& _ 
                            "es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaAgente.TotalAmenazasAceptableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colorNivelMuyAlto() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaAgente.colorNivelMuyAltoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'colorNivelMuyAlto' de la tabla 'TblEstudioAmenazaAgente' es D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaAgente.colorNivelMuyAltoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colorNivelAlto() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaAgente.colorNivelAltoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'colorNivelAlto' de la tabla 'TblEstudioAmenazaAgente' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaAgente.colorNivelAltoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colorNivelAceptable() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaAgente.colorNivelAceptableColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'colorNivelAceptable' de la tabla 'TblEstudioAmenazaAgente' es "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaAgente.colorNivelAceptableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalAmenazasGrave() As Short
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaAgente.TotalAmenazasGraveColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'TotalAmenazasGrave' de la tabla 'TblEstudioAmenazaAgente' es D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaAgente.TotalAmenazasGraveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property colorNivelGrave() As String
            Get
                Try 
                    Return CType(Me(Me.tableTblEstudioAmenazaAgente.colorNivelGraveColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'colorNivelGrave' de la tabla 'TblEstudioAmenazaAgente' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTblEstudioAmenazaAgente.colorNivelGraveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioAmenazaAgenteNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaAgente.idEstudioAmenazaAgenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioAmenazaAgenteNull()
            Me(Me.tableTblEstudioAmenazaAgente.idEstudioAmenazaAgenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidEstudioAmenazaNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaAgente.idEstudioAmenazaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidEstudioAmenazaNull()
            Me(Me.tableTblEstudioAmenazaAgente.idEstudioAmenazaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidAgenteNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaAgente.idAgenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidAgenteNull()
            Me(Me.tableTblEstudioAmenazaAgente.idAgenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnombreAgenteNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaAgente.nombreAgenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnombreAgenteNull()
            Me(Me.tableTblEstudioAmenazaAgente.nombreAgenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsseleccionadoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaAgente.seleccionadoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetseleccionadoNull()
            Me(Me.tableTblEstudioAmenazaAgente.seleccionadoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalAmenazasNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaAgente.TotalAmenazasColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalAmenazasNull()
            Me(Me.tableTblEstudioAmenazaAgente.TotalAmenazasColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRiesgoInherenteNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaAgente.RiesgoInherenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRiesgoInherenteNull()
            Me(Me.tableTblEstudioAmenazaAgente.RiesgoInherenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidRiesgoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaAgente.idRiesgoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidRiesgoNull()
            Me(Me.tableTblEstudioAmenazaAgente.idRiesgoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssignificadoRiesgoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaAgente.significadoRiesgoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsignificadoRiesgoNull()
            Me(Me.tableTblEstudioAmenazaAgente.significadoRiesgoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalAmenazasMuyAltoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaAgente.TotalAmenazasMuyAltoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalAmenazasMuyAltoNull()
            Me(Me.tableTblEstudioAmenazaAgente.TotalAmenazasMuyAltoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalAmenazasAltoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaAgente.TotalAmenazasAltoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalAmenazasAltoNull()
            Me(Me.tableTblEstudioAmenazaAgente.TotalAmenazasAltoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalAmenazasAceptableNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaAgente.TotalAmenazasAceptableColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalAmenazasAceptableNull()
            Me(Me.tableTblEstudioAmenazaAgente.TotalAmenazasAceptableColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolorNivelMuyAltoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaAgente.colorNivelMuyAltoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolorNivelMuyAltoNull()
            Me(Me.tableTblEstudioAmenazaAgente.colorNivelMuyAltoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolorNivelAltoNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaAgente.colorNivelAltoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolorNivelAltoNull()
            Me(Me.tableTblEstudioAmenazaAgente.colorNivelAltoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolorNivelAceptableNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaAgente.colorNivelAceptableColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolorNivelAceptableNull()
            Me(Me.tableTblEstudioAmenazaAgente.colorNivelAceptableColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalAmenazasGraveNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaAgente.TotalAmenazasGraveColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalAmenazasGraveNull()
            Me(Me.tableTblEstudioAmenazaAgente.TotalAmenazasGraveColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscolorNivelGraveNull() As Boolean
            Return Me.IsNull(Me.tableTblEstudioAmenazaAgente.colorNivelGraveColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcolorNivelGraveNull()
            Me(Me.tableTblEstudioAmenazaAgente.colorNivelGraveColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TblEstudioAmenazaAgenteRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TblEstudioAmenazaAgenteRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TblEstudioAmenazaAgenteRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TblEstudioAmenazaAgenteRow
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
