Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Audit report: compliance (existing protection and residual risk) obtained by each area of the audit.
''' The page that shows it sets the Id properties; NeedDataSource then loads the rows on each render.
''' </summary>
Public Class ReporteInformeAuditoriaSGR
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' InitializeComponent adds the IdEmpresa and IdPlanAuditoria parameters that the property
    ''' setters look up by name.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' DataSource stays Nothing so that NeedDataSource fires and loads the rows.
        Me.DataSource = Nothing
    End Sub

#Region "Parámetros"
    ''' <summary>
    ''' Read by NeedDataSource only for the logo; the header and footer expressions use the
    ''' parameter.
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
    ''' This is the only value passed to both compliance queries in NeedDataSource.
    ''' </summary>
    Private _idPlanAuditoria As Integer

    ''' <summary>
    ''' Also written to the report parameter IdPlanAuditoria, so that the report's expressions see the same value.
    ''' </summary>
    Public Property IdPlanAuditoria() As Integer
        Get
            Return Me._idPlanAuditoria
        End Get
        Set(ByVal value As Integer)
            Me.ReportParameters("IdPlanAuditoria").Value = value
            Me._idPlanAuditoria = value
        End Set
    End Property

#End Region

#Region "Encabezado"
    ''' <summary>
    ''' Shared, so that txtEmpresa's expression can call it with Parameters.IdEmpresa; only the
    ''' first row of tblEmpresa is read.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Return configuracionEmpresa.CargarEmpresa(IdEmpresa).tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' Called by txtTitulo's expression; the text comes from the Idioma resources.
    ''' </summary>
    Public Shared Function Titulo() As String
        Return My.Resources.Idioma.ReporteInformeAuditoria
    End Function

    ''' <summary>
    ''' Footer line with the company that holds the licence; the first row of LicenciaAdquirida is read.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        ' Builds the footer as the resource text, a space and nombreEmpresa from the first row of
        ' the first table.
        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim licencias As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        Return My.Resources.Idioma.Licencia & " " & licencias.Tables(0).Rows(0)("nombreEmpresa")
    End Function
#End Region

    ''' <summary>
    ''' Loads the rows into a table named "Table" on the processing report passed as sender, and the company
    ''' logo into the header. It reads the properties, so the page sets them before the render.
    ''' </summary>
    Private Sub ReporteInformeAuditoriaSGR_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim processingReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)
        Dim tabla As New DataTable("Table")
        Dim auditoria As LogicaNegocio.AuditoriaSGR.IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        ' Controls are queried first; the standards query runs only when this returns no rows.
        Dim resultados As DataTable = auditoria.ConsultarPorcentajeCumplimientoControlesPorAreas(Me.IdPlanAuditoria).Tables(0)
        ' An audit of standards has no control results; its results by area come from the standards.
        If resultados.Rows.Count = 0 Then resultados = auditoria.ConsultarPorcentajeCumplimientoNormasPorAreas(Me.IdPlanAuditoria).Tables(0)
        ' Example: controls give 0 rows and standards give 3, so the report lists 3 areas. If both
        ' are empty, no detail rows are printed. Both results must supply nombreArea,
        ' proteccionExistente and riesgoResidual.
        tabla.Merge(resultados)
        processingReport.DataMember = "Table"
        ' Set on the processing instance, so the definition keeps DataSource Nothing and each
        ' render queries again.
        processingReport.DataSource = tabla

        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' The logo is set on each render from the IdEmpresa field.
        Me.picLogo.Value = configuracionEmpresa.CargarEmpresa(Me.IdEmpresa).tblEmpresa(0).logo
    End Sub

    ''' <summary>
    ''' Layout: company, study and title in the report header, one caption and one field per column.
    ''' </summary>
    Private Sub InitializeComponent()
        Dim reportParameter1 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
        Dim reportParameter2 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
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
        Me.txtEncabezado1.Value = "nombreArea"
        Me.txtEncabezado2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEncabezado2.Name = "txtEncabezado2"
        Me.txtEncabezado2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEncabezado2.Style.Font.Bold = True
        Me.txtEncabezado2.Value = "proteccionExistente"
        Me.txtEncabezado3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEncabezado3.Name = "txtEncabezado3"
        Me.txtEncabezado3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtEncabezado3.Style.Font.Bold = True
        Me.txtEncabezado3.Value = "riesgoResidual"
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.txtCampo1, Me.txtCampo2, Me.txtCampo3})
        Me.DetailSection1.Name = "DetailSection1"
        Me.txtCampo1.CanGrow = True
        Me.txtCampo1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo1.Name = "txtCampo1"
        Me.txtCampo1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo1.Value = "=Fields.nombreArea"
        Me.txtCampo2.CanGrow = True
        Me.txtCampo2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo2.Name = "txtCampo2"
        Me.txtCampo2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo2.Value = "=Fields.proteccionExistente"
        Me.txtCampo3.CanGrow = True
        Me.txtCampo3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo3.Name = "txtCampo3"
        Me.txtCampo3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtCampo3.Value = "=Fields.riesgoResidual"
        Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.txtLicencia})
        Me.PageFooterSection1.Name = "PageFooterSection1"
        Me.txtLicencia.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtLicencia.Name = "txtLicencia"
        Me.txtLicencia.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(18.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtLicencia.Value = "=Licencia(Parameters.IdEmpresa)"
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.ReportHeaderSection1, Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1})
        Me.Name = "ReporteInformeAuditoriaSGR"
        Me.PageSettings.Landscape = False
        reportParameter1.Name = "IdEmpresa"
        reportParameter1.Type = Telerik.Reporting.ReportParameterType.[Integer]
        Me.ReportParameters.Add(reportParameter1)
        reportParameter2.Name = "IdPlanAuditoria"
        reportParameter2.Type = Telerik.Reporting.ReportParameterType.[Integer]
        Me.ReportParameters.Add(reportParameter2)
        Me.Width = New Telerik.Reporting.Drawing.Unit(18.0R, Telerik.Reporting.Drawing.UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    ''' <summary>
    ''' The header holds only the logo, company and title, and the title sits at 0.6 cm.
    ''' </summary>
    Friend WithEvents ReportHeaderSection1 As Telerik.Reporting.ReportHeaderSection
    Friend WithEvents picLogo As Telerik.Reporting.PictureBox
    Friend WithEvents txtEmpresa As Telerik.Reporting.TextBox
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    ''' <summary>
    ''' Literal captions, since there is no leading "=".
    ''' </summary>
    Friend WithEvents txtEncabezado1 As Telerik.Reporting.TextBox
    Friend WithEvents txtEncabezado2 As Telerik.Reporting.TextBox
    Friend WithEvents txtEncabezado3 As Telerik.Reporting.TextBox
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    ''' <summary>
    ''' CanGrow lets rows grow; three 6 cm columns at 0, 6 and 12 cm fill the 18 cm width.
    ''' </summary>
    Friend WithEvents txtCampo1 As Telerik.Reporting.TextBox
    Friend WithEvents txtCampo2 As Telerik.Reporting.TextBox
    Friend WithEvents txtCampo3 As Telerik.Reporting.TextBox
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    Friend WithEvents txtLicencia As Telerik.Reporting.TextBox
End Class
