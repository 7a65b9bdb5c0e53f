' Builds a Telerik report of consolidated inherent risk per study for one risk category, either
' across all process types or for a single one, with a bar chart of inherent-risk values and a
' second bar chart of threat totals. Setting each Id property first writes the matching report
' parameter and then stores the value in a field. The data handlers read those fields, so the
' properties must be set before the report is rendered. A zero IdTipoProceso selects the general
' query and any other value selects the per-type query. The report body and both charts each call
' the service separately with that same choice. Shared functions return localized captions, a
' subtitle, the company name and a license line.
Imports System.Drawing
Imports System.Windows.Forms
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Telerik.Reporting.Charting
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa

Partial Public Class ReporteConsolidadoGeneralRiesgoInherenteCategoriasYProcesos

#Region "Propiedades"
    ''' <summary>
    ''' Backing fields read by the NeedDataSource handlers; _idTipoProceso left at its default of
    ''' zero means the general, all-types query.
    ''' </summary>
    Private _idEmpresa As Integer
    Private _idCategoriaRiesgo As Integer
    Private _idTipoProceso As Integer

    ''' <summary>
    ''' The setter updates the report parameter before the field, so the parameter and the property
    ''' stay in step.
    ''' </summary>
    Public Property IdEmpresa() As System.Int32
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal value As Int32)
            InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
    End Property

    Public Property IdCategoriaRiesgo() As System.Int32
        Get
            Return Me._idCategoriaRiesgo
        End Get
        Set(ByVal value As Int32)
            InicializarCategoria(value)
            Me._idCategoriaRiesgo = value
        End Set
    End Property

    Public Property IdTipoProceso() As System.Int32
        Get
            Return Me._idTipoProceso
        End Get
        Set(ByVal value As Int32)
            InicializarTipoProceso(value)
            Me._idTipoProceso = value
        End Set
    End Property

    ''' <summary>
    ''' Each Inicializar method copies a property value into the report parameter of the same name,
    ''' keeping the layout's parameter values equal to what the code-side handlers use.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Protected Sub InicializarCategoria(ByVal IdCategoriaRiesgo As Integer)
        Me.ReportParameters("IdCategoriaRiesgo").Value = IdCategoriaRiesgo
    End Sub

    Protected Sub InicializarTipoProceso(ByVal idTipoProceso As Integer)
        ReportParameters("IdTipoProceso").Value = idTipoProceso
    End Sub

#End Region

#Region "Métodos del reporte"
    ''' <summary>
    ''' Reads nombreEmpresa from the first row of the loaded company table; an id that loads no rows
    ''' makes the row 0 access fail.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim servicioempresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = servicioempresa.CargarEmpresa(IdEmpresa)
        Return dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' This and the following caption functions return strings from the Idioma resources, so their
    ''' text follows the resource culture lookup.
    ''' </summary>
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

    Public Shared Function ValorRI() As String
        Return My.Resources.Idioma.RiesgoInherente
    End Function

    Public Shared Function SignificadoRI() As String
        Return My.Resources.Idioma.SignificadoRI
    End Function

    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function

    Public Shared Function Procesos() As String
        Return My.Resources.Idioma.Procesos
    End Function

    ''' <summary>
    ''' A zero id gives the general subtitle. Any other id loads that macroprocess type and places
    ''' its NOMBRETIPO into the per-type format string. For example, a type named "Apoyo" fills the
    ''' format's placeholder with "Apoyo".
    ''' </summary>
    Public Shared Function ReporteConsolidadoGeneralRiesgoInherenteCategoriasProcesos(ByVal idTipoProceso As Integer) As String
        Dim SubTitulo As String
        Try
            If idTipoProceso <> Constantes.CERO Then
                Dim servicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
                Dim TipoProceso As String
                Dim TipoMacroproceso As DsTipoMacroproceso
                TipoMacroproceso = servicioEmpresa.CargarTipoMacroproceso(idTipoProceso)
                TipoProceso = TipoMacroproceso.TblTipoMacroproceso(0).NOMBRETIPO
                SubTitulo = String.Format(My.Resources.IdiomaConsolidado.ReporteConsolidadoTipoProcesoRiesgoInherenteCategoriasProcesos, TipoProceso)
            Else
                SubTitulo = My.Resources.IdiomaConsolidado.ReporteConsolidadoGeneralRiesgoInherenteCategoriasProcesos
            End If
        Catch ex As Exception
            ' Any failure loading the type, including an empty type table, propagates to the
            ' caller instead of producing a subtitle.
            Throw ex
        End Try
        Return SubTitulo
    End Function

#End Region

#Region "Fuente de datos"

    ''' <summary>
    ''' Leaving DataSource empty makes Telerik raise NeedDataSource at render time, which is where
    ''' the rows are loaded.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Gives the rows to the processing instance passed as sender rather than to the definition, so
    ''' each render loads fresh data for the current property values.
    ''' </summary>
    Private Sub ReporteConsolidadoGeneralRiesgoInherenteCategoriasProcesos_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim serviciodao As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim dsEstudio As DsEstudio
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        ' Merge into this empty table copies both the columns and the rows of TblEstudio; its name
        ' "Table" is what DataMember must match below.
        Dim tablaFinal As New DataTable("Table")
        If IdTipoProceso <> Constantes.CERO Then
            dsEstudio = serviciodao.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoriaYProceso(Me.IdCategoriaRiesgo, IdTipoProceso)
        Else
            dsEstudio = serviciodao.ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProceso(Me.IdCategoriaRiesgo)
        End If
        tablaFinal.Merge(dsEstudio.TblEstudio)
        processingReport.DataMember = "Table"
        processingReport.DataSource = tablaFinal

    End Sub

