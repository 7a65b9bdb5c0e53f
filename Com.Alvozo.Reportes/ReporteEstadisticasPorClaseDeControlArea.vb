Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos


Partial Public Class ReporteEstadisticasPorClaseDeControlArea
    Inherits telerik.Reporting.Report

    Public Sub New()
        InitializeComponent()

        ' Leaving DataSource empty makes Telerik raise NeedDataSource at render time, which is
        ' where the rows are loaded.
        DataSource = Nothing
    End Sub

    Private _idEmpresa As Integer

    ''' <summary>
    ''' Obtiene o establece el id de la empresa
    ''' </summary>
    ''' <value>Id de la empresa</value>
    ''' <returns>Id de la empresa</returns>
    ''' <remarks>Establece el nombre de la empresa para la cabecera</remarks>
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is set first because the header and footer expressions read
            ' Parameters.IdEmpresa and not this field.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' Inicializa la empresa del reporte
    ''' </summary>
    ''' <param name="IdEmpresa">Id de la empresa</param>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Obtiene el nombre de la empresa activa 
    ''' </summary>
    ''' <param name="IdEmpresa">Id de la empresa</param>
    ''' <returns>Nombre de la empresa activa</returns>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim c As LogicaNegocio.Configuracion.IConfiguracionEmpresa
        c = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)

        Dim ds As LogicaNegocio.DsEmpresa
        ds = c.CargarEmpresa(IdEmpresa)


        ' Expects at least one row for the id; an empty result raises an exception here.
        Return ds.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' Obtiene el texto "Página"
    ''' </summary>
    ''' <returns>Página</returns>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    ''' <summary>
    ''' Obtiene el nombre abreviado de la empresa
    ''' </summary>
    ''' <returns>Nombre abreviado de la empresa</returns>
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

        ''' <summary>
        ''' Obtiene o establece el id del estudio
        ''' </summary>
        ''' <value>Id del estudio</value>
        ''' <returns>Id del estudio</returns>
        ''' <remarks>Establece el nombre del estudio</remarks>
        Public Property IdEstudio() As Integer
            Get
                Return _idEstudio
            End Get
            Set(ByVal value As Integer)
                ' The parameter is set because the study name in the header and the area totals
                ' read Parameters.IdEstudio.
                InicializarEstudio(value)
                _idEstudio = value
            End Set
        End Property

        ''' <summary>
        ''' Inicializa el estudio del reporte
        ''' </summary>
        ''' <param name="IdEstudio">Id del estudio</param>
        Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
            ReportParameters("IdEstudio").Value = IdEstudio
        End Sub

        ''' <summary>
        ''' Obtiene el nombre del estudio activo 
        ''' </summary>
        ''' <param name="IdEstudio">Id del estudio</param>
        ''' <returns>Nombre del estudio activo</returns>
        Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
            Dim c As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno
            c = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
            Dim ds As LogicaNegocio.DsEstudio
            ds = c.CargarEstudio(IdEstudio)
            ' Expects at least one row for the study id; an empty result raises an exception.
            Return ds.TblEstudio(0).nombreEstudio
        End Function

        ''' <summary>
        ''' Obtiene el texto "Reporte Estadisticas Por Clase De Control Area"
        ''' </summary>
        ''' <returns>Reporte de estadisticas por clase de control area</returns>
        Public Shared Function ReporteEstadisticasPorClaseControlArea() As String
            Return My.Resources.Idioma.ReporteEstadisticasPorClaseControlArea
        End Function

        ''' <summary>
        ''' Obtiene el texto "Clase De Control"
        ''' </summary>
        ''' <returns>Clase de control</returns>
        Public Shared Function ClaseControl() As String
            Return My.Resources.Idioma.ClaseControl
        End Function

        ''' <summary>
        ''' Obtiene el texto "Total"
        ''' </summary>
        ''' <returns>Total</returns>
        Public Shared Function Total() As String
            Return My.Resources.Idioma.Total
        End Function

        ''' <summary>
        ''' Obtiene el texto "Cantidad"
        ''' </summary>
        ''' <returns>Cantidad</returns>
        Public Shared Function Cantidad() As String
            Return My.Resources.Idioma.Cantidad
        End Function

        ''' <summary>
        ''' Obtiene el texto "Porcentaje"
        ''' </summary>
        ''' <returns>Porcentaje</returns>
        Public Shared Function Porcentaje() As String
            Return My.Resources.Idioma.Porcentaje
        End Function


        ''' <summary>
        ''' Llena los datos para el reporte
        ''' </summary>
        ''' <returns>Retorna un dataset con la información del reporte</returns>
        ''' <remarks>Llena los datos para el reporte</remarks>
        Private Function LlenarDatos() As DataSet

            Dim dao As IDaoEstudioAmenazaControl
            dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)

            Dim ds As DataSet
            ' IdEstudio must be set before rendering; while it is unset the query runs with 0.
            ds = dao.ReporteEstadisticasPorClaseDeControlArea(IdEstudio)

            Dim x As Integer = 0
            Dim totalPorArea As New Dictionary(Of Integer, Decimal)
            Dim idArea As Integer
            Dim porcentajeFila As Double

            ' The first pass sums Cantidad per idArea, because every row's share needs its area's
            ' full total before any percentage can be written.
            For Each r As DataRow In ds.Tables(0).Rows
                idArea = r("idArea")

                If totalPorArea.ContainsKey(idArea) Then
                    totalPorArea(idArea) = totalPorArea(idArea) + r("Cantidad")
                Else
                    totalPorArea.Add(idArea, r("Cantidad"))
                End If
            Next

            For Each r As DataRow In ds.Tables(0).Rows
                idArea = r("idArea")

                ' An area whose counts add up to zero gets 0 for every row instead of dividing by
                ' zero.
                If totalPorArea(idArea) > 0 Then
                    ' Shares are rounded to two decimals one by one: counts 3 and 1 give 75.00 and
                    ' 25.00, and three equal counts give 33.33 each.
                    porcentajeFila = Math.Round((Convert.ToDouble(r("Cantidad")) / Convert.ToDouble(totalPorArea(idArea))) * Convert.ToDouble(100), 2)
                Else
                    porcentajeFila = 0
                End If
                ' Each row is overwritten in place, so the data loaded here already carries the
                ' percentage the detail line prints.
                r("Porcentaje") = porcentajeFila.ToString()
            Next

            Return ds
        End Function

        ''' <summary>
        ''' Obtiene el Total por area y estudio
        ''' </summary>
        ''' <param name="idArea">Id del area a buscar</param>
        ''' <param name="idEstudio">Id del estudio a buscar</param>
        ''' <returns>Total de la area</returns>
        Public Shared Function Total(ByVal idArea As Integer, ByVal idEstudio As Integer) As String
            Dim dao As IDaoEstudioAmenazaControl
            dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)

            Dim ds As DataSet
            ds = dao.ReporteEstadisticasPorClaseDeControlArea(idEstudio)

            Dim suma As Decimal
            suma = 0

            For Each fila As DataRow In ds.Tables(0).Rows
                If idArea = fila("idArea") Then
                    suma = suma + fila("Cantidad")
                End If
            Next

            ' The Decimal sum is returned as text to match the String return type.
            Return suma
        End Function

        ''' <summary>
        ''' Fires once per render because DataSource is left empty; the sender is the processing
        ''' instance, so the data goes there and not on this definition.
        ''' </summary>
        Private Sub ReporteEstadisticasPorClaseDeControlArea_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

            Dim ds As DataSet
            ds = LlenarDatos()

            Dim processingReport As Telerik.Reporting.Processing.Report
            processingReport = CType(sender, Telerik.Reporting.Processing.Report)

            ' The rows are copied into a table named "Table" so that the DataMember set below
            ' matches it.
            Dim dt As New DataTable("Table")
            dt.Merge(ds.Tables(0))
            processingReport.DataMember = "Table"
            processingReport.DataSource = dt

        End Sub


        ''' <summary>
        ''' Obtiene el mensaje de licencia
        ''' </summary>
        ''' <param name="IdEmpresa">Id de la empresa</param>
        ''' <returns>Licencia para el reporte</returns>
        Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
            Dim c As LogicaNegocio.Configuracion.IConfiguracionEmpresa
            c = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)

            Dim dao As AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
            dao = New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa

            Dim ds As DataSet
            ds = dao.LicenciaAdquirida(IdEmpresa)

            ' Reads the first row of the licence result, so an empty result raises an exception.
            Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & "" & ds.Tables(0).Rows(0)("nombreEmpresa")
        End Function

    End Class
