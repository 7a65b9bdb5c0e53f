' Builds a Telerik report that shows, for one improvement plan, how its treatment actions split by
' state, as a pie chart and as a table of counts and percentage shares. Setting
' IdPlanMejoramientoGeneral, IdEmpresa or IdEstudio writes the value into the report parameter of
' the same name and also keeps it in a field. The report's NeedDataSource handler and the chart's
' NeedDataSource handler each call LlenarDatos. LlenarDatos queries the actions by plan id, sums
' TotalAcciones, writes a Porcentaje for each row and fills txtTotal. Shared functions return
' localized label text and look up company, study and license names by id.
Imports Com.Alvozo.LogicaNegocio
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting

Partial Public Class ReporteEstadisticasPorEstadoAccionDeMejoramieno
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
        ' With DataSource left as Nothing, Telerik raises NeedDataSource, and the data is loaded
        ' in that handler rather than bound in advance.
        Me.DataSource = Nothing
    End Sub

    Dim _idPlanMejoramientoGeneral As Integer
    Public Property IdPlanMejoramientoGeneral() As Integer
        Get
            Return Me._idPlanMejoramientoGeneral
        End Get
        Set(ByVal value As Integer)
            ' The parameter is written before the field, so both hold the same id once the setter
            ' returns. LlenarDatos reads the id through the getter, not from the parameter, so an
            ' id that is never set queries plan 0.
            InicializarPlanMejoramientoGeneral(value)
            Me._idPlanMejoramientoGeneral = value
        End Set
    End Property

    Protected Sub InicializarPlanMejoramientoGeneral(ByVal IdPlanMejoramientoGeneral As Integer)
        Me.ReportParameters("IdPlanMejoramientoGeneral").Value = IdPlanMejoramientoGeneral
    End Sub

    'PARAMETROS DE EMPRESA Y ESTUDIO
    Dim _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal value As Integer)
            InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' No return type is declared, so callers get Object: the nombreEmpresa of the first row loaded
    ''' for the given company id.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim servicioEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim datosEmpresa As DsEmpresa = servicioEmpresa.CargarEmpresa(IdEmpresa)

        Return datosEmpresa.tblEmpresa(0).nombreEmpresa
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

    Dim _idEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return Me._idEstudio
        End Get
        Set(ByVal value As Integer)
            InicializarEstudio(value)
            Me._idEstudio = value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Works like NombreEstudioActual's company counterpart: it takes nombreEstudio from the first
    ''' row of the study loaded by id.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim servicioEstudio As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim datosEstudio As DsEstudio = servicioEstudio.CargarEstudio(IdEstudio)

        Return datosEstudio.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function ReporteEstadisticasPorEstadoAccionMejoramiento() As String
        Return My.Resources.Idioma.ReporteEstadisticasPorEstadoAccionMejoramiento
    End Function

    Public Shared Function EstadoAccionTratamiento() As String
        Return My.Resources.Idioma.EstadoAccionTratamiento
    End Function
    Public Shared Function TotalAcciones() As String
        Return My.Resources.Idioma.TotalAcciones
    End Function

