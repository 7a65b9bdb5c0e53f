' Builds a Telerik report that counts treatment actions by state for one improvement plan, shown
' as a pie chart and as a table with a total. LlenarDatos loads the rows for
' IdPlanMejoramientoGeneral, works out each row's share of the total, and writes the grand total
' into txtTotal. The chart's NeedDataSource handler and the report's NeedDataSource handler each
' call LlenarDatos on their own, so the data is loaded once per handler. Setting IdEmpresa or
' IdEstudio also copies the value into the report parameter of the same name, and the shared
' functions supply localized labels and names looked up by id.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatos
Imports System.Drawing
Imports System.Drawing.Imaging
Imports Com.Alvozo.Reportes.My.Resources
'''<summary>
'''Descripcion breve de ReporteEstadisticasPorEstadoAccionTratamiento.
'''</summary>
Partial Public Class ReporteEstadisticasPorEstadoAccionTratamiento
    Inherits Telerik.Reporting.Report

    Public Sub New()
        InitializeComponent()
        ' Telerik raises the report's NeedDataSource event only while DataSource is Nothing, so
        ' clearing it here lets the handler below supply the rows.
        Me.DataSource = Nothing
    End Sub

    ' Variable que establece o recupera el id del plan de mejoramiento general
    Public Property IdPlanMejoramientoGeneral As Integer

#Region "Propiedad IdEmpresa"
    Dim _idEmpresa As Integer
    Public Property IdEmpresa As Integer
        Get
            Return _idEmpresa
        End Get
        Set(value As Integer)
            ' The report parameter is written before the backing field, so if writing the
            ' parameter fails, the field keeps its previous value.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set

    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
#End Region

#Region "Obtener Nombre de la Empresa"
    ''' <summary>
    ''' There is no declared return type, so the result is an Object. The lookup reads the first row
    ''' of tblEmpresa, so CargarEmpresa must return at least one row for the id.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        Return dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Function
#End Region

#Region "Pagina"
    'Traducir la palabra "Pagina"
    Public Shared Function Pagina() As String
        ' Idioma is the project's resource class, so this text and the other labels below follow
        ' whatever culture it is set to resolve.
        Return Idioma.Pagina
    End Function
#End Region

#Region "Obtener el texto : 'Nombre de la Empresa'"
    Public Shared Function NombreEmpresa() As String

        Return Idioma.NombreEmpresaShort

    End Function
#End Region

#Region "Obtener el texto : 'Nombre del Estudio'"
    Public Shared Function NombreEstudio() As String

        Return Idioma.NombreEstudio
    End Function
#End Region

#Region "NombreEstudioCompleto"
    Public Shared Function NombreEstudioCompleto() As String

        Return Idioma.NombreEstudioCompleto

    End Function
#End Region

#Region "Propiedad IdEstudio"
    Dim _idEstudio As Integer
    Public Property IdEstudio As Integer
        Get
            Return _idEstudio
        End Get
        Set(value As Integer)
            InicializarEstudio(value)
            _idEstudio = value
        End Set

    End Property

    'inicializador
    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub
#End Region

