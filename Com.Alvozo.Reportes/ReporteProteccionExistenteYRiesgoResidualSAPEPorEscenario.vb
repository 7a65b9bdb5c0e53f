' Telerik report that lists existing protection and residual risk per scenario for one study, and
' colours a grid of cells from the company's semaphore rows. Setting IdEmpresa and IdEstudio
' copies each value into the matching report parameter and keeps it in a field. When the report is
' processed, NeedDataSource reads those fields to load the data table, paint the grid and set the
' logo, so both properties must be set before processing. The shared functions hold no instance
' state and return localized resource text or single values looked up by id.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports System.Drawing.Printing
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Partial Public Class ReporteProteccionExistenteYRiesgoResidualSAPEPorEscenario
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Leaving DataSource as Nothing makes Telerik raise NeedDataSource at processing time, which
    ''' is where the data is actually loaded.
    ''' </summary>
    Sub New()
        MyBase.New()
        'Esta llamada al diseñador es necesaria.
        InitializeComponent()
        'Agregue cualquier inicialización después de la llamada a InitializeComponent(). 
        Me.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Read by NeedDataSource to choose the semaphore method and the logo.
    ''' </summary>
    Private _idEmpresa As Integer
    ''' <summary>
    ''' The setter writes the report parameter before storing the field, so a report parameter named
    ''' IdEmpresa must exist in the designer part of the class.
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            'aqui toda tu logica
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Has no As clause, so it returns Object. It takes the name from the first row of the loaded
    ''' company table, so a company with no row fails when row 0 is indexed.
    ''' </summary>
    Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa
        dsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        Return dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' Like the shared functions that follow, this only returns a localized string from the Idioma
    ''' resources.
    ''' </summary>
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

    ''' <summary>
    ''' Passed to the DAO in NeedDataSource to select the rows for this study.
    ''' </summary>
    Private _idEstudio As Integer
    ''' <summary>
    ''' Mirrors IdEmpresa: the parameter is written first and then the field is stored.
    ''' </summary>
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            'aqui toda tu logica
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Reads the first row of the loaded study, so an unknown id fails in the same way as
    ''' NeedDataSource's company lookups.
    ''' </summary>
    Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim dsEstudio As DsEstudio
        Dim sgr As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dsEstudio = sgr.CargarEstudio(IdEstudio)
        Return dsEstudio.TblEstudio(0).nombreEstudio
    End Function


    ''' <summary>
    ''' This shares the class name but is an ordinary shared function that returns the localized
    ''' report title.
    ''' </summary>
    Shared Function ReporteProteccionExistenteYRiesgoResidualSAPEPorEscenario() As String
        Return My.Resources.Idioma.ReporteProteccionExistenteYRiesgoResidualSAPEPorEscenario
    End Function

    Shared Function IdAmenaza() As String
        Return My.Resources.Idioma.IdAmenaza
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
    ''' Returns the first column of every matching threat row, joined with ", ". For example, rows
    ''' A1, A2 and A3 give "A1, A2, A3", and no rows give "".
    ''' </summary>
    Shared Function Amenazas(ByVal RiesgoAntesControles As Integer, ByVal ProteccionExistente As Integer, ByVal idEscenario As Integer, ByVal IdEstudio As Integer) As String


        Dim daoAmenaza As Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        Dim db As IDataBase
        db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim dt As DataTable
        dt = daoAmenaza.ConsultaAmenazasPorEscenarioRiesgoProteccion(RiesgoAntesControles, ProteccionExistente, idEscenario, IdEstudio)

        Dim devolver As String = ""
        For Each Fila As DataRow In dt.Rows
            ' The empty result doubles as the "first item" test, so if the first value is itself
            ' empty, the next value is added without a leading separator.
            If devolver = "" Then
                devolver = Fila(0)
            Else
                devolver = devolver + ", " & Fila(0)
            End If
        Next

        Return devolver
    End Function

    ''' <summary>
    ''' Telerik raises this when processing begins. It fills the processing instance and also
    ''' changes designer items (grid colours, logo) on this definition.
    ''' </summary>
    Private Sub ReporteProteccionExistenteYRiesgoResidualSAPEPorEscenario_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim db As IDataBase
        db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim dao As Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)

        ' The DAO's first table is merged into a new table named "Table", so the DataMember set
        ' below can find it by that name.
        Dim dt As New DataTable("Table")
        dt.Merge(dao.ReporteProteccionExistenteYRiesgoResidualSAPEPorEscenario(IdEstudio).Tables(0))

        processingReport.DataMember = "Table"
        processingReport.DataSource = dt


        Dim empresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' The company row supplies idMetodo, and that value selects which semaphore configuration
        ' colours the grid.
        Dim emp As DsEmpresa = empresa.ObtenerNombreMetodoPorEmpresa(IdEmpresa)

        Dim dsSemaforo As DataSet
        Dim daoSemaforo As New AccesoDatosImpl.ConfiguracionElementoSGR.DaoSemaforo
        ' The two zero arguments are passed to the semaphore query as they stand.
        dsSemaforo = daoSemaforo.ConsultarSemaforo(emp.tblEmpresa(0).idMetodo, 0, 0)
        PintarMatriz(dsSemaforo.Tables(0))

        Dim config As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim d As DsEmpresa
        d = config.CargarEmpresa(IdEmpresa)
        ' The logo is taken from the first row of the company, loaded a second time through the
        ' same service.
        picLogo.Value = d.tblEmpresa(0).logo


    End Sub

    ''' <summary>
    ''' Surrounded with spaces so it can sit between two numbers in a text expression.
    ''' </summary>
    Shared Function de() As String
        Return " " + My.Resources.Idioma.de + " "
    End Function

    ''' <summary>
    ''' ejeX (1–5) picks a grid column and ejeY (1–4) picks a row. ejeY 1, 2 and 3 map to txt3_,
    ''' txt2_ and txt1_, and ejeY 4 maps to the TextBox19/21/24/25/26 cells. For example, ejeX=2,
    ''' ejeY=3 with "rojo" paints txt1_2 red. Values outside these ranges are skipped, and a later
    ''' row for the same cell overwrites an earlier one.
    ''' </summary>
    Private Sub PintarMatriz(ByVal Semaforo As DataTable)
        For Each o As DataRow In Semaforo.Rows
            Dim eje As Object
            eje = o("ejeX")

            ' eje and ejeY are Object, so these comparisons are late-bound and accept numeric or
            ' numeric-string column values.
            If eje = 1 Then
                Dim ejeY As Object
                ejeY = o("ejeY")
                If ejeY = 1 Then
                    Me.txt3_1.Style.BackgroundColor = ColorFondo(CType(o("color"), String))
                ElseIf ejeY = 2 Then
                    Me.txt2_1.Style.BackgroundColor = ColorFondo(CType(o("color"), String))
                ElseIf ejeY = 3 Then
                    Me.txt1_1.Style.BackgroundColor = ColorFondo(CType(o("color"), String))
                ElseIf ejeY = 4 Then
                    Me.TextBox19.Style.BackgroundColor = ColorFondo(CType(o("color"), String))
                End If
            ElseIf eje = 2 Then
                Dim ejeY As Object
                ejeY = o("ejeY")
                If ejeY = 1 Then
                    Me.txt3_2.Style.BackgroundColor = ColorFondo(CType(o("color"), String))
                ElseIf ejeY = 2 Then
                    Me.txt2_2.Style.BackgroundColor = ColorFondo(CType(o("color"), String))
                ElseIf ejeY = 3 Then
                    Me.txt1_2.Style.BackgroundColor = ColorFondo(CType(o("color"), String))
                ElseIf ejeY = 4 Then
                    Me.TextBox21.Style.BackgroundColor = ColorFondo(CType(o("color"), String))
                End If
            ElseIf eje = 3 Then
                Dim ejeY As Object
                ejeY = o("ejeY")
                If ejeY = 1 Then
                    Me.txt3_3.Style.BackgroundColor = ColorFondo(CType(o("color"), String))
                ElseIf ejeY = 2 Then
                    Me.txt2_3.Style.BackgroundColor = ColorFondo(CType(o("color"), String))
                ElseIf ejeY = 3 Then
                    Me.txt1_3.Style.BackgroundColor = ColorFondo(CType(o("color"), String))
                ElseIf ejeY = 4 Then
                    Me.TextBox24.Style.BackgroundColor = ColorFondo(CType(o("color"), String))
                End If
            ElseIf eje = 4 Then
                Dim ejeY As Object
                ejeY = o("ejeY")
                If ejeY = 1 Then
                    Me.txt3_4.Style.BackgroundColor = ColorFondo(CType(o("color"), String))
                ElseIf ejeY = 2 Then
                    Me.txt2_4.Style.BackgroundColor = ColorFondo(CType(o("color"), String))
                ElseIf ejeY = 3 Then
                    Me.txt1_4.Style.BackgroundColor = ColorFondo(CType(o("color"), String))
                ElseIf ejeY = 4 Then
                    Me.TextBox25.Style.BackgroundColor = ColorFondo(CType(o("color"), String))
                End If
            ElseIf eje = 5 Then
                Dim ejeY As Object
                ejeY = o("ejeY")
                If ejeY = 1 Then
                    Me.txt3_5.Style.BackgroundColor = ColorFondo(CType(o("color"), String))
                ElseIf ejeY = 2 Then
                    Me.txt2_5.Style.BackgroundColor = ColorFondo(CType(o("color"), String))
                ElseIf ejeY = 3 Then
                    Me.txt1_5.Style.BackgroundColor = ColorFondo(CType(o("color"), String))
                ElseIf ejeY = 4 Then
                    Me.TextBox26.Style.BackgroundColor = ColorFondo(CType(o("color"), String))
                End If
            End If
        Next o
    End Sub

    ''' <summary>
    ''' Matching is exact and case-sensitive. Any other text, including "Rojo", returns the default
    ''' Color structure, because the local variable is never assigned.
    ''' </summary>
    Private Function ColorFondo(ByVal Fondo As String) As System.Drawing.Color
        Dim color As System.Drawing.Color
        Select Case Fondo
            Case "amarillo"
                Return System.Drawing.Color.Yellow
            Case "rojo"
                Return System.Drawing.Color.Red
            Case "naranja"
                Return System.Drawing.Color.Orange
            Case "verde"
                Return System.Drawing.Color.Green
            Case Else
                Return color
        End Select
    End Function

    ''' <summary>
    ''' Builds the licence line from fixed text, the localized Licencia word and nombreEmpresa from
    ''' the first row returned by LicenciaAdquirida. If that query returns no rows, indexing row 0
    ''' throws.
    ''' </summary>
    Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracionEmpresa As Configuracion.IConfiguracionEmpresa

        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim daoE As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim dsEmpresa As DataSet
        dsEmpresa = daoE.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & dsEmpresa.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

End Class
