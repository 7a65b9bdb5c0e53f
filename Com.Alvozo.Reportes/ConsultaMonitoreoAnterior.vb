Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Improvement actions followed in the earlier monitorings of the study.
''' The page that shows it sets the Id properties; NeedDataSource then loads the rows on each render.
''' </summary>
Public Class ConsultaMonitoreoAnterior
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' InitializeComponent has to run first, because it adds the three report parameters that the
    ''' Id property setters write to.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' DataSource stays Nothing so that NeedDataSource fires and loads the rows.
        Me.DataSource = Nothing
    End Sub

#Region "Parámetros"
    ''' <summary>
    ''' Read by NeedDataSource to load the logo. The header and footer text read the IdEmpresa
    ''' parameter copy instead.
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
            ' The parameter is written before the field. The setter assumes InitializeComponent
            ' has already added a parameter with this name.
            Me.ReportParameters("IdEmpresa").Value = value
            Me._idEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' Chooses whose monitoring rows NeedDataSource loads.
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

    ''' <summary>
    ''' Zero, the Integer default, means no plan is chosen, and every row of the study is kept.
    ''' </summary>
    Private _idPlanMejoramientoGeneral As Integer

    ''' <summary>
    ''' Also written to the report parameter IdPlanMejoramientoGeneral, so that the report's expressions see the same value.
    ''' </summary>
    Public Property IdPlanMejoramientoGeneral() As Integer
        Get
            Return Me._idPlanMejoramientoGeneral
        End Get
        Set(ByVal value As Integer)
            Me.ReportParameters("IdPlanMejoramientoGeneral").Value = value
            Me._idPlanMejoramientoGeneral = value
        End Set
    End Property

#End Region

#Region "Encabezado"
    ''' <summary>
    ''' Evaluated from the txtEmpresa expression with the parameter value. It takes the first
    ''' company row, so a company with no row makes the indexer throw.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Return configuracionEmpresa.CargarEmpresa(IdEmpresa).tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' Same pattern as NombreEmpresaActual for the study name: the first study row is used, and a
    ''' study with no row throws.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer) As String
        Dim etapaUno As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Return etapaUno.CargarEstudio(IdEstudio).TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function Titulo() As String
        Return My.Resources.Idioma.ReporteConsultaMonitoreo
    End Function

    ''' <summary>
    ''' Footer line with the company that holds the licence; the first row of LicenciaAdquirida is read.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim licencias As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        ' Joins the localized word and the holder's name with a single space. An empty first table
        ' makes Rows(0) throw.
        Return My.Resources.Idioma.Licencia & " " & licencias.Tables(0).Rows(0)("nombreEmpresa")
    End Function
