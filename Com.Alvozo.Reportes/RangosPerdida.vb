' Builds a Telerik loss-range report for one company and impact type. Setting IdEmpresa and
' idTipoImpacto writes both the report parameter and the backing field, and both must be set
' before rendering because NeedDataSource reads them. The data comes from the
' ConfiguracionElementoSGR service. The shared functions give the report localized captions, the
' company name and the license text.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion


Public Class RangosPerdida


    Dim _idEmpresa As Integer
    Dim _idTipoImpacto As Integer
    Sub New()
        InitializeComponent()
        ' With DataSource cleared, Telerik raises NeedDataSource at render time, so the data
        ' always reflects the current properties.
        Me.DataSource = Nothing
    End Sub
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The parameter is written before the field, so the report parameter and the property
            ' hold the same value.
            Me.InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property
    Public Property idTipoImpacto() As Integer
        Get
            Return _idTipoImpacto
        End Get
        Set(ByVal value As Integer)
            Me.InicializaTipoImpacto(value)
            _idTipoImpacto = value

        End Set
    End Property

    ''' <summary>
    ''' Fails if the report definition has no parameter named IdEmpresa.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Protected Sub InicializaTipoImpacto(ByVal idTipoImpacto As Integer)
        Me.ReportParameters("idTipoImpacto").Value = idTipoImpacto
    End Sub

    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As Object
        'se hace la instancia del bean que se va a utilizar en el reporte
        Dim configuracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        'se carga la empresa
        Dim empresa As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        ' Only the first row is read. If no company matches IdEmpresa, this throws instead of
        ' returning empty.
        Return empresa.tblEmpresa(0).nombreEmpresa
    End Function
    Private Sub ReporteRangosPerdida_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        ' The sender is the runtime processing instance. The data must be attached to it, not to
        ' this definition.
        Dim processingReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)
        'se hace la instancia al servicio que se va a utilizar en el reporte
        Dim configuracionElementoSGR As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)

        'se implementa isntancia al dataset que se va a utilizar para el reporte y se llena el dataset
        Dim dtsRango As DsRangoPerdida = DirectCast(configuracionElementoSGR.ConsultarRangos(Me.IdEmpresa, Me.idTipoImpacto), DsRangoPerdida)

        ' Merge copies the rows and schema into a table named "Table", which must equal the
        ' DataMember set just below.
        Dim tblRangoPerdida As New DataTable("Table")
        tblRangoPerdida.Merge(dtsRango.TblRangoPerdida)

        'se cargan los datos obtenidos del dataset a la tabla
        processingReport.DataMember = "Table"
        processingReport.DataSource = tblRangoPerdida

    End Sub

    ''' <summary>
    ''' Each of these shared functions returns a caption from the Idioma resources, resolved for the
    ''' current UI culture.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function ReporteRangosPerdida() As String
        Return My.Resources.Idioma.ReporteRangosPerdida
    End Function
    Public Shared Function NombreRango() As String
        Return My.Resources.Idioma.Impacto
    End Function
    Public Shared Function Desde() As String
        Return My.Resources.Idioma.Desde
    End Function
    Public Shared Function Hasta() As String
        Return My.Resources.Idioma.Hasta
    End Function
    Public Shared Function PuntoMedio() As String
        Return My.Resources.Idioma.PuntoMedio
    End Function
    Public Shared Function Criterio() As String
        Return My.Resources.Idioma.Criterio
    End Function
    Public Shared Function TipoImpacto() As String
        Return My.Resources.Idioma.TipoImpacto
    End Function
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim objDaoEmpresa As AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa = New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa

        Dim dsLicencia As DataSet = objDaoEmpresa.LicenciaAdquirida(IdEmpresa)

        ' The text is a fixed prefix, then the localized license word and a space, then
        ' nombreEmpresa from the first row of the first table. It throws when no license row
        ' exists.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & dsLicencia.Tables(0).Rows(0)("nombreEmpresa")

    End Function
End Class
