' Builds a Telerik report that lists the treatment actions of one study and general improvement
' plan, with the company's logo. Callers set IdEmpresa, IdEstudio and IdPlanMejoramientoGeneral
' before the report renders, because the NeedDataSource handler reads those properties when it
' fetches the rows. The setters for company and study also copy their value into the matching
' report parameter. The shared functions return localized captions from the resources, or look up
' company and study names by id.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports System.Drawing.Printing
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos

Partial Public Class ReporteAccionesTratamiento
    Inherits Telerik.Reporting.Report
    ''' <summary>
    ''' Backing fields for the id properties; they stay at zero until a caller sets them.
    ''' </summary>
    Private _idEmpresa As Integer
    Private _idEstudio As Integer
    Private _idPlanMejoramientoGeneral As Integer


    Public Sub New()
        InitializeComponent()
        ' Telerik raises NeedDataSource only while DataSource is Nothing, so clearing it here
        ' makes the handler below supply the data.
        Me.DataSource = Nothing
    End Sub

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the field, so a failing parameter lookup
            ' leaves the field unchanged.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    ''' <summary>
    ''' Has no declared return type, so it returns Object. It reads the first company row, and
    ''' throws if the id loads no rows.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim svcEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa

        dsEmpresa = svcEmpresa.CargarEmpresa(IdEmpresa)
        Return dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Function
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
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    Public Property IdPlanMejoramientoGeneral() As Integer
        Get
            Return _idPlanMejoramientoGeneral
        End Get
        Set(ByVal value As Integer)
            ' Unlike the other two setters, this one sets no report parameter; the value is used
            ' only by NeedDataSource.
            _idPlanMejoramientoGeneral = value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub
    ''' <summary>
    ''' Same pattern as NombreEstudioActual's company counterpart: load by id, return the first
    ''' row's name.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim svcEstudio As ISistemaGestionRiesgosEtapaUno
        Dim dsEstudio As DsEstudio

        svcEstudio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dsEstudio = svcEstudio.CargarEstudio(IdEstudio)
        Return dsEstudio.TblEstudio(0).nombreEstudio
    End Function
    Public Shared Function ReporteAccionesTratamiento() As String
        Return My.Resources.Idioma.ReporteAccionesTratamiento
    End Function
    Public Shared Function AlternativaDeManejo() As String
        Return My.Resources.Idioma.AlternativaDeManejo
    End Function

    Public Shared Function Manejabilidad() As String
        Return My.Resources.Idioma.Manejabilidad
    End Function
    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenaza
    End Function

    Public Shared Function Escenario() As String
        Return My.Resources.Idioma.Escenario
    End Function
    Public Shared Function Accion() As String
        Return My.Resources.Idioma.AccionDeTratamiento
    End Function
    Public Shared Function CargoResponsable() As String
        Return My.Resources.Idioma.CargoResponsable
    End Function
    Public Shared Function Evaluacion() As String
        Return My.Resources.Idioma.Evaluacion
    End Function

    ''' <summary>
    ''' Binds to the processing report passed as sender, not to Me, so the data applies to this
    ''' rendering run.
    ''' </summary>
    Private Sub ReporteAccionesTratamiento_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.NeedDataSource
        Dim processingReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)
        Dim dao As IDaoAccionTratamiento = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoAccionTratamiento)
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim tbl As DataTable
        Dim dsEmpresa As DsEmpresa
        Dim cpEmpresa As IConfiguracionEmpresa
        ' Merging the DAO's first table into a new table named "Table" gives it the name that
        ' DataMember below refers to.
        tbl = New DataTable("Table")
        tbl.Merge(dao.ReporteAccionesTratamiento(IdEstudio, IdPlanMejoramientoGeneral).Tables(0))

        processingReport.DataMember = "Table"
        processingReport.DataSource = tbl

        ' Reloads the company by IdEmpresa to take the logo from its first row; an unset IdEmpresa
        ' of zero queries company 0.
        cpEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        dsEmpresa = cpEmpresa.CargarEmpresa(IdEmpresa)

        picLogo.Value = dsEmpresa.tblEmpresa(0).logo
    End Sub
    Public Shared Function de() As String
        ' Padded with spaces on both sides so that "1" & de() & "3" reads as the word between the
        ' page numbers.
        Return " " & My.Resources.Idioma.de & " "
    End Function
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracion As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim dsEmpresa As DataSet
        ' The licence lookup goes straight through DaoEmpresa. The caption ends with the
        ' nombreEmpresa column of that result's first row.
        dsEmpresa = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dsEmpresa.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
