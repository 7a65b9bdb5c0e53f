Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports System.Data.Odbc

Imports Telerik.Reporting.Processing

Imports System.ComponentModel.Design
Imports Com.Alvozo.AccesoDatos.ConfiguracionAlvozoCreadoresVersiones
Imports Com.Alvozo.AccesoDatos

Partial Public Class ReporteAsignacionResponsabilidadesPorEjecucionYSupervisionControles
    Inherits Telerik.Reporting.Report


    Public Sub New()
        InitializeComponent()
        ' Keeping DataSource empty makes the NeedDataSource handler load the rows at render time.
        Me.DataSource = Nothing
    End Sub
    Private _idEmpresa As Integer = 5
    ''' <summary>
    ''' Inicialización de la empresa de trabajo
    ''' </summary>
    ''' <value>Id de la empresa</value>
    ''' <returns>Id de la empresa</returns>
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal Value As Integer)
            ' The report parameter is written before the field, so Parameters.IdEmpresa in the
            ' header and license expressions sees the same company. The default of 5 in the field
            ' never reaches the parameter unless this setter runs.
            InicializarEmpresa(Value)
            _idEmpresa = Value
        End Set
    End Property
    ''' <summary>
    ''' Inicialización en la propiedad de TypeReportSource
    ''' </summary>
    ''' <param name="IdEmpresa">Id de la empresa a inicializar</param>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' The parameter name must match the one declared in InitializeComponent, or this lookup
        ' fails.
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    ''' <summary>
    ''' Nombre de la empresa a mostrar en el reporte
    ''' </summary>
    ''' <param name="IdEmpresa">Id de la empresa a cargar el nombre</param>
    ''' <returns>Nombre de la empresa</returns>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim ConfEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = CType(LogicaNegocio.LocalizadorServicios.ObtenerServicio _
                                                                            (LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        Dim De As LogicaNegocio.DsEmpresa = ConfEmpresa.CargarEmpresa(IdEmpresa)
        ' Only the first row is used. If no company matches the id, indexing row 0 throws.
        Return De.tblEmpresa(0).nombreEmpresa
    End Function
    ''' <summary>
    ''' Letra Página a mostrar en el reporte
    ''' </summary>
    ''' <returns>Letra Página</returns>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    ''' <summary>
    ''' Nombre corto de la empresa a mostrar en el reporte
    ''' </summary>
    ''' <returns>Nombre corto de la empresa</returns>
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    ''' <summary>
    ''' Nombre corto de la metodología de trabajo
    ''' </summary>
    ''' <returns>Nombre corto de la metodología</returns>
    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function

    ''' <summary>
    ''' Nombre completo de la metodología de trabajo
    ''' </summary>
    ''' <returns>Nombre completo de la metodología</returns>
    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function
    Private _idEstudio As Integer
    ''' <summary>
    ''' Propiedad del identificador de estudios
    ''' </summary>
    ''' <value>Id del estudio</value>
    ''' <returns>Id del estudio</returns>
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal Value As Integer)
            InicializarEstudio(Value)
            _idEstudio = Value
        End Set
    End Property
    ''' <summary>
    ''' Inicialización del reporte respecto al estudio identificable por su Id
    ''' </summary>
    ''' <param name="IdEstudio">Id del estudio a cargar</param>
    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub
    ''' <summary>
    ''' Función que devuelve el nombre del estudio a partir de su identificador
    ''' </summary>
    ''' <param name="IdEstudio">Id del estudio</param>
    ''' <returns>Nombre del estudio</returns>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim sgr As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = CType(LogicaNegocio.LocalizadorServicios.ObtenerServicio _
                                                                               (LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaUno), LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno)
        Dim E As LogicaNegocio.DsEstudio = sgr.CargarEstudio(IdEstudio)
        ' Only the first row is used. If no study matches the id, indexing row 0 throws.
        Return E.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function ReporteAsignacionResponsabilidadesPorEjecucionYSupervisionControles() As String
        Return My.Resources.Idioma.ReporteAsignacionResponsabilidadesPorEjecucionYSupervisionControles
    End Function
    Public Shared Function Area() As String
        Return My.Resources.Idioma.Area
    End Function
    Public Shared Function Controles() As String
        Return My.Resources.Idioma.Controles
    End Function
    Public Shared Function Tipo() As String
        Return My.Resources.Idioma.Tipo
    End Function
    Public Shared Function Supervisa() As String
        Return My.Resources.Idioma.Supervisor
    End Function
    Public Shared Function Ejecuta() As String
        Return My.Resources.Idioma.Ejecutor
    End Function
    Public Shared Function Clase() As String
        Return My.Resources.Idioma.Clase
    End Function
    Public Shared Function Cargo() As String
        Return My.Resources.Idioma.Cargo
    End Function

    Public Shared Function AsignarSupervisor(ByVal idCargo As Object, ByVal idCargoSupervisor As Object) As String
        ' The two ids are compared late-bound. For example, position 7 with supervisor 7 prints
        ' "X" in the Supervisa column, and any other pair leaves the cell blank.
        If (idCargo = idCargoSupervisor) Then
            Return "X"
        Else
            Return ""
        End If
    End Function

    Public Shared Function AsignarEjecutor(ByVal idCargo As Object, ByVal idCargoEjecutor As Object) As String
        ' Same rule as AsignarSupervisor, applied to the executing position for the Ejecuta
        ' column.
        If (idCargo = idCargoEjecutor) Then
            Return "X"
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Fires only because the constructor leaves DataSource as Nothing. It reads the IdEstudio
    ''' property, not the IdEstudio report parameter, so both must be set through the property
    ''' setter to agree.
    ''' </summary>
    Private Sub ReporteAsignacionResponsabilidadesPorEjecucionYSupervisionControles_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim SCR As AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl = CType(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio _
                                                   (AccesoDatos.LocalizadorAccesoDatos.DaoEstudioAmenazaControl), AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl)

        ' The rows go on the processing instance passed as sender, so they feed only this
        ' rendering and the report definition stays without data.
        Dim processingReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)

        Dim dataBase As AccesoDatos.IDataBase = CType(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase), AccesoDatos.IDataBase)

        Dim informacion As New DataTable("Table")

        ' Only the first table of the returned set is copied. Its rows must carry idArea and
        ' idCargo for the two groups, plus the fields the detail and header boxes bind to.
        informacion.Merge(SCR.ReporteAsignacionResponsabilidadesPorEjecucionYSupervisionControles(IdEstudio).Tables(0))

        ' This must match the name given to the DataTable above, or no rows are bound.
        processingReport.DataMember = "Table"
        processingReport.DataSource = informacion
    End Sub
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String

        Dim Conf As LogicaNegocio.Configuracion.IConfiguracionEmpresa = _
                                        CType(LogicaNegocio.LocalizadorServicios.ObtenerServicio _
                                        (LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        Dim DE As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim DS As DataSet = DE.LicenciaAdquirida(IdEmpresa)


        Dim mensaje As String = "ControlRisk®, " & My.Resources.Idioma.Licencia & " "
        ' This needs at least one license row with a nombreEmpresa column. The result reads
        ' "ControlRisk®, " followed by the localized license text, a space and that name.
        Return mensaje & DS.Tables(0).Rows(0)("nombreEmpresa")

    End Function
End Class
