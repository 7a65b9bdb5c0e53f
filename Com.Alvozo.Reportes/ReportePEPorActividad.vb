' Builds a Telerik report that compares existing protection with residual risk for the key
' activities of one company's monitoring. The IdEmpresa and IdMonitoreoBcp properties must be set
' before rendering, because both data-source handlers read them to query the monitoring service.
' The report body and Chart1 each make their own query, so the service is called twice per render.
' The shared functions give report expressions localized header text, the company name and a
' license caption.
Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReportePEPorActividad : Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
        ' Leaving DataSource empty lets the NeedDataSource handlers below supply the data at
        ' render time.
        Me.DataSource = Nothing
    End Sub

    Private _idEmpresa As Integer
    ''' <summary>
    ''' Setting this also copies the value into the "IdEmpresa" report parameter, so report
    ''' expressions and the data handlers see the same company.
    ''' </summary>
    Property IdEmpresa() As Integer    '1 parametro
        Set(value As Integer)
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
        Get
            Return _idEmpresa
        End Get
    End Property

    Private _idMonitoreoBcp As Integer
    ''' <summary>
    ''' Like IdEmpresa, the value is mirrored into the "IdMonitoreoBcp" report parameter before it
    ''' is stored.
    ''' </summary>
    Public Property IdMonitoreoBcp() As Integer    '2 parametro
        Set(value As Integer)
            InicializarMonitoreo(value)
            _idMonitoreoBcp = value
        End Set
        Get
            Return _idMonitoreoBcp
        End Get
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    Protected Sub InicializarMonitoreo(ByVal IdMonitoreoBcp As Integer)
        Me.ReportParameters("IdMonitoreoBcp").Value = IdMonitoreoBcp
    End Sub


    ''' <summary>
    ''' Returns the name from the first row of the loaded company table and assumes at least one row
    ''' exists. No return type is declared, so callers receive an Object.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        'Variables
        Dim configuracionEmpresa As Configuracion.IConfiguracionEmpresa
        Dim dsEmpresaActual As DsEmpresa
        'Creando el servicio para recuperar datos
        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        dsEmpresaActual = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        Return dsEmpresaActual.tblEmpresa.Item(0).nombreEmpresa
    End Function

#Region " Llamada a IniIdioma "
    ''' <summary>
    ''' These shared functions read localized strings from resources, so they can be called from
    ''' report expressions without a report instance.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

#End Region

#Region "Llamada a Idioma"

    Public Shared Function Actividad() As String
        Return My.Resources.Idioma.Actividad
    End Function
    Public Shared Function NivelRiesgo() As String
        Return My.Resources.Idioma.NivelRiesgo
    End Function
    ''' <summary>
    ''' The header for the PE percentage uses the resource text for existing protection.
    ''' PorcentajeRR below does the same with the residual-risk text.
    ''' </summary>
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
    Public Shared Function ReportePEyRRPorActividad() As String
        Return My.Resources.Idioma.ReportePEyRRPorActividad
    End Function
