' Builds a Telerik report that charts, for one BCP category within one monitoring, each activity's
' existing-protection percentage beside its residual-risk percentage. Setting IdEmpresa,
' IdMonitoreoBcp or IdCategoriaBcp copies the value into the report parameter of the same name and
' into a backing field. Both NeedDataSource handlers later read the category and monitoring fields
' to run the same service query. The report handler binds the query rows as a table named "Table",
' while the chart handler rebuilds two bar series and shortened axis labels from those rows.
' Shared functions return localized captions and company-based text.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP
Partial Public Class ReportePEPorCategoriaAndActividad
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
        ' With no DataSource set, the data comes from the NeedDataSource handler further down when
        ' the report is processed.
        Me.DataSource = Nothing
    End Sub
    Dim _idEmpresa As Integer
    Dim _idMonitoreoBcp As Integer
    Dim _idCategoriaBcp As Integer
    ''' <summary>
    ''' Each setter first writes the value to its report parameter and only then stores it in the
    ''' field that the data handlers use, so the ids must be set before the report is processed.
    ''' </summary>
    Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property
    Property IdMonitoreoBcp() As Integer
        Get
            Return _idMonitoreoBcp
        End Get
        Set(ByVal value As Integer)
            InicializarMonitoreo(value)
            _idMonitoreoBcp = value
        End Set
    End Property
    Property IdCategoriaBcp() As Integer
        Get
            Return _idCategoriaBcp
        End Get
        Set(ByVal value As Integer)
            InicializarCategoria(value)
            _idCategoriaBcp = value
        End Set
    End Property
    ''' <summary>
    ''' These helpers write the report parameters by name, so the strings must match the parameter
    ''' names in the report definition.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    Protected Sub InicializarMonitoreo(ByVal IdMonitoreoBcp As Integer)
        Me.ReportParameters("IdMonitoreoBcp").Value = IdMonitoreoBcp
    End Sub
    Protected Sub InicializarCategoria(ByVal IdCategoriaBcp As Integer)
        Me.ReportParameters("IdCategoriaBcp").Value = IdCategoriaBcp
    End Sub
    ''' <summary>
    ''' Reads nombreEmpresa from the first row of tblEmpresa only; any further rows are ignored.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim daoEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsE As DsEmpresa = daoEmpresa.CargarEmpresa(IdEmpresa)
        Return dsE.tblEmpresa(0).nombreEmpresa
    End Function
    ''' <summary>
    ''' Caption helpers return localized resource strings. Some names differ from their resource, as
    ''' PorcentajePE returns ProteccionExistente and CumplPE returns PorcCumplimientoReq.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    Public Shared Function ActividadClave() As String
        Return My.Resources.Idioma.Actividad
    End Function
    Public Shared Function NivelRiesgo() As String
        Return My.Resources.Idioma.NivelRiesgo
    End Function
    Public Shared Function PorcentajePE() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function
    Public Shared Function PorcentajeRR() As String
        Return My.Resources.Idioma.RiesgoResidual
    End Function
    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function
    Public Shared Function ReportePEyRRPorCategoriaAndActividad() As String
        Return My.Resources.Idioma.ReportePEyRRPorCategoriaAndActividad
    End Function
    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimientoReq
    End Function
   
    ''' <summary>
    ''' Fills the chart by hand: one colored bar series for existing protection, one plain series
    ''' for residual risk, and one x-axis label per activity row, all in the order the query returns
    ''' them.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Dim proteccionExistenteESPAVS As Telerik.Reporting.Charting.ChartSeries
        Dim riesgoResidual As Telerik.Reporting.Charting.ChartSeries
        Dim etiqueta, m As String
        Dim i, cont As Integer
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        Chart1.Legend.Visible = False
        proteccionExistenteESPAVS = New Telerik.Reporting.Charting.ChartSeries
        ' Series and axis items are cleared first, so a repeated call rebuilds the chart instead
        ' of appending a second set.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        'Las series Exigencias y Realidades son de tipo Barras verticales,
        'entonces encontrara uan serie en delanto con un bar vertical y una serie
        'en grupo con dos barras verticales
        proteccionExistenteESPAVS.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        proteccionExistenteESPAVS.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        'Color de letras de la Serie Exigencias
        proteccionExistenteESPAVS.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black

        'Las etiquetas (porcentajes) estaran en el exterior de las barras,
        'habra barras que contengan numeros muy grandes por lo que no seria
        'entendibles y se optaria por mostrarlas en el exterior (Outside End)
        proteccionExistenteESPAVS.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.OutsideEnd

        Dim servicioMonitoreoBcp As LogicaNegocio.BCP.IMonitoreoBcp = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.MonitoreoBcp)
        i = 0
        Dim item As LogicaNegocio.DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow
        ' Same query and arguments as the report handler, so chart and table show the same rows.
        Dim newDs As LogicaNegocio.DsCategoriaMonitoreoBcp = servicioMonitoreoBcp.ConsultarProteccionExtenteDeActividadesPorCategoriaEnMonitoreoActual(IdCategoriaBcp, IdMonitoreoBcp)
        For Each item In newDs.TblCategoriaMonitoreoBcp
            ' i is the index of the item just added; it advances only inside a matched color band.
            proteccionExistenteESPAVS.AddItem(Convert.ToDouble(item.porcentajePE))
            ' Bands by value: 35 is red, 60 is yellow, 85 is green. A value such as 39.5 is still
            ' below 40, so it is red, and 79.5 is below 80, so it is yellow.
            If Convert.ToDouble(item.porcentajePE) < 40 Then
                proteccionExistenteESPAVS(i).Appearance.FillStyle.MainColor = Drawing.Color.Red
                proteccionExistenteESPAVS(i).Appearance.FillStyle.SecondColor = Drawing.Color.DarkRed
                proteccionExistenteESPAVS.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black
                i = i + 1
            ElseIf Convert.ToDouble(item.porcentajePE) > 39 And Convert.ToDouble(item.porcentajePE) < 80 Then
                proteccionExistenteESPAVS(i).Appearance.FillStyle.MainColor = Drawing.Color.Yellow
                proteccionExistenteESPAVS(i).Appearance.FillStyle.SecondColor = Drawing.Color.Gold
                proteccionExistenteESPAVS.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black
                i = i + 1
            ElseIf Convert.ToDouble(item.porcentajePE) > 79 And Convert.ToDouble(item.porcentajePE) < 100.01 Then
                proteccionExistenteESPAVS(i).Appearance.FillStyle.MainColor = Drawing.Color.LightGreen
                proteccionExistenteESPAVS(i).Appearance.FillStyle.SecondColor = Drawing.Color.Green
                proteccionExistenteESPAVS.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black
                i = i + 1
            End If
            
            ' The label keeps the first four letters of each word longer than four letters, among
            ' the first four split positions only. For "Verificar sistemas de respaldo" this gives
            ' " Veri sist resp", with a leading space. Empty words from double spaces still use up
            ' positions.
            etiqueta = ""
            m = item.descripcionActividad
            Dim palabras() As String
            palabras = Split(m, " ")
            For cont = 0 To palabras.Length - 1
                If palabras(cont) <> "" Then
                    If cont < 4 AndAlso palabras(cont).Count > 4 Then
                        Dim letrita As String = palabras(cont).Remove(4)
                        etiqueta = etiqueta + " " + letrita
                    End If

                End If
            Next

            ' One axis item per row keeps label k aligned with bar k of both series.
            Chart1.PlotArea.XAxis.AddItem(etiqueta)

        Next

        ' The protection series is added before the residual-risk series, so it comes first in
        ' each pair of bars.
        Chart1.Series.Add(proteccionExistenteESPAVS)
        riesgoResidual = New Telerik.Reporting.Charting.ChartSeries
        riesgoResidual.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        riesgoResidual.Appearance.FillStyle.MainColor = Drawing.Color.Snow
        riesgoResidual.Appearance.FillStyle.SecondColor = Drawing.Color.AliceBlue
        riesgoResidual.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        riesgoResidual.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black

        'Las etiquetas (porcentajes) estaran en el exterior de las barras,
        'habra barras que contengan numeros muy grandes por lo que no seria
        'entendibles y se optaria por mostrarlas en el exterior (Outside End)
        riesgoResidual.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.OutsideEnd

        ' The residual-risk items come from the same rows in the same order and take the
        ' series-wide Snow and AliceBlue fill, with no per-value color.
        For Each item In newDs.TblCategoriaMonitoreoBcp
            riesgoResidual.AddItem(Convert.ToDouble(item.porcentajeRR))
        Next

        ' Label placement is fixed by hand: automatic positioning is off, labels are moved down 20
        ' and rotated to 290 degrees so that long labels fit under the bars.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black
        Chart1.Series.Add(riesgoResidual)
    End Sub
    ''' <summary>
    ''' The sender is the processing instance of the report, so the data is bound on that instance
    ''' rather than on the report definition.
    ''' </summary>
    Private Sub ReportePEPorCategoriaAndActividad_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim reporte As LogicaNegocio.BCP.IMonitoreoBcp = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.MonitoreoBcp)
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim dtAudit As New DataTable("Table")
        Dim newDs As LogicaNegocio.DsCategoriaMonitoreoBcp = reporte.ConsultarProteccionExtenteDeActividadesPorCategoriaEnMonitoreoActual(IdCategoriaBcp, IdMonitoreoBcp)
        ' Merge copies the category rows and their columns into the new table, whose name "Table"
        ' is the one DataMember selects.
        dtAudit.Merge(newDs.TblCategoriaMonitoreoBcp)
        processingReport.DataMember = "Table"
        processingReport.DataSource = dtAudit
    End Sub
    ''' <summary>
    ''' Reads nombreEmpresa from the first row of the first table returned by LicenciaAdquirida and
    ''' puts a fixed caption and the localized Licencia text before it.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim daoEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim dao = New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet = dao.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables.Item(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
