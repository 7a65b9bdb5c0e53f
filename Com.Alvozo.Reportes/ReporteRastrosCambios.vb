Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Change trail of one table: the audit rows of the operation chosen, optionally limited to a date range and to some users; with IdEstudio, the table of that study.
''' The page that shows it sets the Id properties; NeedDataSource then loads the rows on each render.
''' </summary>
Public Class ReporteRastrosCambios
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' InitializeComponent has to run before any property is set, because it adds the nine report
    ''' parameters that the setters look up by name.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' DataSource stays Nothing so that NeedDataSource fires and loads the rows.
        Me.DataSource = Nothing
    End Sub

#Region "Parámetros"
    ''' <summary>
    ''' Sent as idEmpresa in the query row and used for the logo. txtEmpresa and txtLicencia read
    ''' the parameter copy instead.
    ''' </summary>
    Private _idEmpresa As Integer

    ''' <summary>
    ''' Also written to the report parameter IdEmpresa, so that the report's expressions see the same value.
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal value As Integer)
            Me.ReportParameters("IdEmpresa").Value = value
            Me._idEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' Sent as nombreTabla. Inside NeedDataSource a local DataTable also named tabla hides this
    ''' property, so that method reaches it only as Me.tabla.
    ''' </summary>
    Private _tabla As String

    ''' <summary>
    ''' Also written to the report parameter tabla, so that the report's expressions see the same value.
    ''' </summary>
    Public Property tabla() As String
        Get
            Return Me._tabla
        End Get
        Set(ByVal value As String)
            Me.ReportParameters("tabla").Value = value
            Me._tabla = value
        End Set
    End Property

    ''' <summary>
    ''' Operation filter that NeedDataSource copies into the query row.
    ''' </summary>
    Private _tipoOperacion As String

    ''' <summary>
    ''' Also written to the report parameter tipoOperacion, so that the report's expressions see the same value.
    ''' </summary>
    Public Property tipoOperacion() As String
        Get
            Return Me._tipoOperacion
        End Get
        Set(ByVal value As String)
            Me.ReportParameters("tipoOperacion").Value = value
            Me._tipoOperacion = value
        End Set
    End Property

    ''' <summary>
    ''' Always sent as opcionPorFecha. It also decides whether fechaDe and fechaHasta are sent at
    ''' all.
    ''' </summary>
    Private _opcionFecha As Boolean

    ''' <summary>
    ''' Also written to the report parameter opcionFecha, so that the report's expressions see the same value.
    ''' </summary>
    Public Property opcionFecha() As Boolean
        Get
            Return Me._opcionFecha
        End Get
        Set(ByVal value As Boolean)
            Me.ReportParameters("opcionFecha").Value = value
            Me._opcionFecha = value
        End Set
    End Property

    ''' <summary>
    ''' Always sent as opcionPorUsuario. It also decides whether cadenaUsuarios is sent.
    ''' </summary>
    Private _opcionUsuario As Boolean

    ''' <summary>
    ''' Also written to the report parameter opcionUsuario, so that the report's expressions see the same value.
    ''' </summary>
    Public Property opcionUsuario() As Boolean
        Get
            Return Me._opcionUsuario
        End Get
        Set(ByVal value As Boolean)
            Me.ReportParameters("opcionUsuario").Value = value
            Me._opcionUsuario = value
        End Set
    End Property

    ''' <summary>
    ''' If the page never sets it, it holds Date.MinValue. Only the opcionFecha branch in
    ''' NeedDataSource reads it.
    ''' </summary>
    Private _fechaDe As Date

    ''' <summary>
    ''' Also written to the report parameter fechaDe, so that the report's expressions see the same value.
    ''' </summary>
    Public Property fechaDe() As Date
        Get
            Return Me._fechaDe
        End Get
        Set(ByVal value As Date)
            Me.ReportParameters("fechaDe").Value = value
            Me._fechaDe = value
        End Set
    End Property

    ''' <summary>
    ''' Upper end of the range, sent together with fechaDe and under the same condition.
    ''' </summary>
    Private _fechaHasta As Date

    ''' <summary>
    ''' Also written to the report parameter fechaHasta, so that the report's expressions see the same value.
    ''' </summary>
    Public Property fechaHasta() As Date
        Get
            Return Me._fechaHasta
        End Get
        Set(ByVal value As Date)
            Me.ReportParameters("fechaHasta").Value = value
            Me._fechaHasta = value
        End Set
    End Property

    ''' <summary>
    ''' Passed unchanged as idsUsuarios when opcionUsuario is True; this class does not parse it.
    ''' </summary>
    Private _cadenaUsuarios As String

    ''' <summary>
    ''' Also written to the report parameter cadenaUsuarios, so that the report's expressions see the same value.
    ''' </summary>
    Public Property cadenaUsuarios() As String
        Get
            Return Me._cadenaUsuarios
        End Get
        Set(ByVal value As String)
            Me.ReportParameters("cadenaUsuarios").Value = value
            Me._cadenaUsuarios = value
        End Set
    End Property

    ''' <summary>
    ''' At its default of 0 the query goes to ConsultarCambiosEnTabla. Any other value sends it to
    ''' ConsultarCambiosEnTablasEstudio with idEstudio set.
    ''' </summary>
    Private _idEstudio As Integer

    ''' <summary>
    ''' Also written to the report parameter IdEstudio, so that the report's expressions see the same value.
    ''' </summary>
    Public Property IdEstudio() As Integer
        Get
            Return Me._idEstudio
        End Get
        Set(ByVal value As Integer)
            Me.ReportParameters("IdEstudio").Value = value
            Me._idEstudio = value
        End Set
    End Property

#End Region

#Region "Encabezado"
    ''' <summary>
    ''' Called from txtEmpresa's expression. It reads the name from the first company row, so an id
    ''' with no row makes the (0) index throw.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Return configuracionEmpresa.CargarEmpresa(IdEmpresa).tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' Localized title from the Idioma resources, shown by txtTitulo.
    ''' </summary>
    Public Shared Function Titulo() As String
        Return My.Resources.Idioma.ReporteRastrosCambios
    End Function

    ''' <summary>
    ''' Footer line with the company that holds the licence; the first row of LicenciaAdquirida is read.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        ' Built directly instead of through a locator. The first row of the first table gives the
        ' name, so a company with no licence row makes Rows(0) throw.
        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim licencias As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        Return My.Resources.Idioma.Licencia & " " & licencias.Tables(0).Rows(0)("nombreEmpresa")
    End Function
#End Region

    ''' <summary>
    ''' Loads the rows into a table named "Table" on the processing report passed as sender, and the company
    ''' logo into the header. It reads the properties, so the page sets them before the render.
    ''' </summary>
    Private Sub ReporteRastrosCambios_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        ' The handler gets the processing instance being rendered as sender. The rows and data
        ' member are set on it, not on Me.
        Dim processingReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)
        ' Named Table so that it matches the DataMember set below.
        Dim tabla As New DataTable("Table")
        Dim consulta As New DsConsultaCambios()
        ' The query is a single row of DsConsultaCambios. It is added first because every
        ' following line writes to TblConsultaCambios(0).
        consulta.TblConsultaCambios.AddTblConsultaCambiosRow(consulta.TblConsultaCambios.NewTblConsultaCambiosRow())
        consulta.TblConsultaCambios(0).nombreTabla = Me.tabla
        consulta.TblConsultaCambios(0).idEmpresa = Me.IdEmpresa
        ' An empty or Nothing value leaves tipoOperacion unset in the query row instead of sending
        ' an empty string.
        If Not String.IsNullOrEmpty(Me.tipoOperacion) Then consulta.TblConsultaCambios(0).tipoOperacion = Me.tipoOperacion
        ' opcionPorFecha is always written, the dates only when it is True. For example,
        ' opcionFecha False with fechaDe set leaves both date columns unset.
        consulta.TblConsultaCambios(0).opcionPorFecha = Me.opcionFecha
        If Me.opcionFecha Then
            consulta.TblConsultaCambios(0).fechaDe = Me.fechaDe
            consulta.TblConsultaCambios(0).fechaHasta = Me.fechaHasta
        End If
        ' Same pattern as the dates: the flag is always written, and the user list only when the
        ' flag is True.
        consulta.TblConsultaCambios(0).opcionPorUsuario = Me.opcionUsuario
        If Me.opcionUsuario Then consulta.TblConsultaCambios(0).idsUsuarios = Me.cadenaUsuarios
        Dim pistasAuditoria As LogicaNegocio.Configuracion.IPistasAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PistasAuditoria)
        ' A study (IdEstudio other than 0) has its own change tables.
        If Me.IdEstudio <> 0 Then
            ' idEstudio is written only in this branch, so the query without a study never carries
            ' it.
            consulta.TblConsultaCambios(0).idEstudio = Me.IdEstudio
            ' Either service returns a DataSet whose first table is merged into tabla. Its columns
            ' must include fecha, tipoOperacion and idUsuario, which the detail fields bind.
            tabla.Merge(pistasAuditoria.ConsultarCambiosEnTablasEstudio(consulta).Tables(0))
        Else
            tabla.Merge(pistasAuditoria.ConsultarCambiosEnTabla(consulta).Tables(0))
        End If
        ' Must equal tabla's name so that the detail fields resolve against it.
        processingReport.DataMember = "Table"
        processingReport.DataSource = tabla

        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' Logo from the first company row, set on picLogo of the definition on each render.
        Me.picLogo.Value = configuracionEmpresa.CargarEmpresa(Me.IdEmpresa).tblEmpresa(0).logo
    End Sub

    ''' <summary>
    ''' Layout: company, study and title in the report header, one caption and one field per column.
    ''' </summary>
    Private Sub InitializeComponent()
        Dim reportParameter1 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
        Dim reportParameter2 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
        Dim reportParameter3 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
        Dim reportParameter4 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
        Dim reportParameter5 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
        Dim reportParameter6 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
        Dim reportParameter7 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
        Dim reportParameter8 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
        Dim reportParameter9 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
        Me.ReportHeaderSection1 = New Telerik.Reporting.ReportHeaderSection()
        Me.picLogo = New Telerik.Reporting.PictureBox()
        Me.txtEmpresa = New Telerik.Reporting.TextBox()
        Me.txtTitulo = New Telerik.Reporting.TextBox()
        Me.PageHeaderSection1 = New Telerik.Reporting.PageHeaderSection()
        Me.txtEncabezado1 = New Telerik.Reporting.TextBox()
        Me.txtEncabezado2 = New Telerik.Reporting.TextBox()
        Me.txtEncabezado3 = New Telerik.Reporting.TextBox()
        Me.DetailSection1 = New Telerik.Reporting.DetailSection()
        Me.txtCampo1 = New Telerik.Reporting.TextBox()
        Me.txtCampo2 = New Telerik.Reporting.TextBox()
        Me.txtCampo3 = New Telerik.Reporting.TextBox()
        Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection()
        Me.txtLicencia = New Telerik.Reporting.TextBox()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ReportHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(2.0R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.picLogo, Me.txtEmpresa, Me.txtTitulo})
        Me.ReportHeaderSection1.Name = "ReportHeaderSection1"
        Me.picLogo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.8R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.picLogo.Sizing = Telerik.Reporting.Drawing.ImageSizeMode.ScaleProportional
        Me.txtEmpresa.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEmpresa.Name = "txtEmpresa"
        Me.txtEmpresa.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(15.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEmpresa.Value = "=NombreEmpresaActual(Parameters.IdEmpresa)"
        Me.txtTitulo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(15.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Style.Color = System.Drawing.Color.DarkCyan
        Me.txtTitulo.Style.Font.Bold = True
        Me.txtTitulo.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtTitulo.Value = "=Titulo()"
        Me.PageHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.txtEncabezado1, Me.txtEncabezado2, Me.txtEncabezado3})
        Me.PageHeaderSection1.Name = "PageHeaderSection1"
        Me.txtEncabezado1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEncabezado1.Name = "txtEncabezado1"
        Me.txtEncabezado1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEncabezado1.Style.Font.Bold = True
        Me.txtEncabezado1.Value = "fecha"
        Me.txtEncabezado2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEncabezado2.Name = "txtEncabezado2"
        Me.txtEncabezado2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEncabezado2.Style.Font.Bold = True
        Me.txtEncabezado2.Value = "tipoOperacion"
        Me.txtEncabezado3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEncabezado3.Name = "txtEncabezado3"
        Me.txtEncabezado3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEncabezado3.Style.Font.Bold = True
        Me.txtEncabezado3.Value = "idUsuario"
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.txtCampo1, Me.txtCampo2, Me.txtCampo3})
        Me.DetailSection1.Name = "DetailSection1"
        Me.txtCampo1.CanGrow = True
        Me.txtCampo1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo1.Name = "txtCampo1"
        Me.txtCampo1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo1.Value = "=Fields.fecha"
        Me.txtCampo2.CanGrow = True
        Me.txtCampo2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo2.Name = "txtCampo2"
        Me.txtCampo2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo2.Value = "=Fields.tipoOperacion"
        Me.txtCampo3.CanGrow = True
        Me.txtCampo3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo3.Name = "txtCampo3"
        Me.txtCampo3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo3.Value = "=Fields.idUsuario"
        Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.txtLicencia})
        Me.PageFooterSection1.Name = "PageFooterSection1"
        Me.txtLicencia.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtLicencia.Name = "txtLicencia"
        Me.txtLicencia.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(18.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtLicencia.Value = "=Licencia(Parameters.IdEmpresa)"
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.ReportHeaderSection1, Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1})
        Me.Name = "ReporteRastrosCambios"
        Me.PageSettings.Landscape = False
        reportParameter1.Name = "IdEmpresa"
        reportParameter1.Type = Telerik.Reporting.ReportParameterType.[Integer]
        Me.ReportParameters.Add(reportParameter1)
        reportParameter2.Name = "tabla"
        reportParameter2.Type = Telerik.Reporting.ReportParameterType.[String]
        Me.ReportParameters.Add(reportParameter2)
        reportParameter3.Name = "tipoOperacion"
        reportParameter3.Type = Telerik.Reporting.ReportParameterType.[String]
        Me.ReportParameters.Add(reportParameter3)
        reportParameter4.Name = "opcionFecha"
        reportParameter4.Type = Telerik.Reporting.ReportParameterType.[Boolean]
        Me.ReportParameters.Add(reportParameter4)
        reportParameter5.Name = "opcionUsuario"
        reportParameter5.Type = Telerik.Reporting.ReportParameterType.[Boolean]
        Me.ReportParameters.Add(reportParameter5)
        reportParameter6.Name = "fechaDe"
        reportParameter6.Type = Telerik.Reporting.ReportParameterType.DateTime
        Me.ReportParameters.Add(reportParameter6)
        reportParameter7.Name = "fechaHasta"
        reportParameter7.Type = Telerik.Reporting.ReportParameterType.DateTime
        Me.ReportParameters.Add(reportParameter7)
        reportParameter8.Name = "cadenaUsuarios"
        reportParameter8.Type = Telerik.Reporting.ReportParameterType.[String]
        Me.ReportParameters.Add(reportParameter8)
        reportParameter9.Name = "IdEstudio"
        reportParameter9.Type = Telerik.Reporting.ReportParameterType.[Integer]
        Me.ReportParameters.Add(reportParameter9)
        Me.Width = New Telerik.Reporting.Drawing.Unit(18.0R, Telerik.Reporting.Drawing.UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    ''' <summary>
    ''' Created and placed in InitializeComponent. Only picLogo is changed at run time, by
    ''' NeedDataSource.
    ''' </summary>
    Friend WithEvents ReportHeaderSection1 As Telerik.Reporting.ReportHeaderSection
    Friend WithEvents picLogo As Telerik.Reporting.PictureBox
    Friend WithEvents txtEmpresa As Telerik.Reporting.TextBox
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    Friend WithEvents txtEncabezado1 As Telerik.Reporting.TextBox
    Friend WithEvents txtEncabezado2 As Telerik.Reporting.TextBox
    Friend WithEvents txtEncabezado3 As Telerik.Reporting.TextBox
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents txtCampo1 As Telerik.Reporting.TextBox
    Friend WithEvents txtCampo2 As Telerik.Reporting.TextBox
    Friend WithEvents txtCampo3 As Telerik.Reporting.TextBox
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    Friend WithEvents txtLicencia As Telerik.Reporting.TextBox
End Class
