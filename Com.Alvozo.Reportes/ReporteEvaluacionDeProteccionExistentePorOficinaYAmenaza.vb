' Builds a Telerik report of existing-protection evaluations per office and threat, and colours a
' risk matrix. Setting IdEmpresa, IdEstudio and IdMonitoreo writes each value into the report
' parameters and the backing field. When the engine raises NeedDataSource, the handler gathers the
' offices of the study's current monitoring and merges each office's evaluation rows into one
' table. It then binds that table and paints the matrix cells from the company's colour table.
' Shared functions supply localized captions and lookups, and two ItemDataBound handlers reformat
' percentage text boxes.
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Catalogos.ConfiguracionElementoSGR
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio.REST
Imports Telerik.Reporting.Processing

Partial Public Class ReporteEvaluacionDeProteccionExistentePorOficinaYAmenaza
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Backing fields for the three public properties; each setter copies its value into the
    ''' matching report parameter before storing it.
    ''' </summary>
    Private _idEmpresa As Integer
    Private _idEstudio As Integer
    Private _idMonitoreo As Integer

    ''' <summary>
    ''' The data source is cleared after InitializeComponent so the engine raises NeedDataSource,
    ''' where the real data is built at processing time.
    ''' </summary>
    Public Sub New()
        ' Required for telerik PARAMETROS
        InitializeComponent()
        Me.DataSource = Nothing
    End Sub


