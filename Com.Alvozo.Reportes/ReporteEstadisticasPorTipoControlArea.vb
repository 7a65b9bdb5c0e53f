' For one study, this Telerik report lists control quantities by area and control type, and gives
' each row its percentage of that area's total. Setting IdEmpresa or IdEstudio writes the value
' into the report parameter of the same name and keeps it in a backing field. IdEstudio must be
' set before the report is processed, because the NeedDataSource handler calls LlenarDatos, which
' queries the data access service with that id. LlenarDatos totals Cantidad for each idArea and
' then writes Porcentaje on every row. The handler copies the result into a table named "Table"
' and binds it to the processing report. Shared functions return localized resource strings, plus
' company, study and license names looked up through the service locators.
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa

Public Partial Class ReporteEstadisticasPorTipoControlArea
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
        ' With DataSource cleared, the report raises NeedDataSource during processing, and the
        ' handler below supplies the data.
        Me.DataSource = Nothing
    End Sub

    Property IdEmpresa As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim servicioEmpresa As IConfiguracionEmpresa
        servicioEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)

        Dim DtEmpresa = servicioEmpresa.CargarEmpresa(IdEmpresa)
        ' Only the first row of tblEmpresa is read, so an id that loads no company leaves nothing
        ' at index 0.
        Return DtEmpresa.tblEmpresa(0).nombreEmpresa()
    End Function

    Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina()
    End Function

    Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort()
    End Function

    Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio()
    End Function

    Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto()
    End Function
    Private _idEmpresa As Integer

    Property IdEstudio As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            InicializarEstudio(value)
            _idEstudio = value

        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)

        Dim servicioEstudio As ISistemaGestionRiesgosEtapaUno
        servicioEstudio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim DsData = servicioEstudio.CargarEstudio(IdEstudio)
        ' As with the company name, the first row of TblEstudio is assumed to exist for the given
        ' id.
        Return DsData.TblEstudio(0).nombreEstudio

    End Function

    Shared Function ReporteEstadisticasPorTipoControlArea() As String
        Return My.Resources.Idioma.ReporteEstadisticasPorTipoControlArea()
    End Function

    Shared Function TipoControl() As String
        Return My.Resources.Idioma.TipoControl
    End Function

    Shared Function Total() As String
        Return My.Resources.Idioma.Total
    End Function

    Shared Function Cantidad() As String
        Return My.Resources.Idioma.Cantidad
    End Function

    Shared Function Porcentaje() As String
        Return My.Resources.Idioma.Porcentaje
    End Function

    Private _idEstudio As Integer

    Private Function LlenarDatos() As DataSet
        Dim servicioReporte As IDaoEstudioAmenazaControl
        servicioReporte = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)

        ' Each row needs idArea, Cantidad and a writable Porcentaje column.
        Dim DsResultados = servicioReporte.ReporteEstadisticasPorTipoControlArea(IdEstudio)

        Dim idArea As Integer
        Dim valorPorcentaje As Double
        Dim count As Integer = 0
        ' Maps each idArea to the sum of Cantidad over all of that area's rows.
        Dim dictTotalPorArea = New Dictionary(Of Integer, Decimal)()

        'por cada fila obtener ida area y agregar y sumar si ya existe
        For Each dr As DataRow In DsResultados.Tables(0).Rows
            idArea = dr("idArea")
            If dictTotalPorArea.ContainsKey(idArea) Then
                dictTotalPorArea(idArea) += dr("Cantidad")
            Else
                dictTotalPorArea.Add(idArea, dr("Cantidad"))
            End If
        Next

        'Calcular porcentaje, esto se debe hacer en un segundo ciclo, ya que el primero resume la informacion
        For Each dr As DataRow In DsResultados.Tables(0).Rows
            idArea = dr("idArea")
            ' A zero area total gives 0 instead of dividing by zero.
            If dictTotalPorArea(idArea) > 0 Then
                ' For example, an area whose rows have 1 and 2 gets a total of 3, which yields
                ' 33.33 and 66.67; after rounding, an area's rows may not add up to exactly 100.
                valorPorcentaje = Math.Round(((Convert.ToDouble(dr("Cantidad")) / Convert.ToDouble(dictTotalPorArea(idArea))) * 100), 2)
            Else
                valorPorcentaje = 0
            End If

            ' Double.ToString uses the current culture, so the decimal separator of the stored
            ' text can vary.
            dr("Porcentaje") = valorPorcentaje.ToString()
        Next

        Return DsResultados
    End Function

    ''' <summary>
    ''' This overload fetches the study data again instead of reusing LlenarDatos, sums Cantidad
    ''' over the rows whose idArea matches, and returns that Decimal sum as text.
    ''' </summary>
    Shared Function Total(idArea As Integer, idEstudio As Integer) As String
        Dim servicioReporte As IDaoEstudioAmenazaControl
        servicioReporte = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)

        Dim DsResultados = servicioReporte.ReporteEstadisticasPorTipoControlArea(idEstudio)

        Dim totalArea As Decimal = 0
        For Each dr As DataRow In DsResultados.Tables(0).Rows
            If (idArea = dr("idArea")) Then
                totalArea += dr("Cantidad")
            End If
        Next
        Return totalArea
    End Function


    Private Sub ReporteEstadisticasPorTipoControlArea_NeedDataSource(sender As Object, e As EventArgs) Handles Me.NeedDataSource
        Dim DsResultados = LlenarDatos()

        ' The sender is the processing-time report instance, and the data must be assigned to it
        ' rather than to Me.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        Dim dtResultados As DataTable = New DataTable("Table")
        ' Merge copies the schema and rows of the first result table into the new table named
        ' "Table", which is the DataMember set below.
        dtResultados.Merge(DsResultados.Tables(0))


        processingReport.DataMember = "Table"
        processingReport.DataSource = dtResultados
    End Sub

    Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicioEmpresa As IConfiguracionEmpresa
        servicioEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim daoEmpresa As New DaoEmpresa()
        Dim DsData = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        ' The license line joins a fixed product name, the localized Licencia text and
        ' nombreEmpresa from the first row of LicenciaAdquirida's first table.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & DsData.Tables(0).Rows(0)("nombreEmpresa")
    End Function

End Class
