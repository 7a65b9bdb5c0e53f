' Builds a Telerik report of existing-protection and residual-risk percentages, per area, for one
' critical activity within one BCP monitoring. Callers set the company, monitoring and activity
' ids through the properties, and each property also copies its id into the report parameter of
' the same name. When the report processes, one handler loads the area rows into a table named
' "Table" for the report body. The chart handler reruns the same query and draws two bar series,
' one for protection colored by band and one for residual risk. Shared functions supply localized
' captions, the company name and a license line.
Option Infer On

Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReportePEPorActividadAndArea
    Inherits Telerik.Reporting.Report
    ''' <summary>
    ''' Clearing DataSource after InitializeComponent leaves the report with no bound data, so
    ''' Telerik raises NeedDataSource at processing time and the handler below supplies the rows.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' The properties store these ids. The monitoring and activity ids select the rows queried in
    ''' both NeedDataSource handlers, so both must be set before the report is processed.
    ''' </summary>
    Dim _idEmpresa As Integer
    Dim _idMonitoreoBcp As Integer
    Dim _idActividadCritica As Integer


    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' Each setter writes the report parameter of the same name before storing the field,
            ' which keeps the parameter and the field in step. That parameter must be defined on
            ' the report.
            InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
    End Property

    Public Property IdMonitoreoBcp() As Integer
        Get
            Return _idMonitoreoBcp
        End Get
        Set(ByVal value As Integer)
            InicializarMonitoreo(value)
            Me._idMonitoreoBcp = value
        End Set
    End Property

    Public Property IdActividadCritica() As Integer
        Get
            Return _idActividadCritica
        End Get
        Set(ByVal value As Integer)
            InicializarActividad(value)
            Me._idActividadCritica = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Protected Sub InicializarMonitoreo(ByVal IdMonitoreoBcp As Integer)
        Me.ReportParameters("IdMonitoreoBcp").Value = IdMonitoreoBcp
    End Sub

    Protected Sub InicializarActividad(ByVal IdActividadCritica As Integer)
        Me.ReportParameters("IdActividadCritica").Value = IdActividadCritica
    End Sub

    ''' <summary>
    ''' Resolves the company configuration service and returns nombreEmpresa from the first row of
    ''' the loaded company table. The table must hold at least one row. No return type is declared,
    ''' so the result comes back as Object.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)
        Dim Empresa As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        Return Empresa.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' Each of these shared functions returns one localized string from the Idioma resources.
    ''' PorcentajePE and PorcentajeRR map to the existing-protection and residual-risk captions, and
    ''' CumplPE maps to the requirement-compliance caption.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function Area() As String
        Return My.Resources.Idioma.Area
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

    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimientoReq
    End Function

    Public Shared Function ReportePEyRRPorActividadAndArea() As String
        Return My.Resources.Idioma.ReportePEyRRPorAreaAndActividad
    End Function


    ''' <summary>
    ''' Rebuilds the chart each time it is processed. It adds one protection bar per returned row
    ''' and then one residual-risk bar per row. The x-axis labels are added in the same row order,
    ''' so each label lines up with both bars for its area.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        CType(Me.Chart1.Legend.Appearance, Styles.LayoutStyle).Position.AlignedPosition = Styles.AlignedPositions.Right

        Me.Chart1.Legend.Visible = False

        Dim myCustomSeries As ChartSeries = New ChartSeries()

        ' Clearing the series and axis items first keeps a reprocessed chart from appending
        ' duplicates to the previous run.
        Me.Chart1.Series.Clear()

        Me.Chart1.PlotArea.XAxis.Clear()

        myCustomSeries.Type = ChartSeriesType.Bar

        CType(myCustomSeries.Appearance.LabelAppearance, Styles.LayoutStyle).Position.AlignedPosition = Styles.AlignedPositions.Center
        CType(myCustomSeries.Appearance.TextAppearance, Styles.StyleTextBlock).TextProperties.Color = System.Drawing.Color.Black
        myCustomSeries.Appearance.LabelAppearance.LabelLocation = Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto


        Dim Monitoreo As BCP.IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), BCP.IMonitoreoBcp)

        ' i is the index of the series item whose fill gets colored, and it advances only when a
        ' color band matches.
        Dim i As Integer = 0

        Dim Afectacion As DsActividadMonitoreo = Monitoreo.ConsultarProteccionExistenteDeAreasPorActividadEnMonitoreoActual(Me.IdActividadCritica, Me.IdMonitoreoBcp)

        For Each Fila As DsActividadMonitoreo.TblActividadMonitoreoRow In Afectacion.TblActividadMonitoreo

            myCustomSeries.AddItem(Convert.ToDouble(Fila.porcentajePE))

            ' The bands go by protection percentage: below 40 is red, above 39 and below 80 is
            ' yellow, and above 79 and below 100.01 is green. The red test runs first, so 39.5 is
            ' red, 79.5 is yellow and 85 is green.
            If Convert.ToDouble(Fila.porcentajePE) < 40 Then

                myCustomSeries(i).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                myCustomSeries(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed

                CType(myCustomSeries.Appearance.TextAppearance, Styles.StyleTextBlock).TextProperties.Color = System.Drawing.Color.Black
                i = i + 1

            ElseIf 39 < Convert.ToDouble(Fila.porcentajePE) And Convert.ToDouble(Fila.porcentajePE) < 80 Then

                myCustomSeries(i).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
                myCustomSeries(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.Gold

                CType(myCustomSeries.Appearance.TextAppearance, Styles.StyleTextBlock).TextProperties.Color = System.Drawing.Color.Black
                i = i + 1

            ElseIf 79 < Convert.ToDouble(Fila.porcentajePE) And Convert.ToDouble(Fila.porcentajePE) < 100.01 Then

                myCustomSeries(i).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                myCustomSeries(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green

                CType(myCustomSeries.Appearance.TextAppearance, Styles.StyleTextBlock).TextProperties.Color = System.Drawing.Color.Black
                i = i + 1

            End If

            ' Builds a short axis label from the area name. Among the first four space-separated
            ' words, each word longer than four characters is cut to its first four, and shorter
            ' words are dropped. For example, "Gestion de Recursos Humanos" gives " Gest Recu
            ' Huma", with a leading space.
            Dim longuitudi As String = ""
            Dim ni As String = Fila.nombreArea()
            Dim remove() As String = Split(ni, " ")
            Dim j As Integer

            For j = 0 To remove.Length - 1
                If remove(j) <> "" And j < 4 Then
                    If remove(j).Count > 4 Then
                        Dim remove2 = remove(j).Remove(4)
                        longuitudi = longuitudi & " " & remove2
                    End If

                End If
            Next

            ' Adds one label per row, in the same order as the protection items.
            Me.Chart1.PlotArea.XAxis.AddItem(longuitudi)
        Next

        Me.Chart1.Series.Add(myCustomSeries)

        ' The second series holds residual risk, with one item per row in the same order as the
        ' first series. It uses a single light fill instead of banding.
        myCustomSeries = New ChartSeries()
        myCustomSeries.Type = ChartSeriesType.Bar

        myCustomSeries.Appearance.FillStyle.MainColor = System.Drawing.Color.Snow
        myCustomSeries.Appearance.FillStyle.SecondColor = System.Drawing.Color.AliceBlue

        CType(myCustomSeries.Appearance.LabelAppearance, Styles.LayoutStyle).Position.AlignedPosition = Styles.AlignedPositions.Center
        CType(myCustomSeries.Appearance.TextAppearance, Styles.StyleTextBlock).TextProperties.Color = System.Drawing.Color.Black
        myCustomSeries.Appearance.LabelAppearance.LabelLocation = Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        For Each Fila As DsActividadMonitoreo.TblActividadMonitoreoRow In Afectacion.TblActividadMonitoreo

            myCustomSeries.AddItem(Convert.ToDouble(Fila.porcentajeRR))

        Next

        ' Auto-scaling is turned off so the axis shows the area labels added above rather than
        ' generated values. The labels are positioned manually at Y 20 and rotated 290 degrees.
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        CType(Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance, Styles.LayoutStyle).Position.AlignedPosition = Styles.AlignedPositions.None
        CType(Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance, Styles.LayoutStyle).Position.Auto = False
        CType(Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance, Styles.LayoutStyle).Position.Y = 20
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290


        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = Styles.ChartAxisVisibility.True

        CType(Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance, Styles.StyleTextBlock).TextProperties.Color = System.Drawing.Color.Black

        Me.Chart1.Series.Add(myCustomSeries)


    End Sub

    ''' <summary>
    ''' Supplies the report body's data by rerunning the same query as the chart. Merge copies the
    ''' returned rows into a new DataTable named "Table". The sender is the processing-time report
    ''' instance, so the data is bound on it, and its DataMember must match the table name.
    ''' </summary>
    Private Sub ReportePEPorActividadAndArea_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim Monitoreo As BCP.IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), BCP.IMonitoreoBcp)

        Dim Tablita As New DataTable("Table")

        Dim Afectacion As DsActividadMonitoreo = Monitoreo.ConsultarProteccionExistenteDeAreasPorActividadEnMonitoreoActual(Me.IdActividadCritica, Me.IdMonitoreoBcp)
        Tablita.Merge(Afectacion.TblActividadMonitoreo)

        processingReport.DataMember = "Table"
        processingReport.DataSource = Tablita

    End Sub

    ''' <summary>
    ''' Builds a license caption from the localized license label and the nombreEmpresa column of
    ''' the first row in the first table that the data-access object returns. That result must
    ''' contain at least one row.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim Cluster As Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)
        Dim Dao As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()
        Dim LiceciaR As System.Data.DataSet = Dao.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " & "" & My.Resources.Idioma.Licencia & " " & LiceciaR.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

End Class
