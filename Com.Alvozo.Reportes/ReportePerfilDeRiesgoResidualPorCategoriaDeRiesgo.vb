' Telerik report definition for a residual risk profile grouped by risk category, for one study
' and one monitoring pass of a company. Callers set IdEmpresa, IdEstudio and IdMonitoreo before
' the report is processed; each setter copies the id into a report parameter and into a private
' field. The NeedDataSource handlers then read those fields to query the stage-seven risk service,
' bind its rows to the report body, and build the series of two charts. Shared functions return
' localized texts from the Idioma resources, or names looked up by id through the service locator
' or a data access object.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports System.Drawing

Partial Public Class ReportePerfilDeRiesgoResidualPorCategoriaDeRiesgo
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Backing fields for the three ids. The NeedDataSource handlers read them through the
    ''' properties, so they must be set before the report is rendered or the queries run with id 0.
    ''' </summary>
    Private _idEmpresa As Integer
    Private _idEstudio As Integer
    Private _idMonitoreo As Integer

    Public Sub New()
        MyBase.New()
        'Required for telerik Reporting designer support
        InitializeComponent()
        ' With no DataSource set, Telerik raises NeedDataSource when the report is processed, so
        ' the data is loaded only then, from whatever ids are set at that time.
        Me.DataSource = Nothing

    End Sub

