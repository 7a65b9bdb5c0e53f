' A Telerik report that lists the controls of one study. Setting IdEmpresa or IdEstudio first
' writes the value into the report parameter of the same name and then stores it in a backing
' field. When the report needs data, the NeedDataSource handler loads the control list for the
' stored IdEstudio and binds it under the member name "Table". The shared functions return
' localized resource strings, or look up company, study and licence names by id.
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio


Public Class ReporteListaControlesEstudio

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()

        'Define a default DataSource
        DataSource = Nothing

        ' The default company 5 goes straight into the field, bypassing the setter, so the
        ' IdEmpresa report parameter is not changed here.
        _idEmpresa = 5
    End Sub

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim servicioEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim tabla As DsEmpresa

        tabla = servicioEmpresa.CargarEmpresa(IdEmpresa)

        ' Only the first returned row is read, so the id must match at least one company.
        Return tabla.tblEmpresa.Item(0).nombreEmpresa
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
            ' The report parameter is set before the field, the same order the IdEmpresa setter
            ' uses.
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim servicioEstudio As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim tabla As DsEstudio

        tabla = servicioEstudio.CargarEstudio(IdEstudio)

        ' As with the company name, the id must match at least one study row.
        Return tabla.TblEstudio.Item(0).nombreEstudio
    End Function

    Public Shared Function ReporteListaControlesEstudio() As String
        Return My.Resources.Idioma.ReporteListaControlesEstudio
    End Function

    Public Shared Function Tipo() As String
        Return My.Resources.Idioma.Tipo
    End Function

    Public Shared Function Clase() As String
        Return My.Resources.Idioma.Clase
    End Function

    Private Sub ReporteListaControlesEstudio_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim daoEstudioControl As AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        ' The sender is the processing instance of the report, so the data source set below
        ' applies to this rendering run.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        Dim dataBase As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim tabla As DataTable = New DataTable("Table")
        ' Merge copies the first table of the query result into a table named "Table", which
        ' matches the DataMember set next. IdEstudio must be set before rendering, since otherwise
        ' the field is still 0.
        tabla.Merge(daoEstudioControl.ReporteListaControlesEstudio(IdEstudio).Tables(0))
        processingReport.DataMember = "Table"
        processingReport.DataSource = tabla
    End Sub

    Private _idEmpresa As Integer
    Private _idEstudio As Integer
    
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim ServicioEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim dsEmpresa As System.Data.DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        ' Gives "ControlRisk®, " followed by the localized licence word, a space and the
        ' nombreEmpresa column of the first licence row.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dsEmpresa.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

End Class
