' Builds a report of inherent risk per threat for one category study, with a bar chart coloured by
' each threat's level. The three Id properties copy their value into report parameters of the same
' name. Both NeedDataSource handlers read IdEstudioCategoria and each calls the consolidated
' inherent-risk service on its own. The report body gets the rows as a table named "Table", while
' the chart adds one bar and one shortened axis label per row, in row order. Shared functions
' supply localized captions, the title, the company name and the licence line.
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteConsolidadoGeneralRiesgoInherenteProcesosYCategoriasYAmenazas
    Inherits Telerik.Reporting.Report
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.DataSource = Nothing

    End Sub

    Dim _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The setter writes the report parameter before the field, and the getter returns only
            ' the field, which is 0 until assigned.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Dim _idEstudioCategoria As Integer
    Public Property IdEstudioCategoria() As Integer
        Get
            Return _idEstudioCategoria
        End Get
        Set(ByVal value As Integer)
            ' Both NeedDataSource handlers pass this value to the service, so it has to be
            ' assigned before the report is processed or they query with 0.
            InicializarEstudioCategoria(value)
            _idEstudioCategoria = value
        End Set
    End Property

    Dim _idTipoProceso As Integer
    Public Property IdTipoProceso() As Integer
        Get
            Return _idTipoProceso
        End Get
        Set(ByVal value As Integer)
            InicializarTipoProceso(value)

            _idTipoProceso = value
        End Set
    End Property

    Protected Sub InicializarTipoProceso(ByVal IdTipoProceso As Integer)
        Me.ReportParameters("IdTipoProceso").Value = IdTipoProceso
    End Sub

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Protected Sub InicializarEstudioCategoria(ByVal IdEstudioCategoria As Integer)
        Me.ReportParameters("IdEstudioCategoria").Value = IdEstudioCategoria
    End Sub
    ''' <summary>
    ''' Loads the company by id and returns nombreEmpresa from the first row, so an empty tblEmpresa
    ''' makes the index throw.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        'se recibe el parametro enviado por la aplicacion
        Dim srvConfiguracionEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = _
            LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresas As LogicaNegocio.DsEmpresa = srvConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        Return dsEmpresas.tblEmpresa(0).nombreEmpresa
    End Function
    ''' <summary>
    ''' These captions come from the Idioma resources, resolved for the current UI culture.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenaza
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

    Public Shared Function ReporteConsolidadoGeneralRiesgoInherenteProcesosCategoriasYAmenazas(ByVal IdTipoProceso As Integer) As String
        Try
            ' An IdTipoProceso of 0 gives the general title. Any other value loads that
            ' macroprocess type and places the NOMBRETIPO of its first row into the typed-title
            ' format string.
            If (IdTipoProceso <> 0) Then

                Dim srvConfiguracionTipoProcessoAmenaza As LogicaNegocio.Configuracion.IConfiguracionEmpresa = _
               LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)

                Dim strNombreTipoProceso As String
                Dim dsTipoProceso As LogicaNegocio.DsTipoMacroproceso = srvConfiguracionTipoProcessoAmenaza.CargarTipoMacroproceso(IdTipoProceso)

                strNombreTipoProceso = dsTipoProceso.TblTipoMacroproceso(0).NOMBRETIPO
                Return String.Format(My.Resources.IdiomaConsolidado.ReporteConsolidadoTipoProcesoRiesgoInherenteProcesosCategoriasYAmenazas, strNombreTipoProceso)

            Else
                Return My.Resources.IdiomaConsolidado.ReporteConsolidadoGeneralRiesgoInherenteProcesosCategoriasYAmenazas
            End If

        Catch ex As Exception
            ' Any failure, such as a type id with no row, reaches the caller.
            Throw ex
        End Try

    End Function
    Private Sub ReporteConsolidadoGeneralRiesgoInherenteProcesosCategoriasYAmenazas_NeedDataSource(sender As Object, e As System.EventArgs) Handles Me.NeedDataSource
        Dim srvConsolidadoRiesgoInherente As LogicaNegocio.IConsolidadoRiesgoInherente = _
       LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConsolidadoRiesgoInherente)

        'declaracion de variables
        Dim processingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)

        ' The name "Table" matches the DataMember set below, which binds the report to this table.
        Dim tblEstudioAmenaza As DataTable = New DataTable("Table")

        Dim dsEstudioAmenaza As LogicaNegocio.DsEstudioAmenaza = _
        srvConsolidadoRiesgoInherente.ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoriaYAmenazas(IdEstudioCategoria)

        'se llena la primera tabla 
        tblEstudioAmenaza.Merge(dsEstudioAmenaza.TblEstudioAmenaza)

        ' These are set on the processing instance passed as sender, not on the report definition.
        processingReport.DataMember = "Table"
        processingReport.DataSource = tblEstudioAmenaza

    End Sub
   
    ''' <summary>
    ''' Rebuilds the chart from its own call to the service, adding bar i and axis label i in the
    ''' same pass so each label sits under its bar.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(sender As Object, e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomLeft
        Chart1.Legend.Visible = False

        'limpiar chart
        Chart1.Series.Clear()
        ' Clearing old series and axis items first keeps a repeated NeedDataSource from stacking
        ' extra bars and labels.
        Chart1.PlotArea.XAxis.Clear()

        Dim series1 As New Telerik.Reporting.Charting.ChartSeries()
        series1.Name = "Amenazas"
        series1.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

        ' These are the default fills, kept by any bar whose level matches none of the three
        ' colours below.
        series1.Appearance.FillStyle.MainColor = Color.YellowGreen
        series1.Appearance.FillStyle.SecondColor = Color.Green


        series1.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        series1.Appearance.TextAppearance.TextProperties.Color = Color.Black
        series1.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        Dim srvConsolidadoRiesgoInherente As LogicaNegocio.IConsolidadoRiesgoInherente = _
            LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim dsEstudioAmenaza As LogicaNegocio.DsEstudioAmenaza = _
            srvConsolidadoRiesgoInherente.ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoriaYAmenazas(IdEstudioCategoria)
        Dim strAcortado As String
        Dim strPalabra As String
        Dim contador As Integer = 0

        For Each dataRow As LogicaNegocio.DsEstudioAmenaza.TblEstudioAmenazaRow In dsEstudioAmenaza.TblEstudioAmenaza.Rows
            series1.AddItem(dataRow.riesgoInherente)
            ' The comparisons are exact and case-sensitive, so "Rojo" or "rojo " falls through to
            ' the Else branch.
            If dataRow.colorNivel = "rojo" Then
                ' contador is the index of the last series item added, and it advances once for
                ' every row, whatever its colorNivel.
                series1(contador).Appearance.FillStyle.MainColor = Color.Red
                series1(contador).Appearance.FillStyle.SecondColor = Color.DarkRed
                series1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                contador = contador + 1
            ElseIf dataRow.colorNivel = "amarillo" Then
                series1(contador).Appearance.FillStyle.MainColor = Color.Yellow
                series1(contador).Appearance.FillStyle.SecondColor = Color.Gold
                series1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                contador = contador + 1
            ElseIf dataRow.colorNivel = "verde" Then
                series1(contador).Appearance.FillStyle.MainColor = Color.LightGreen
                series1(contador).Appearance.FillStyle.SecondColor = Color.Green
                series1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                contador = contador + 1
            Else
                ' An unknown level still advances contador, so the next row's colours go to its
                ' own bar.
                contador = contador + 1
            End If

            strAcortado = ""
            Dim d As String
            Dim tmp() As String
            d = dataRow.descripcionAmenaza
            ' For example, "Falla de energia electrica prolongada" gives " Fall ener elec": "de"
            ' is too short and "prolongada" is the fifth token. The label also starts with a
            ' space.
            tmp = Split(d, " ")
            Dim j As Integer
            For j = 0 To tmp.Length - 1
                If tmp(j) <> "" Then
                    ' j counts every token, including empty ones from double spaces, so a double
                    ' space uses up one of the four positions.
                    If j < 4 Then
                        ' Words of four characters or fewer are dropped rather than kept whole,
                        ' and longer ones are cut to their first four characters.
                        If tmp(j).Count > 4 Then
                            strPalabra = tmp(j).Remove(4)
                            strAcortado = strAcortado + " " + strPalabra

                        End If

                    End If

                End If
            Next

            ' A row whose first four tokens are all short still adds an empty label, which keeps
            ' labels in step with bars.
            Me.Chart1.PlotArea.XAxis.AddItem(strAcortado)

        Next

        ' With AutoScale off, the axis shows the items added above instead of generated values.
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Left
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        ' Rotating the labels to 290 degrees, together with the fixed Y offset, tilts the
        ' abbreviated names so neighbouring labels do not overlap.
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True

        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' The series is added only after all its items and per-item colours are set.
        Chart1.Series.Add(series1)
    End Sub

    ''' <summary>
    ''' Builds the licence line by joining a fixed product prefix, the Licencia caption and the
    ''' nombreEmpresa of the first row from LicenciaAdquirida. A result with no table or row throws.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim srvConfiguracionEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = _
            LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim con As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim dsLicencia As Data.DataSet = con.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & dsLicencia.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
