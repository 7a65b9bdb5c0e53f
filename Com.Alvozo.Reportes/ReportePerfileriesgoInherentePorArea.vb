' Builds a report of inherent risk per organizational area for one study. The report's
' NeedDataSource handler loads the study's per-area threat totals into a DataTable and sets the
' company logo. The chart's NeedDataSource handler loads the same data again and draws one column
' per row. Setting IdEstudio or IdEmpresa also writes the matching report parameter, and both
' handlers read the backing fields, so these properties must be set before rendering. Shared
' functions return localized label text and company, study and license names, and can be called
' without an instance.
Imports Com.Alvozo.LogicaNegocio
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports System.Drawing.Imaging


Partial Public Class ReportePerfileriesgoInherentePorArea
    Inherits Telerik.Reporting.Report

#Region "Propiedades"

    ''' <summary>
    ''' Backing field read by both NeedDataSource handlers; it stays 0 until the property is set.
    ''' </summary>
    Dim _idEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            ' The parameter is written before the field, so if the write throws, the field keeps
            ' its previous value.
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property
    Dim _idEmpresa As Integer
    Public Property IdEmpresa As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' Same order as IdEstudio: the report parameter first, then the field.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

#End Region


    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Gets the company service from the service locator and returns the name from the first
    ''' tblEmpresa row; an id with no row fails on the index 0 access instead of returning an empty
    ''' name.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String
        Dim servicioEmpresa As Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = servicioEmpresa.CargarEmpresa(IdEmpresa)
        Return dsEmpresa.tblEmpresa(0).nombreEmpresa

    End Function

    ''' <summary>
    ''' Localized resource accessors; each returns the resource text unchanged.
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
        ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Same pattern as NombreEmpresaActual, using the stage-one service and the first TblEstudio
    ''' row.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer) As String

        Dim dsEstudio As DsEstudio
        Dim servicioEstudio As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = _
            CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno)

        dsEstudio = servicioEstudio.CargarEstudio(IdEstudio)
        Return dsEstudio.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function ReportePerfilRiesgosInherentePorArea() As String
        Return My.Resources.Idioma.ReportePerfilRiesgosInherentePorArea
    End Function
    Public Shared Function AreaOrganizacional() As String
        Return My.Resources.Idioma.AreaOrganizacional
    End Function
    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.TotalAmenazas
    End Function
    Public Shared Function SignificadoRI() As String
        Return My.Resources.Idioma.SignificadoRI
    End Function
    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function
    Public Shared Function RiesgoInherente() As String
        Return My.Resources.Idioma.RiesgoInherente
    End Function

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Shared Function NumeroAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    Public Shared Function Area() As String
        Return My.Resources.Idioma.AreasOrganizacionales
    End Function
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        ' The legend is positioned and then hidden, so the position has no visible effect while
        ' Visible stays False.
        Me.Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        Me.Chart1.Legend().Visible = False

        Dim colArea As New Telerik.Reporting.Charting.ChartSeries
        ' Clears old series and axis items so a repeated data request does not add to an earlier
        ' chart.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()

        colArea.Name = "Riesgos"
        colArea.Type = Telerik.Reporting.Charting.ChartSeriesType.Column

        colArea.Appearance.FillStyle.MainColor = System.Drawing.Color.LightBlue
        colArea.Appearance.FillStyle.SecondColor = System.Drawing.Color.Blue
        colArea.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.TopCenter

        colArea.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        colArea.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Default

        Dim servicioSgr As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos = _
        CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos)

        Dim valoresExposicion As DsEstudioAmenazaArea = servicioSgr.ConsultarRiesgoInherentePorAreaOrganizacional(IdEstudio)

        ' Adds one column and one X-axis label per row, in the same order, so the nth label names
        ' the nth column. For example, rows (idArea 3, total 7) and (idArea 5, total 2) give
        ' columns of 7 and 2 labelled "3" and "5".
        For Each fila As DsEstudioAmenazaArea.TblEstudioAmenazaAreaRow In valoresExposicion.TblEstudioAmenazaArea
            colArea.AddItem(CType(fila.totalAmenazas, Double))
            Me.Chart1.PlotArea.XAxis.AddItem(CStr(fila.idArea))
        Next

        ' With AutoScale off, the axis shows the items added in the loop rather than generated
        ' ticks.
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.None

        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = ChartAxisVisibility.True

        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        ' The series is added only after all items and styles are set on it.
        Me.Chart1.Series.Add(colArea)

    End Sub

    Private Sub ReportePerfileriesgoInherentePorArea_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim servicioSgr As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos = _
      CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos)

        ' Same query as the chart handler, so the table rows and the chart columns come from the
        ' same study.
        Dim valoresExposicion As DsEstudioAmenazaArea = servicioSgr.ConsultarRiesgoInherentePorAreaOrganizacional(IdEstudio)

        ' sender is the processing-time report instance; its data source is set here, not on the
        ' definition.
        Dim objectReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)

        ' Merge copies the rows and schema into a standalone table whose name matches the
        ' DataMember set below.
        Dim table As New System.Data.DataTable("Table")
        '' This is one way for merging the data to a DataTable  
        table.Merge(valoresExposicion.TblEstudioAmenazaArea)

        objectReport.DataMember = "Table"
        objectReport.DataSource = table

        Dim servicioEmpresa As Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = servicioEmpresa.CargarEmpresa(IdEmpresa)

        ' The logo comes from the first company row, so the company must exist before the report
        ' renders.
        Me.picLogo.Value = dsEmpresa.tblEmpresa(0).logo

    End Sub

    ''' <summary>
    ''' Adds a space on each side of the localized word so it can sit between two values.
    ''' </summary>
    Public Shared Function de() As String
        Return " " + My.Resources.Idioma.de + " "
    End Function
    ''' <summary>
    ''' Reads the license data through DaoEmpresa directly. It appends the "nombreEmpresa" column of
    ''' the first row of the first table to a fixed prefix and the localized license word.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicioEmpresa As Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)
        Dim dao As DaoEmpresa = New DaoEmpresa()

        Dim ds As System.Data.DataSet = dao.LicenciaAdquirida(IdEmpresa)

        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

End Class
