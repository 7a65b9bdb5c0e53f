' Builds a Telerik report of the inherent-risk profile per process for one company, either for all
' processes or for one process type. A caller sets IdEmpresa and IdTipoProceso; each setter writes
' the matching report parameter and a private field, and both NeedDataSource handlers read those
' fields later. IdTipoProceso decides which of two consolidated queries runs: zero gives the
' general profile, any other value filters by that type. The report handler binds the rows as a
' table named "Table" and fills the total text boxes, while the chart handler runs the same query
' again and builds four colored bar series. Shared functions return label text from resources or
' look up company, level, title and license text through the business services.
Imports Com.Alvozo.LogicaNegocio

Public Class ReportePerfilRIPorProceso


    ''' <summary>
    ''' Set only through IdEmpresa; both NeedDataSource handlers read it through the property to
    ''' pick the company.
    ''' </summary>
    Private _idEmpresa As Integer
    ''' <summary>
    ''' Zero means no filter, so both handlers and TituloReporte switch to the general per-process
    ''' profile.
    ''' </summary>
    Private _idTipoProceso As Integer

    Public Sub New()
        InitializeComponent()
        ' With no DataSource set, the report raises NeedDataSource, which is where the data is
        ' loaded once the IDs are known.
        Me.DataSource = Nothing
    End Sub

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the field, so parameter and field hold the
            ' same value; a report parameter named "IdEmpresa" must exist.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Public Property IdTipoProceso() As Integer
        Get
            Return _idTipoProceso
        End Get
        Set(ByVal value As Integer)
            ' Same pattern as IdEmpresa; the parameter "IdTipoProceso" must exist on the report.
            InicializarTipoProceso(value)
            _idTipoProceso = value
        End Set
    End Property

    Protected Sub InicializarTipoProceso(ByVal IdTipoProceso As Integer)
        Me.ReportParameters("IdTipoProceso").Value = IdTipoProceso
    End Sub


    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Declared without As, so the result is typed Object; it is nombreEmpresa from the first
    ''' tblEmpresa row, and a company with no row makes the index fail.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)

        Dim configuracionEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim ds As LogicaNegocio.DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)

        Return (ds.tblEmpresa(0).nombreEmpresa)

    End Function

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    Public Shared Function Estudio() As String
        Return My.Resources.Idioma.Proceso
    End Function

    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.TotalAmenazas
    End Function

    Public Shared Function NivelRiesgo() As String
        Return My.Resources.Idioma.NivelRiesgo
    End Function

    ''' <summary>
    ''' The level is chosen only by row position: rows 0, 1, 2 and 3 of TblRiesgoInherente feed
    ''' MuyAlto, Grave, Alto and Aceptable, so the service must return the levels in that order;
    ''' each call queries the service again.
    ''' </summary>
    Public Shared Function MuyAlto(idEmpresa As Integer) As String
        Dim serviocio As LogicaNegocio.Configuracion.IConfiguracionElementoSGR = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        Dim riesgoInherente As LogicaNegocio.DsRiesgoInherente = serviocio.ConsultarRiesgoInherente(idEmpresa)

        Return riesgoInherente.TblRiesgoInherente.Rows(0)("descripcion")

    End Function

    Public Shared Function Grave(idEmpresa As Integer) As String
        Dim serviocio As LogicaNegocio.Configuracion.IConfiguracionElementoSGR = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        Dim riesgoInherente As LogicaNegocio.DsRiesgoInherente = serviocio.ConsultarRiesgoInherente(idEmpresa)

        Return riesgoInherente.TblRiesgoInherente.Rows(1)("descripcion")

    End Function

    Public Shared Function Alto(idEmpresa As Integer) As String
        Dim serviocio As LogicaNegocio.Configuracion.IConfiguracionElementoSGR = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        Dim riesgoInherente As LogicaNegocio.DsRiesgoInherente = serviocio.ConsultarRiesgoInherente(idEmpresa)

        Return riesgoInherente.TblRiesgoInherente.Rows(2)("descripcion")

    End Function

    Public Shared Function Aceptable(idEmpresa As Integer) As String
        Dim serviocio As LogicaNegocio.Configuracion.IConfiguracionElementoSGR = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        Dim riesgoInherente As LogicaNegocio.DsRiesgoInherente = serviocio.ConsultarRiesgoInherente(idEmpresa)

        Return riesgoInherente.TblRiesgoInherente.Rows(3)("descripcion")

    End Function

    Public Shared Function Total() As String
        Return My.Resources.Idioma.Total
    End Function

    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function

    ''' <summary>
    ''' A nonzero type loads that type's NOMBRETIPO and places it into the {0} slot of the per-type
    ''' title template; zero returns the general title without any lookup.
    ''' </summary>
    Public Shared Function TituloReporte(ByVal IdTipoProceso As Integer) As String
        Try

            If (IdTipoProceso <> 0) Then

                Dim servicio As LogicaNegocio.Configuracion.IConfiguracionEmpresa = _
                    LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
                Dim ds As LogicaNegocio.DsTipoMacroproceso = servicio.CargarTipoMacroproceso(IdTipoProceso)

                Dim tipoProceso As String = ds.TblTipoMacroproceso(0).NOMBRETIPO

                Return String.Format(My.Resources.IdiomaConsolidado.ReportePerfilRIPorTipoProcesoPorProceso, tipoProceso)

            Else

                Return My.Resources.IdiomaConsolidado.ReportePerfilRIGeneralPorProceso

            End If

        Catch ex As Exception

            ' Any failure from the lookup or the formatting reaches the caller as an exception; no
            ' fallback title is produced.
            Throw ex

        End Try

    End Function

    Private Sub ReportePerfilRIPorProceso_NeedDataSource(sender As Object, e As System.EventArgs) Handles Me.NeedDataSource

        Dim servicioConsolidado As LogicaNegocio.IConsolidadoRiesgoInherente

        servicioConsolidado = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)

        ' The data is bound to the processing instance passed as sender, not to the report
        ' definition.
        Dim processingReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)
        Dim table As New System.Data.DataTable("Table")
        Dim ds As LogicaNegocio.DsRangoPeridaPerfil

        ' Same branch as in Chart1_NeedDataSource, so the table and the chart show the same query.
        If (IdTipoProceso <> 0) Then 'perfil por proceso por tipo de proceso
            ds = servicioConsolidado.ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorProceso(IdEmpresa, _
                                                                                        IdTipoProceso)
        Else 'perfil general por proceso
            ds = servicioConsolidado.ConsultarPerfilDeRiesgoInherenteGeneralPorProceso(IdEmpresa)

        End If


        ' Merge copies rows and columns into the new table, whose name "Table" matches the
        ' DataMember set next.
        table.Merge(ds.TblRangoPerdidaPerfil)

        processingReport.DataMember = "Table"
        processingReport.DataSource = table

        ' Totals come from the same table that was bound, so they match the detail rows.
        CalcularTotales(table)

    End Sub

    ''' <summary>
    ''' Runs a query of its own, so the chart does not depend on the report's bound table.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(sender As Object, e As System.EventArgs) Handles Chart1.NeedDataSource
        ' set Legend visibility and position 
        Me.Chart1.Legend.Appearance.Position.AlignedPosition = _
            Telerik.Reporting.Charting.Styles.AlignedPositions.Right

        Me.Chart1.Legend.Visible = False

        Me.Chart1.Legend.Appearance.ItemMarkerAppearance.Figure = "Rectangle"

        ' Clear previous series and axis 
        Me.Chart1.Series.Clear()
        ' Clearing first keeps series and axis items from piling up if the handler runs more than
        ' once.
        Me.Chart1.PlotArea.XAxis.Clear()
        ' Add series to the Chart 
        Dim serieMuyAlto, serieGrave, serieAlto, serieAceptable As New Telerik.Reporting.Charting.ChartSeries()

        serieMuyAlto.Name = My.Resources.Idioma.MuyAlto
        serieMuyAlto.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serieMuyAlto.Appearance.FillStyle.MainColor = Color.Red
        serieMuyAlto.Appearance.FillStyle.SecondColor = Color.DarkRed

        serieGrave.Name = "Grave"
        serieGrave.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serieGrave.Appearance.FillStyle.MainColor = Color.Orange
        serieGrave.Appearance.FillStyle.SecondColor = Color.DarkOrange

        serieAlto.Name = My.Resources.Idioma.Alto
        serieAlto.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serieAlto.Appearance.FillStyle.MainColor = Color.Yellow
        serieAlto.Appearance.FillStyle.SecondColor = Color.Yellow

        serieAceptable.Name = My.Resources.Idioma.Aceptable
        serieAceptable.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serieAceptable.Appearance.FillStyle.MainColor = Color.Green
        serieAceptable.Appearance.FillStyle.SecondColor = Color.Green

        Dim servicioConsolidado As LogicaNegocio.IConsolidadoRiesgoInherente
        servicioConsolidado = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)

        Dim ds As LogicaNegocio.DsRangoPeridaPerfil

        If (IdTipoProceso <> 0) Then 'perfil por proceso por tipo de proceso
            ds = servicioConsolidado.ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorProceso(IdEmpresa, _
                                                                                        IdTipoProceso)
        Else 'perfil general por proceso
            ds = servicioConsolidado.ConsultarPerfilDeRiesgoInherenteGeneralPorProceso(IdEmpresa)

        End If
        ' Each row adds exactly one item to every series, so indice is the position of the item
        ' just added in all four series.
        Dim indice As Integer = 0

        For Each dr As LogicaNegocio.DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In ds.TblRangoPerdidaPerfil.Rows


            Dim nombreEstudio As String
            Dim palabras() As String

            Dim x As Integer
            Dim palabra2 As String
            Dim etiqueta As String
            etiqueta = ""
            nombreEstudio = dr.nombreEstudio
            ' Only words at positions 0 to 3 are looked at, and only those longer than four
            ' characters are kept, cut to four and each preceded by a space; for example "Gestion
            ' de Compras Internas" gives " Gest Comp Inte". Empty pieces from repeated spaces
            ' still use up a position.
            palabras = Split(nombreEstudio, " ")

            For x = 0 To palabras.Length - 1
                If (palabras(x) <> "" AndAlso x < 4) Then
                    If (palabras(x).Count > 4) Then
                        palabra2 = palabras(x).Remove(4)
                        etiqueta = etiqueta & " " & palabra2
                    End If

                End If
            Next

            Me.Chart1.PlotArea.XAxis.AddItem(etiqueta)
            ' Each count becomes a Double bar value; the item colors repeat the series colors for
            ' that bar.
            serieMuyAlto.AddItem(CDbl(dr.totalAmenazasMuyAlto))
            serieMuyAlto.Items(indice).Appearance.FillStyle.MainColor = Color.Red
            serieMuyAlto.Items(indice).Appearance.FillStyle.SecondColor = Color.DarkRed

            serieGrave.AddItem(CDbl(dr.totalAmenazasGrave))
            serieGrave.Item(indice).Appearance.FillStyle.MainColor = Color.Orange
            serieGrave.Item(indice).Appearance.FillStyle.SecondColor = Color.DarkOrange

            serieAlto.AddItem(CDbl(dr.totalAmenazasAlto))
            serieAlto.Items(indice).Appearance.FillStyle.MainColor = Color.Yellow
            serieAlto.Items(indice).Appearance.FillStyle.SecondColor = Color.Yellow

            serieAceptable.AddItem(CDbl(dr.totalAmenazasAceptable))
            serieAceptable.Items(indice).Appearance.FillStyle.MainColor = Color.Green
            ' Here the second color is DarkGreen, while the series-level setting uses Green.
            serieAceptable.Items(indice).Appearance.FillStyle.SecondColor = Color.DarkGreen


            indice = indice + 1

        Next


        ' Labels are placed by hand: fixed Y offset of 20 and a 290-degree rotation so long labels
        ' fit under the bars.
        Me.Chart1.PlotArea.XAxis.AutoScale = False

        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None

        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0F

        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290.0
        Me.Chart1.PlotArea.XAxis.AutoScale = False

        Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.Yes


        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' Series are attached only after all items are filled, in the order MuyAlto, Grave, Alto,
        ' Aceptable.
        Chart1.Series.Add(serieMuyAlto)

        Chart1.Series.Add(serieGrave)

        Chart1.Series.Add(serieAlto)

        Chart1.Series.Add(serieAceptable)

    End Sub
   
    ''' <summary>
    ''' Adds up the five count columns over every row and writes each sum to its text box; an empty
    ''' table leaves every box at 0.
    ''' </summary>
    Private Sub CalcularTotales(ByVal datosPerfil As System.Data.DataTable)

        Dim sumaAmenazas As Integer = 0
        Dim totalAmenazasAceptable As Integer
        Dim totalAmenazasAlto As Integer
        Dim totalAmenazasMuyAlto As Integer
        Dim totalAmenazasGrave As Integer

        totalAmenazasMuyAlto = 0
        totalAmenazasGrave = 0
        totalAmenazasAlto = 0
        totalAmenazasAceptable = 0

        For Each dr As System.Data.DataRow In datosPerfil.Rows

            ' The row values are Object and are added to Integer through late binding, so the
            ' columns must hold numeric values.
            sumaAmenazas += dr("totalAmenazas")                       'Total de amenazas
            totalAmenazasMuyAlto += dr("totalAmenazasMuyAlto")
            totalAmenazasAlto += dr("totalAmenazasAlto")
            totalAmenazasAceptable += dr("totalAmenazasAceptable")
            totalAmenazasGrave += dr("totalAmenazasGrave")
        Next


        ' Set while NeedDataSource is running, so the boxes carry these sums when the report is
        ' rendered.
        txtTotalAmenazas.Value = sumaAmenazas
        txtTotalAmenazasNivelMuyAlto.Value = totalAmenazasMuyAlto
        txtTotalAmenazasGrave.Value = totalAmenazasGrave
        txtTotalAmenazasNivelAlto.Value = totalAmenazasAlto
        txtTotalAmenazasNivelAceptable.Value = totalAmenazasAceptable


    End Sub

    ''' <summary>
    ''' Reads the license through the data access object directly and joins a fixed prefix, the
    ''' localized license text, a space and nombreEmpresa from the first row of the first table; an
    ''' empty result makes the index fail.
    ''' </summary>
    Public Shared Function Licencia(IdEmpresa As Integer) As String
        Dim configuracionEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim dao As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet = dao.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")

    End Function

End Class