#End Region

#Region "Chart1"
    ''' <summary>
    ''' Rebuilds the chart on every render; clearing the series and the X-axis items first stops
    ''' bars and labels from piling up across renders.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Me.Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Styles.AlignedPositions)
        Me.Chart1.Legend.Visible = False
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()

        ' These fill colours remain only on bars whose colorNivel is not "rojo", "amarillo" or
        ' "verde".
        Dim serie As New ChartSeries()
        serie.Name = "Estudios"
        serie.Type = ChartSeriesType.Bar

        serie.Appearance.FillStyle.MainColor = Color.YellowGreen
        serie.Appearance.FillStyle.SecondColor = Color.Green
        serie.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Styles.AlignedPositions)
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        Dim servicioDAO As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim dsEstudio As DsEstudio
        If Me.IdTipoProceso <> Constantes.CERO Then
            dsEstudio = servicioDAO.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoriaYProceso(Me.IdCategoriaRiesgo, Me.IdTipoProceso)
        Else
            dsEstudio = servicioDAO.ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProceso(Me.IdCategoriaRiesgo)
        End If
        Dim item As String
        Dim cont As Integer = 0
        ' Each row adds one bar and then one X-axis label, so label n always names bar n. cont is
        ' the index of the bar just added and advances once per row, whatever its colour level.
        For Each tblrow As DsEstudio.TblEstudioRow In dsEstudio.TblEstudio.Rows()
            ' The bar height is valorRiesgoInherente, and the row's colorNivel then overrides that
            ' single item's fill.
            serie.AddItem(tblrow.valorRiesgoInherente)
            If tblrow.colorNivel = "rojo" Then
                serie(cont).Appearance.FillStyle.MainColor = Color.Red
                serie(cont).Appearance.FillStyle.SecondColor = Color.DarkRed
                ' This sets the series-wide label colour to the same black as the default, so
                ' labels look the same at every level.
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                cont += 1
            ElseIf tblrow.colorNivel = "amarillo" Then
                serie(cont).Appearance.FillStyle.MainColor = Color.Yellow
                serie(cont).Appearance.FillStyle.SecondColor = Color.Gold
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                cont += 1
            ElseIf tblrow.colorNivel = "verde" Then
                serie(cont).Appearance.FillStyle.MainColor = Color.LightGreen
                serie(cont).Appearance.FillStyle.SecondColor = Color.Green
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                cont += 1
            Else
                cont += 1
            End If


            ' The axis label keeps only the first four space-separated positions, truncates each
            ' word longer than four characters to four, and drops shorter words. For example,
            ' "Gestion de Compras Internas" becomes " Gest Comp Inte". Empty entries from repeated
            ' spaces still take up one of the four positions.
            item = ""
            Dim str As String
            str = tblrow.nombreEstudio.ToString
            Dim spl As String() = Split(str, " ")
            Dim sr As String
            Dim i As Integer
            For i = 0 To spl.Length - 1
                If (spl(i) <> "") Then
                    If i < 4 Then
                        If spl(i).Count > 4 Then
                            sr = spl(i).Remove(4)
                            item &= " " & sr
                        End If
                    End If
                End If
            Next
            Me.Chart1.PlotArea.XAxis.AddItem(item)
        Next
        ' With AutoScale off, the axis shows the labels added above, one per bar in the same
        ' order, instead of computed ticks.
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Styles.AlignedPositions.None
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        ' The labels are rotated to 290 degrees and offset 20 on Y, which leaves room for long
        ' abbreviated names under narrow bars.
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = Styles.ChartAxisVisibility.[True]
        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        ' The series is attached only after all of its items and colours are set.
        Me.Chart1.Series.Add(serie)
    End Sub
#End Region

#Region "Chart2"
    ''' <summary>
    ''' Follows the same rebuild as Chart1 but plots TotalAmenazas, in a single blue fill with no
    ''' per-level colouring.
    ''' </summary>
    Private Sub Chart2_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart2.NeedDataSource
        Me.Chart2.Legend.Appearance.Position.AlignedPosition = CType(512, Styles.AlignedPositions)
        Me.Chart2.Legend.Visible = False
        Me.Chart2.Series.Clear()
        Me.Chart2.PlotArea.XAxis.Clear()

        Dim serie As New ChartSeries()
        serie.Name = "Estudios"
        serie.Type = ChartSeriesType.Bar

        serie.Appearance.FillStyle.MainColor = Color.LightBlue
        serie.Appearance.FillStyle.SecondColor = Color.Blue
        serie.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Styles.AlignedPositions)
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        Dim servicioDAO As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim dsEstudio As DsEstudio
        If Me.IdTipoProceso <> Constantes.CERO Then
            dsEstudio = servicioDAO.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoriaYProceso(Me.IdCategoriaRiesgo, Me.IdTipoProceso)
        Else
            dsEstudio = servicioDAO.ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProceso(Me.IdCategoriaRiesgo)
        End If
        Dim item As String
        ' Each row adds one bar, its threat total converted to Double, and one label built by the
        ' same four-word rule as Chart1, so label n names bar n.
        For Each tblrow As DsEstudio.TblEstudioRow In dsEstudio.TblEstudio.Rows()
            serie.AddItem(CDbl(tblrow.TotalAmenazas))

            item = ""
            Dim str As String
            str = tblrow.nombreEstudio.ToString
            Dim spl As String() = Split(str, " ")
            Dim sr As String
            Dim i As Integer
            For i = 0 To spl.Length - 1
                If (spl(i) <> "") Then
                    If i < 4 Then
                        If spl(i).Count > 4 Then
                            sr = spl(i).Remove(4)
                            item &= " " & sr
                        End If
                    End If
                End If
            Next
            Me.Chart2.PlotArea.XAxis.AddItem(item)
        Next
        Me.Chart2.PlotArea.XAxis.AutoScale = False
        Me.Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Styles.AlignedPositions.None
        Me.Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Me.Chart2.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Me.Chart2.PlotArea.XAxis.AutoScale = False
        Me.Chart2.PlotArea.XAxis.Visible = Styles.ChartAxisVisibility.[True]
        Me.Chart2.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        Me.Chart2.Series.Add(serie)
    End Sub

#End Region

#Region "Licencia"
    ''' <summary>
    ''' Reads the licensed company name from the first row of the first table returned by
    ''' DaoEmpresa. A fixed prefix, the Licencia resource text and that name are joined with a space
    ''' before the name, and an empty result makes Rows(0) fail.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicioDAOEmp As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dao As New DaoEmpresa
        Dim ds As DataSet = dao.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0)("nombreEmpresa")
    End Function

#End Region
End Class