#End Region

    ''' <summary>
    ''' Builds both bar series and the X-axis labels on every chart render. The series and axis
    ''' items are cleared first so a repeated render does not add duplicate bars or labels.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(sender As System.Object, e As System.EventArgs) Handles Chart1.NeedDataSource
        'Declaracion del objeto encargado de regresar los datos.
        Dim monitoreoBcp As IMonitoreoBcp, dsMonitoreo As DsActividadMonitoreo
        Dim serieCollectionPE As New Telerik.Reporting.Charting.ChartSeries
        Dim serieCollectionRR As Telerik.Reporting.Charting.ChartSeries

        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.Legend.Visible = False
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        'Definir el tipo de grafica.
        serieCollectionPE.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serieCollectionPE.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        serieCollectionPE.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serieCollectionPE.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        monitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        'Recuperar datos necesarios para las series, palabras 
        dsMonitoreo = monitoreoBcp.ConsultarProteccionExistenteDeActividadesClaveEnMonitoreoActual(IdEmpresa, IdMonitoreoBcp)

        '/********************************PORCENTAJE DE PROTECCION *************************************

        'Construir los datos para la gráfica, dividir por actividad los datos resultantes.

        Dim _IndiceColores As Integer = 0

        'Cargar los puntos.

        For Each FilaActividadMonitoreo As DsActividadMonitoreo.TblActividadMonitoreoRow In dsMonitoreo.TblActividadMonitoreo

            ' Each row adds one bar, and its colour depends on porcentajePE. A value below 40
            ' gives red, 39 < x < 80 gives yellow, and 79 < x < 100.01 gives green. For example,
            ' 39.5 takes the first branch (red) and 79.5 gives yellow.
            serieCollectionPE.AddItem(CType(FilaActividadMonitoreo.porcentajePE, Double))
            'Set Points colors by Y-values 
            If CType(FilaActividadMonitoreo.porcentajePE, Double) < 40 Then
                serieCollectionPE.Item(_IndiceColores).Appearance.FillStyle.MainColor = Color.Red
                serieCollectionPE.Item(_IndiceColores).Appearance.FillStyle.SecondColor = Color.DarkRed
                serieCollectionPE.Appearance.TextAppearance.TextProperties.Color = Color.Black
                ' _IndiceColores points at the bar just added and only advances when one of the
                ' three ranges matches. Item(_IndiceColores) therefore stays aligned with the row
                ' only while every value falls in a range.
                _IndiceColores += 1
            ElseIf 39 < CType(FilaActividadMonitoreo.porcentajePE, Double) And CType(FilaActividadMonitoreo.porcentajePE, Double) < 80 Then
                serieCollectionPE.Item(_IndiceColores).Appearance.FillStyle.MainColor = Color.Yellow
                serieCollectionPE.Item(_IndiceColores).Appearance.FillStyle.SecondColor = Color.Gold
                serieCollectionPE.Appearance.TextAppearance.TextProperties.Color = Color.Black
                _IndiceColores += 1
            ElseIf 79 < CType(FilaActividadMonitoreo.porcentajePE, Double) And CType(FilaActividadMonitoreo.porcentajePE, Double) < 100.01 Then
                serieCollectionPE.Item(_IndiceColores).Appearance.FillStyle.MainColor = Color.LightGreen
                serieCollectionPE.Item(_IndiceColores).Appearance.FillStyle.SecondColor = Color.Green
                serieCollectionPE.Appearance.TextAppearance.TextProperties.Color = Color.Black
                _IndiceColores += 1
            End If

            '--------------------------------------------------------------------------------------'
            '------------------------------EJE X----------------------------------------------------'
            '--------------------------------------------------------------------------------------'


            Dim tokenCharLenghtPE, varToken, prueba As String
            tokenCharLenghtPE = "" 'Se inicializa la variable 
            varToken = FilaActividadMonitoreo.descripcionActividad 'Se rellena incialmete con los datos de la columna.
            ' The activity description is split on single spaces, so consecutive spaces produce
            ' empty tokens. Those tokens are skipped but still use up one of the first four
            ' indexes.
            Dim splitArr() As String = Split(varToken, " ") 'Se le proporciona el objeto a separar los string en el arreglo(se utilizara regularmente el espacio)

            For indice = 0 To (splitArr.Length() - 1) 'Se inicia para el recorrido del arreglo para obtener las palabras almacnadas
                'y buscar las que necesitamos
                If splitArr(indice) <> "" Then 'Porque toma palabras vacias ""

                    If indice < 4 Then 'Como se necesitan solo los primeros 4 cuando se busca en los strings
                        ' Counting the string as an enumerable gives its character count. Only
                        ' tokens longer than four characters are kept, cut to their first four
                        ' letters. For example, "Gestion de pagos a proveedores" gives " Gest
                        ' pago": "de" and "a" are too short, and "proveedores" is at index 4. A
                        ' description with no qualifying word gives an empty label.
                        If Linq.Enumerable.Count(splitArr(indice)) > 4 Then

                            prueba = splitArr(indice).Remove(4)

                            tokenCharLenghtPE = tokenCharLenghtPE & " " & prueba

                        End If
                    End If

                End If
            Next

            ' One axis label is added per row, in the same order as the bars, so labels line up
            ' with their activities.
            Chart1.PlotArea.XAxis.AddItem(tokenCharLenghtPE)

        Next 'Siguiente actividad de Monitoreo 

        ' The PE series is added before the RR series, so PE bars are drawn first for each
        ' activity.
        Chart1.Series.Add(serieCollectionPE)
        '/********************************RIESGO RESIDUAL*************************************

        serieCollectionRR = New Telerik.Reporting.Charting.ChartSeries
        serieCollectionRR.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serieCollectionRR.Appearance.FillStyle.MainColor = Color.Snow
        serieCollectionRR.Appearance.FillStyle.SecondColor = Color.AliceBlue
        serieCollectionRR.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center

        serieCollectionRR.Appearance.TextAppearance.TextProperties.Color = Color.Black

        serieCollectionRR.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        For Each FilaActividadMonitoreo As DsActividadMonitoreo.TblActividadMonitoreoRow In dsMonitoreo.TblActividadMonitoreo

            serieCollectionRR.AddItem(CType(FilaActividadMonitoreo.porcentajeRR, Double))

        Next 'Siguiente actividad de Monitoreo

        ' Turning off auto-scale makes the axis use the labels added in the loop instead of
        ' generated values. The labels are rotated and pushed down so the short abbreviations do
        ' not overlap.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        Chart1.Series.Add(serieCollectionRR)

    End Sub

    ''' <summary>
    ''' The sender is the processing instance of the report, and that instance is the one that
    ''' receives the data. The typed activity table is merged into an empty table named "Table",
    ''' which copies its columns and rows. DataMember is set to the same name so report fields bind
    ''' to it.
    ''' </summary>
    Private Sub ReportePEPorActividad_NeedDataSource(sender As System.Object, e As System.EventArgs) Handles MyBase.NeedDataSource
        'Declaracion del objeto encargado de regresar los datos.
        Dim monitoreoBcp As IMonitoreoBcp, dsActividadesBcp As DsActividadMonitoreo

        monitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        'Casting the object as report processing report 
        Dim processingReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)
        Dim myTable As New DataTable("Table")
        dsActividadesBcp = monitoreoBcp.ConsultarProteccionExistenteDeActividadesClaveEnMonitoreoActual(Me.IdEmpresa, Me.IdMonitoreoBcp)

        myTable.Merge(dsActividadesBcp.TblActividadMonitoreo)

        processingReport.DataMember = "Table"
        processingReport.DataSource = myTable

    End Sub

    ''' <summary>
    ''' Builds the license caption from a fixed product prefix, the localized license word, and
    ''' nombreEmpresa from the first row of the first table returned by LicenciaAdquirida. It
    ''' assumes that result has at least one row.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracionEmpresa As Configuracion.IConfiguracionEmpresa

        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim daoConfigEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()
        Dim dtsetLicenciaAdquirida As DataSet = daoConfigEmpresa.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dtsetLicenciaAdquirida.Tables(0).Rows(0)("nombreEmpresa")
    End Function
End Class