#Region " Propiedades Públicas "

    Public Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal value As Integer)

            ' The report parameter is written before the field, so parameter-based expressions and
            ' code-based queries see the same id. The name passed to ReportParameters must match a
            ' parameter declared in the designer part of this class.
            InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' Pushes the company id into the report parameter of the same name; the IdEstudio and
    ''' IdMonitoreo pairs below follow the same pattern.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)

        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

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

    Public Property IdMonitoreo() As Integer
        Get
            Return Me._idMonitoreo
        End Get
        Set(ByVal value As Integer)

            InicializarMonitoreo(value)
            Me._idMonitoreo = value
        End Set
    End Property

    Protected Sub InicializarMonitoreo(ByVal IdMonitoreo As Integer)

        Me.ReportParameters("IdMonitoreo").Value = IdMonitoreo
    End Sub

#End Region

#Region " Funciones para el Reporte "

    ''' <summary>
    ''' Loads the company through the configuration service and returns the name from its first row.
    ''' No return type is declared, so the result is typed Object. If the dataset has no rows,
    ''' Item(0) throws.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim ServicioConfiguracion As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = DirectCast(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        Dim ds As Com.Alvozo.LogicaNegocio.DsEmpresa

        ds = ServicioConfiguracion.CargarEmpresa(IdEmpresa)
        Return ds.tblEmpresa.Item(0).nombreEmpresa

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
    ''' Same lookup pattern as NombreEmpresaActual, applied to the study through the stage-one
    ''' service. An empty TblEstudio makes Item(0) throw.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim ServicioEtapaUno As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = DirectCast(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaUno), Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno)
        Dim ds As Com.Alvozo.LogicaNegocio.DsEstudio

        ds = ServicioEtapaUno.CargarEstudio(IdEstudio)

        Return ds.TblEstudio.Item(0).nombreEstudio
    End Function

    Public Shared Function ReportePerfilDeRiesgoResidualPorCategoríaDeRiesgo() As String
        Return My.Resources.Idioma.ReportePerfilDeRiesgoResidualPorCategoríaDeRiesgo
    End Function

    Public Shared Function CantidadDeAmenazas() As String
        Return My.Resources.Idioma.CantidadDeAmenazas
    End Function

    Public Shared Function RiesgoAntesControles() As String
        Return My.Resources.Idioma.RiesgoAntesControles
    End Function

    Public Shared Function ProteccionExistente() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    Public Shared Function RiesgoResidual() As String
        Return My.Resources.Idioma.RiesgoResidual
    End Function

    Public Shared Function CategoriaRiesgo() As String
        Return My.Resources.Idioma.CategoriaRiesgo
    End Function

    Public Shared Function Alto() As String
        Return My.Resources.Idioma.Alto
    End Function

    Public Shared Function MuyAlto() As String
        Return My.Resources.Idioma.MuyAlto
    End Function

    Public Shared Function Aceptable() As String
        Return My.Resources.Idioma.Aceptable
    End Function

    Public Shared Function PorcentajePE() As String
        Return My.Resources.Idioma.PorcentajePE
    End Function

    Public Shared Function PorcentajeRR() As String
        Return My.Resources.Idioma.PorcentajeRR
    End Function

    ''' <summary>
    ''' The resource key differs from the function name: this returns the PorcCumplimiento text.
    ''' </summary>
    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimiento
    End Function

    ''' <summary>
    ''' Returns the plural Categorias resource, not a singular text.
    ''' </summary>
    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categorias
    End Function

    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.TotalAmenazas
    End Function

    Public Shared Function NivelRiesgo() As String
        Return My.Resources.Idioma.NivelRiesgo
    End Function

#Region " Proceso de Carga del DataSource "

    ''' <summary>
    ''' Binds the category rows to the report body and sets the company logo. It runs the same
    ''' ConsultarPerfilRiesgoMonitoreoPorCategoria query that each chart handler runs again on its
    ''' own.
    ''' </summary>
    Private Sub ReportePerfilDeRiesgoResidualPorCategoríaDeRiesgo_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Me.NeedDataSource
        Dim ServicioMonitoreo As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSiete = DirectCast(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSiete)
        Dim ds As Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio
        ds = ServicioMonitoreo.ConsultarPerfilRiesgoMonitoreoPorCategoria(IdEstudio, False, IdMonitoreo)


        ' sender is the processing-time report instance, so the data goes onto it while the
        ' definition keeps DataSource as Nothing.
        Dim report = DirectCast(sender, Telerik.Reporting.Processing.Report)
        Dim tbl As New System.Data.DataTable("Table")

        ' Merging the typed table into an empty untyped DataTable copies both its schema and its
        ' rows. DataMember must match the name "Table" given to it above.
        tbl.Merge(ds.TblRiesgoAmenazaEstudio)
        report.DataMember = "Table"
        report.DataSource = tbl

        Dim configuracion As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = DirectCast(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)

        Dim dsEmpresa As Com.Alvozo.LogicaNegocio.DsEmpresa = configuracion.CargarEmpresa(IdEmpresa)

        ' The logo comes from the first company row. A company id with no rows makes this index
        ' throw.
        picLogo.Value = (dsEmpresa.tblEmpresa(0).logo)

    End Sub

    ''' <summary>
    ''' Builds two 100% stacked series with one bar per category row. The lower segment is existing
    ''' protection (porcentajePE) and the upper segment is residual risk (porcentajeRR).
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Chart1.NeedDataSource
        Dim serie As Telerik.Reporting.Charting.ChartSeries

        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        Chart1.Legend.Visible = False

        serie = New Telerik.Reporting.Charting.ChartSeries

        ' Clearing the series and axis items first keeps repeated processing from stacking old
        ' items onto the chart.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        serie.Name = My.Resources.Idioma.ProteccionExistente
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar100
        serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        Dim ServicioMonitoreo As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSiete = DirectCast(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSiete)
        Dim ds As Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio
        ds = ServicioMonitoreo.ConsultarPerfilRiesgoMonitoreoPorCategoria(IdEstudio, False, IdMonitoreo)

        ' contador is the index of the bar whose fill is being set. It advances only inside a
        ' branch that applies a color.
        Dim contador As Integer = 0
        For Each item As Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In ds.TblRiesgoAmenazaEstudio
            serie.AddItem(item.porcentajePE, CType(item.porcentajePE, String))

            ' Only the first non-null color column is tested, in the order alto, grave, aceptable,
            ' muy alto. Its value must equal the exact lowercase word for a fill to be set. For
            ' example, colorNivelAlto null and colorNivelGrave "naranja" gives an orange bar.
            If Not item.IscolorNivelAltoNull Then

                If item.colorNivelAlto = "amarillo" Then
                    serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    serie(contador).Appearance.FillStyle.MainColor = Color.Yellow
                    serie(contador).Appearance.FillStyle.SecondColor = Color.Gold
                    contador += 1
                End If

            ElseIf Not item.IscolorNivelGraveNull Then

                If item.colorNivelGrave = "naranja" Then
                    serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    serie(contador).Appearance.FillStyle.MainColor = Color.Orange
                    serie(contador).Appearance.FillStyle.SecondColor = Color.OrangeRed
                    contador += 1
                End If

            ElseIf Not item.IscolorNivelAceptableNull Then

                If item.colorNivelAceptable = "verde" Then
                    serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    serie(contador).Appearance.FillStyle.MainColor = Color.LightGreen
                    serie(contador).Appearance.FillStyle.SecondColor = Color.Green
                    contador += 1
                End If

            ElseIf Not item.IscolorNivelMuyAltoNull Then

                If item.colorNivelMuyAlto = "rojo" Then
                    serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    serie(contador).Appearance.FillStyle.MainColor = Color.Red
                    serie(contador).Appearance.FillStyle.SecondColor = Color.DarkRed
                    contador += 1
                End If

            End If

            ' Each row adds its category id as an X label in row order, so label n lines up with
            ' bar n of both series.
            Me.Chart1.PlotArea.XAxis.AddItem(CType(item.idCategoriaRiesgo, String))
        Next

        'Configure X Labels
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        ' Label placement is fixed at Y 5. AutoScale is off so the axis shows the added category
        ' labels instead of generated ticks.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        Chart1.Series.Add(serie)

        ' Second series, stacked on the first. StackedBar100 scales each bar to the sum of both
        ' values. For example, PE 30 and RR 70 fill 30% and 70% of the bar, and PE 20 with RR 20
        ' fill half each.
        serie = New Telerik.Reporting.Charting.ChartSeries
        serie.Name = My.Resources.Idioma.RiesgoResidual
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar100
        serie.Appearance.FillStyle.MainColor = Color.Snow
        serie.Appearance.FillStyle.SecondColor = Color.AliceBlue
        serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside
        ' Iterates the same table in the same order, so each RR item sits on the PE item of the
        ' same category.
        For Each item As Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In ds.TblRiesgoAmenazaEstudio
            serie.AddItem(item.porcentajeRR, CType(item.porcentajeRR, String))
        Next
        Chart1.Series.Add(serie)


    End Sub

    ''' <summary>
    ''' Builds three stacked series of threat counts per category: acceptable, high and very high.
    ''' Each bar's height is their sum; for example, 2, 3 and 1 give a bar of 6.
    ''' </summary>
    Private Sub Chart2_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Chart2.NeedDataSource
        Dim serie As Telerik.Reporting.Charting.ChartSeries

        Chart2.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        Chart2.Legend.Visible = False

        serie = New Telerik.Reporting.Charting.ChartSeries

        Chart2.Series.Clear()
        Chart2.PlotArea.XAxis.Clear()

        serie.Name = My.Resources.Idioma.Aceptable
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar

        Dim ServicioMonitoreo As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSiete = DirectCast(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSiete)
        Dim ds As Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio
        ds = ServicioMonitoreo.ConsultarPerfilRiesgoMonitoreoPorCategoria(IdEstudio, False, IdMonitoreo)

        For Each item As Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In ds.TblRiesgoAmenazaEstudio
            ' A null total is written back into the row as 0, so AddItem gets a number and the
            ' label reads "0" instead of failing on a null column. The alto and muy alto loops
            ' below do the same.
            If (item.IsTotalAmenazasAceptableNull) Then
                item.TotalAmenazasAceptable = 0
            End If
            serie.AddItem(item.TotalAmenazasAceptable, CType(item.TotalAmenazasAceptable, String))
            ' The fill is set on the whole series, not per item, so every bar segment of this
            ' series gets the same color. Repeating it on each iteration changes nothing.
            serie.Appearance.FillStyle.MainColor = Color.LightGreen
            serie.Appearance.FillStyle.SecondColor = Color.Green
        Next
        Chart2.Series.Add(serie)

        ' A new series object is created for each level. Reusing the previous one would add the
        ' next level's items to the series already placed in Chart2.Series.
        serie = New Telerik.Reporting.Charting.ChartSeries

        Chart2.PlotArea.XAxis.Clear()

        serie.Name = My.Resources.Idioma.Alto
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar

        For Each item As Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In ds.TblRiesgoAmenazaEstudio
            If (item.IsTotalAmenazasAltoNull) Then
                item.TotalAmenazasAlto = 0
            End If
            serie.AddItem(item.TotalAmenazasAlto, CType(item.TotalAmenazasAlto, String))
            serie.Appearance.FillStyle.MainColor = Color.LightYellow
            serie.Appearance.FillStyle.SecondColor = Color.Yellow

        Next
        Chart2.Series.Add(serie)

        serie = New Telerik.Reporting.Charting.ChartSeries

        Chart2.PlotArea.XAxis.Clear()

        serie.Name = My.Resources.Idioma.MuyAlto
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar

        For Each item As Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In ds.TblRiesgoAmenazaEstudio
            If (item.IsTotalAmenazasMuyAltoNull) Then
                item.TotalAmenazasMuyAlto = 0
            End If
            serie.AddItem(item.TotalAmenazasMuyAlto, CType(item.TotalAmenazasMuyAlto, String))
            serie.Appearance.FillStyle.MainColor = Color.Red
            serie.Appearance.FillStyle.SecondColor = Color.DarkRed
        Next
        Chart2.Series.Add(serie)

    End Sub

    ''' <summary>
    ''' Builds a license line from a fixed prefix, the localized Licencia text and the nombreEmpresa
    ''' value. That value comes from the first row of the first table returned by
    ''' DaoEmpresa.LicenciaAdquirida.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracion As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = DirectCast(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)

        Dim dao As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet = dao.LicenciaAdquirida(IdEmpresa)

        ' The row value is an Object, and & converts it to text when joining. An empty first table
        ' makes Rows(0) throw.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0)("nombreEmpresa")
    End Function

#End Region

#End Region

End Class
