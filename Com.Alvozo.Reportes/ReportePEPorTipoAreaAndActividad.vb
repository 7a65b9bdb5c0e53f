' Builds a Telerik report of existing protection (PE) and residual risk (RR) percentages per
' activity for one area type in a monitoring run. The IdEmpresa, IdMonitoreoBcp and IdTipoArea
' properties must be set before rendering, because both data handlers read them to query the same
' service method. The report-level handler binds the returned rows as a table, while the chart
' handler builds two series from those rows: PE bars colored by band, and RR bars. Shared
' functions supply localized captions and company or licence text.
Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReportePEPorTipoAreaAndActividad
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

        Me.DataSource = Nothing

    End Sub


    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is updated before the backing field, so the parameter and the
            ' property hold the same value once the set completes.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Private _idMonitoreoBcp As Integer
    ''' <summary>
    ''' This value and IdTipoArea are what both NeedDataSource handlers pass to the service query;
    ''' the report parameters they also set are not read there.
    ''' </summary>
    Public Property IdMonitoreoBcp() As Integer
        Get
            Return _idMonitoreoBcp
        End Get
        Set(ByVal value As Integer)
            InicializarMonitoreo(value)
            _idMonitoreoBcp = value
        End Set
    End Property

    Private _idTipoArea As Integer
    Public Property IdTipoArea() As Integer
        Get
            Return _idTipoArea
        End Get
        Set(ByVal value As Integer)
            InicializarTipoArea(value)
            _idTipoArea = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Protected Sub InicializarMonitoreo(ByVal IdMonitoreoBcp As Integer)
        Me.ReportParameters("IdMonitoreoBcp").Value = IdMonitoreoBcp
    End Sub

    Protected Sub InicializarTipoArea(ByVal IdTipoArea As Integer)
        Me.ReportParameters("IdTipoArea").Value = IdTipoArea
    End Sub

    ''' <summary>
    ''' Returns the name from the first row of the company dataset; the dataset must hold at least
    ''' one row, or indexing row 0 throws.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)

        'Obtener Datos de la Empresa
        Dim oConfiguracionEmpresa As Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)
        Dim Dataset As DsEmpresa = oConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        Return Dataset.tblEmpresa(0).nombreEmpresa


    End Function

    ''' <summary>
    ''' Each of these shared functions returns one string from the Idioma resources, so captions
    ''' follow the resource culture; Pagina assigns to the function name instead of using Return,
    ''' with the same result.
    ''' </summary>
    Public Shared Function Pagina() As String
        Pagina = My.Resources.Idioma.Pagina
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

    Public Shared Function ReportePEyRRPorTipoAreaAndActividad() As String
        Return My.Resources.Idioma.ReportePEyRRPorTipoAreaAndActividad
    End Function

    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimientoReq
    End Function

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        ' Clearing the series and axis items first keeps a re-render from stacking bars and labels
        ' onto earlier ones.
        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.Legend.Visible = False

        Dim oSerie1 As New Telerik.Reporting.Charting.ChartSeries

        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        oSerie1.Type = CType(2, Telerik.Reporting.Charting.ChartSeriesType)
        oSerie1.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopRight
        oSerie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
        oSerie1.Appearance.LabelAppearance.LabelLocation = CType(0, Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation)

        Dim oMonitoreoBcp As BCP.IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), BCP.IMonitoreoBcp)
        Dim Dataset As DsTipoAreaMonitoreo
        Dataset = oMonitoreoBcp.ConsultarProteccionExtenteDeActividadesPorTipoAreaEnMonitoreoActual(IdTipoArea, IdMonitoreoBcp)
        ' contAct indexes the item just added to oSerie1, so it must advance once per added item
        ' to keep colors on the right bar.
        Dim contAct As Integer = 0

        For Each fila As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow In Dataset.TblTipoAreaMonitoreo


            oSerie1.AddItem(Convert.ToDouble(fila.porcentajePE))

            ' Bands by PE value: below 40 is red, 40 to below 80 is yellow, and 80 to 100 is
            ' green. For example, 39.5 falls in red because the first test wins, and 79.5 is
            ' yellow.
            If Convert.ToDouble(fila.porcentajePE) < 40 Then
                oSerie1(contAct).Appearance.FillStyle.MainColor = Color.Red
                oSerie1(contAct).Appearance.FillStyle.SecondColor = Color.DarkRed
                oSerie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                contAct = contAct + 1
            ElseIf Convert.ToDouble(fila.porcentajePE) > 39 And Convert.ToDouble(fila.porcentajePE) < 80 Then
                oSerie1(contAct).Appearance.FillStyle.MainColor = Color.Yellow
                oSerie1(contAct).Appearance.FillStyle.SecondColor = Color.Gold
                oSerie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                contAct = contAct + 1

            ElseIf Convert.ToDouble(fila.porcentajePE) > 79 And Convert.ToDouble(fila.porcentajePE) < 100.01 Then
                oSerie1(contAct).Appearance.FillStyle.MainColor = Color.LightGreen
                oSerie1(contAct).Appearance.FillStyle.SecondColor = Color.Green
                oSerie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                contAct = contAct + 1

            End If

            ''pintar la descripcion de la actividad 
            Dim cadenacorta1 As String = ""
            Dim cadenacorta2 As String

            ' The axis label is built from the description's first four split positions. Only
            ' words longer than four characters are kept, each cut to its first four characters,
            ' so "Revisar los sistemas de respaldo" becomes " Revi sist".
            Dim cadenaEnviar As String = fila.descripcionActividad
            Dim Separador As String = " "
            Dim separa() As String


            separa = Split(cadenaEnviar, Separador)
            For i As Integer = 0 To separa.Length - 1

                ' Empty tokens from repeated spaces are skipped but still use up one of the four
                ' positions, because i counts split positions and not kept words.
                If separa(i) = "" Then
                    Continue For
                End If

                If i < 4 Then
                    If separa(i).Count > 4 Then
                        cadenacorta2 = separa(i).Remove(4)
                        cadenacorta1 &= " " & cadenacorta2
                    End If

                End If

            Next


            ' One axis item is added per row, so labels line up with the PE bars by position; a
            ' row whose words are all short gets an empty label.
            Chart1.PlotArea.XAxis.AddItem(cadenacorta1)

        Next

        Chart1.Series.Add(oSerie1)

        'Montando la segunda serería
        Dim oSerie2 As New Telerik.Reporting.Charting.ChartSeries
        oSerie2.Type = CType(2, Telerik.Reporting.Charting.ChartSeriesType)
        oSerie2.Appearance.FillStyle.MainColor = System.Drawing.Color.Snow
        oSerie2.Appearance.FillStyle.SecondColor = System.Drawing.Color.AliceBlue
        oSerie2.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopRight
        oSerie2.Appearance.TextAppearance.TextProperties.Color = Color.Black

        oSerie2.Appearance.LabelAppearance.LabelLocation = CType(0, Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation)

        ' The same query runs again with the same ids, and one RR value is added per returned row,
        ' giving a second bar beside each PE bar.
        Dataset = oMonitoreoBcp.ConsultarProteccionExtenteDeActividadesPorTipoAreaEnMonitoreoActual(IdTipoArea, IdMonitoreoBcp)
        For Each fila As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow In Dataset.TblTipoAreaMonitoreo

            oSerie2.AddItem(Convert.ToDouble(fila.porcentajeRR))


        Next

        ' Automatic axis scaling is turned off so the chart uses the axis items added above
        ' instead of generated ones.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = CType(1, Telerik.Reporting.Charting.Styles.ChartAxisVisibility)
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        Chart1.Series.Add(oSerie2)

    End Sub

    Private Sub ReportePEPorTipoAreaAndActividad_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        'IMPORTANTE este reporte toma los parametros definidos en el report designer.

        'Obterniendo los Datos
        Dim oMonitoreoBcp As BCP.IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), BCP.IMonitoreoBcp)
        ' The sender is the processing instance of the report, so the data is bound to that
        ' instance and not to this definition object.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim data As New DataTable("Table")

        Dim Dataset As DsTipoAreaMonitoreo
        Dataset = oMonitoreoBcp.ConsultarProteccionExtenteDeActividadesPorTipoAreaEnMonitoreoActual(IdTipoArea, IdMonitoreoBcp)
        ' Merging into a table named "Table" copies the rows, and DataMember then selects that
        ' table by name.
        data.Merge(Dataset.TblTipoAreaMonitoreo)
        processingReport.DataMember = "Table"
        processingReport.DataSource = data

    End Sub

    ' Muestra la informacion de la licencia del App
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String

        Dim ofuente As String

        Dim oConfiguracionEmpresa As Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)
        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()
        Dim Datos As Data.DataSet
        Datos = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        ' The licence text joins a fixed product name, the localized Licencia word and
        ' nombreEmpresa from the first row of the first table returned by LicenciaAdquirida.
        ofuente = ("ControlRisk®, " & My.Resources.Idioma.Licencia & " ") & Datos.Tables(0).Rows(0)("nombreEmpresa")
        Return ofuente
    End Function

End Class