#Region "Metodos para cargar data"

    ''' <summary>
    ''' The chart is rebuilt on every request: series and X axis are cleared, and one pie series
    ''' gets one slice per row of LlenarDatos.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.Legend.Visible = False

        Dim seriesData As New Telerik.Reporting.Charting.ChartSeries
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        seriesData.Name = "Riesgos"
        seriesData.Type = Charting.ChartSeriesType.Pie
        Dim ds As DataSet
        ' This calls LlenarDatos a second time, so the query and the percentage pass run again,
        ' separately from the report's own handler.
        ds = LlenarDatos()
        For Each dr As DataRow In ds.Tables(0).Rows
            ' Slice value is the row's Porcentaje. For state S with 66.67, the label is the
            ' localized Id text, a space, then "S - 66.67%".
            seriesData.AddItem(dr("Porcentaje"), My.Resources.Idioma.Id + " " & dr("EstadoAccionTratamiento") & " - " & dr("Porcentaje") & "%")
        Next
        ' Colors go by slice position, not by state, so a state's color depends on row order. The
        ' nested checks stop indexing past Items.Count, and slices after the fifth keep the
        ' chart's default fill.
        If seriesData.Items.Count > 0 Then
            seriesData.Item(0).Appearance.FillStyle.MainColor = System.Drawing.Color.LightBlue
            seriesData.Item(0).Appearance.FillStyle.SecondColor = System.Drawing.Color.Blue

            If seriesData.Items.Count > 1 Then
                seriesData.Item(1).Appearance.FillStyle.MainColor = System.Drawing.Color.Orange
                seriesData.Item(1).Appearance.FillStyle.SecondColor = System.Drawing.Color.Orange

                If seriesData.Items.Count > 2 Then
                    seriesData.Item(2).Appearance.FillStyle.MainColor = System.Drawing.Color.LightYellow
                    seriesData.Item(2).Appearance.FillStyle.SecondColor = System.Drawing.Color.Yellow

                    If seriesData.Items.Count > 3 Then
                        seriesData.Item(3).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                        seriesData.Item(3).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green

                        If seriesData.Items.Count > 4 Then
                            seriesData.Item(4).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                            seriesData.Item(4).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                        End If

                    End If
                End If
            End If

        End If
        Chart1.Series.Add(seriesData)
    End Sub

    ''' <summary>
    ''' Returns the DAO's DataSet with Porcentaje filled in for each row of the first table. It also
    ''' sets txtTotal as a side effect.
    ''' </summary>
    Private Function LlenarDatos() As DataSet
        Dim accionDao As AccesoDatos.SistemaGestionRiesgos.IDaoAccionTratamiento = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoAccionTratamiento)
        Dim database As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
        Dim ds As DataSet
        Dim porcentaje As Double
        ds = accionDao.ReporteEstadisticaAccionesTratamiento(IdPlanMejoramientoGeneral)
        Dim total As Integer = 0


        'Hallamos el total de acciones
        For Each dr As DataRow In ds.Tables(0).Rows
            ' Two passes are needed because every share depends on the grand total. For rows with
            ' 2 and 1 actions, total is 3.
            total += dr("TotalAcciones")
        Next

        For Each dr As DataRow In ds.Tables(0).Rows

            ' Rows whose counts are all zero would give 0/0 = NaN, which is not a valid share. The
            ' guard writes 0% instead.
            If total > 0 Then
                ' Math.Round keeps two decimals. For example, 2 of 3 gives 66.67. The rounded shares
                ' need not add up to 100, while the footer always prints a fixed "100%".
                porcentaje = Math.Round(Convert.ToDouble(dr("TotalAcciones")) / Convert.ToDouble(total) * Convert.ToDouble(100), 2)
            Else
                porcentaje = 0
            End If
            ' The value is stored as text, and the chart handler passes this column value straight
            ' to AddItem.
            dr("Porcentaje") = porcentaje.ToString()
        Next

        ' txtTotal gets the plain sum of counts, not a sum of the rounded shares.
        txtTotal.Value = total
        Return ds
    End Function

    ''' <summary>
    ''' Binds the report body to the rows from LlenarDatos for the current plan id.
    ''' </summary>
    Private Sub ReporteEstadisticasPorEstadoAccionDeMejoramieno_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim ds As DataSet

        ds = LlenarDatos()

        ' The sender is the processing instance being rendered, so setting its DataSource affects
        ' this rendering and leaves the report definition, whose DataSource stays Nothing,
        ' untouched.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim itemDatatable As DataTable

        itemDatatable = New DataTable("Table")
        ' Merging copies the first table's rows and columns into a fresh table named "Table",
        ' which matches the DataMember set next.
        itemDatatable.Merge(ds.Tables(0))
        processingReport.DataMember = "Table"
        processingReport.DataSource = itemDatatable
    End Sub

    ''' <summary>
    ''' Reads nombreEmpresa from the first row that LicenciaAdquirida returns for the company id,
    ''' and prefixes it with fixed brand text and the localized license label.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicioEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa = New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet
        ds = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
#End Region

End Class
