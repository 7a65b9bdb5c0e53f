' Builds a Telerik report for one study that lists quantities by control type within each risk
' category, with each row's percentage of its category total. Setting IdEmpresa or IdEstudio
' copies the value into the report parameter of the same name and into a backing field. When the
' report needs data, the NeedDataSource handler uses IdEstudio to load and annotate the rows,
' binds them as a table named "Table", and uses IdEmpresa to load the company logo. Both
' properties must be set before processing. The shared functions return localized captions and
' names for report expressions.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Partial Public Class ReporteEstadisticasPorTipoDeControlRiesgo
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
        ' With no DataSource, Telerik raises NeedDataSource at processing time, so all data comes
        ' from the handler below.
        Me.DataSource = Nothing
    End Sub

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the field, so both hold the same value once
            ' the setter finishes.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    ''' <summary>
    ''' Reads the name from the first tblEmpresa row; if the service returns no rows, indexing row 0
    ''' throws.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim ServicioEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As LogicaNegocio.DsEmpresa = ServicioEmpresa.CargarEmpresa(IdEmpresa)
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


    Private _idEmpresa As Integer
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
    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub
    ''' <summary>
    ''' Like NombreEstudioActual's company counterpart, this takes the first TblEstudio row and
    ''' fails if the study loads no rows.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim servicio As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As LogicaNegocio.DsEstudio
        dsEstudio = servicio.CargarEstudio(IdEstudio)
        Return dsEstudio.TblEstudio(0).nombreEstudio
    End Function
    Public Shared Function ReporteEstadisticasPorTipoControlRiesgo() As String
        Return My.Resources.Idioma.ReporteEstadisticasPorTipoControlEscenario
    End Function
    Public Shared Function TipoControl() As String
        Return My.Resources.Idioma.TipoControl
    End Function
    Public Shared Function Total() As String
        Return My.Resources.Idioma.Total
    End Function
    Public Shared Function Cantidad() As String
        Return My.Resources.Idioma.Cantidad
    End Function
    Public Shared Function Porcentaje() As String
        Return My.Resources.Idioma.Porcentaje
    End Function

    ''' <summary>
    ''' Makes two passes over the same rows. The first sums Cantidad per idCategoriaRiesgo. The
    ''' second writes each row's share of its category sum into Porcentaje, rounded to two decimals.
    ''' For example, a category with rows of 1 and 3 sums to 4, so the rows get 25 and 75.
    ''' </summary>
    Private Function LlenarDatos() As DataSet
        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        Dim dtEstudioAmenazaControl As DataSet
        dtEstudioAmenazaControl = daoEstudioAmenazaControl.ReporteEstadisticasPorTipoDeControlRiesgo(IdEstudio)
        Dim intIdCategoriaRiesgo As Integer
        Dim dblPorcentaje As Double
        Dim Indice As Integer = 0
        Dim diccionarioValoresEnEscalas As New Dictionary(Of Integer, Decimal)
        For Each fila As DataRow In dtEstudioAmenazaControl.Tables(0).Rows
            intIdCategoriaRiesgo = fila("idCategoriaRiesgo")
            If diccionarioValoresEnEscalas.ContainsKey(intIdCategoriaRiesgo) Then
                diccionarioValoresEnEscalas(intIdCategoriaRiesgo) = diccionarioValoresEnEscalas(intIdCategoriaRiesgo) + fila("Cantidad")
            Else
                diccionarioValoresEnEscalas.Add(intIdCategoriaRiesgo, fila("Cantidad"))
            End If
        Next

        For Each fila As DataRow In dtEstudioAmenazaControl.Tables(0).Rows
            intIdCategoriaRiesgo = fila("idCategoriaRiesgo")
            ' A category whose quantities sum to zero gets 0 instead of dividing by zero.
            If diccionarioValoresEnEscalas(intIdCategoriaRiesgo) > 0 Then
                dblPorcentaje = Math.Round(Convert.ToDouble(fila("Cantidad")) / Convert.ToDouble(diccionarioValoresEnEscalas(intIdCategoriaRiesgo)) * Convert.ToDouble(100), 2)
            Else
                dblPorcentaje = 0.0
            End If
            ' The percentage is stored as text, so its decimal separator follows the current
            ' culture.
            fila("Porcentaje") = dblPorcentaje.ToString

        Next


        Return dtEstudioAmenazaControl

    End Function
    ''' <summary>
    ''' Reloads the study's rows on every call and sums Cantidad for one category. This matches the
    ''' first pass of LlenarDatos but costs one data query per call.
    ''' </summary>
    Public Shared Function Total(ByVal idCategoriaRiesgo As Integer, ByVal idEstudio As Integer) As String
        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        Dim dtEstudioAmenazaControl As DataSet
        dtEstudioAmenazaControl = daoEstudioAmenazaControl.ReporteEstadisticasPorTipoDeControlRiesgo(idEstudio)
        Dim intTotal As Decimal
        intTotal = 0
        For Each fila As DataRow In dtEstudioAmenazaControl.Tables(0).Rows
            If idCategoriaRiesgo = fila("idCategoriaRiesgo") Then
                intTotal = intTotal + fila("Cantidad")
            End If
        Next
        Return intTotal
    End Function

    ''' <summary>
    ''' The binding goes on the processing report passed as sender, not on this definition object.
    ''' </summary>
    Private Sub ReporteEstadisticasPorTipoDeControlRiesgo_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim dsEstudioAmenazaControl As DataSet = LlenarDatos()

        Dim pReport = CType(sender, Telerik.Reporting.Processing.Report)

        Dim pDtTable As DataTable = New DataTable("Table")


        ' Merge copies the schema and rows into a table whose name matches the DataMember set
        ' next, which lets the report find its data.
        pDtTable.Merge(dsEstudioAmenazaControl.Tables(0))

        pReport.DataMember = "Table"
        pReport.DataSource = pDtTable

        Dim ServicioEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As LogicaNegocio.DsEmpresa = ServicioEmpresa.CargarEmpresa(IdEmpresa)
        ' The logo comes from the first company row, so the company must load at least one row.
        picLogo.Value = dsEmpresa.tblEmpresa(0).logo
    End Sub
    Public Shared Function de() As String
        ' Padded with a space on each side, so expressions can concatenate it between values
        ' without adding spaces.
        Return " " & My.Resources.Idioma.de & " "
    End Function
    ''' <summary>
    ''' Loads the company's license dataset directly and appends the nombreEmpresa of its first row
    ''' to the fixed product prefix and the localized license word.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicioEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim dsLicencia As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)

        Return ("ControlRisk®, " & My.Resources.Idioma.Licencia & " ") & dsLicencia.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
