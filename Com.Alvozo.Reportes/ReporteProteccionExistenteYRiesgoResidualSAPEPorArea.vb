' Builds a Telerik report listing, for one risk study, existing protection and residual risk by
' area, alongside a 5-by-4 colored risk matrix. Setting IdEmpresa and IdEstudio copies each value
' into the report parameter of the same name and keeps it in a field. When Telerik raises
' NeedDataSource, the handler reads those fields to load the study's rows, color the matrix cells
' from the company method's traffic-light table and show the company logo. Both properties must
' therefore be set before the report is processed. The shared functions return localized label
' text or look up names, threats and license text.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports System.Drawing


Partial Public Class ReporteProteccionExistenteYRiesgoResidualSAPEPorArea
    Inherits Telerik.Reporting.Report

    Public Sub New()
        InitializeComponent()
        ' Clearing DataSource matters because Telerik raises NeedDataSource only when the report
        ' has no data source, and the rows are supplied in that handler.
        Me.DataSource = Nothing
    End Sub

    Private _idEmpresa As Integer
    Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the field, so the report parameter and
            ' IdEmpresa end up holding the same value.
            InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Without an As clause the return type is Object. The name comes from the first row of the
    ''' loaded company table, so an unknown id with no rows fails on index 0.
    ''' </summary>
    Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim servicioEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim ds As DsEmpresa
        ds = servicioEmpresa.CargarEmpresa(IdEmpresa)
        Return ds.tblEmpresa(0).nombreEmpresa
    End Function

    Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function

    Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function


    Private _idEstudio As Integer
    Property IdEstudio() As Integer
        Get
            Return Me._idEstudio
        End Get
        Set(ByVal value As Integer)
            ' The same pattern as IdEmpresa applies: the "IdEstudio" report parameter and the
            ' field are both updated, and NeedDataSource later reads the field.
            InicializarEstudio(value)
            Me._idEstudio = value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' This reads the first row of the study table, so a missing study fails on index 0, and the
    ''' return type is implicitly Object.
    ''' </summary>
    Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim ds As DsEstudio
        ds = servicio.CargarEstudio(IdEstudio)
        Return ds.TblEstudio(0).nombreEstudio
    End Function

    Shared Function ReporteProteccionExistenteYRiesgoResidualSAPEPorArea() As String
        Return My.Resources.Idioma.ReporteProteccionExistenteYRiesgoResidualSAPEPorArea
    End Function

    Shared Function IdAmenaza() As String
        Return My.Resources.Idioma.IdAmenaza
    End Function

    Shared Function Escenario() As String
        Return My.Resources.Idioma.Escenario
    End Function

    Shared Function RiesgoAntesControles() As String
        Return My.Resources.Idioma.RiesgoAntesControles
    End Function

    Shared Function ProteccionExistente() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    Shared Function RiesgoResidual() As String
        Return My.Resources.Idioma.RiesgoResidual
    End Function

    Shared Function NombreAmenaza() As String
        Return My.Resources.Idioma.NombreAmenaza
    End Function

    Shared Function Valor() As String
        Return My.Resources.Idioma.Valor
    End Function

    ''' <summary>
    ''' This joins the first column of every row matching the risk-before-controls level, the
    ''' protection level and the study area, separated by ", ". For example, rows "A1", "A2" and
    ''' "A3" give "A1, A2, A3", and no rows give "". Because the test is whether the text so far is
    ''' empty, a first row holding "" makes the next value start without a separator.
    ''' </summary>
    Shared Function Amenazas(ByVal RiesgoAntesControles As Integer, ByVal ProteccionExistente As Integer, ByVal IdEstudioArea As Integer) As String

        Dim daoAmenazaControl As IDaoEstudioAmenazaControl = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        Dim dataBase As Com.Alvozo.AccesoDatos.IDataBase = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase), Com.Alvozo.AccesoDatos.IDataBase)

        Dim dt As DataTable
        dt = daoAmenazaControl.ConsultaAmenazasPorAreaRiesgoProteccion(RiesgoAntesControles, ProteccionExistente, IdEstudioArea)
        Dim cadena As String = ""
        For Each row As DataRow In dt.Rows
            If cadena = "" Then
                cadena = row(0)
            Else
                cadena = cadena & ", " & row(0)
            End If
        Next
        Return cadena
    End Function


    'Metodo que se carga cuando aparece el reporte 
    Private Sub ReporteProteccionExistenteYRiesgoResidualSAPEPorArea_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        Dim daoAmenazaControl As IDaoEstudioAmenazaControl = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        ' The data is bound to the processing instance passed as sender, so the report
        ' definition's DataSource stays Nothing.
        Dim processingReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)
        Dim dataBase As Com.Alvozo.AccesoDatos.IDataBase = CType(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase), Com.Alvozo.AccesoDatos.IDataBase)
        ' Merge copies the rows and schema of the DAO's first table into a table named "Table",
        ' which is the name DataMember refers to on the next lines.
        Dim dt As New DataTable("Table")
        dt.Merge(daoAmenazaControl.ReporteProteccionExistenteYRiesgoResidualSAPEPorArea(IdEstudio).Tables(0))
        processingReport.DataMember = "Table"
        processingReport.DataSource = dt

        Dim configuracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        ' The method id from the first company row selects which traffic-light configuration
        ' colors the matrix.
        Dim nombreMetodoEmpresa As DsEmpresa = configuracionEmpresa.ObtenerNombreMetodoPorEmpresa(Me.IdEmpresa)

        Dim daoSemaforo As New AccesoDatosImpl.ConfiguracionElementoSGR.DaoSemaforo
        Dim dsSemaforo As DataSet
        ' Only the first table of the returned set is used. Each row is expected to carry ejeX,
        ' ejeY and color columns, as read by PintarMatriz.
        dsSemaforo = daoSemaforo.ConsultarSemaforo(nombreMetodoEmpresa.tblEmpresa(0).idMetodo, 0, 0)

        'Pintamos la matriz
        PintarMatriz(dsSemaforo.Tables(0))

        Dim servicio1 As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim ds1 As DsEmpresa
        ds1 = servicio1.CargarEmpresa(Me.IdEmpresa)
        ' The logo comes from the company's first row, loaded again through the configuration
        ' service.
        picLogo.Value = ds1.tblEmpresa(0).logo
    End Sub

    Shared Function de() As String
        ' Spaces pad the localized word on both sides so it can sit between two numbers without
        ' further formatting.
        Return " " & My.Resources.Idioma.de & " "
    End Function

    ''' <summary>
    ''' ejeX picks the matrix column (1 to 5), and ejeY picks the row in reverse: ejeY 1 maps to the
    ''' txt3_ cell, ejeY 3 to the txt1_ cell, and ejeY 4 to the TextBox cell of that column. For
    ''' example, ejeX 2, ejeY 3 and color "rojo" paint txt1_2 red. Coordinates outside these ranges
    ''' are ignored, and when two rows share a coordinate the later one wins.
    ''' </summary>
    Private Sub PintarMatriz(ByVal Semaforo As System.Data.DataTable)
        For Each fila As DataRow In Semaforo.Rows
            Select Case fila("ejeX")
                Case 1
                    Select Case fila("ejeY")
                        Case 1
                            txt3_1.Style.BackgroundColor = ColorFondo(fila("color"))
                        Case 2
                            txt2_1.Style.BackgroundColor = ColorFondo(fila("color"))
                        Case 3
                            txt1_1.Style.BackgroundColor = ColorFondo(fila("color"))
                        Case 4
                            TextBox19.Style.BackgroundColor = ColorFondo(fila("color"))
                    End Select
                Case 2
                    Select Case fila("ejeY")
                        Case 1
                            txt3_2.Style.BackgroundColor = ColorFondo(fila("color"))
                        Case 2
                            txt2_2.Style.BackgroundColor = ColorFondo(fila("color"))
                        Case 3
                            txt1_2.Style.BackgroundColor = ColorFondo(fila("color"))
                        Case 4
                            TextBox21.Style.BackgroundColor = ColorFondo(fila("color"))
                    End Select
                Case 3
                    Select Case fila("ejeY")
                        Case 1
                            txt3_3.Style.BackgroundColor = ColorFondo(fila("color"))
                        Case 2
                            txt2_3.Style.BackgroundColor = ColorFondo(fila("color"))
                        Case 3
                            txt1_3.Style.BackgroundColor = ColorFondo(fila("color"))
                        Case 4
                            TextBox24.Style.BackgroundColor = ColorFondo(fila("color"))
                    End Select
                Case 4
                    Select Case fila("ejeY")
                        Case 1
                            txt3_4.Style.BackgroundColor = ColorFondo(fila("color"))
                        Case 2
                            txt2_4.Style.BackgroundColor = ColorFondo(fila("color"))
                        Case 3
                            txt1_4.Style.BackgroundColor = ColorFondo(fila("color"))
                        Case 4
                            TextBox25.Style.BackgroundColor = ColorFondo(fila("color"))
                    End Select
                Case 5
                    Select Case fila("ejeY")
                        Case 1
                            txt3_5.Style.BackgroundColor = ColorFondo(fila("color"))
                        Case 2
                            txt2_5.Style.BackgroundColor = ColorFondo(fila("color"))
                        Case 3
                            txt1_5.Style.BackgroundColor = ColorFondo(fila("color"))
                        Case 4
                            TextBox26.Style.BackgroundColor = ColorFondo(fila("color"))
                    End Select
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Only the four exact strings shown map to a color. Any other value falls through the Select,
    ''' so the function returns the default Color (Color.Empty), leaving that cell with no visible
    ''' background.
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
    ''' The result is a fixed product prefix, the localized license word, a space, then
    ''' nombreEmpresa from the first row of the acquired-license query. A company with no license
    ''' row fails on index 0.
    ''' </summary>
    Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicioEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim cadena As String
        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa

        Dim ds As DataSet
        ds = daoEmpresa.LicenciaAdquirida(IdEmpresa)

        cadena = "ControlRisk®, " & My.Resources.Idioma.Licencia & " "
        Return cadena & ds.Tables(0).Rows(0)("nombreEmpresa")
    End Function

End Class
