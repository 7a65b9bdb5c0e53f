' Builds a Telerik report of each activity's existing protection (PE) and residual risk (RR)
' percentages for one area in one BCP monitoring run. Each id setter stores its value and also
' writes it into the matching report parameter. IdArea and IdMonitoreoBcp must be set before the
' report is processed, because both NeedDataSource handlers pass them to the monitoring service.
' The report handler fills the detail rows, and the chart handler queries the same data again to
' draw one PE bar and one RR bar per activity, with short activity labels on the X axis. The
' shared functions supply localized captions, the company name and the license line for report
' expressions.
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP

Partial Public Class ReportePEPorAreaAndActividad
    Inherits Telerik.Reporting.Report

    Private _idEmpresa As Integer
    Private _idMonitoreoBcp As Integer
    Private _idArea As Integer
#Region "Constructor"
    Public Sub New()
        InitializeComponent()
        ' Leaving DataSource empty means the report has no bound data of its own, so Telerik
        ' raises NeedDataSource at processing time and the handler below supplies the rows.
        DataSource = Nothing
    End Sub

#End Region
#Region "Propiedades personalizadas"
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the backing field, so the field and the
            ' parameter hold the same id once the setter finishes.
            Me.InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property
    Public Property IdMonitoreoBcp() As Integer
        Get
            Return _idMonitoreoBcp
        End Get
        Set(ByVal value As Integer)
            Me.InicializarMonitoreo(value)
            _idMonitoreoBcp = value
        End Set
    End Property
    Public Property IdArea() As Integer
        Get
            Return _idArea
        End Get
        Set(ByVal value As Integer)
            Me.InicializarArea(value)
            _idArea = value
        End Set
    End Property
    ''' <summary>
    ''' Each Inicializar method writes into a parameter looked up by name, so that name must exist
    ''' in the report definition.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    Protected Sub InicializarMonitoreo(ByVal IdMonitoreoBcp As Integer)
        ReportParameters("IdMonitoreoBcp").Value = IdMonitoreoBcp
    End Sub
    Protected Sub InicializarArea(ByVal IdArea As Integer)
        ReportParameters("IdArea").Value = IdArea
    End Sub
#End Region
#Region "Funciones"
    ''' <summary>
    ''' Returns the nombreEmpresa of the first row only, so it expects CargarEmpresa to return at
    ''' least one row for the id. No return type is declared, so the result is typed Object.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        'CONSULTA DEL SERVICIO
        Dim verMIGlobal2 As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa1 As DsEmpresa
        dsEmpresa1 = verMIGlobal2.CargarEmpresa(IdEmpresa)

        Return dsEmpresa1.tblEmpresa(0).nombreEmpresa
    End Function
    ''' <summary>
    ''' These shared accessors return text from the Idioma resources, which resolve for the current
    ''' UI culture, for use as captions in report expressions.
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
    Public Shared Function ReportePEyRRPorAreaAndActividad() As String
        Return My.Resources.Idioma.ReportePEyRRPorAreaAndActividad
    End Function
    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimientoReq
    End Function

#End Region

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        With CType(Me.Chart1, Telerik.Reporting.Chart)
            .Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
            .Legend.Visible = False

            Dim cSerie1 As New Telerik.Reporting.Charting.ChartSeries
            ' Removing the old series and X-axis items before adding new ones keeps bars and
            ' labels from piling up if the event fires more than once.
            .Series.Clear()
            .PlotArea.XAxis.Clear()

            cSerie1.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
            cSerie1.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
            cSerie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
            cSerie1.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Center
            Dim NombreCorto As String
            Dim Palabra As String
            Dim NombreCorto2 As String
            Dim indice As Integer

            Dim servicioMoni As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
            ' contador is the index of the bar just added for the current row, so the fill color
            ' is applied to that bar.
            Dim contador As Integer = 0
            Dim dtsAreasMonit As DsAreaMonitoreoBcp
            ' This is the same query the report handler runs. Bars and labels follow the order of
            ' these rows, so bar i lines up with label i.
            dtsAreasMonit = servicioMoni.ConsultarProteccionExtenteDeActividadesPorAreaEnMonitoreoActual(Me.IdArea, Me.IdMonitoreoBcp)

            For Each areaMonitBcp As DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow In dtsAreasMonit.TblAreaMonitoreoBcp
                cSerie1.AddItem(Convert.ToDouble(areaMonitBcp.porcentajePE))
                ' Bands by PE value: 39.5 is below 40 and turns red; 79.5 fails the first test,
                ' then passes >39 and <80 and turns yellow; 85 turns green. Any negative value
                ' also turns red.
                If Convert.ToDouble(areaMonitBcp.porcentajePE) < 40 Then
                    cSerie1(contador).Appearance.FillStyle.MainColor = Color.Red
                    cSerie1(contador).Appearance.FillStyle.SecondColor = Color.DarkRed
                    cSerie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    contador += 1
                ElseIf Convert.ToDouble(areaMonitBcp.porcentajePE) > 39 And Convert.ToDouble(areaMonitBcp.porcentajePE) < 80 Then
                    cSerie1(contador).Appearance.FillStyle.MainColor = Color.Yellow
                    cSerie1(contador).Appearance.FillStyle.SecondColor = Color.Gold
                    cSerie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    contador += 1
                ElseIf Convert.ToDouble(areaMonitBcp.porcentajePE) > 79 And Convert.ToDouble(areaMonitBcp.porcentajePE) < 100.01 Then
                    cSerie1(contador).Appearance.FillStyle.MainColor = Color.LightGreen
                    cSerie1(contador).Appearance.FillStyle.SecondColor = Color.Green
                    cSerie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    contador += 1
                End If
                ' The label is built from the first four positions of the space-split description.
                ' Empty entries still use up a position. Words longer than four characters are cut
                ' to four, and shorter words are dropped. For example, "Revision diaria de
                ' servidores" becomes " Revi diar serv", with a leading space.
                NombreCorto = ""
                Palabra = areaMonitBcp.descripcionActividad
                Dim arreglo3() As String = Split(Palabra, " ")
                For indice = 0 To arreglo3.Length - 1
                    If arreglo3(indice) <> "" Then
                        If indice < 4 Then
                            ' Count here is the LINQ count of the characters in the word.
                            If arreglo3(indice).Count > 4 Then
                                NombreCorto2 = arreglo3(indice).Remove(4)
                                NombreCorto = NombreCorto + " " + NombreCorto2
                            End If
                        End If
                    End If
                Next
                Me.Chart1.PlotArea.XAxis.AddItem(NombreCorto)
            Next

            ' The PE series is added first. The variable is then reused for a second series that
            ' shows RR with a fixed fill instead of color bands.
            .Series.Add(cSerie1)
            cSerie1 = New Telerik.Reporting.Charting.ChartSeries
            cSerie1.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
            cSerie1.Appearance.FillStyle.MainColor = Color.Snow
            cSerie1.Appearance.FillStyle.SecondColor = Color.AliceBlue

            cSerie1.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
            cSerie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
            cSerie1.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Center

            ' The rows come in the same order as in the PE loop, so each RR bar pairs with the PE
            ' bar and label of the same activity.
            For Each areaMonitBcp As DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow In dtsAreasMonit.TblAreaMonitoreoBcp
                cSerie1.AddItem(Convert.ToDouble(areaMonitBcp.porcentajeRR))
            Next
            ' Automatic label placement is turned off, so labels sit at a fixed Y offset of 20 and
            ' are rotated by 290 degrees.
            .PlotArea.XAxis.AutoScale = False
            .PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
            .PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
            .PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
            .PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
            .PlotArea.XAxis.AutoScale = False
            .PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
            .PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black


            .Series.Add(cSerie1)
        End With
    End Sub

    Private Sub ReportePEPorAreaAndActividad_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim verMIGlobal As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        ' The data is assigned to the processing instance passed in sender, not to the report
        ' definition, which keeps its DataSource empty.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim dt As New DataTable("Table")
        Dim dts As DsAreaMonitoreoBcp
        dts = verMIGlobal.ConsultarProteccionExtenteDeActividadesPorAreaEnMonitoreoActual(Me.IdArea, Me.IdMonitoreoBcp)
        ' Merge copies the schema and rows of the typed table into a plain DataTable named
        ' "Table", and DataMember points at that name.
        dt.Merge(dts.TblAreaMonitoreoBcp)
        processingReport.DataMember = "Table"
        processingReport.DataSource = dt
    End Sub
    ''' <summary>
    ''' Builds the license footer from a fixed prefix, the localized Licencia text and the
    ''' nombreEmpresa column of the first row in the first table that DaoEmpresa returns.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        'CONSULTA DEL SERVICIO
        Dim verMIGlobal2 As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim CE As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet = CE.LicenciaAdquirida(IdEmpresa)

        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