#Region "Obtener nombre del estudio"
    ''' <summary>
    ''' This works like NombreEmpresaActual: it returns an Object and needs at least one row in
    ''' TblEstudio for the given id.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim sistemaGestionRiesgos As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim dtEstudio As DsEstudio = sistemaGestionRiesgos.CargarEstudio(IdEstudio)
        Return dtEstudio.TblEstudio(0).nombreEstudio
    End Function
#End Region

#Region "Titulo del reporte"
    Public Shared Function ReporteEstadisticasPorEstadoAccionTratamiento() As String
        Return Idioma.ReporteEstadisticasPorEstadoAccionTratamiento
    End Function
#End Region

#Region "Estado accion de tratamiento"
    Public Shared Function EstadoAccionTratamiento() As String
        Return Idioma.EstadoAccionTratamiento
    End Function
#End Region

#Region "TotalAcciones"
    Public Shared Function TotalAcciones() As String
        Return Idioma.TotalAcciones
    End Function
#End Region

#Region "Grafica de riesgos"
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        ' --------------------------------------
        '       SE PERSONALIZA LA LEGENDA
        ' --------------------------------------
        'posicion de la leyenda
        Me.Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        'Ocultando leyendas
        Me.Chart1.Legend.Visible = False

        ' --------------------------------------
        '       SE AÑADEN VALORES A LA GRAFICA
        '       Y SU SERIE
        ' --------------------------------------

        ' Establecemos la serie que se desea visualizar
        Dim serieActual As New Telerik.Reporting.Charting.ChartSeries()

        ' se limpian todas las series del grafico
        Me.Chart1.Series.Clear()
        ' Series and X-axis items are cleared first, so a handler that runs again does not stack a
        ' second pie on the first.
        Me.Chart1.PlotArea.XAxis.Clear()

        ' Se define nombre y tipo de serie
        serieActual.Name = "Riesgos"
        ' A pie needs only the Porcentaje values that LlenarDatos has already computed; the slice
        ' sizes come from those values.
        serieActual.Type = Telerik.Reporting.Charting.ChartSeriesType.Pie

        'especificamos en la nueva serie el color de las letras que define el aporte de cada riesgo
        serieActual.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' Cargamos en el DS la información de la grafica
        Dim dsGrafica As DataSet = LlenarDatos()

        'Recorremos los datos traídos del DS
        For Each i As System.Data.DataRow In dsGrafica.Tables(0).Rows
            ' Each slice's value is the row's Porcentaje, and its label joins the localized Id
            ' text, the state and the percent. For example, state "Abierta" with 33.33 gives "<Id
            ' text> Abierta - 33.33%".
            serieActual.AddItem(i("Porcentaje"), Idioma.Id & " " & i("EstadoAccionTratamiento") & " - " & i("Porcentaje") & "%")
        Next
        'Agregando color al grafico
        If serieActual.Items.Count > 0 Then
            ' Colors are set by position, and only for the first five slices, in this order: blue,
            ' orange, yellow, green and red. A sixth slice or later keeps the chart's default
            ' fill.
            serieActual(0).Appearance.FillStyle.MainColor = Color.LightBlue
            serieActual(0).Appearance.FillStyle.SecondColor = Color.Blue
            If serieActual.Items.Count > 1 Then
                serieActual(1).Appearance.FillStyle.MainColor = Color.Orange
                serieActual(1).Appearance.FillStyle.SecondColor = Color.Orange
                If serieActual.Items.Count > 2 Then
                    serieActual(2).Appearance.FillStyle.MainColor = Color.LightYellow
                    serieActual(2).Appearance.FillStyle.SecondColor = Color.Yellow
                    If serieActual.Items.Count > 3 Then
                        serieActual(3).Appearance.FillStyle.MainColor = Color.LightGreen
                        serieActual(3).Appearance.FillStyle.SecondColor = Color.Green
                        If serieActual.Items.Count > 4 Then
                            serieActual(4).Appearance.FillStyle.MainColor = Color.Red
                            serieActual(4).Appearance.FillStyle.SecondColor = Color.DarkRed
                        End If
                    End If
                End If
            End If
        End If
        ' Se agrega la serie al grafico
        Me.Chart1.Series.Add(serieActual)

    End Sub
    ' Método que llena los datos de la grafica
    Private Function LlenarDatos() As DataSet
        'Se instancia el objeto que con el cual se traen los datos del AccesoDatos
        Dim daoAccionTratamiento As Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoAccionTratamiento = CType(Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoAccionTratamiento), Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoAccionTratamiento)
        Dim daoBaseDatos As AccesoDatos.IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), AccesoDatos.IDataBase)
        ' The returned first table must have the columns TotalAcciones and Porcentaje, because
        ' both loops below read or write them by name.
        Dim dsReporte As DataSet = daoAccionTratamiento.ReporteEstadisticaAccionesTratamiento(Me.IdPlanMejoramientoGeneral)

        ' Holds the share rounded to two decimals. For example, 1 of 3 actions gives 33.33,
        ' which is stored as 33.33.
        Dim porcentaje As Double
        ' This variable holds the sum of TotalAcciones over all states, and every row's percentage
        ' is divided by it.
        Dim totalRiesgos As Integer = 0

        Dim dataRow As DataRow

        ' The first pass only sums the totals, because the denominator must be complete before any
        ' percentage can be computed.
        For Each dataRow In dsReporte.Tables(0).Rows
            totalRiesgos = totalRiesgos + dataRow("TotalAcciones")
        Next

        For Each dataRow In dsReporte.Tables(0).Rows

            ' A total of zero would make the division produce NaN, so each row gets 0 instead.
            ' With totals 2, 1 and 1, the sum is 4 and the rows get 50, 25 and 25.
            If totalRiesgos > 0 Then
                porcentaje = System.Math.Round((Convert.ToDouble(dataRow("TotalAcciones")) / Convert.ToDouble(totalRiesgos)) * Convert.ToDouble(100), 2)
            Else
                porcentaje = 0
            End If

            ' The value is stored as text from Double.ToString, so the decimal separator follows
            ' the current culture.
            dataRow("Porcentaje") = porcentaje.ToString()

        Next
        'Se establece las cantidad de total riegos en el textbox destinado para ello.
        txtTotal.Value = totalRiesgos
        ' Se retorna el DS
        Return dsReporte
    End Function
#End Region

#Region "NeedDataSource"
    'Evento para Llenar la fuente de datos
    Private Sub ReporteEstadisticaObjetivosControlEscenario_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.NeedDataSource
        ' This second call to LlenarDatos loads the data again, separately from the chart handler,
        ' and resets txtTotal to the same sum.
        Dim dt As DataSet = LlenarDatos()
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        ' Merge copies the columns and rows of the loaded table into a new table named "Table",
        ' which is the name that DataMember refers to.
        Dim newtable As DataTable = New DataTable("Table")
        newtable.Merge(dt.Tables(0))
        processingReport.DataMember = "Table"
        processingReport.DataSource = newtable

    End Sub
#End Region

#Region "Licencia adquirida"
    ''' <summary>
    ''' This builds the license footer from fixed product text, the localized license word and the
    ''' company name.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim _daoEmpresa As New Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()
        Dim dsEmpresa As DataSet = _daoEmpresa.LicenciaAdquirida(IdEmpresa)

        ' The company name is read from the first row of the first table returned by
        ' LicenciaAdquirida, so that result must contain at least one row.
        Return "ControlRisk®, " & Idioma.Licencia & " " & dsEmpresa.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
#End Region

End Class