#Region "PARAMETROSAntes"

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is set first and the field second, so the parameter and the
            ' property always hold the same value once the setter returns.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' Requires a report parameter named exactly "IdEmpresa" to exist in the designer definition,
    ''' otherwise the indexer lookup fails.
    ''' </summary>
    Protected Sub InicializarEmpresa(IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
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

    Protected Sub InicializarEstudio(IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub


    Public Property IdMonitoreo() As Integer
        Get
            Return _idMonitoreo
        End Get
        Set(ByVal value As Integer)
            InicializarMonitoreo(value)
            _idMonitoreo = value
        End Set
    End Property

    Protected Sub InicializarMonitoreo(IdMonitoreo As Integer)
        Me.ReportParameters("IdMonitoreo").Value = IdMonitoreo
    End Sub


    ''' <summary>
    ''' Reads the company name from the first row of the loaded company data set, so the company id
    ''' must match at least one row.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim ConfigEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim Empresa As DsEmpresa = ConfigEmpresa.CargarEmpresa(IdEmpresa)

        Return Empresa.TblEmpresa(0).nombreEmpresa

    End Function

    ''' <summary>
    ''' This and the following parameterless shared functions return fixed text from the Idioma
    ''' resource file.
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
    ''' Returns the study name from the first row of the loaded study, so the id must match an
    ''' existing study.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim EtapaUnoRep As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim DsEtapaUnoRep As DsEstudio = EtapaUnoRep.CargarEstudio(IdEstudio)

        Return DsEtapaUnoRep.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function ReporteEvaluacionDeProteccionExistentePorOficinaYAmenaza() As String
        Return My.Resources.Idioma.ReporteEvaluacionDeProteccionExistentePorOficinaYAmenaza
    End Function

    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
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
    ''' Joins the idAmenaza values returned for one office into a comma-separated list. For example,
    ''' rows with ids 3, 7 and 9 give "3, 7, 9", and no rows gives an empty string.
    ''' </summary>
    Public Shared Function Amenazas(ByVal IdEmpresa As Integer, ByVal IdEstudio As Integer, ByVal IdMonitoreo As Integer, ByVal RiesgoAntesControles As Integer, ByVal ProteccionExistente As Integer, IdEstudioOficina As Integer) As String
        Dim DaoEvaluacion As New DaoEvaluacionCumplimiento()
        Dim stringReturn As String
        Dim DsEstudioAmenaza As DsEstudioAmenaza = DaoEvaluacion.CumplimientoXOficinaSemaforo(IdEmpresa, IdEstudio, IdMonitoreo, IdEstudioOficina, RiesgoAntesControles, ProteccionExistente)
        stringReturn = ""
        For Each row As DsEstudioAmenaza.TblEstudioAmenazaRow In DsEstudioAmenaza.TblEstudioAmenaza
            ' The empty-string test tells the first id apart from later ones, so the separator
            ' goes only between ids.
            If stringReturn = "" Then
                stringReturn = row.idAmenaza
            Else
                stringReturn = stringReturn & ", " & row.idAmenaza
            End If
        Next
        Return stringReturn
    End Function
#End Region


#Region "HEADER"

    ''' <summary>
    ''' Runs once per report processing. The office list comes from the study's current monitoring,
    ''' while the evaluation rows use the IdMonitoreo property, so the two may refer to different
    ''' monitorings.
    ''' </summary>
    Private Sub ReporteEvaluacionDeProteccionExistentePorOficinaYAmenaza_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim DaoEvaluacion As New DaoEvaluacionCumplimiento()
        'ACA TENGO LAS OFICINAS DE ESE MONITOREO---------------------------------------------------------------------------------------------------------
        Dim DsEtapaUnoRep As DsEstudio
        Dim EtapaSieteRep As ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        Dim EtapaUnoRep As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        DsEtapaUnoRep = EtapaUnoRep.CargarEstudio(IdEstudio)
        ' The study must have a row, and its idMonitoreoActual picks which offices are listed.
        Dim idMonitorActual As Integer = DsEtapaUnoRep.TblEstudio(0).idMonitoreoActual
        Dim DsOficinaRep As DsEstudioOficina = EtapaSieteRep.ConsultarOficinasPertenecientesAlMonitoreoActual(IdEstudio, idMonitorActual)
        'PARA CADA UNA DE LAS OFICINAS---------------------------------------------------------------------------------------------------------
        Dim DsEstudioAmenaza As New DsEstudioAmenaza()
        For Each row As DsEstudioOficina.TblEstudioOficinaRow In DsOficinaRep.TblEstudioOficina
            Dim DsEstudioAmenazaTemp As DsEstudioAmenaza
            ' Fetches the evaluation rows for a single office; they are stamped and merged below
            ' before the next office is read.
            DsEstudioAmenazaTemp = DaoEvaluacion.CumplimientoXOficina(IdEmpresa, IdEstudio, IdMonitoreo, row.idEstudioOficina)
            'ASIGNO EL NOMBRE DE LA OFICINA---------------------------------------------------------------------------------------------------------
            For Each rowEvaluacion As DsEstudioAmenaza.TblEstudioAmenazaRow In DsEstudioAmenazaTemp.TblEstudioAmenaza
                ' Each row is stamped with its office id and name so rows from different offices
                ' stay distinguishable after merging into one table.
                rowEvaluacion.idEstudioArea = row.idEstudioOficina
                rowEvaluacion.nombreArea = row("nombreOficina")
            Next
            'UNO LAS TABLAS DEL DATASET DsEstudioAmenaza Y DsEstudioAmenazaTemp
            DsEstudioAmenaza.TblEstudioAmenaza.Merge(DsEstudioAmenazaTemp.TblEstudioAmenaza)
        Next

        'ASIGNANDO DATASOURCE AL REPORTE---------------------------------------------------------------------------------------------------------
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim DB As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' The merged rows are copied into a plain DataTable named "Table", and DataMember below
        ' must match that name for the engine to find the data.
        Dim tabla As New DataTable("Table")
        tabla.Merge(DsEstudioAmenaza.TblEstudioAmenaza)

        processingReport.DataMember = "Table"
        processingReport.DataSource = tabla
        'AQUI INICIA PARTE DE LA MATRIZ'
        Dim ConfigEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' The company's method id selects which colour table feeds the matrix.
        Dim DsEmpresa As DsEmpresa = ConfigEmpresa.ObtenerNombreMetodoPorEmpresa(IdEmpresa)
        Dim DaoSemaforo As New DaoSemaforo
        ' The two zero arguments are passed unchanged; the first table of the result is expected
        ' to hold ejeX, ejeY and color columns.
        Dim DsSemaforo As DataSet = DaoSemaforo.ConsultarSemaforo(DsEmpresa.tblEmpresa(0).idMetodo, 0, 0)
        PintarMatriz(DsSemaforo.Tables(0))

        Dim config2 As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim DsEmp As DsEmpresa = config2.CargarEmpresa(IdEmpresa)
        ' The logo is read from a second load of the company record, taken from its first row.
        picLogo.Value = DsEmp.tblEmpresa(0).logo
    End Sub

    ''' <summary>
    ''' Maps each colour row to one matrix cell by its ejeX and ejeY values. ejeX 1 to 5 selects the
    ''' column suffix. ejeY 1 to 3 selects the txt row in reverse order, and ejeY 4 selects a
    ''' separate TextBox per column. For example, ejeX 2, ejeY 1, color "rojo" paints txt3_2 red.
    ''' Rows outside these ranges are ignored, and a later row for the same cell overwrites an
    ''' earlier one.
    ''' </summary>
    Private Sub PintarMatriz(Semaforo As DataTable)
        Dim row As DataRow
        For Each row In Semaforo.Rows
            Select Case row("ejeX")
                Case 1
                    Select Case row("ejeY")
                        Case 1
                            txt3_1.Style.BackgroundColor = ColorFondo(row("color"))
                        Case 2
                            txt2_1.Style.BackgroundColor = ColorFondo(row("color"))
                        Case 3
                            txt1_1.Style.BackgroundColor = ColorFondo(row("color"))
                        Case 4
                            TextBox19.Style.BackgroundColor = ColorFondo(row("color"))
                    End Select
                Case 2
                    Select Case row("ejeY")
                        Case 1
                            txt3_2.Style.BackgroundColor = ColorFondo(row("color"))
                        Case 2
                            txt2_2.Style.BackgroundColor = ColorFondo(row("color"))
                        Case 3
                            txt1_2.Style.BackgroundColor = ColorFondo(row("color"))
                        Case 4
                            TextBox21.Style.BackgroundColor = ColorFondo(row("color"))
                    End Select
                Case 3
                    Select Case row("ejeY")
                        Case 1
                            txt3_3.Style.BackgroundColor = ColorFondo(row("color"))
                        Case 2
                            txt2_3.Style.BackgroundColor = ColorFondo(row("color"))
                        Case 3
                            txt1_3.Style.BackgroundColor = ColorFondo(row("color"))
                        Case 4
                            TextBox24.Style.BackgroundColor = ColorFondo(row("color"))
                    End Select

                Case 4
                    Select Case row("ejeY")
                        Case 1
                            txt3_4.Style.BackgroundColor = ColorFondo(row("color"))
                        Case 2
                            txt2_4.Style.BackgroundColor = ColorFondo(row("color"))
                        Case 3
                            txt1_4.Style.BackgroundColor = ColorFondo(row("color"))
                        Case 4
                            TextBox25.Style.BackgroundColor = ColorFondo(row("color"))
                    End Select
                Case 5
                    Select Case row("ejeY")
                        Case 1
                            txt3_5.Style.BackgroundColor = ColorFondo(row("color"))
                        Case 2
                            txt2_5.Style.BackgroundColor = ColorFondo(row("color"))
                        Case 3
                            txt1_5.Style.BackgroundColor = ColorFondo(row("color"))
                        Case 4
                            TextBox26.Style.BackgroundColor = ColorFondo(row("color"))
                    End Select
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Translates the Spanish colour names stored in the table into drawing colours. Any other text
    ''' matches no case, and the function returns the default Color value.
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
#End Region

    ''' <summary>
    ''' Rewrites the bound value as the localized PE label followed by the value and a percent sign.
    ''' For example, a value of 45 becomes the label, ": 45 %".
    ''' </summary>
    Private Sub TextBox27_ItemDataBound(sender As Object, e As EventArgs) Handles TextBox27.ItemDataBound
        Dim PE As String

        PE = CType(DirectCast(sender, Processing.TextBox).Value, String)
        CType(sender, Processing.TextBox).Value = My.Resources.Idioma.PE + ": " + PE + " %"
    End Sub

    ''' <summary>
    ''' Same formatting as the PE box, but uses the localized RR label.
    ''' </summary>
    Private Sub TextBox29_ItemDataBound(sender As Object, e As EventArgs) Handles TextBox29.ItemDataBound
        Dim RR As String

        RR = CType(DirectCast(sender, Processing.TextBox).Value, String)
        CType(sender, Processing.TextBox).Value = My.Resources.Idioma.RR + ": " + RR + " %"
    End Sub

    ''' <summary>
    ''' Builds the license line from a fixed product label, the localized license word and the
    ''' company name in the first row of the license query.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As New DaoEmpresa
        Dim empresa As DataSet
        empresa = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & empresa.Tables(0).Rows.Item(0).Item("nombreEmpresa")
    End Function

End Class
