Imports System.Drawing
Imports Com.Alvozo.AccesoDatosImpl
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles
Imports Telerik.Reporting.Processing


Partial Public Class ReportePEPorOficinaAndActividad
    Inherits Telerik.Reporting.Report
    Public Sub New()
        MyBase.New()
        'Required for telerik Reporting designer support
        Me.InitializeComponent()

        ' The data source is left empty so that NeedDataSource is raised and loads the rows when
        ' the report is processed.
        Me.DataSource = Nothing
    End Sub
    ' Identifcador de empresa
    Dim _idEmpresa As Integer
    ' Identificador de monitoreoBcp
    Dim _idMonitoreoBcp As Integer
    ' Identificador de oficina
    Dim _idOficina As Integer
    ''' <summary>
    ''' Propiedad accesora para la siguiente informacion:
    ''' Identificador de empresa
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' Inicializar empresa
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set

    End Property

    ''' <summary>
    ''' Propiedad accesora para la siguiente informacion:
    ''' Identificador de monitoreoBcp
    ''' </summary>
    Public Property IdMonitoreoBcp() As Integer
        Get
            Return _idMonitoreoBcp
        End Get
        Set(ByVal value As Integer)
            ' Inicializar monitoreo
            InicializarMonitoreo(value)
            _idMonitoreoBcp = value
        End Set

    End Property

    ''' <summary>
    ''' Propiedad accesora para la siguiente informacion:
    ''' Identificador de oficina
    ''' </summary>
    Public Property IdOficina() As Integer
        Get
            Return _idOficina
        End Get
        Set(ByVal value As Integer)
            ' Inicializar oficina
            InicializarOficina(value)
            _idOficina = value
        End Set

    End Property

    ''' <summary>
    ''' Metodo encargado de inicializar los parametros
    ''' </summary>
    ''' <param name="IdEmpresa">Identificador de empresa</param>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' The parameter name must match the one declared in InitializeComponent.
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    ''' <summary>
    ''' Metodo encargado de inicializar los parametros
    ''' </summary>
    ''' <param name="IdMonitoreoBcp">Identificador de MonitoreoBcp</param>
    Protected Sub InicializarMonitoreo(ByVal IdMonitoreoBcp As Integer)
        Me.ReportParameters("IdMonitoreoBcp").Value = IdMonitoreoBcp
    End Sub
    ''' <summary>
    ''' Metodo encargado de inicializar los parametros
    ''' </summary>
    ''' <param name="IdOficina">Identificador de Oficina</param>
    Protected Sub InicializarOficina(ByVal IdOficina As Integer)
        Me.ReportParameters("IdOficina").Value = IdOficina
    End Sub
    ''' <summary>
    ''' Metodo que obtiene el nombre de la empresa actual
    ''' para utilizarlo gereramente como titulo.
    ''' </summary>
    ''' <returns>Nombre de la empresa</returns>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        ' Servicio de acceso a datos.
        Dim servicio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        ' Datos de la empresa.
        Dim datos = servicio.CargarEmpresa(IdEmpresa)
        ' Retornar el nombre
        Return datos.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' Texto.
    ''' </summary>
    ''' <returns>Cadena con el texto.</returns>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    ''' <summary>
    ''' Texto.
    ''' </summary>
    ''' <returns>Cadena con el texto.</returns>
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function


    ''' <summary>
    ''' Texto.
    ''' </summary>
    ''' <returns>Cadena con el texto.</returns>
    Public Shared Function ActividadClave() As String
        Return My.Resources.Idioma.Actividad
    End Function

    ''' <summary>
    ''' Texto.
    ''' </summary>
    ''' <returns>Cadena con el texto.</returns>
    Public Shared Function NivelRiesgo() As String
        Return My.Resources.Idioma.NivelRiesgo
    End Function

    ''' <summary>
    ''' Texto.
    ''' </summary>
    ''' <returns>Cadena con el texto.</returns>
    Public Shared Function PorcentajePE() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    ''' <summary>
    ''' Texto.
    ''' </summary>
    ''' <returns>Cadena con el texto.</returns>
    Public Shared Function PorcentajeRR() As String
        Return My.Resources.Idioma.RiesgoResidual
    End Function

    ''' <summary>
    ''' Texto.
    ''' </summary>
    ''' <returns>Cadena con el texto.</returns>
    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function

    ''' <summary>
    ''' Texto.
    ''' </summary>
    ''' <returns>Cadena con el texto.</returns>
    Public Shared Function ReportePEyRRPorOficinaAndActividad() As String
        Return My.Resources.Idioma.ReportePEyRRPorOficinaAndActividad
    End Function
    ''' <summary>
    ''' Texto.
    ''' </summary>
    ''' <returns>Cadena con el texto.</returns>
    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimientoReq
    End Function
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, AlignedPositions)

        Chart1.Legend.Visible = False

        Dim seriesAux As New ChartSeries()

        ' The series and axis items are cleared first, so a repeated render does not add to the
        ' items from an earlier one.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()


        seriesAux.Type = ChartSeriesType.Bar
        seriesAux.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, AlignedPositions)
        seriesAux.Appearance.TextAppearance.TextProperties.Color = Color.Black
        seriesAux.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        Dim BCP As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        Dim numero As Integer = 0
        Dim data = BCP.ConsultarProteccionExtenteDeActividadesPorOficinaEnMonitoreoActual(IdOficina, IdMonitoreoBcp)
        For Each fila In data.TblOficinaMonitoreoBcp
            seriesAux.AddItem(CType(fila.porcentajePE, Double))


            ' Protection percentages pick the bar colour: below 40 is red, 40 up to under 80 is
            ' yellow, and 80 up to 100 is green. For example, 39.5 is red, 79.5 is yellow and 100
            ' is green. The colour is set on the item just added, found by numero.
            If (CType(fila.porcentajePE, Double) < 40) Then
                seriesAux(numero).Appearance.FillStyle.MainColor = Color.Red
                seriesAux(numero).Appearance.FillStyle.SecondColor = Color.DarkRed
                seriesAux.Appearance.TextAppearance.TextProperties.Color = Color.Black
                numero = (numero + 1)
            ElseIf (39 < CType(fila.porcentajePE, Double) And CType(fila.porcentajePE, Double) < 80) Then
                seriesAux(numero).Appearance.FillStyle.MainColor = Color.Yellow
                seriesAux(numero).Appearance.FillStyle.SecondColor = Color.Gold
                seriesAux.Appearance.TextAppearance.TextProperties.Color = Color.Black
                numero = (numero + 1)
            ElseIf (79 < CType(fila.porcentajePE, Double) And CType(fila.porcentajePE, Double) < 100.01) Then
                seriesAux(numero).Appearance.FillStyle.MainColor = Color.LightGreen
                seriesAux(numero).Appearance.FillStyle.SecondColor = Color.Green
                seriesAux.Appearance.TextAppearance.TextProperties.Color = Color.Black
                numero = (numero + 1)
            End If
            ' Dividir las lineas sobre un espacio en blanco
            Dim resultado As String = ""
            Dim cadena = fila.descripcionActividad
            ' The axis label keeps at most the first four words, split on single spaces. Each kept
            ' word is cut to its first four characters and prefixed with a space. Words of four
            ' characters or fewer are dropped. For example, "Control de acceso físico" becomes "
            ' Cont acce físi". A blank description gives an empty label.
            Dim descripciones = Split(cadena, " ", -1)

            ' Cohibir descrpcion a 4 palabras
            For i As Integer = 0 To descripciones.Length - 1
                If descripciones(i) <> "" AndAlso i < 4 AndAlso descripciones(i).Count > 4 Then
                    Dim descrpcionCortada As String
                    descrpcionCortada = descripciones(i).Remove(4)
                    resultado = resultado & " " & descrpcionCortada
                End If
            Next
            ' One axis item is added per row, in the same order as the bars, so label i sits under
            ' bar i of both series.
            Chart1.PlotArea.XAxis.AddItem(resultado)

        Next

        ' The protection series is added before the residual-risk series, so it is drawn as the
        ' first bar in each pair.
        Chart1.Series.Add(seriesAux)

        seriesAux = New ChartSeries()

        seriesAux.Type = ChartSeriesType.Bar
        seriesAux.Appearance.FillStyle.MainColor = Color.Snow
        seriesAux.Appearance.FillStyle.SecondColor = Color.AliceBlue
        seriesAux.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, AlignedPositions)
        seriesAux.Appearance.TextAppearance.TextProperties.Color = Color.Black
        seriesAux.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        ' This walks the same rows in the same order as the first loop, so each residual-risk bar
        ' lines up with its protection bar and label.
        For Each fila In data.TblOficinaMonitoreoBcp
            seriesAux.AddItem(CType(fila.porcentajeRR, Double))
        Next
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        ' The labels are turned to 290 degrees and placed 20 units down, so the long labels do not
        ' overlap.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        Chart1.Series.Add(seriesAux)

    End Sub

    Private Sub ReportePEPorOficinaAndActividad_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Me.NeedDataSource


        Dim BCP As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)

        ' The rows are bound to the processing instance for this render only. The report
        ' definition keeps no data source, so the event fires again next time.
        Dim processingReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)

        Dim dt As New System.Data.DataTable("Table")
        ' This is the same query the chart runs, so the detail rows and the bars show the same
        ' activities.
        Dim data = BCP.ConsultarProteccionExtenteDeActividadesPorOficinaEnMonitoreoActual(IdOficina, IdMonitoreoBcp)
        ' Merge copies the rows into a table named "Table", which is the name given as DataMember
        ' below.
        dt.Merge(data.TblOficinaMonitoreoBcp)

        processingReport.DataMember = "Table"
        processingReport.DataSource = dt

    End Sub

    ''' <summary>
    ''' Texto.
    ''' </summary>
    ''' <returns>Cadena con el texto.</returns>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        ' Servicio de acceso a datos.
        Dim servicio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)

        Dim dao As Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa = New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa

        ' Datos de la empresa.
        ' Nombre de la empresa en la licencia
        Dim ds As System.Data.DataSet = dao.LicenciaAdquirida(IdEmpresa)

        Dim nomEmpresaLicencia As String = "ControlRisk®, " + My.Resources.Idioma.Licencia + " "

        ' Expects at least one row in the first table, with a nombreEmpresa column, for the
        ' company.
        Return nomEmpresaLicencia & ds.Tables(0).Rows(0)("nombreEmpresa")

    End Function
End Class
