Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

Public Class ReporteAmenazaDependencia
    Private _idEmpresa As Integer
    Private _idEstudio As Integer

    ''' <summary>
    ''' Constructor para la inicialización global de los subreportes disponibles
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Telerik raises NeedDataSource only when DataSource is Nothing, so the data has to be
        ' loaded in the handlers.
        Me.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Propiedad utilizada para obtener desde los sources externos el empresa
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is set so that the header and footer expressions that use
            ' Parameters.IdEmpresa see the same id.
            InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
    End Property
    ''' <summary>
    ''' Funcion que inicializa el parámetro de la empresa al cargar el subreporte
    ''' </summary>
    ''' <param name="IdEmpresa">identificador de la empresa</param>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Funcion que consulta el nombre de la empresa en la base de datos
    ''' </summary>
    ''' <param name="IdEmpresa">identificador de la empresa</param>
    ''' <returns>nombre de la empresa</returns>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim lo_configEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim lo_ds As DsEmpresa = lo_configEmpresa.CargarEmpresa(IdEmpresa)
        ' This assumes the company exists. If there is no row 0, it throws.
        Return lo_ds.tblEmpresa.Item(0).nombreEmpresa
    End Function

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function
    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function
    ''' <summary>
    ''' Propiedad utilizada para obtener desde los sources externos el estudio
    ''' </summary>
    Public Property IdEstudio() As Integer
        Get
            Return Me._idEstudio
        End Get
        Set(ByVal value As Integer)
            InicializarEstudio(value)
            Me._idEstudio = value
        End Set
    End Property
    ''' <summary>
    ''' Funcion que inicializa el parámetro del estudio al cargar el subreporte
    ''' </summary>
    ''' <param name="IdEstudio">identificador del estudio</param>
    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub
    ''' <summary>
    ''' Funcion que consulta el nombre del estudio en la base de datos
    ''' </summary>
    ''' <param name="IdEstudio">identificador del estudio</param>
    ''' <returns>nombre del estudio</returns>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim servicioEtapaUno As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno
        servicioEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim resultado As DsEstudio = servicioEtapaUno.CargarEstudio(IdEstudio)
        Return resultado.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function ReporteAmenazasDependencia() As String
        Return My.Resources.Idioma.ReporteAmenazasDependencia
    End Function
    Public Shared Function Cantidad() As String
        Return My.Resources.Idioma.Cantidad
    End Function
    Public Shared Function Amenazas() As String
        Return My.Resources.Idioma.Amenazas
    End Function
    Public Shared Function Dependencias() As String
        Return My.Resources.Idioma.Dependencias
    End Function

    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Me.Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Me.Chart1.Legend.Visible = False

        Dim ser As New Telerik.Reporting.Charting.ChartSeries
        ' Clearing the series and axis stops a repeated render from stacking a second series on
        ' the first.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()

        ser.Name = "Riesgos"
        ser.Type = CType(8, Telerik.Reporting.Charting.ChartSeriesType)

        Dim ed_estudioAmenazaArea = LlenarDatos()
        For Each estudioAmenazaArea As DsEstudioAmenazaArea.TblEstudioAmenazaAreaRow In ed_estudioAmenazaArea.TblEstudioAmenazaArea
            ser.AddItem(CType(estudioAmenazaArea.significadoRiesgo, Double), My.Resources.Idioma.Id & " " & CType(estudioAmenazaArea.idArea, String) & " - " & estudioAmenazaArea.significadoRiesgo & "%" _
                        )
        Next
        '' Add the series to the Series collection
        Me.Chart1.Series.Add(ser)
    End Sub

    ''' <summary>
    ''' Metodo que se utiliza para llenar el dataset que se utiliza para las gráficas
    ''' </summary>
    ''' <returns>el dateset lleno</returns>
    Private Function LlenarDatos() As DsEstudioAmenazaArea
        Dim servicioEtapaDos As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos
        servicioEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        Dim resultado As DsEstudioAmenazaArea
        ' This reads the IdEstudio property, not Parameters.IdEstudio, so callers must set the
        ' property or the query runs with 0.
        resultado = servicioEtapaDos.ConsultarRiesgoInherentePorAreaOrganizacional(IdEstudio)

        ' This is an Integer sum, so a total above Integer.MaxValue throws an OverflowException.
        Dim totAmenazas As Integer = 0
        For Each estudioAmenazaArea As DsEstudioAmenazaArea.TblEstudioAmenazaAreaRow In resultado.TblEstudioAmenazaArea
            totAmenazas += estudioAmenazaArea.totalAmenazas
        Next

        For Each estudioAmenazaArea As DsEstudioAmenazaArea.TblEstudioAmenazaAreaRow In resultado.TblEstudioAmenazaArea
            Dim significado As Double
            ' With an empty result or all counts at zero, every share is 0. Without this check,
            ' 0/0 gives NaN, which is not a valid share.
            If totAmenazas > 0 Then
                ' Every share comes from the total summed above, so both loops must run in this
                ' order. Example: 30 of 120 threats gives 25. The result keeps two decimals.
                significado = Math.Round(Convert.ToDouble(estudioAmenazaArea.totalAmenazas) / Convert.ToDouble(totAmenazas) * Convert.ToDouble(100), 2)
            Else
                significado = 0
            End If
            ' The share is stored as text. The detail row and the chart label each append "%".
            estudioAmenazaArea.significadoRiesgo = significado.ToString
        Next
        ' The total box is filled here as a side effect, which replaces its design-time text. Both
        ' NeedDataSource handlers call this method, so the box shows the value from the last call.
        txtTotal.Value = totAmenazas

        Return resultado

    End Function

    Private Sub ReporteAmenazaDependencia_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.NeedDataSource
        Dim ed_estudioAmenazaArea = LlenarDatos()

        '' A processing report is a preparation phase in which all custom business logic on report items can be defined.
        Dim report As Telerik.Reporting.Processing.Report = DirectCast(sender, Telerik.Reporting.Processing.Report)

        Dim table As New DataTable("Table")
        ' The rows are copied into a table named "Table" so that it matches the DataMember set
        ' below.
        table.Merge(ed_estudioAmenazaArea.TblEstudioAmenazaArea)

        '' The data source is set to a table in a specific dataset.
        report.DataMember = "Table"
        report.DataSource = table

        Dim lo_configEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' This uses the IdEmpresa property, so it has the same rule as the study id. An unknown
        ' company has no row 0 and throws.
        Dim ds = lo_configEmpresa.CargarEmpresa(Me.IdEmpresa)
        picLogo.Value = ds.tblEmpresa(0).logo
    End Sub

    Public Shared Function de() As String
        ' The spaces keep the page number and page count apart in the footer expression.
        Return " " & My.Resources.Idioma.de & " "
    End Function
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim lo_configEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim infoLicencia As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()
        Dim lo_dataSet = infoLicencia.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & lo_dataSet.Tables(0).Rows(0)("nombreEmpresa")
    End Function
End Class
