' Builds a Telerik report that lists, per category of a study, the threats placed in each cell of
' a risk-before-controls versus existing-protection matrix. The report is given its company and
' study ids through the two properties, which also copy them into report parameters. When the
' report renders, NeedDataSource fetches the study rows, colours the fixed matrix cells from the
' company's traffic-light table, and loads the company logo. The shared functions return localized
' label text, company and study names, the threat lists for each matrix cell, and the licence
' footer.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports System.Drawing.Printing
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionElementoSGR
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa


Partial Public Class ReporteProteccionExistenteYRiesgoResidualSAPEPorCategoria
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
        ' The data source is cleared so that Telerik raises NeedDataSource at render time, which
        ' is where the data is actually loaded.
        Me.DataSource = Nothing
    End Sub

    Private Sub ReporteProteccionExistenteYRiesgoResidualSAPEPorCategoria_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        ' The sender is the processing instance of the report, so the data source assigned to it
        ' applies only to this rendering.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        'Instanciar el controlador de acceso a datos de la base de datos
        'Realizamos la consulta y almacenamos el resultado en un dataTable
        'Limpiamos y llenamos el dataTable con los datos obtenidos
        Dim dtDatos As New System.Data.DataTable("Table")
        ' Merging into an empty table named "Table" copies the schema and rows of the first result
        ' table, which is why DataMember is set to that same name. IdEstudio must already be set
        ' before rendering, or this query runs with zero.
        dtDatos.Merge(daoEstudioAmenazaControl.ReporteProteccionExistenteYRiesgoResidualSAPEPorCategoria(IdEstudio).Tables(0))

        'Asignamos como fuente de datos el dataTable que contiene la información obtenida de la base de datos
        processingReport.DataMember = "Table"
        processingReport.DataSource = dtDatos

        Dim empresaServicio As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        ' Only the first company row is read, for its method id, so the company must exist or the
        ' indexing at the next query fails.
        Dim dsEmpresa = empresaServicio.ObtenerNombreMetodoPorEmpresa(IdEmpresa)

        Dim objDaoSemaforo As DaoSemaforo

        Dim dsSemaforo As New DataSet
        objDaoSemaforo = New DaoSemaforo()
        ' The returned table must have ejeX, ejeY and color columns, because PintarMatriz reads
        ' exactly those columns.
        dsSemaforo = objDaoSemaforo.ConsultarSemaforo(dsEmpresa.tblEmpresa(0).idMetodo, 0, 0)
        PintarMatriz(dsSemaforo.Tables(0))

        Dim empresaServicio1 As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsEmpresa1 = empresaServicio1.CargarEmpresa(IdEmpresa)
        ' The company is loaded a second time with CargarEmpresa, because the logo comes from that
        ' result and not from the method lookup.
        picLogo.Value = dsEmpresa1.tblEmpresa(0).logo


    End Sub

#Region "Paramentros"

#Region "ID Empresa"
    Dim _idEmpresa As Integer 'Almacena el identificador de la empresa

    ''' <summary>
    ''' The setter writes the report parameter before the field, so the parameter named IdEmpresa
    ''' must be defined on the report.
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    'Función que inicializa los parámetros del reporte
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Reads nombreEmpresa from the first row loaded for the id. The return type is left
    ''' undeclared, so callers get an Object.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim empresaServicio As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsEmpresa = empresaServicio.CargarEmpresa(IdEmpresa)
        Return dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Function
#End Region

#Region "Idioma"
    ''' <summary>
    ''' These shared functions only return localized resource strings that are used as label text.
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
#End Region

#Region "ID Estudio"
    Dim _idEstudio As Integer 'Almacena el identificador del estudio

    ''' <summary>
    ''' Follows the same rule as IdEmpresa: the value goes to the IdEstudio report parameter, and
    ''' NeedDataSource later reads this field for its query.
    ''' </summary>
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Returns the name from the first study row loaded through the stage-one risk service.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim dsDatosEstudio As DsEstudio
        Dim estudioServicio As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        dsDatosEstudio = estudioServicio.CargarEstudio(IdEstudio)
        Return dsDatosEstudio.TblEstudio(0).nombreEstudio
    End Function
#End Region

#Region "Idioma Titulo Reporte"
    Public Shared Function ReporteProteccionExistenteYRiesgoResidualSAPEPorCategoria() As String
        Return My.Resources.Idioma.ReporteProteccionExistenteYRiesgoResidualSAPEPorCategoria
    End Function
#End Region

#Region "Idioma Campos Reportes"
    Public Shared Function IdAmenaza() As String
        Return My.Resources.Idioma.IdAmenaza
    End Function
    Public Shared Function Escenario() As String
        Return My.Resources.Idioma.Escenario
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
    Public Shared Function NombreAmenaza() As String
        Return My.Resources.Idioma.NombreAmenaza
    End Function

    Public Shared Function Valor() As String
        Return My.Resources.Idioma.Valor
    End Function

    ''' <summary>
    ''' Joins the idAmenaza values of every threat in the category's matrix cell, identified by the
    ''' two axis values, into one comma-separated string. For ids 3, 7 and 12 the result is "3, 7,
    ''' 12". A cell with no threats gives an empty string.
    ''' </summary>
    Public Shared Function Amenazas(ByVal RiesgoAntesControles As Integer, ByVal ProteccionExistente As Integer, ByVal idEstudioCategoria As Integer) As String
        Dim amenaza As String
        Dim dsAmenazas As DsEstudioAmenaza
        Dim configuracionServicio As ISistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        dsAmenazas = configuracionServicio.ConsultarAmenazasDeCategoriaPorCeldaSemaforoSAPE(idEstudioCategoria, RiesgoAntesControles, ProteccionExistente)

        amenaza = ""
        For Each rowAmenaza As DsEstudioAmenaza.TblEstudioAmenazaRow In dsAmenazas.TblEstudioAmenaza
            ' The first id is written without a separator, so no leading comma appears.
            If amenaza = "" Then amenaza = rowAmenaza.idAmenaza Else amenaza = amenaza & ", " & rowAmenaza.idAmenaza

        Next
        Return amenaza
    End Function

#End Region

#End Region

#Region "Parametros"

    '''Número de página
    Public Shared Function de() As String
        ' The word is padded on both sides so that a page number and a page count can be joined
        ' directly around it, e.g. 3 & de() & 10.
        Return " " & My.Resources.Idioma.de & " "
    End Function

