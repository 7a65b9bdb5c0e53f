' Builds a Telerik report that lists threat rows for each area of a study's current monitoring,
' next to a coloured matrix. The caller sets IdEmpresa, IdEstudio and IdMonitoreo, and each setter
' also writes the report parameter of the same name. The NeedDataSource handler then uses those
' values to gather rows area by area into one table and bind it, to load the company logo, and to
' fetch the colour grid for the company's method, which PintarMatriz paints onto fixed cells
' through ColorFondo. Shared functions return localized captions and lookups, and two
' ItemDataBound handlers reformat percentage boxes after binding.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionElementoSGR
Imports Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos

Partial Public Class ReporteEvaluacionDeProteccionExistentePorAreaYAmenaza
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Backing values for the three Id properties; the NeedDataSource handler reads them, so they
    ''' must be set before the report is processed.
    ''' </summary>
    Private _idEmpresa As Integer
    Private _idEstudio As Integer
    Private _idMonitoreo As Integer

    ''' <summary>
    ''' DataSource is cleared after InitializeComponent because Telerik raises NeedDataSource only
    ''' while DataSource is Nothing, and that event is where all data is supplied.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' The setter writes the report parameter before storing the field, so the parameter and the
    ''' property always hold the same value; the getter reads only the field.
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Set(ByVal value As Integer)
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
        Get
            Return _idEmpresa
        End Get
    End Property

    ''' <summary>
    ''' The parameter name must match one defined on the report; the same pattern repeats for
    ''' IdEstudio and IdMonitoreo.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Public Property IdEstudio() As Integer
        Set(ByVal value As Integer)
            InicializarEstudio(value)
            _idEstudio = value
        End Set
        Get
            Return _idEstudio
        End Get
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    Public Property IdMonitoreo() As Integer
        Set(ByVal value As Integer)
            InicializarMonitoreo(value)
            _idMonitoreo = value
        End Set
        Get
            Return _idMonitoreo
        End Get
    End Property

    Protected Sub InicializarMonitoreo(ByVal IdMonitoreo As Integer)
        Me.ReportParameters("IdMonitoreo").Value = IdMonitoreo
    End Sub

    ''' <summary>
    ''' Returns nombreEmpresa from the first row that CargarEmpresa yields, so at least one row must
    ''' come back. No return type is declared, so the result is typed Object.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As Configuracion.IConfiguracionEmpresa
        Dim dsEmpresa As LogicaNegocio.DsEmpresa
        configuracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)
        dsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        Return dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' Each caption function below returns a string from the Idioma resource file, resolved for the
    ''' current UI culture.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function

    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function

    ''' <summary>
    ''' Same lookup shape as NombreEmpresaActual, going through the stage-one risk service and
    ''' reading nombreEstudio from the first study row.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim configuracionEstudio As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno
        Dim dsEstudio As LogicaNegocio.DsEstudio
        configuracionEstudio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), Sistemagestionriesgos.ISistemaGestionRiesgosEtapaUno)
        dsEstudio = configuracionEstudio.CargarEstudio(IdEstudio)
        Return dsEstudio.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function ReporteEvaluacionDeProteccionExistentePorAreaYAmenaza() As String
        Return My.Resources.Idioma.ReporteEvaluacionDeProteccionExistentePorAreaYAmenaza
    End Function

    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function

    Public Shared Function RiesgoAntesControles() As String
        Return My.Resources.Idioma.RiesgoAntesControles
    End Function

    Public Shared Function ProteccionExistente() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    Public Shared Function RiesgoResidual() As String
        Return My.Resources.Idioma.RiesgoResidual
    End Function

    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.NombreAmenaza
    End Function

    Public Shared Function Escenario() As String
        Return My.Resources.Idioma.Escenario
    End Function

    Public Shared Function Valor() As String
        Return My.Resources.Idioma.Valor
    End Function

    Public Shared Function PorcentajePE() As String
        Return My.Resources.Idioma.PorcentajePE
    End Function

    Public Shared Function PorcentajeRR() As String
        Return My.Resources.Idioma.PorcentajeRR
    End Function

    ''' <summary>
    ''' Joins the idAmenaza of every row returned for one area into a comma-separated string; for
    ''' example ids 4, 7 and 9 give "4, 7, 9", and no rows give an empty string.
    ''' </summary>
    Public Shared Function Amenazas(ByVal IdEmpresa As Integer, ByVal IdEstudio As Integer, ByVal IdMonitoreo As Integer, ByVal RiesgoAntesControles As Integer, ByVal ProteccionExistente As Integer, ByVal IdEstudioArea As Integer) As String
        Dim _daoEvaluacionCumplimiento As New DaoEvaluacionCumplimiento
        Dim _dsAreasAmenazas As DsEstudioAmenaza
        Dim cadenaAmenazas As String
        ' The DAO takes the area id before the two integer filters, which is a different order
        ' from this function's own parameters.
        _dsAreasAmenazas = _daoEvaluacionCumplimiento.CumplimientoXAreaSemaforo(IdEmpresa, IdEstudio, IdMonitoreo, IdEstudioArea, RiesgoAntesControles, ProteccionExistente)
        cadenaAmenazas = ""
            For Each DrWTblAmenaza As LogicaNegocio.DsEstudioAmenaza.TblEstudioAmenazaRow In _dsAreasAmenazas.TblEstudioAmenaza
                ' The empty check keeps a leading separator out; each later id is appended after
                ' ", ".
                If cadenaAmenazas = "" Then
                    cadenaAmenazas = DrWTblAmenaza.idAmenaza
                Else
                    cadenaAmenazas = cadenaAmenazas & ", " & DrWTblAmenaza.idAmenaza
                End If
            Next
        Return cadenaAmenazas
    End Function
 
    ''' <summary>
    ''' Supplies all report data on demand: one row set per area is merged into a single table,
    ''' followed by the logo and the colour matrix.
    ''' </summary>
    Private Sub ReporteEvaluacionDeProteccionExistentePorAreaYAmenaza_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim dsEstudioAmenazaTmp As DsEstudioAmenaza
        Dim dsEstudioAreas As DsEstudioArea
        Dim processingReport As Telerik.Reporting.Processing.Report
        Dim database As IDataBase
        Dim dtAmenazas As DataTable

        Dim configuracionEmpresa As Configuracion.IConfiguracionEmpresa
        Dim dsEmpresa As LogicaNegocio.DsEmpresa

        Dim daoSemaforo As DaoSemaforo

        'SE INICIALIZA LAS AREAS DEL MONITOREO
        Dim servicioSistemaGestionRiesgosEtapaSiete As Sistemagestionriesgos.ISistemaGestionRiesgosEtapaSiete
        Dim daoEvaluacion As DaoEvaluacionCumplimiento
        servicioSistemaGestionRiesgosEtapaSiete = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), Sistemagestionriesgos.ISistemaGestionRiesgosEtapaSiete)
        daoEvaluacion = New DaoEvaluacionCumplimiento

        ' The areas come from the stage-seven service, keyed only by IdEstudio; the empresa and
        ' monitoring ids are applied per area in the DAO call below.
        dsEstudioAreas = servicioSistemaGestionRiesgosEtapaSiete.ConsultarAreasDeMonitoreoActualPorIdEstudio(Me.IdEstudio)
        Dim dsEstudioAmenazaGrafica As New DsEstudioAmenaza
        For Each dhEstudioArea As DsEstudioArea.TblEstudioAreaRow In dsEstudioAreas.TblEstudioArea
            ' Each area's rows are stamped with that area's idArea, idEstudioArea and nombreArea
            ' before merging. This must happen first, because once merged, the rows no longer show
            ' which area they came from.
            dsEstudioAmenazaTmp = daoEvaluacion.CumplimientoXAreaEscenario(IdEmpresa, IdEstudio, IdMonitoreo, dhEstudioArea.idEstudioArea)
            For Each drwTblAmenaza As DsEstudioAmenaza.TblEstudioAmenazaRow In dsEstudioAmenazaTmp.TblEstudioAmenaza
                drwTblAmenaza.idArea = dhEstudioArea.idArea
                drwTblAmenaza.idEstudioArea = dhEstudioArea.idEstudioArea
                drwTblAmenaza.nombreArea = dhEstudioArea.nombreArea
            Next
            ' DataTable.Merge appends rows, but if the table has a primary key, rows with matching
            ' keys are combined instead of added.
            dsEstudioAmenazaGrafica.TblEstudioAmenaza.Merge(dsEstudioAmenazaTmp.TblEstudioAmenaza)
        Next

        ' The sender is the processing instance of the report, and binding must go to it rather
        ' than to Me for this run to see the data.
        processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        database = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' The table is named "Table" to match the DataMember set below; merging copies both the
        ' schema and the rows of the accumulated threat table.
        dtAmenazas = New DataTable("Table")
        dtAmenazas.Merge(dsEstudioAmenazaGrafica.TblEstudioAmenaza)
        processingReport.DataMember = "Table"
        processingReport.DataSource = dtAmenazas


        configuracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)
        dsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        ' The logo comes from the first row of the company dataset, so a company with no row would
        ' fail here.
        Me.picLogo.Value = dsEmpresa.tblEmpresa(0).logo

        'OBTIENE EL NOMBRE DEL MÉTODO POR LA EMPRESA 
        configuracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)
        ' dsEmpresa is reused here; its first row must now carry the idMetodo that selects the
        ' colour grid.
        dsEmpresa = configuracionEmpresa.ObtenerNombreMetodoPorEmpresa(IdEmpresa)

        daoSemaforo = New DaoSemaforo
        Dim dsSemaforo As DataSet
        ' The two zero arguments are passed unchanged to ConsultarSemaforo, and only the first
        ' table of the result is painted.
        dsSemaforo = daoSemaforo.ConsultarSemaforo(dsEmpresa.tblEmpresa(0).idMetodo, 0, 0)
        PintarMatriz(dsSemaforo.Tables(0))

    End Sub

    ''' <summary>
    ''' Maps each grid row to one fixed text box, using ejeX as the column (1 to 5) and ejeY as the
    ''' row. ejeY 1 maps to txt3_*, 2 to txt2_*, 3 to txt1_* and 4 to a TextBox control. For
    ''' example, ejeX 2, ejeY 3 and color "rojo" paint txt1_2 red. Axis values outside those ranges
    ''' are skipped, and a later row for the same cell overwrites an earlier one.
    ''' </summary>
    Private Sub PintarMatriz(ByVal Semaforo As DataTable)

        Dim X As Object
        Dim Y As Object

        For Each drwSemaforo As DataRow In Semaforo.Rows
            X = drwSemaforo("ejeX")
            Select Case X
                Case 1
                    Y = drwSemaforo("ejeY")
                    Select Case Y
                        Case 1
                            Me.txt3_1.Style.BackgroundColor = ColorFondo(drwSemaforo("color"))
                        Case 2
                            Me.txt2_1.Style.BackgroundColor = ColorFondo(drwSemaforo("color"))
                        Case 3
                            Me.txt1_1.Style.BackgroundColor = ColorFondo(drwSemaforo("color"))
                        Case 4
                            Me.TextBox19.Style.BackgroundColor = ColorFondo(drwSemaforo("color"))
                    End Select
                Case 2
                    Y = drwSemaforo("ejeY")
                    Select Case Y
                        Case 1
                            Me.txt3_2.Style.BackgroundColor = ColorFondo(drwSemaforo("color"))
                        Case 2
                            Me.txt2_2.Style.BackgroundColor = ColorFondo(drwSemaforo("color"))
                        Case 3
                            Me.txt1_2.Style.BackgroundColor = ColorFondo(drwSemaforo("color"))
                        Case 4
                            Me.TextBox21.Style.BackgroundColor = ColorFondo(drwSemaforo("color"))
                    End Select
                Case 3
                    Y = drwSemaforo("ejeY")
                    Select Case Y
                        Case 1
                            Me.txt3_3.Style.BackgroundColor = ColorFondo(drwSemaforo("color"))
                        Case 2
                            Me.txt2_3.Style.BackgroundColor = ColorFondo(drwSemaforo("color"))
                        Case 3
                            Me.txt1_3.Style.BackgroundColor = ColorFondo(drwSemaforo("color"))
                        Case 4
                            Me.TextBox24.Style.BackgroundColor = ColorFondo(drwSemaforo("color"))
                    End Select
                Case 4
                    Y = drwSemaforo("ejeY")
                    Select Case Y
                        Case 1
                            Me.txt3_4.Style.BackgroundColor = ColorFondo(drwSemaforo("color"))
                        Case 2
                            Me.txt2_4.Style.BackgroundColor = ColorFondo(drwSemaforo("color"))
                        Case 3
                            Me.txt1_4.Style.BackgroundColor = ColorFondo(drwSemaforo("color"))
                        Case 4
                            Me.TextBox25.Style.BackgroundColor = ColorFondo(drwSemaforo("color"))
                    End Select
                Case 5
                    Y = drwSemaforo("ejeY")
                    Select Case Y
                        Case 1
                            Me.txt3_5.Style.BackgroundColor = ColorFondo(drwSemaforo("color"))
                        Case 2
                            Me.txt2_5.Style.BackgroundColor = ColorFondo(drwSemaforo("color"))
                        Case 3
                            Me.txt1_5.Style.BackgroundColor = ColorFondo(drwSemaforo("color"))
                        Case 4
                            Me.TextBox26.Style.BackgroundColor = ColorFondo(drwSemaforo("color"))
                    End Select
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Only the four lowercase names shown are recognised. The match is exact and case-sensitive,
    ''' and any other string reaches End Function and returns the default Color, which is
    ''' Color.Empty.
    ''' </summary>
    Private Function ColorFondo(ByVal Fondo As String) As System.Drawing.Color

        Select Case Fondo
            Case "amarillo"
                Return Drawing.Color.Yellow
            Case "rojo"
                Return Drawing.Color.Red
            Case "naranja"
                Return Drawing.Color.Orange
            Case "verde"
                Return Drawing.Color.Green
        End Select

    End Function

    ''' <summary>
    ''' Runs after each item is bound, wrapping the bound value; for example "35" becomes the PE
    ''' caption followed by ": 35 %".
    ''' </summary>
    Private Sub TextBox27_ItemDataBound(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox27.ItemDataBound
        Dim valor As String
        Dim textBox As Telerik.Reporting.Processing.TextBox = DirectCast(sender, Telerik.Reporting.Processing.TextBox)
        valor = textBox.Value
        textBox.Value = My.Resources.Idioma.PE & ": " & valor & " %"
    End Sub

    ''' <summary>
    ''' Same wrapping as TextBox27, but with the RR caption as the prefix.
    ''' </summary>
    Private Sub TextBox29_ItemDataBound(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox29.ItemDataBound
        Dim valor As String
        Dim textBox As Telerik.Reporting.Processing.TextBox = DirectCast(sender, Telerik.Reporting.Processing.TextBox)
        valor = textBox.Value
        textBox.Value = My.Resources.Idioma.RR & ": " & valor & " %"
    End Sub

    ''' <summary>
    ''' Builds the footer licence line from a fixed product label, the localized licence word and
    ''' nombreEmpresa from the first row of the first table that LicenciaAdquirida returns.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracionEmpresa As Configuracion.IConfiguracionEmpresa
        Dim daoLicencia As AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim dsLicencia As DataSet


        configuracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)
        daoLicencia = New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        dsLicencia = daoLicencia.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dsLicencia.Tables(0).Rows(0)("nombreEmpresa")
    End Function

End Class
