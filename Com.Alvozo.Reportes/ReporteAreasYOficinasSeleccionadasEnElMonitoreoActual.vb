' Builds a Telerik report of the areas and offices selected in a study's current monitoring.
' Setting IdEmpresa or IdEstudio writes the value into the matching report parameter and into a
' backing field. When the report is processed, NeedDataSource reads the IdEstudio field to load
' the rows, so IdEstudio must be set before rendering. Shared helpers return localized labels and
' look up company and study names by id.
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio


Partial Public Class ReporteAreasYOficinasSeleccionadasEnElMonitoreoActual : Inherits Telerik.Reporting.Report

    Public Sub New()
        InitializeComponent()
        ' Leaving DataSource empty makes Telerik raise NeedDataSource during processing, which is
        ' where the rows are actually loaded.
        Me.DataSource = Nothing
    End Sub

    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the field, so both hold the same company id
            ' once the setter returns.
            InicializarEmpresa(value)
            _idEmpresa = value

        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)

        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    ''' <summary>
    ''' Fetches the company dataset through the service locator and returns nombreEmpresa from its
    ''' first row. An id with no rows makes the index fail. With no As clause, the return type is
    ''' Object.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa 'Servicio para el manejo de los datos de una empresa
        Dim dsEmpresa As DsEmpresa 'Datos de la empresa 
        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        dsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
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

    Private _idEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            ' NeedDataSource uses the stored field, not the parameter, so this setter is what
            ' feeds the query.
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        ReportParameters("IdEstudio").Value = IdEstudio
    End Sub
    ''' <summary>
    ''' Same lookup pattern as NombreEstudioActual's company counterpart: load the study by id and
    ''' return the first row's name.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim sistemaGestionRiesgosEtapaUno As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno
        Dim dataSet As DsEstudio
        sistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dataSet = sistemaGestionRiesgosEtapaUno.CargarEstudio(IdEstudio)

        Return dataSet.TblEstudio(0).nombreEstudio
    End Function
    Public Shared Function ReporteAreasYOficinasSeleccionadasEnElMonitoreoActual() As String
        Return My.Resources.Idioma.ReporteAreasYOficinasSeleccionadasEnElMonitoreoActual
    End Function

    ''' <summary>
    ''' Shows the office value only for user-created offices. For example, ("Sede", False) yields an
    ''' empty string.
    ''' </summary>
    Public Shared Function MostrarOficina(ByVal o As Object, ByVal creadaPorUsuario As Boolean) As String
        If creadaPorUsuario Then
            Return o
        Else
            Return ""
        End If
    End Function

    Private Sub ReporteAreasYOficinasSeleccionadasEnElMonitoreoActual_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim daoEstudioAmenazaArea As AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaArea = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEstudioAmenazaArea)
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim dataBase As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)

        Dim dtInfo = New DataTable("Table")
        ' Merging into a fresh table named "Table" copies the schema and rows from the DAO
        ' result's first table, so the DataMember set below matches it.
        dtInfo.Merge(daoEstudioAmenazaArea.ReporteAreasYOficinasSeleccionadasEnElMonitoreoActual(IdEstudio).Tables(0))

        processingReport.DataMember = "Table"
        processingReport.DataSource = dtInfo
    End Sub
    ''' <summary>
    ''' Joins a fixed product prefix, the localized license label and the company name taken from
    ''' the first row of LicenciaAdquirida.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracionEmpresa As IConfiguracionEmpresa
        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim daoConfigEmp As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim DsDatosEmpresa As DataSet = daoConfigEmp.LicenciaAdquirida(IdEmpresa)

        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & _
                DsDatosEmpresa.Tables(0).Rows(0)("nombreEmpresa")
    End Function
End Class