#End Region

#Region "Pintado de matriz de riesgos"

    ''' <summary>
    ''' Each semaphore row colours one fixed text box. ejeX picks the column (1 to 5). ejeY values 1
    ''' to 3 map in reverse to the txt row prefix, so ejeY 1 lands in txt3_ and ejeY 3 in txt1_.
    ''' ejeY 4 maps to the separate TextBox controls. For example, ejeX 2, ejeY 1 and color "rojo"
    ''' make txt3_2 red. Rows with axis values outside these ranges change nothing, and later rows
    ''' for the same cell overwrite earlier ones.
    ''' </summary>
    Private Sub PintarMatriz(ByVal Semaforo As System.Data.DataTable)
        Dim ejeX As DataRow

        For Each rowsemaforo As DataRow In Semaforo.Rows

            ejeX = rowsemaforo

            Select Case ejeX("ejeX")
                Case 1
                    Select Case rowsemaforo("ejeY")
                        Case 1
                            txt3_1.Style.BackgroundColor = ColorFondo(rowsemaforo("color"))

                        Case 2
                            txt2_1.Style.BackgroundColor = ColorFondo(rowsemaforo("color"))

                        Case 3
                            txt1_1.Style.BackgroundColor = ColorFondo(rowsemaforo("color"))

                        Case 4
                            ' The ejeY 4 boxes do not follow the txt naming, so each column names
                            ' its own control: 19, 21, 24, 25 and 26.
                            TextBox19.Style.BackgroundColor = ColorFondo(rowsemaforo("color"))

                    End Select

                Case 2
                    Select Case rowsemaforo("ejeY")
                        Case 1
                            txt3_2.Style.BackgroundColor = ColorFondo(rowsemaforo("color"))

                        Case 2
                            txt2_2.Style.BackgroundColor = ColorFondo(rowsemaforo("color"))

                        Case 3
                            txt1_2.Style.BackgroundColor = ColorFondo(rowsemaforo("color"))

                        Case 4
                            TextBox21.Style.BackgroundColor = ColorFondo(rowsemaforo("color"))

                    End Select

                Case 3
                    Select Case rowsemaforo("ejeY")
                        Case 1
                            txt3_3.Style.BackgroundColor = ColorFondo(rowsemaforo("color"))

                        Case 2
                            txt2_3.Style.BackgroundColor = ColorFondo(rowsemaforo("color"))

                        Case 3
                            txt1_3.Style.BackgroundColor = ColorFondo(rowsemaforo("color"))

                        Case 4
                            TextBox24.Style.BackgroundColor = ColorFondo(rowsemaforo("color"))

                    End Select

                Case 4
                    Select Case rowsemaforo("ejeY")
                        Case 1
                            txt3_4.Style.BackgroundColor = ColorFondo(rowsemaforo("color"))

                        Case 2
                            txt2_4.Style.BackgroundColor = ColorFondo(rowsemaforo("color"))

                        Case 3
                            txt1_4.Style.BackgroundColor = ColorFondo(rowsemaforo("color"))

                        Case 4
                            TextBox25.Style.BackgroundColor = ColorFondo(rowsemaforo("color"))

                    End Select

                Case 5
                    Select Case rowsemaforo("ejeY")
                        Case 1
                            txt3_5.Style.BackgroundColor = ColorFondo(rowsemaforo("color"))

                        Case 2
                            txt2_5.Style.BackgroundColor = ColorFondo(rowsemaforo("color"))

                        Case 3
                            txt1_5.Style.BackgroundColor = ColorFondo(rowsemaforo("color"))

                        Case 4
                            TextBox26.Style.BackgroundColor = ColorFondo(rowsemaforo("color"))

                    End Select
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Matching is exact and case-sensitive on four Spanish colour names. Any other value matches
    ''' no case, so the function returns the default Color value.
    ''' </summary>
    Private Function ColorFondo(ByVal Fondo As String) As System.Drawing.Color
        Select Case Fondo
            Case "amarillo"
                Return System.Drawing.Color.Yellow
            Case "rojo"
                Return System.Drawing.Color.Red
            Case "naranja"
                Return System.Drawing.Color.Orange
            Case "verde"
                Return System.Drawing.Color.Green
        End Select
    End Function

#End Region

#Region "Licencia"

    ''' <summary>
    ''' The result combines a fixed brand prefix, the localized licence word and the nombreEmpresa
    ''' of the first row returned by LicenciaAdquirida. A company with no licence row makes the row
    ''' indexing fail.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracionServicio As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim empresa As DaoEmpresa = New DaoEmpresa()
        Dim dsLicencia As DataSet

        dsLicencia = empresa.LicenciaAdquirida(IdEmpresa)


        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dsLicencia.Tables(0).Rows(0)("nombreEmpresa")
    End Function

#End Region

End Class
