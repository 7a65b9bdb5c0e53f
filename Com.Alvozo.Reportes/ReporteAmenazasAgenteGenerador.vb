Partial Public Class ReporteAmenazasAgenteGenerador
    Inherits Telerik.Reporting.Report

    Public Sub New()
        InitializeComponent()
        ' The report raises NeedDataSource only while DataSource is Nothing, so clearing it here
        ' makes both handlers below supply the data at render time.
        Me.DataSource = Nothing
    End Sub


    ''' <summary>
    ''' Propiedad del identificador de empresa, se establece el <see cref="IdEmpresa"/>
    ''' en el DataSource de reporte
    ''' </summary>
    ''' <value>Identificador de empresa</value>
    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal Value As Integer)
            ' Inicializar reporte con IdEmpresa
            InicializarEmpresa(Value)
            ' InicializarEmpresa runs first, so the IdEmpresa parameter used by the header and
            ' footer expressions is set before the field.
            _idEmpresa = Value
        End Set
    End Property

    ''' <summary>
    ''' Inicializar el reporte <see cref="ReporteAmenazasAgenteGenerador"/> con idEmpresa,
    ''' se establece debe ser llamado después de que la propiedad <see cref="IdEmpresa"/>
    ''' sea asignada con un valor.
    ''' </summary>
    ''' <param name="IdEmpresa"></param>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' "Un parametro almacenado"
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Obtiene el nombre de la empresa actual
    ''' </summary>
    ''' <param name="IdEmpresa"/>
    ''' <returns>Cadena que representa el nombre de la empresa</returns>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        ' Extraer nombre de la empresa
        Dim logConfiguracionEmpresa As Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        logConfiguracionEmpresa = Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As LogicaNegocio.DsEmpresa
        dsEmpresa = logConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        ' Row 0 is read directly. An id with no matching company raises an exception instead of
        ' returning an empty name.
        Return dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' Obtiene el texto traducido para la palabra 'Pagina'
    ''' </summary>
    ''' <returns>Cadena que representa la traducción de la palabra 'Pagina'</returns>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function


    ''' <summary>
    ''' Obtiene el nombre de la empresa actual
    ''' </summary>
    ''' <returns>Cadena que representa el nombre de la empresa</returns>
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    ''' <summary>
    ''' Obtiene el nombre corto del estudio
    ''' </summary>
    ''' <returns>Cadena que representa el nombre corto del estudio</returns>
    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function

    ''' <summary>
    ''' Obtiene el nombre completo del estudio
    ''' </summary>
    ''' <returns>Cadena que representa el nombre completo del estudio</returns>
    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function

    ''' <summary>
    ''' Propiedad del identificador de estudio, se establece el <see cref="IdEstudio"/>
    ''' en el DataSource de reporte
    ''' </summary>
    ''' <value>Identificador del Estudio</value>
    Private _idEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal Value As Integer)
            ' Inicializar reporte con IdEstudio
            InicializarEstudio(Value)
            ' The IdEstudio parameter is written before the field, which keeps the header study
            ' name and the data query on the same study.
            _idEstudio = Value
        End Set
    End Property

    ''' <summary>
    ''' Inicializar el reporte <see cref="ReporteAmenazasAgenteGenerador"/> con idEstudio,
    ''' se establece debe ser llamado después de que la propiedad <see cref="IdEmpresa"/>
    ''' sea asignada con un valor.
    ''' </summary>
    ''' <param name="IdEstudio"></param>
    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        ' "Un parametro almacenado"
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Obtiene el nombre del estudio actual
    ''' </summary>
    ''' <returns>Cadena que representa el nombre del estudio</returns>
    ''' <param name="IdEstudio"></param>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        ' Extraer nombre del estudio
        Dim logSistemaGestionRiesgosEtapaUno As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno
        logSistemaGestionRiesgosEtapaUno = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As LogicaNegocio.DsEstudio
        dsEstudio = logSistemaGestionRiesgosEtapaUno.CargarEstudio(IdEstudio)
        ' Row 0 is read directly. An unknown study id raises an exception.
        Return dsEstudio.TblEstudio(0).nombreEstudio
    End Function

    ''' <summary>
    ''' Obtiene el texto traducido para el reporte
    ''' </summary>
    ''' <returns>Cadena que representa la traducción del nombre del reporte</returns>
    Public Shared Function ReporteAmenazasAgenteGenerador() As String
        Return My.Resources.Idioma.ReporteAmenazasAgenteGenerador
    End Function

    ''' <summary>
    ''' Obtiene el texto traducido para la palabra 'Agentes'
    ''' </summary>
    ''' <returns>Cadena que representa la traducción de la palabra 'Agentes'</returns>
    Public Shared Function Agentes() As String
        Return My.Resources.Idioma.Agentes
    End Function

    ''' <summary>
    ''' Obtiene el texto traducido para la palabra 'Amenazas'
    ''' </summary>
    ''' <returns>Cadena que representa la traducción de la palabra 'Amenazas'</returns>
    Public Shared Function Amenazas() As String
        Return My.Resources.Idioma.Amenazas
    End Function


    ''' <summary>
    ''' Alimentar el objeto Chart con datos a desplegar
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        ' The legend is hidden because each column label already carries the agent id and its
        ' share.
        Chart1.Legend.Visible = False

        ' A chart series contains two sets of values: category names and numerical values
        ' The first set is represented by the chart categories that are bound to data
        ' The second set consists of the Y values of the series added below
        Dim currentSeries As New Telerik.Reporting.Charting.ChartSeries()

        'clear the existing series
        Chart1.Series.Clear()
        ' Clearing the axis drops category labels left from an earlier render before the new items
        ' are added.
        Chart1.PlotArea.XAxis.Clear()

        currentSeries.Name = "Riesgos"
        currentSeries.Type = Telerik.Reporting.Charting.ChartSeriesType.Column

        Dim dsEstudio As LogicaNegocio.DsEstudioAmenazaAgente
        dsEstudio = LlenarDatos()

        Dim estudio As LogicaNegocio.DsEstudioAmenazaAgente.TblEstudioAmenazaAgenteRow

        For Each estudio In dsEstudio.TblEstudioAmenazaAgente
            ' Each label reads as "<Id text> <idAgente> - <share>%", for example "Id 4 - 25%".
            currentSeries.AddItem(CDbl(estudio.significadoRiesgo), My.Resources.Idioma.Id & " " & estudio.idAgente & " - " & estudio.significadoRiesgo & "%")
        Next

        Chart1.Series.Add(currentSeries)

    End Sub

    ''' <summary>
    ''' Llenar datos a graficar
    ''' </summary>
    Private Function LlenarDatos() As LogicaNegocio.DsEstudioAmenazaAgente
        ' Calcular Porcentaje

        Dim logEstudio As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos
        logEstudio = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim dsEstudio As LogicaNegocio.DsEstudioAmenazaAgente
        ' This reads the IdEstudio property, not the report parameter. The property setter keeps
        ' both in step.
        dsEstudio = logEstudio.ConsultarRiesgoInherentePorAgenteGenerador(IdEstudio)

        ' Inicializar los porcentajes
        Dim estudio As LogicaNegocio.DsEstudioAmenazaAgente.TblEstudioAmenazaAgenteRow
        Dim intTotalAmenazas As Integer
        intTotalAmenazas = 0
        For Each estudio In dsEstudio.TblEstudioAmenazaAgente
            intTotalAmenazas = intTotalAmenazas + estudio.TotalAmenazas
        Next

        Dim intSignificado As Double
        For Each estudio In dsEstudio.TblEstudioAmenazaAgente
            ' A zero total, from an empty table or all-zero counts, would divide by zero, so every
            ' share is set to 0 instead.
            If intTotalAmenazas > 0 Then
                ' Divides as Double and rounds to 2 decimals. For example, 1 of 3 threats gives
                ' 33.333, then 33.33.
                intSignificado = Math.Round(Convert.ToDouble(estudio.TotalAmenazas) / Convert.ToDouble(intTotalAmenazas) * Convert.ToDouble(100), 2)
            Else
                intSignificado = 0
            End If
            ' The share is stored as text. The detail column appends "%" to it and the chart
            ' converts it back with CDbl.
            estudio.significadoRiesgo = intSignificado.ToString
        Next

        ' The footer total is set only as a side effect of this call. Until a NeedDataSource
        ' handler runs, txtTotal keeps its designer text.
        txtTotal.Value = CStr(intTotalAmenazas)

        Return dsEstudio
    End Function

    ''' <summary>
    ''' Manejar el evento <see cref="ReporteAmenazasAgenteGenerador"/> para inicializar el datasource del reporte
    ''' </summary>
    ''' <param name="sender"> Fuente del evento </param>
    ''' <param name="e"> Argumentos del evento </param>
    Private Sub ReporteAmenazasAgenteGenerador_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        Dim dsEstudio As LogicaNegocio.DsEstudioAmenazaAgente
        ' Each handler calls LlenarDatos separately, so the service is queried once for the table
        ' and once more for the chart.
        dsEstudio = LlenarDatos()

        ' The data is bound on the processing instance passed as sender, which is the object being
        ' rendered.
        Dim processingReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)
        Dim dtEstudio As New DataTable("Table")
        ' The rows are merged into a new table named "Table". DataMember below must match that
        ' name.
        dtEstudio.Merge(dsEstudio.TblEstudioAmenazaAgente)

        processingReport.DataMember = "Table"
        processingReport.DataSource = dtEstudio
    End Sub

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        ' Extraer nombre de la empresa
        Dim logConfiguracionEmpresa As Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        logConfiguracionEmpresa = Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim _daoEmpresa As New Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim dsLicencia As DataSet
        dsLicencia = _daoEmpresa.LicenciaAdquirida(IdEmpresa)
        ' The text is built from the first row of the first table. With no licence row, this call
        ' raises an exception.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dsLicencia.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
