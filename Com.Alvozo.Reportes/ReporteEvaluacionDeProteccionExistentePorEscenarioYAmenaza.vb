' Builds a Telerik report that lists threats per scenario for a company, study and monitoring run,
' and colours a 5-by-4 risk matrix from the company's traffic-light settings. Setting IdEmpresa,
' IdEstudio or IdMonitoreo copies the value into the report parameter of the same name and into a
' backing field. The NeedDataSource handler later reads those fields to collect rows for every
' scenario and binds them as one table. Shared functions give localized captions and lookups that
' report expressions can call.
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Telerik.Reporting.Processing

Partial Public Class ReporteEvaluacionDeProteccionExistentePorEscenarioYAmenaza
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
        ' The data source is cleared so that data comes only from the NeedDataSource handler,
        ' which Telerik raises when a report has no data source.
        Me.DataSource = Nothing
    End Sub
    ''' <summary>
    ''' The NeedDataSource handler falls back to 5 if the setter is never called. This default is
    ''' not copied into the IdEmpresa report parameter, because only the setter writes the
    ''' parameter.
    ''' </summary>
    Private _idEmpresa As Integer = 5
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The parameter is written before the field, so both hold the same value once the
            ' setter returns. The name must match a parameter defined on the report.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    Private _idEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    Private _idMonitoreo As Integer
    Public Property IdMonitoreo() As Integer
        Get
            Return _idMonitoreo
        End Get
        Set(ByVal value As Integer)
            InicializarMonitoreo(value)
            _idMonitoreo = value
        End Set
    End Property
    ''' <summary>
    ''' Same pattern as InicializarEmpresa: the report parameter mirrors the property, so report
    ''' expressions and the data code see the same monitoring id.
    ''' </summary>
    Protected Sub InicializarMonitoreo(ByVal IdMonitoreo As Integer)
        Me.ReportParameters("IdMonitoreo").Value = IdMonitoreo
    End Sub

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Late-bound result: it returns the name in the first row of the loaded company data set. An
    ''' empty result makes the (0) index throw instead of returning Nothing.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim ConfiguracionEmpresa As Configuracion.IConfiguracionEmpresa
        ConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim dsEmpresa As DsEmpresa
        dsEmpresa = ConfiguracionEmpresa.CargarEmpresa(IdEmpresa)

        Return dsEmpresa.tblEmpresa(0).nombreEmpresa

    End Function
    ''' <summary>
    ''' This and the other parameterless functions below only return strings from the Idioma
    ''' resources. Report expressions call them to show captions in the current culture.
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
    ''' Like NombreEmpresaActual, it reads only the first study row, and it throws if the study id
    ''' loads no rows.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim SistemaGestionEtapaUno As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno
        SistemaGestionEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio = SistemaGestionEtapaUno.CargarEstudio(IdEstudio)
        Return dsEstudio.TblEstudio(0).nombreEstudio
    End Function
    Public Shared Function ReporteEvaluacionDeProteccionExistentePorEscenarioYAmenaza() As String
        Return My.Resources.Idioma.ReporteEvaluacionDeProteccionExistentePorEscenarioYAmenaza
    End Function
    Public Shared Function Area() As String
        Return My.Resources.Idioma.AreaOrganizacional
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
    ''' Joins the threat ids of a scenario into a comma-separated string. The rows are filtered by
    ''' the given before-controls risk level and existing-protection level. The DAO takes the
    ''' scenario id before the two levels, so the argument order differs from this signature. For
    ''' example, ids 3, 7 and 9 give "3, 7, 9", and no rows give an empty string.
    ''' </summary>
    Public Shared Function Amenazas(ByVal IdEmpresa As Integer, ByVal IdEstudio As Integer, ByVal IdMonitoreo As Integer, ByVal RiesgoAntesControles As Integer, ByVal ProteccionExistente As Integer, ByVal IdEstudioEscenario As Integer) As String
        Dim SistemaGestionEtapaSiete As New AccesoDatosImpl.SistemaGestionRiesgos.DaoEvaluacionCumplimiento
        Dim dsAmenaza As DsEstudioAmenaza = SistemaGestionEtapaSiete.CumplimientoXEscenarioSemaforo(IdEmpresa, IdEstudio, IdMonitoreo, IdEstudioEscenario, RiesgoAntesControles, ProteccionExistente)
        Dim cadena As String = ""
        For Each dr As DsEstudioAmenaza.TblEstudioAmenazaRow In dsAmenaza.TblEstudioAmenaza
            ' The empty string marks the first item, so the separator goes only between ids and
            ' never leads.
            If cadena = "" Then
                cadena = dr.idAmenaza
            Else
                cadena = cadena & ", " & dr.idAmenaza
            End If
        Next
        Return cadena
    End Function

    ''' <summary>
    ''' Runs once per report processing. It uses the IdEmpresa, IdEstudio and IdMonitoreo fields, so
    ''' these must be set before rendering. It also sets the matrix colours and the logo, so those
    ''' follow the same ids.
    ''' </summary>
    Private Sub ReporteEvaluacionDeProteccionExistentePorEscenarioYAmenaza_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Me.NeedDataSource
        Dim SistemaGestionEtapaSiete As  _
         SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSiete
        SistemaGestionEtapaSiete = LocalizadorServicios.ObtenerServicio( _
          LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)

        Dim SistemaGestionRiesgosEtapaUno As _
          SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno
        SistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)


        Dim Eval As New AccesoDatosImpl.SistemaGestionRiesgos.DaoEvaluacionCumplimiento
        Dim EE As DsEstudioEscenario
        ' Only scenarios tied to the areas of the current monitoring are included. Each one adds
        ' its compliance rows to the single result table.
        EE = SistemaGestionEtapaSiete.ConsultarEscenariosAsociadosAAreasDeMonitoreoActualPorIdEstudio(IdEstudio)
        Dim dsAmenazas As New DsEstudioAmenaza
        For Each dr As DsEstudioEscenario.TblEstudioEscenarioRow In EE.TblEstudioEscenario
            Dim CE As DsEstudioAmenaza
            ' The compliance rows for one scenario do not carry the scenario id. The loop below
            ' stamps it, so rows from different scenarios can still be told apart once they are
            ' merged.
            CE = Eval.CumplimientoXEscenario(IdEmpresa, IdEstudio, IdMonitoreo, dr.idEstudioEscenario)
            For Each fila As DataRow In CE.Tables(0).Rows
                fila("idEstudioEscenario") = dr.idEstudioEscenario
            Next

            ' Merging into one shared data set gathers the rows of every scenario into one
            ' TblEstudioAmenaza, which becomes the report's single data source.
            dsAmenazas.TblEstudioAmenaza.Merge(CE.TblEstudioAmenaza)
        Next

        ' The data is attached to the processing instance passed as sender, so it affects only
        ' this rendering run and not the report definition.
        Dim processingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)
        Dim dataBase As AccesoDatos.IDataBase
        dataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)

        ' The rows are copied into a plain table named "Table" so that they match the DataMember
        ' assigned next.
        Dim Datos As New DataTable("Table")
        Datos.Merge(dsAmenazas.TblEstudioAmenaza)

        processingReport.DataMember = "Table"
        processingReport.DataSource = Datos

        Dim configuracion As Configuracion.IConfiguracionEmpresa
        configuracion = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        ' The company's method id selects which traffic-light configuration colours the matrix.
        Dim empresa As DsEmpresa = configuracion.ObtenerNombreMetodoPorEmpresa(IdEmpresa)

        Dim daoSematorio As New AccesoDatosImpl.ConfiguracionElementoSGR.DaoSemaforo
        ' Only the first table of the result is used to paint the matrix.
        Dim dsSemaforo As DataSet = daoSematorio.ConsultarSemaforo(empresa.tblEmpresa(0).idMetodo, 0, 0)
        PintarMatriz(dsSemaforo.Tables(0))

        ' Recuperar logo
        Dim empresaService As Configuracion.IConfiguracionEmpresa
        empresaService = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = empresaService.CargarEmpresa(IdEmpresa)
        ' The logo comes from the first company row, and a company id with no rows throws here.
        Me.picLogo.Value = ds.tblEmpresa(0).logo


    End Sub

    ''' <summary>
    ''' Maps each traffic-light row to one matrix cell. ejeX 1 to 5 picks the column, and ejeY picks
    ''' the row in reverse: 1 goes to txt3_x, 2 to txt2_x, 3 to txt1_x, and 4 to a separate TextBox.
    ''' For example, ejeX 2, ejeY 3 and color "rojo" turn txt1_2 red. Pairs outside these ranges are
    ''' skipped, and a later row for the same cell overwrites an earlier one.
    ''' </summary>
    Private Sub PintarMatriz(ByVal Semaforo As DataTable)
        For Each dr As DataRow In Semaforo.Rows
            Select Case dr("ejeX")
                Case 1
                    Select Case dr("ejeY")
                        Case 1
                            txt3_1.Style.BackgroundColor = ColorFondo(CStr(dr("color")))
                        Case 2
                            txt2_1.Style.BackgroundColor = ColorFondo(CStr(dr("color")))
                        Case 3
                            txt1_1.Style.BackgroundColor = ColorFondo(CStr(dr("color")))
                        Case 4
                            TextBox19.Style.BackgroundColor = ColorFondo(CStr(dr("color")))
                    End Select
                Case 2
                    Select Case dr("ejeY")
                        Case 1
                            txt3_2.Style.BackgroundColor = ColorFondo(CStr(dr("color")))
                        Case 2
                            txt2_2.Style.BackgroundColor = ColorFondo(CStr(dr("color")))
                        Case 3
                            txt1_2.Style.BackgroundColor = ColorFondo(CStr(dr("color")))
                        Case 4
                            TextBox21.Style.BackgroundColor = ColorFondo(CStr(dr("color")))
                    End Select
                Case 3
                    Select Case dr("ejeY")
                        Case 1
                            txt3_3.Style.BackgroundColor = ColorFondo(CStr(dr("color")))
                        Case 2
                            txt2_3.Style.BackgroundColor = ColorFondo(CStr(dr("color")))
                        Case 3
                            txt1_3.Style.BackgroundColor = ColorFondo(CStr(dr("color")))
                        Case 4
                            TextBox24.Style.BackgroundColor = ColorFondo(CStr(dr("color")))
                    End Select
                Case 4
                    Select Case dr("ejeY")
                        Case 1
                            txt3_4.Style.BackgroundColor = ColorFondo(CStr(dr("color")))
                        Case 2
                            txt2_4.Style.BackgroundColor = ColorFondo(CStr(dr("color")))
                        Case 3
                            txt1_4.Style.BackgroundColor = ColorFondo(CStr(dr("color")))
                        Case 4
                            TextBox25.Style.BackgroundColor = ColorFondo(CStr(dr("color")))
                    End Select
                Case 5
                    Select Case dr("ejeY")
                        Case 1
                            txt3_5.Style.BackgroundColor = ColorFondo(CStr(dr("color")))
                        Case 2
                            txt2_5.Style.BackgroundColor = ColorFondo(CStr(dr("color")))
                        Case 3
                            txt1_5.Style.BackgroundColor = ColorFondo(CStr(dr("color")))
                        Case 4
                            TextBox26.Style.BackgroundColor = ColorFondo(CStr(dr("color")))
                    End Select
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Only the four Spanish colour names are recognized. Any other string falls through with no
    ''' Return, so the function gives the default Color value.
    ''' </summary>
    Private Function ColorFondo(ByVal Fondo As String) As Color
        Select Case Fondo
            Case "amarillo"
                Return Color.Yellow
            Case "rojo"
                Return Color.Red
            Case "naranja"
                Return Color.Orange
            Case "verde"
                Return Color.Green
        End Select
    End Function

    ''' <summary>
    ''' Rewrites the bound value as a labelled percentage. For example, a value of 40 becomes the PE
    ''' caption followed by ": 40 %".
    ''' </summary>
    Private Sub TextBox27_ItemDataBound(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox27.ItemDataBound
        Dim l As String

        l = CType(sender, Telerik.Reporting.Processing.TextBox).Value

        CType(sender, Telerik.Reporting.Processing.TextBox).Value = My.Resources.Idioma.PE & ": " & l & " %"
    End Sub

    ''' <summary>
    ''' Same rewrite as TextBox27, but it uses the RR caption, so 15 becomes the RR caption followed
    ''' by ": 15 %".
    ''' </summary>
    Private Sub TextBox29_ItemDataBound(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox29.ItemDataBound
        Dim l As String

        l = CType(sender, Telerik.Reporting.Processing.TextBox).Value

        CType(sender, Telerik.Reporting.Processing.TextBox).Value = My.Resources.Idioma.RR & ": " & l & " %"
    End Sub
    ''' <summary>
    ''' Builds the licence line from a fixed prefix, the localized licence caption and the
    ''' nombreEmpresa column of the first licence row. With no licence row, the Rows(0) index
    ''' throws.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim ConfiguracionEmpresa As Configuracion.IConfiguracionEmpresa
        ConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim dsEmpresa As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)

        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & dsEmpresa.Tables(0).Rows(0).Item("nombreEmpresa")

    End Function


End Class