#End Region

    ''' <summary>
    ''' Loads the rows into a table named "Table" on the processing report passed as sender, and the company
    ''' logo into the header. It reads the properties, so the page sets them before the render.
    ''' </summary>
    Private Sub ConsultaMonitoreoAnterior_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        ' The data is placed on the processing instance passed as sender. The definition's own
        ' DataSource stays Nothing, so every render raises the event again.
        Dim processingReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)
        ' The name matches the DataMember set below.
        Dim tabla As New DataTable("Table")
        Dim daoMonitoreo As AccesoDatos.SistemaGestionRiesgos.IDaoMonitoreoRiesgos = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoMonitoreoRiesgos)
        ' Only the first table of the returned DataSet is used. Any other tables are ignored.
        Dim datos As DataTable = daoMonitoreo.ReporteMonitoreoAnterior(Me.IdEstudio).Tables(0)
        ' With an improvement plan chosen, only that plan's actions are shown.
        If Me.IdPlanMejoramientoGeneral <> 0 Then
            ' For example, IdPlanMejoramientoGeneral = 5 builds the filter
            ' "idPlanMejoramientoGeneral = 5". ToTable then copies only the rows that pass it into
            ' a new table.
            datos.DefaultView.RowFilter = "idPlanMejoramientoGeneral = " & Me.IdPlanMejoramientoGeneral
            datos = datos.DefaultView.ToTable()
        End If
        ' Merge copies the rows and columns into the table named "Table", whatever the source
        ' table was called.
        tabla.Merge(datos)
        processingReport.DataMember = "Table"
        processingReport.DataSource = tabla

        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' The logo comes from the first company row for IdEmpresa. If no row comes back, the
        ' indexer throws.
        Me.picLogo.Value = configuracionEmpresa.CargarEmpresa(Me.IdEmpresa).tblEmpresa(0).logo
    End Sub

    ''' <summary>
    ''' Layout: company, study and title in the report header, one caption and one field per column.
    ''' </summary>
    Private Sub InitializeComponent()
        Dim reportParameter1 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
        Dim reportParameter2 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
        Dim reportParameter3 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
        Me.ReportHeaderSection1 = New Telerik.Reporting.ReportHeaderSection()
        Me.picLogo = New Telerik.Reporting.PictureBox()
        Me.txtEmpresa = New Telerik.Reporting.TextBox()
        Me.txtEstudio = New Telerik.Reporting.TextBox()
        Me.txtTitulo = New Telerik.Reporting.TextBox()
        Me.PageHeaderSection1 = New Telerik.Reporting.PageHeaderSection()
        Me.txtEncabezado1 = New Telerik.Reporting.TextBox()
        Me.txtEncabezado2 = New Telerik.Reporting.TextBox()
        Me.txtEncabezado3 = New Telerik.Reporting.TextBox()
        Me.txtEncabezado4 = New Telerik.Reporting.TextBox()
        Me.txtEncabezado5 = New Telerik.Reporting.TextBox()
        Me.txtEncabezado6 = New Telerik.Reporting.TextBox()
        Me.txtEncabezado7 = New Telerik.Reporting.TextBox()
        Me.txtEncabezado8 = New Telerik.Reporting.TextBox()
        Me.txtEncabezado9 = New Telerik.Reporting.TextBox()
        Me.DetailSection1 = New Telerik.Reporting.DetailSection()
        Me.txtCampo1 = New Telerik.Reporting.TextBox()
        Me.txtCampo2 = New Telerik.Reporting.TextBox()
        Me.txtCampo3 = New Telerik.Reporting.TextBox()
        Me.txtCampo4 = New Telerik.Reporting.TextBox()
        Me.txtCampo5 = New Telerik.Reporting.TextBox()
        Me.txtCampo6 = New Telerik.Reporting.TextBox()
        Me.txtCampo7 = New Telerik.Reporting.TextBox()
        Me.txtCampo8 = New Telerik.Reporting.TextBox()
        Me.txtCampo9 = New Telerik.Reporting.TextBox()
        Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection()
        Me.txtLicencia = New Telerik.Reporting.TextBox()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ReportHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(2.0R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.picLogo, Me.txtEmpresa, Me.txtEstudio, Me.txtTitulo})
        Me.ReportHeaderSection1.Name = "ReportHeaderSection1"
        Me.picLogo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.8R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.picLogo.Sizing = Telerik.Reporting.Drawing.ImageSizeMode.ScaleProportional
        Me.txtEmpresa.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEmpresa.Name = "txtEmpresa"
        Me.txtEmpresa.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(22.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEmpresa.Value = "=NombreEmpresaActual(Parameters.IdEmpresa)"
        Me.txtEstudio.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEstudio.Name = "txtEstudio"
        Me.txtEstudio.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(22.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEstudio.Value = "=NombreEstudioActual(Parameters.IdEstudio)"
        Me.txtTitulo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.2R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(22.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Style.Color = System.Drawing.Color.DarkCyan
        Me.txtTitulo.Style.Font.Bold = True
        Me.txtTitulo.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtTitulo.Value = "=Titulo()"
        Me.PageHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.txtEncabezado1, Me.txtEncabezado2, Me.txtEncabezado3, Me.txtEncabezado4, Me.txtEncabezado5, Me.txtEncabezado6, Me.txtEncabezado7, Me.txtEncabezado8, Me.txtEncabezado9})
        Me.PageHeaderSection1.Name = "PageHeaderSection1"
        Me.txtEncabezado1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEncabezado1.Name = "txtEncabezado1"
        Me.txtEncabezado1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.778R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEncabezado1.Style.Font.Bold = True
        Me.txtEncabezado1.Value = "fechaMonitoreo"
        Me.txtEncabezado2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(2.778R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEncabezado2.Name = "txtEncabezado2"
        Me.txtEncabezado2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.778R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEncabezado2.Style.Font.Bold = True
        Me.txtEncabezado2.Value = "descripcionAmenaza"
        Me.txtEncabezado3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.556R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEncabezado3.Name = "txtEncabezado3"
        Me.txtEncabezado3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.778R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEncabezado3.Style.Font.Bold = True
        Me.txtEncabezado3.Value = "nombreArea"
        Me.txtEncabezado4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(8.334R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEncabezado4.Name = "txtEncabezado4"
        Me.txtEncabezado4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.778R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEncabezado4.Style.Font.Bold = True
        Me.txtEncabezado4.Value = "descripcionAccion"
        Me.txtEncabezado5.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(11.112R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEncabezado5.Name = "txtEncabezado5"
        Me.txtEncabezado5.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.778R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEncabezado5.Style.Font.Bold = True
        Me.txtEncabezado5.Value = "alternativa"
        Me.txtEncabezado6.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(13.89R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEncabezado6.Name = "txtEncabezado6"
        Me.txtEncabezado6.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.778R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEncabezado6.Style.Font.Bold = True
        Me.txtEncabezado6.Value = "Ejecutor"
        Me.txtEncabezado7.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(16.668R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEncabezado7.Name = "txtEncabezado7"
        Me.txtEncabezado7.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.778R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEncabezado7.Style.Font.Bold = True
        Me.txtEncabezado7.Value = "Supervisor"
        Me.txtEncabezado8.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(19.446R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEncabezado8.Name = "txtEncabezado8"
        Me.txtEncabezado8.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.778R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEncabezado8.Style.Font.Bold = True
        Me.txtEncabezado8.Value = "fechaCompromiso"
        Me.txtEncabezado9.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(22.224R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEncabezado9.Name = "txtEncabezado9"
        Me.txtEncabezado9.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.778R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEncabezado9.Style.Font.Bold = True
        Me.txtEncabezado9.Value = "fechaSeguimiento"
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.txtCampo1, Me.txtCampo2, Me.txtCampo3, Me.txtCampo4, Me.txtCampo5, Me.txtCampo6, Me.txtCampo7, Me.txtCampo8, Me.txtCampo9})
        Me.DetailSection1.Name = "DetailSection1"
        Me.txtCampo1.CanGrow = True
        Me.txtCampo1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo1.Name = "txtCampo1"
        Me.txtCampo1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.778R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo1.Value = "=Fields.fechaMonitoreo"
        Me.txtCampo2.CanGrow = True
        Me.txtCampo2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(2.778R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo2.Name = "txtCampo2"
        Me.txtCampo2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.778R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo2.Value = "=Fields.descripcionAmenaza"
        Me.txtCampo3.CanGrow = True
        Me.txtCampo3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.556R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo3.Name = "txtCampo3"
        Me.txtCampo3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.778R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo3.Value = "=Fields.nombreArea"
        Me.txtCampo4.CanGrow = True
        Me.txtCampo4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(8.334R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo4.Name = "txtCampo4"
        Me.txtCampo4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.778R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo4.Value = "=Fields.descripcionAccion"
        Me.txtCampo5.CanGrow = True
        Me.txtCampo5.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(11.112R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo5.Name = "txtCampo5"
        Me.txtCampo5.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.778R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo5.Value = "=Fields.alternativa"
        Me.txtCampo6.CanGrow = True
        Me.txtCampo6.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(13.89R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo6.Name = "txtCampo6"
        Me.txtCampo6.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.778R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo6.Value = "=Fields.Ejecutor"
        Me.txtCampo7.CanGrow = True
        Me.txtCampo7.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(16.668R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo7.Name = "txtCampo7"
        Me.txtCampo7.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.778R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo7.Value = "=Fields.Supervisor"
        Me.txtCampo8.CanGrow = True
        Me.txtCampo8.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(19.446R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo8.Name = "txtCampo8"
        Me.txtCampo8.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.778R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo8.Value = "=Fields.fechaCompromiso"
        Me.txtCampo9.CanGrow = True
        Me.txtCampo9.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(22.224R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo9.Name = "txtCampo9"
        Me.txtCampo9.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.778R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo9.Value = "=Fields.fechaSeguimiento"
        Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.txtLicencia})
        Me.PageFooterSection1.Name = "PageFooterSection1"
        Me.txtLicencia.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtLicencia.Name = "txtLicencia"
        Me.txtLicencia.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(25.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtLicencia.Value = "=Licencia(Parameters.IdEmpresa)"
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.ReportHeaderSection1, Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1})
        Me.Name = "ConsultaMonitoreoAnterior"
        Me.PageSettings.Landscape = True
        reportParameter1.Name = "IdEmpresa"
        reportParameter1.Type = Telerik.Reporting.ReportParameterType.[Integer]
        Me.ReportParameters.Add(reportParameter1)
        reportParameter2.Name = "IdEstudio"
        reportParameter2.Type = Telerik.Reporting.ReportParameterType.[Integer]
        Me.ReportParameters.Add(reportParameter2)
        reportParameter3.Name = "IdPlanMejoramientoGeneral"
        reportParameter3.Type = Telerik.Reporting.ReportParameterType.[Integer]
        Me.ReportParameters.Add(reportParameter3)
        Me.Width = New Telerik.Reporting.Drawing.Unit(25.0R, Telerik.Reporting.Drawing.UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    Friend WithEvents ReportHeaderSection1 As Telerik.Reporting.ReportHeaderSection
    ''' <summary>
    ''' Filled in NeedDataSource, not by an expression, so it stays empty until the data is loaded.
    ''' </summary>
    Friend WithEvents picLogo As Telerik.Reporting.PictureBox
    Friend WithEvents txtEmpresa As Telerik.Reporting.TextBox
    Friend WithEvents txtEstudio As Telerik.Reporting.TextBox
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    ''' <summary>
    ''' Captions hold literal column names without a leading "=", so they print as text and are not
    ''' localized.
    ''' </summary>
    Friend WithEvents txtEncabezado1 As Telerik.Reporting.TextBox
    Friend WithEvents txtEncabezado2 As Telerik.Reporting.TextBox
    Friend WithEvents txtEncabezado3 As Telerik.Reporting.TextBox
    Friend WithEvents txtEncabezado4 As Telerik.Reporting.TextBox
    Friend WithEvents txtEncabezado5 As Telerik.Reporting.TextBox
    Friend WithEvents txtEncabezado6 As Telerik.Reporting.TextBox
    Friend WithEvents txtEncabezado7 As Telerik.Reporting.TextBox
    Friend WithEvents txtEncabezado8 As Telerik.Reporting.TextBox
    Friend WithEvents txtEncabezado9 As Telerik.Reporting.TextBox
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    ''' <summary>
    ''' Each field sits at the same x as its caption, on 2.778 cm steps. For example, column 4
    ''' starts at 3 × 2.778 = 8.334 cm.
    ''' </summary>
    Friend WithEvents txtCampo1 As Telerik.Reporting.TextBox
    Friend WithEvents txtCampo2 As Telerik.Reporting.TextBox
    Friend WithEvents txtCampo3 As Telerik.Reporting.TextBox
    Friend WithEvents txtCampo4 As Telerik.Reporting.TextBox
    Friend WithEvents txtCampo5 As Telerik.Reporting.TextBox
    Friend WithEvents txtCampo6 As Telerik.Reporting.TextBox
    Friend WithEvents txtCampo7 As Telerik.Reporting.TextBox
    Friend WithEvents txtCampo8 As Telerik.Reporting.TextBox
    Friend WithEvents txtCampo9 As Telerik.Reporting.TextBox
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    ''' <summary>
    ''' Bound to Licencia(Parameters.IdEmpresa), so IdEmpresa must be set before rendering or the
    ''' footer looks up company 0.
    ''' </summary>
    Friend WithEvents txtLicencia As Telerik.Reporting.TextBox
End Class
