' Builds a Telerik report that lists the existing-protection and residual-risk percentages for
' each area type in a BCP monitoring, and charts them. Setting IdEmpresa and IdMonitoreoBcp copies
' each value into the matching report parameter and also keeps it in a field. Both data-source
' handlers read those fields, so the two properties must be set before the report is processed.
' The report's own NeedDataSource handler copies the service's typed table into a plain table. The
' chart's handler runs the same query again and builds a colored protection series plus a
' residual-risk series. Shared functions supply localized captions, the company name and the
' license line.
Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Telerik.Reporting
Imports Telerik.Reporting.Charting

Partial Public Class ReportePEPorTipoAreaBcp
    Inherits Telerik.Reporting.Report

#Region "Constructor"

    Public Sub New()


        'This call is required by the report designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.DataSource = Nothing

    End Sub

#End Region

#Region "Propiedades"

    Private _idEmpresa As Int32
    ''' <summary>
    ''' The setter writes the report parameter before it stores the field, so the report must define
    ''' a parameter named IdEmpresa.
    ''' </summary>
    Public Property IdEmpresa() As Int32
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Int32)
            Me.InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Private _idMonitoreoBcp As Int32
    ''' <summary>
    ''' Like IdEmpresa, this setter needs a report parameter named IdMonitoreoBcp, and it updates
    ''' that parameter before the field.
    ''' </summary>
    Public Property IdMonitoreoBcp() As Int32
        Get
            Return _idMonitoreoBcp
        End Get
        Set(ByVal value As Int32)
            Me.InicializarMonitoreo(value)
            _idMonitoreoBcp = value
        End Set
    End Property

#End Region

