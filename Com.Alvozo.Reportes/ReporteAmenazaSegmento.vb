Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio.InventarioRiesgos
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Reporte con el detalle de las amenazas estimadas desde el contexto de la revisión
''' </summary>
Partial Public Class ReporteAmenazaSegmento
    Inherits Telerik.Reporting.Report

    Public Sub New()
        InitializeComponent()
        ' DataSource is left as Nothing so that Telerik raises NeedDataSource, where the rows are
        ' loaded for each run.
        Me.DataSource = Nothing
    End Sub

#Region "Atributos"
    Private _idEmpresa As Integer
    Private _idEstudio As Integer
#End Region


#Region "Propiedades"


    ''' <summary>
    ''' Propiedad que expone el valor del parametro Id Empresa
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The parameter is written together with the field so that designer expressions such
            ' as Parameters.IdEmpresa see the same value as this property.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' Metodo que inicializa el valor del parametro de Id Empresa
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        'Asigna el valor de empresa
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

#End Region

#Region "Metodos"
    ''' <summary>
    ''' Metodo que devuelve el nombre de la empresa actual en uso
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = servicio.CargarEmpresa(IdEmpresa)

        ' The first row is used, so the service must return at least one row for the given
        ' company.
        Return dsEmpresa.tblEmpresa(0).nombreEmpresa

    End Function

    ''' <summary>
    ''' Metodo que retorna la palabra "Pagina" del idioma
    ''' </summary>
    Public Shared Function Pagina() As String
        ' Designer expressions such as "=Pagina() + PageNumber" call these Public Shared functions
        ' by name, so renaming one breaks its text box.
        Return My.Resources.Idioma.Pagina
    End Function

    ''' <summary>
    ''' Metodo que retorna la palabra NombreEmpresas del idioma
    ''' </summary>
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    ''' <summary>
    ''' Metodo que retorna la palabra NombreEstudio del idioma
    ''' </summary>
    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function

    ''' <summary>
    ''' Metodo que retorna la palabra NombreEstudioCompleto del idioma
    ''' </summary>
    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function

#End Region

#Region "Parametros"


    ''' <summary>
    ''' Propiedad que expone el valor del parametro Id Estudio
    ''' </summary>
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            ' Keeps the IdEstudio parameter used by the header in step with the field that
            ' NeedDataSource reads.
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    ''' <summary>
    ''' Metodo que inicializa el valor del parametro de Id Estudio
    ''' </summary>
    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        'Asigna el valor del estudio
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub


    ''' <summary>
    ''' Metodo que devuelve el nombre del estudio actual en uso
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)

        Dim dsEstudio As DsEstudio
        Dim servicio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        dsEstudio = servicio.CargarEstudio(IdEstudio)

        ' The first row is used, so the given study must exist.
        Return dsEstudio.TblEstudio(0).nombreEstudio

    End Function


#End Region

#Region "Metodos"


    ''' <summary>
    ''' Metodo que retorna las palabras "Reporte Amenazas de Segmento" del idioma
    ''' </summary>
    Public Shared Function ReporteAmenazasSegmento() As String
        Return My.Resources.Idioma.ReporteAmenazasSegmento
    End Function

    ''' <summary>
    ''' Metodo que retorna las palabras "Total de Amenazas" del idioma
    ''' </summary>
    Public Shared Function Amenazas() As String
        Return My.Resources.Idioma.TotalAmenazas
    End Function

    ''' <summary>
    ''' Metodo que retorna la palabra "Amenaza" del idioma
    ''' </summary>
    Public Shared Function AmenazaTexto() As String
        Return My.Resources.Idioma.Amenaza
    End Function

    ''' <summary>
    ''' Metodo que retorna la palabra "Agente" del idioma
    ''' </summary>
    Public Shared Function Agente() As String
        Return My.Resources.Idioma.Agente
    End Function

    ''' <summary>
    ''' Metodo que retorna la palabra "Segmento" del idioma
    ''' </summary>
    Public Shared Function Segmento() As String
        Return My.Resources.Idioma.Segmento
    End Function

    ''' <summary>
    ''' Metodo que devuelve la naturaleza del agente amenazante, interno o externo
    ''' </summary>
    Public Shared Function InternoExterno(ByVal interno As Boolean) As String
        Dim resultado As String

        ' Receives Fields.interno from the agent group header.
        If (interno) Then
            resultado = My.Resources.Idioma.Interno
        Else
            resultado = My.Resources.Idioma.Externo
        End If

        Return resultado

    End Function

    ''' <summary>
    ''' Metodo que devuelve la licencia de ControlRisk® que se posee
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)


        Dim daoConfiguracion As AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        daoConfiguracion = New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa

        Dim dsLicencia As DataSet = daoConfiguracion.LicenciaAdquirida(IdEmpresa)

        ' The text is built from the first row's nombreEmpresa column, for example "ControlRisk®,
        ' " followed by the license word, a space and the name.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dsLicencia.Tables.Item(0).Rows.Item(0).Item("nombreEmpresa")

    End Function

#End Region

#Region "Evento NeedDataSource"

    ''' <summary>
    ''' The groups read idAgente, idSegmento, nombreAgente, interno and TotalAmenazas, and the
    ''' detail rows read idAmenaza and descripcionAmenaza, so the query result must supply these
    ''' columns.
    ''' </summary>
    Private Sub ReporteAmenazaSegmento_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Me.NeedDataSource

        'Crea el objeto  de Datasource
        Dim daoEstudioAmenaza As AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza
        daoEstudioAmenaza = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEstudioAmenaza)

        'Asigna el datasource de las amenazas de riesgo detectadas
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        Dim dataBase As AccesoDatos.IDataBase = CType(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase), AccesoDatos.IDataBase)

        'Declara variables
        Dim result As DataTable = New DataTable("Table")
        ' Merge copies the first table returned for the study into a DataTable named "Table". The
        ' study comes from the IdEstudio property, not from the report parameter.
        result.Merge(daoEstudioAmenaza.ReporteAmenazaSegmento(IdEstudio).Tables(0))

        ' This must match the name given to the DataTable above, or the sections get no rows.
        processingReport.DataMember = "Table"
        processingReport.DataSource = result

    End Sub
#End Region

End Class
