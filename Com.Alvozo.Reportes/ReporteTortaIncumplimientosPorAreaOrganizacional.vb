' Builds a pie chart for one office/area row of a monitoring, with one slice per noncompliance
' reason of that monitoring, sized by how many times the reason occurs in that office. The
' IdEmpresa and IdEstudio setters push their values into report parameters. IdMonitoreo and Fila
' are plain fields that the chart handler reads, so they must be set before the chart asks for
' data. ExisteInfo runs the same queries without a chart and reports whether any reason has a
' nonzero count for the row.
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteTortaIncumplimientosPorAreaOrganizacional
    Inherits Telerik.Reporting.Report

    Private _idEmpresa As Integer
    Private _idEstudio As Integer
    Private _idMonitoreo As Integer
    ''' <summary>
    ''' Zero-based position in the office rows returned for the monitoring, not an office id.
    ''' </summary>
    Private _fila As Integer


    Public Sub New()
        InitializeComponent()
        ' The report body gets no data source; the chart fills itself in Chart1_NeedDataSource.
        DataSource = Nothing
    End Sub

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' Writes the value into the report parameter named "IdEmpresa", which must be defined
            ' among the report's parameters.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    Public Property IdMonitoreo() As Integer
        Get
            Return _idMonitoreo
        End Get
        Set(ByVal value As Integer)
            ' Unlike IdEmpresa and IdEstudio, this and Fila reach no report parameter and only
            ' matter to the chart handler.
            _idMonitoreo = value
        End Set
    End Property

    Public Property Fila() As Integer
        Get
            Return _fila
        End Get
        Set(ByVal value As Integer)
            _fila = value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopLeft
        Chart1.Legend.Visible = False
        Dim colores As System.Drawing.Color()
        Dim serie As New Telerik.Reporting.Charting.ChartSeries
        ' Clearing first keeps a repeated data request from stacking a second pie on the first.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        serie.Name = "Riesgos"
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Pie

        Dim ctrl As ISistemaGestionRiesgosEtapaSiete = _
                        CType(LocalizadorServicios.ObtenerServicio( _
                            LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), _
                        ISistemaGestionRiesgosEtapaSiete)

        Dim ds2 As LogicaNegocio.DsMotivoIncumplimiento = ctrl.ConsultarMotivosIncumplimientoPorIDMonitoreo(IdMonitoreo)

        Dim ds As LogicaNegocio.DsEstudioOficina = ctrl.ConsultarAreasOficinasParaMonitoreo(IdMonitoreo)
        Dim drTablaNormal As DsEstudioOficina.TblEstudioOficinaRow
        ' Fila picks the office row by position, so an index outside the returned rows raises an
        ' exception.
        drTablaNormal = ds.TblEstudioOficina(Fila)
        Dim valorPresencia As Integer
        For Each drNormaEsta As DsMotivoIncumplimiento.TblMotivoIncumplimientoRow In ds2.TblMotivoIncumplimiento
            valorPresencia = ctrl.ConsultarNumeroVecesPresecenciaMotivoIncEnOficina(drTablaNormal.idEstudioOficina, drNormaEsta.idMotivoIncumplimiento)
            ' Every reason gets an item even when its count is 0, labelled with the reason id.
            serie.AddItem(valorPresencia, drNormaEsta.idMotivoIncumplimiento)
        Next

        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black

        Dim j As Integer = 0
        ' Nine colours at indexes 0 to 8; the tenth item finds j = 9, resets to 0 and reuses
        ' Purple. Setting the main and second fill colours to the same value gives each slice a
        ' solid colour.
        colores = {Color.Purple, Color.SteelBlue, Color.Aqua, Color.Yellow, Color.Navy, Color.Green, Color.Blue, Color.Red, Color.Cyan}
        For Each serieItem As Telerik.Reporting.Charting.ChartSeriesItem In serie.Items
            If (j > 8) Then
                j = 0
            End If
            serieItem.Appearance.FillStyle.MainColor = colores(j)
            serieItem.Appearance.FillStyle.SecondColor = colores(j)
            j = j + 1
        Next

        Chart1.Series.Add(serie)


    End Sub

    ''' <summary>
    ''' Returns True on the first reason with a nonzero count for the row. It returns False when
    ''' every count is 0 or the monitoring has no reasons, because valorPresencia then stays 0. The
    ''' return type is not declared, so it is Object.
    ''' </summary>
    Public Shared Function ExisteInfo(ByVal IdMonitoreo As Integer, ByVal fila As Integer)

        Dim ctrl As ISistemaGestionRiesgosEtapaSiete = _
                            CType(LocalizadorServicios.ObtenerServicio( _
                                LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), _
                            ISistemaGestionRiesgosEtapaSiete)

        Dim ds2 As LogicaNegocio.DsMotivoIncumplimiento = ctrl.ConsultarMotivosIncumplimientoPorIDMonitoreo(IdMonitoreo)

        Dim ds As LogicaNegocio.DsEstudioOficina = ctrl.ConsultarAreasOficinasParaMonitoreo(IdMonitoreo)
        Dim drTablaNormal As DsEstudioOficina.TblEstudioOficinaRow
        drTablaNormal = ds.TblEstudioOficina(fila)

        Dim valorPresencia As Integer = 0
        For Each drNormaEsta As DsMotivoIncumplimiento.TblMotivoIncumplimientoRow In ds2.TblMotivoIncumplimiento
            valorPresencia = ctrl.ConsultarNumeroVecesPresecenciaMotivoIncEnOficina(drTablaNormal.idEstudioOficina, drNormaEsta.idMotivoIncumplimiento)
            If valorPresencia > 0 Then
                Exit For
            End If
        Next

        If valorPresencia > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

End Class