#Region "Metodos"


    ''' <summary>
    ''' The parameter is found by its name string, so renaming the parameter in the designer means
    ''' this lookup no longer finds it.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Int32)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Protected Sub InicializarMonitoreo(ByVal IdMonitoreoBcp As Int32)
        Me.ReportParameters("IdMonitoreoBcp").Value = IdMonitoreoBcp
    End Sub

#End Region

#Region "Funciones utilizadas en el reporte"

    'Nombre de empresa
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Int32)

        'Servicios
        Dim servicioEmpresa As Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)
        ' Only row 0's name is returned, so the call expects the service to return at least one
        ' company row for the id.
        Dim dsEmpresaActual As DsEmpresa = servicioEmpresa.CargarEmpresa(IdEmpresa)

        'Regreso el nombre de la empresa
        Return dsEmpresaActual.tblEmpresa(0).nombreEmpresa

    End Function

    ' Pagina
    Public Shared Function Pagina() As String
        ' Each caption function returns a string from the Idioma resources, so the text follows
        ' the resource culture in effect when the report renders.
        Return My.Resources.Idioma.Pagina
    End Function

    'NombreEmpresa
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    ' TIpo de Area
    Public Shared Function TipoArea() As String
        Return My.Resources.Idioma.TipoArea
    End Function

    ' NIvel de Riesgo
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

    Public Shared Function ReportePEyRRPorTipoAreaBcp() As String
        Return My.Resources.Idioma.ReportePEyRRPorTipoAreaBcp
    End Function

    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimientoReq
    End Function

#End Region

#Region "Acceso a datos"


    ''' <summary>
    ''' Uses the stored _idEmpresa and _idMonitoreoBcp fields, not the report parameters, so if the
    ''' properties are left unset both ids are zero.
    ''' </summary>
    Private Sub ReportePEPorTipoAreaBcp_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim servicioMonitoreoBcp As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)

        'Fuente de datos
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        'Creo una datatable porque utilizo un tipado del dataset porque así puedo utilizar el mismo reporte para 2 dataset deferentes (al utilizar MERGE)
        Dim tableResultado As DataTable = New DataTable("Table")

        Dim dsResultadoPorTipoArea = servicioMonitoreoBcp.ConsultarProteccionExtenteDeTiposAreaEnMonitoreoActual(Me.IdEmpresa, Me.IdMonitoreoBcp)


        ' Agrego los datos del dataset tipado al dataset a retornar
        tableResultado.Merge(dsResultadoPorTipoArea.TblTipoAreaMonitoreo)

        ' DataMember names the table created above, so the two "Table" strings must stay equal.
        processingReport.DataMember = "Table"
        processingReport.DataSource = tableResultado


    End Sub

#End Region

#Region "Grafica"

    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        ' The legend position is set but has no visible effect, because the next line hides the
        ' legend.
        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Charting.Styles.AlignedPositions)
        Chart1.Legend.Visible = False
        Dim serie As New Charting.ChartSeries

        ' Clears the series and axis items first so a repeated call does not stack bars or labels
        ' from an earlier run.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        serie.Type = CType(2, ChartSeriesType)
        serie.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Charting.Styles.AlignedPositions)

        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        Dim servicioMonitoreoBcp As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        ' Repeats the report's data query, so the chart matches the table only while the service
        ' returns the same rows for both calls.
        Dim dsResultadoPorTipoArea = servicioMonitoreoBcp.ConsultarProteccionExtenteDeTiposAreaEnMonitoreoActual(Me.IdEmpresa, Me.IdMonitoreoBcp)

        ' i is the index of the item just added, so its fill can be colored. It advances only when
        ' one of the three bands matches.
        Dim i As Integer = 0

        For Each row As LogicaNegocio.DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow In dsResultadoPorTipoArea.TblTipoAreaMonitoreo
            serie.AddItem(CDbl(row.porcentajePE))
            ' The bands are: below 40 is red, above 39 and below 80 is yellow, and above 79 up to
            ' 100 is green. For example, 39.5 is red, 79.5 is yellow and 80 is green.
            If CDbl(row.porcentajePE) < 40 Then
                serie.Item(i).Appearance.FillStyle.MainColor = Color.Red
                serie.Item(i).Appearance.FillStyle.SecondColor = Color.DarkRed
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i += 1
            ElseIf CDbl(row.porcentajePE) > 39 And CDbl(row.porcentajePE) < 80 Then
                serie.Item(i).Appearance.FillStyle.MainColor = Color.Yellow
                serie.Item(i).Appearance.FillStyle.SecondColor = Color.Gold
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i += 1
            ElseIf CDbl(row.porcentajePE) > 79 And CDbl(row.porcentajePE) < 100.01 Then
                serie.Item(i).Appearance.FillStyle.MainColor = Color.LightGreen
                serie.Item(i).Appearance.FillStyle.SecondColor = Color.Green
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i += 1
            End If

            'Aqui reduzco el valor deselos datos del eje x para que 
            'en la grafica queden mas cortos y no se empalmen entre ellos
            'Solo lo hago para cuando se traen desde la BD 
            Dim cadena As String
            cadena = ""
            Dim separado As String
            ' Builds a short axis label from the words at indexes 0 to 3. A word longer than four
            ' characters is cut to its first four characters, and shorter words are dropped. For
            ' example, "Centro de Datos Principal" becomes " Cent Dato Prin". Empty entries from
            ' doubled spaces still use up one of the four indexes.
            Dim aseparado() As String = Split(row.descripcionTipoArea, " ")
            Dim y As Integer

            For y = 0 To (aseparado.Length - 1)

                If aseparado(y) <> "" Then
                    If Not y >= 4 Then
                        If aseparado(y).Count > 4 Then

                            separado = aseparado(y).Remove(4)
                            cadena = cadena & " " & separado

                        End If
                    End If
                End If
            Next

            ' One label is added per row, in the same order as the bars, so labels and items line
            ' up by position.
            Chart1.PlotArea.XAxis.AddItem(cadena)
        Next

        Chart1.Series.Add(serie)

        ' The second series holds the residual-risk percentages with one uniform fill. Its items
        ' are added in the same row order, so each one shares an axis label with its protection
        ' bar.
        serie = New Charting.ChartSeries
        serie.Type = CType(2, ChartSeriesType)
        serie.Appearance.FillStyle.MainColor = Color.Snow
        serie.Appearance.FillStyle.SecondColor = Color.AliceBlue
        serie.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Charting.Styles.AlignedPositions)
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        For Each row As LogicaNegocio.DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow In dsResultadoPorTipoArea.TblTipoAreaMonitoreo
            serie.AddItem(CDbl(row.porcentajeRR))
        Next


        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        ' With automatic positioning off, the labels are drawn at a fixed Y offset of 20 and
        ' rotated 290 degrees.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Charting.Styles.ChartAxisVisibility.[True]

        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        Chart1.Series.Add(serie)

    End Sub

#End Region

#Region "Licencia"

    ''' <summary>
    ''' Returns the license footer: a fixed product prefix, the localized word for license, and the
    ''' licensed company name.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Int32) As String


        'Servicios
        Dim serviciEmpresa As Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)

        Dim esistemaDao As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()
        ' Reads the license data through the data-access class directly, not through the service
        ' located above.
        Dim esistema As DataSet = esistemaDao.LicenciaAdquirida(IdEmpresa)

        ' Takes the nombreEmpresa column of the first row of the first table, so at least one row
        ' must come back for IdEmpresa.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & esistema.Tables(0).Rows(0).Item("nombreEmpresa")

    End Function

#End Region

End Class
