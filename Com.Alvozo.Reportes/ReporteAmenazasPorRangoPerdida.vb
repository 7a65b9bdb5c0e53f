' Builds a Telerik report that counts threats per loss range, split by risk level, and draws the
' same counts as a stacked bar chart. Callers set IdEmpresa and IdEstudio, whose setters copy each
' value into a report parameter and into the field that GenerarTabla later reads. The report's
' NeedDataSource handler and the chart's NeedDataSource handler both call GenerarTabla.
' GenerarTabla gets loss ranges and criticality levels from the configuration service, and each
' count from the stage-seven service. The shared functions supply captions from resources or from
' company, study and inherent-risk data, and the four level captions read inherent-risk rows 0 to
' 3 by position.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing

Imports Com.Alvozo.LogicaNegocio
Imports System.Drawing
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles

Partial Public Class ReporteAmenazasPorRangoPerdida
    Inherits Telerik.Reporting.Report

    Private _idEstudio As Integer
    ''' <summary>
    ''' The setter writes the IdEstudio report parameter before storing the field, so both hold the
    ''' same value. Set it before the report renders, because GenerarTabla reads the field.
    ''' </summary>
    Public Property IdEstudio() As Integer
            Get
                Return _idEstudio
            End Get
            Set(ByVal value As Integer)
                InicializarEstudio(value)
                _idEstudio = value
            End Set
        End Property

    Private _idEmpresa As Integer
    ''' <summary>
    ''' Follows the same pattern as IdEstudio: the report parameter is written first, then the field
    ''' that GenerarTabla and Chart1_NeedDataSource read.
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Loads the company data set and returns the name in its first row. An id with no company row
    ''' makes the index throw.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String
        Dim ServiceEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = _
            DirectCast(LocalizadorServicios.ObtenerServicio( _
            LocalizadorServicios.ConfiguracionEmpresa), _
            LogicaNegocio.Configuracion.IConfiguracionEmpresa)

        Dim ds As LogicaNegocio.DsEmpresa = ServiceEmpresa.CargarEmpresa(IdEmpresa)

        Return ds.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' Caption helpers like this one return localized strings from the Idioma resources for use in
    ''' report expressions.
    ''' </summary>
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

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Reads the study name from the first row of the study data set returned by the stage-one
    ''' service.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer) As String
        Dim serviceSGR As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = _
            DirectCast(LocalizadorServicios.ObtenerServicio( _
            LocalizadorServicios.SistemaGestionRiesgosEtapaUno), _
            LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno)

        Dim ds As DsEstudio
        ds = serviceSGR.CargarEstudio(IdEstudio)

        Return ds.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function ReporteAmenazasPorRangoDePerdida() As String
        Return My.Resources.Idioma.ReporteAmenazasPorRangoDePerdida
    End Function

    Public Shared Function RangoDePerdida() As String
        Return My.Resources.Idioma.RangoDePerdida
    End Function

    ''' <summary>
    ''' Returns the description of inherent-risk row 0. Grave, Alto and Aceptable do the same with
    ''' rows 1, 2 and 3, so the company's inherent-risk table needs at least four rows in that
    ''' order. Each call fetches the table again.
    ''' </summary>
    Public Shared Function MuyAlto(ByVal idEmpresa As Integer) As String
        Dim serviceConfiguracionRiesgo As LogicaNegocio.Configuracion.IConfiguracionElementoSGR = _
            DirectCast(LocalizadorServicios.ObtenerServicio( _
            LocalizadorServicios.ConfiguracionElementoSGR), _
            LogicaNegocio.Configuracion.IConfiguracionElementoSGR)

        Dim riesgoInherente As LogicaNegocio.DsRiesgoInherente = _
            serviceConfiguracionRiesgo.ConsultarRiesgoInherente(idEmpresa)

        Return riesgoInherente.TblRiesgoInherente.Rows(0)("descripcion")
    End Function

    Public Shared Function Grave(ByVal idEmpresa As Integer) As String
        Dim serviceConfiguracionRiesgo As LogicaNegocio.Configuracion.IConfiguracionElementoSGR = _
            DirectCast(LocalizadorServicios.ObtenerServicio( _
            LocalizadorServicios.ConfiguracionElementoSGR), _
            LogicaNegocio.Configuracion.IConfiguracionElementoSGR)

        Dim riesgoInherente As LogicaNegocio.DsRiesgoInherente = _
            serviceConfiguracionRiesgo.ConsultarRiesgoInherente(idEmpresa)

        Return riesgoInherente.TblRiesgoInherente.Rows(1)("descripcion")
    End Function

    Public Shared Function Alto(ByVal idEmpresa As Integer) As String
        Dim serviceConfiguracionRiesgo As LogicaNegocio.Configuracion.IConfiguracionElementoSGR = _
            DirectCast(LocalizadorServicios.ObtenerServicio( _
            LocalizadorServicios.ConfiguracionElementoSGR), _
            LogicaNegocio.Configuracion.IConfiguracionElementoSGR)

        Dim riesgoInherente As LogicaNegocio.DsRiesgoInherente = _
            serviceConfiguracionRiesgo.ConsultarRiesgoInherente(idEmpresa)

        Return riesgoInherente.TblRiesgoInherente.Rows(2)("descripcion")
    End Function

    Public Shared Function Aceptable(ByVal idEmpresa As Integer) As String
        Dim serviceConfiguracionRiesgo As LogicaNegocio.Configuracion.IConfiguracionElementoSGR = _
            DirectCast(LocalizadorServicios.ObtenerServicio( _
            LocalizadorServicios.ConfiguracionElementoSGR), _
            LogicaNegocio.Configuracion.IConfiguracionElementoSGR)

        Dim riesgoInherente As LogicaNegocio.DsRiesgoInherente = _
            serviceConfiguracionRiesgo.ConsultarRiesgoInherente(idEmpresa)

        Return riesgoInherente.TblRiesgoInherente.Rows(3)("descripcion")
    End Function

    Public Shared Function Total() As String
        Return My.Resources.Idioma.Total
    End Function

    Public Shared Function CantidadDeAmenazas() As String
        Return My.Resources.Idioma.CantidadDeAmenazas
    End Function

    Public Sub New()
        Me.InitializeComponent()
    End Sub

    Private Sub ReporteAmenazasPorRangoPerdida_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Me.NeedDataSource
        Dim ds As DataTable = GenerarTabla()
        ' The sender is the processing-time report, so the data source and member are assigned to
        ' it.
        Dim processingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)

        ' Merging into a table named "Table" gives the data the name that DataMember selects two
        ' lines below.
        Dim dt As New DataTable("Table")
        dt.Merge(ds)
        processingReport.DataMember = "Table"
        processingReport.DataSource = dt

    End Sub

    ''' <summary>
    ''' Builds one row per loss range with these columns: idRango, the range text, one count column
    ''' per criticality level in TblCriticidad order, and a total. It depends on IdEmpresa and
    ''' IdEstudio already being set.
    ''' </summary>
    Private Function GenerarTabla() As DataTable
        Dim serviceConf As LogicaNegocio.Configuracion.IConfiguracionElementoSGR = _
            DirectCast(LocalizadorServicios.ObtenerServicio( _
                LocalizadorServicios.ConfiguracionElementoSGR), _
                LogicaNegocio.Configuracion.IConfiguracionElementoSGR)


        Dim serviceSGR As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSiete = _
            DirectCast(LocalizadorServicios.ObtenerServicio( _
                LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), _
                LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSiete)

        Dim ds As LogicaNegocio.DsRangoPerdida = _
            DirectCast(serviceConf.ConsultarRangos(IdEmpresa, 1), _
                                LogicaNegocio.DsRangoPerdida)

        Dim dsCriticidad As LogicaNegocio.DsCriticidad = serviceConf.ConsultarNivelesRiesgo()

        Dim dtNew As New DataTable

        Dim tnum As System.Type = Type.GetType("System.Int32")
        Dim tstr As System.Type = Type.GetType("System.String")

        dtNew.Columns.Add("idRango", tnum)
        dtNew.Columns.Add("valorInicial_valorFinal", tstr)

        Dim i As Integer
        i = 0

        ' Level columns are named from colorNivel, so a level whose color is not one of the four
        ' cases adds no column. Column order follows the order of TblCriticidad.
        For Each dr As DsCriticidad.TblCriticidadRow In dsCriticidad.TblCriticidad
            Select Case dr.colorNivel
                Case "verde"
                    dtNew.Columns.Add("aceptable", tstr)
                Case "amarillo"
                    dtNew.Columns.Add("alto", tstr)
                Case "naranja"
                    dtNew.Columns.Add("grave", tstr)
                Case "rojo"
                    dtNew.Columns.Add("muyAlto", tstr)
            End Select
        Next

        dtNew.Columns.Add("total", tstr)

        For Each drRango As DsRangoPerdida.TblRangoPerdidaRow In ds.TblRangoPerdida
            Dim drNew As DataRow = dtNew.NewRow()

            drNew("idRango") = drRango.idRango
            drNew("valorInicial_valorFinal") = drRango.valorInicial_valorFinal

            Dim tot As Integer = 0
            Dim temp As Integer

            ' Columns 2 through Count - 2 are the level columns, and column i is paired with
            ' TblCriticidad row i - 2. With four levels there are seven columns: i runs from 2 to
            ' 5, querying levels 0 to 3, and total sits at index 6.
            For i = 2 To dtNew.Columns.Count - 2

                ' drNew(0) is the idRango stored just above, so each count is for this range, this
                ' study and one level.
                temp = serviceSGR.ConsultarNumeroAmenazasPorRangoYNivel(IdEstudio, _
                                                                           drNew(0), _
                                                                           dsCriticidad.TblCriticidad(i - 2).idNivel)
                drNew(i) = temp
                tot += temp
            Next

            ' Total is the sum of the row's level counts; for example, 3, 0, 5 and 2 give 10.
            drNew("total") = tot

            dtNew.Rows.Add(drNew)
        Next

        Return dtNew
    End Function

    ''' <summary>
    ''' Rebuilds the table through GenerarTabla, so every service query runs again for the chart.
    ''' Each level column becomes a stacked bar series with one item per loss range.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Chart1.NeedDataSource

        Dim serviceConf As LogicaNegocio.Configuracion.IConfiguracionElementoSGR = _
                    DirectCast(LocalizadorServicios.ObtenerServicio( _
                        LocalizadorServicios.ConfiguracionElementoSGR), _
                        LogicaNegocio.Configuracion.IConfiguracionElementoSGR)

        Dim rInherente As LogicaNegocio.DsRiesgoInherente = serviceConf.ConsultarRiesgoInherente(IdEmpresa)

        Dim dt As DataTable = GenerarTabla()

        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, AlignedPositions)
        Chart1.Legend.Visible = True

        ' Clearing the series and axis items first stops a repeated data request from adding
        ' duplicates.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        Dim serieMuyAlto As New ChartSeries
        ' The series name comes from inherent-risk row 0, as in MuyAlto. Its values come from the
        ' "muyAlto" column that GenerarTabla creates for the "rojo" level.
        serieMuyAlto.Name = rInherente.TblRiesgoInherente.Rows(0)("descripcion")
        serieMuyAlto.Type = ChartSeriesType.StackedBar

        serieMuyAlto.Appearance.FillStyle.MainColor = Color.Red
        serieMuyAlto.Appearance.FillStyle.SecondColor = Color.DarkRed

        For Each dr As DataRow In dt.Rows
            serieMuyAlto.AddItem(dr("muyAlto"), dr("muyAlto"))
        Next

        Dim serieGrave As New ChartSeries
        serieGrave.Name = rInherente.TblRiesgoInherente.Rows(1)("descripcion")
        serieGrave.Type = ChartSeriesType.StackedBar

        serieGrave.Appearance.FillStyle.MainColor = Color.Orange
        serieGrave.Appearance.FillStyle.SecondColor = Color.DarkOrange

        For Each dr As DataRow In dt.Rows
            ' DataColumn lookup by name ignores case by default, so "Grave" finds the "grave"
            ' column.
            serieGrave.AddItem(dr("Grave"), dr("Grave"))
        Next

        Dim serieAlto As New ChartSeries
        serieAlto.Name = rInherente.TblRiesgoInherente.Rows(2)("descripcion")
        serieAlto.Type = ChartSeriesType.StackedBar

        serieAlto.Appearance.FillStyle.MainColor = Color.Yellow
        serieAlto.Appearance.FillStyle.SecondColor = Color.Yellow

        For Each dr As DataRow In dt.Rows
            serieAlto.AddItem(dr("alto"), dr("alto"))
        Next

        Dim serieAceptable As New ChartSeries
        serieAceptable.Name = rInherente.TblRiesgoInherente.Rows(3)("descripcion")
        serieAceptable.Type = ChartSeriesType.StackedBar

        serieAceptable.Appearance.FillStyle.MainColor = Color.Green
        serieAceptable.Appearance.FillStyle.SecondColor = Color.Green

        For Each dr As DataRow In dt.Rows
            serieAceptable.AddItem(dr("aceptable"), dr("aceptable"))
            ' Axis labels are added in the same loop and row order as the series items, so the
            ' label at each position matches that range's bar.
            Chart1.PlotArea.XAxis.AddItem(dr("valorInicial_valorFinal"))
        Next

        ' With AutoScale off, the axis uses the items added above instead of generating its own.
        Chart1.PlotArea.XAxis.AutoScale = False

        Chart1.PlotArea.XAxis.Visible = ChartAxisVisibility.True


        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Center
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        ' With automatic placement turned off, the labels are rotated 270 degrees and placed at a
        ' fixed Y offset of 50.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 50.0F
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 270.0F

        ' The chart receives the series in this order, which differs from the order they were
        ' built in.
        Chart1.Series.Add(serieAlto)
        Chart1.Series.Add(serieGrave)
        Chart1.Series.Add(serieMuyAlto)
        Chart1.Series.Add(serieAceptable)

    End Sub

    ''' <summary>
    ''' Builds the license caption from a fixed prefix, the localized Licencia text and the company
    ''' name. The name comes from the first row of the first table returned by
    ''' DaoEmpresa.LicenciaAdquirida.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim service = CType( _
        LocalizadorServicios.ObtenerServicio( _
            LocalizadorServicios.ConfiguracionEmpresa), _
        LogicaNegocio.Configuracion.IConfiguracionEmpresa)

        Dim serviceEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet = serviceEmpresa.LicenciaAdquirida(IdEmpresa)

        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0)("nombreEmpresa")
    End Function
End Class
