' Builds a Telerik report showing how the improvement actions of one monitoring record are split
' across action states, as a detail table, a total and a pie chart. Callers set IdEmpresa and
' IdMonitoreoBcp, whose setters also copy the values into report parameters. The constructor
' clears DataSource, so both the report's and the chart's NeedDataSource handlers call
' LlenarDatos. LlenarDatos queries the counts, writes each state's percentage into the rows and
' updates txtTotal. The shared functions supply localized captions and company or license text for
' the layout.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports System.Data.SqlClient
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing

Public Partial Class ReporteEstPorEstadoAccionesMejBcp
    Inherits Telerik.Reporting.Report
    ''' <summary>
	''' Constructor, enlaza los metodos con los eventos del Reporte
	''' </summary>
    Public Sub New()
		MyBase.New()

		'Inicializar los componentes del Reporte
		Me.InitializeComponent()

		' Para que al cargar sea Nothing y no cargue los datos de la base de datos.
		MyBase.DataSource = Nothing
	End Sub
	Dim _idMonitoreoBcp As Integer
	''' <summary>
	''' Must be set before rendering, because LlenarDatos reads this getter to run the query; the
	''' setter also writes the IdMonitoreoBcp report parameter before storing the field.
	''' </summary>
	Public Property IdMonitoreoBcp() As Integer
		Get
			Return _idMonitoreoBcp
		End Get
		Set(ByVal value As Integer)
			InicializarMonitoreo(value)
			_idMonitoreoBcp = value
		End Set
	End Property


	Protected Sub InicializarMonitoreo(ByVal IdMonitoreoBcp As Integer)
		' Asignar el valor al parametro recibido.
		Me.ReportParameters("IdMonitoreoBcp").Value = IdMonitoreoBcp
	End Sub


	Dim _idEmpresa As Integer
	''' <summary>
	''' The setter writes the IdEmpresa report parameter first, then keeps the value in the field.
	''' </summary>
	Public Property IdEmpresa() As Integer
		Get
			Return _idEmpresa
		End Get
		Set(ByVal value As Integer)
			InicializarEmpresa(value)
			_idEmpresa = value
		End Set
	End Property
	Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
		Me.ReportParameters("IdEmpresa").Value = IdEmpresa
	End Sub

	''' <summary>
	''' Loads the company through the configuration service and returns nombreEmpresa of the first
	''' tblEmpresa row, so a company with no row cannot produce a name.
	''' </summary>
	Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
		Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
		Dim datos As DsEmpresa = servicio.CargarEmpresa(IdEmpresa)
		Return datos.tblEmpresa(0).nombreEmpresa
	End Function
	''' <summary>
	''' These shared functions only return localized captions from the Idioma resources for the
	''' report's text items.
	''' </summary>
	Public Shared Function Pagina() As String
		Return My.Resources.Idioma.Pagina
	End Function
	Public Shared Function NombreEmpresa() As String
		Return My.Resources.Idioma.NombreEmpresaShort
	End Function

	Public Shared Function ReporteEstadisticasPorEstadoAccionMejoramiento() As String
		Return My.Resources.Idioma.ReporteEstadisticasPorEstadoAccionMejoramiento
	End Function

	Public Shared Function EstadoAccionTratamiento() As String
		Return My.Resources.Idioma.EstadoAccionDeMejoramiento
	End Function
    Public Shared Function TotalAcciones() As String
        Return My.Resources.Idioma.TotalAcciones
    End Function

	''' <summary>
	''' Rebuilds the pie chart on each data request. It clears old series and axis items, then adds
	''' one slice per state row. Each slice takes its percentage as the value and a label made of
	''' the Id caption, the state name and the percentage followed by "%".
	''' </summary>
	Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

		Me.Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomRight
		Me.Chart1.Legend.Visible = False
		Dim series As New Telerik.Reporting.Charting.ChartSeries()

		Me.Chart1.Series.Clear()
		Me.Chart1.PlotArea.XAxis.Clear()


		series.Name = "Riesgos"
		series.Type = Telerik.Reporting.Charting.ChartSeriesType.Pie

		Dim dtsFase As DataSet = LlenarDatos()

		For Each row As DataRow In dtsFase.Tables(0).Rows
			series.AddItem(row("Porcentaje"), My.Resources.Idioma.Id + " " & row.Item("EstadoAccionTratamiento") & " - " & row.Item("Porcentaje") & "%")
		Next

		' Only the first five slices get fixed gradient colors, and each level of nesting stops at
		' the item count. A sixth or later slice keeps the chart's default fill.
		If (series.Items.Count > 0) Then
			series.Item(0).Appearance.FillStyle.MainColor = Color.LightBlue
			series.Item(0).Appearance.FillStyle.SecondColor = Color.Blue
			If (series.Items.Count > 1) Then
				series.Item(1).Appearance.FillStyle.MainColor = Color.MediumPurple
				series.Item(1).Appearance.FillStyle.SecondColor = Color.Purple
				If (series.Items.Count > 2) Then
					series.Item(2).Appearance.FillStyle.MainColor = Color.LightYellow
					series.Item(2).Appearance.FillStyle.SecondColor = Color.Yellow
					If (series.Items.Count > 3) Then
						series.Item(3).Appearance.FillStyle.MainColor = Color.LightGreen
						series.Item(3).Appearance.FillStyle.SecondColor = Color.Green
						If (series.Items.Count > 4) Then
							series.Item(4).Appearance.FillStyle.MainColor = Color.Red
							series.Item(4).Appearance.FillStyle.SecondColor = Color.DarkRed
						End If
					End If
				End If
			End If
		End If
		Me.Chart1.Series.Add(series)
	End Sub

	''' <summary>
	''' Sums TotalAcciones over all rows first, because each row's share needs the grand total. It
	''' then stores that share as text in the Porcentaje column. For example, counts 1 and 2 give a
	''' total of 3 and percentages 33.33 and 66.67.
	''' </summary>
	Private Function LlenarDatos() As DataSet
		Dim dao As IDaoMotivoEstadoAccionBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoEstadoAccionBcp)
		Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
		Dim dtsFase As DataSet = dao.ReporteEstadisticaEstadoAccionesMejoramiento(Me.IdMonitoreoBcp)

		Dim TotalAdicional As Integer = 0
		Dim dw As DataRow
		For Each dw In dtsFase.Tables(0).Rows
			TotalAdicional = TotalAdicional + dw("TotalAcciones")
		Next

		Dim Porcentaje As Double
		Dim row As DataRow
		For Each row In dtsFase.Tables(0).Rows
			' With no rows, or with all counts at zero, the total is 0, so every row gets 0
			' instead of a division by zero.
			If TotalAdicional > 0 Then
				' Porcentaje is a Double, so each share keeps its two-decimal rounding.
				Porcentaje = Math.Round((Convert.ToDouble(row("TotalAcciones")) / Convert.ToDouble(TotalAdicional)) * Convert.ToDouble(100), 2)
			Else
				Porcentaje = 0
			End If
			row("Porcentaje") = Porcentaje.ToString
		Next
		' Updates the total text box as a side effect; each call overwrites it with the freshly
		' computed sum.
		Me.txtTotal.Value = TotalAdicional
		Return dtsFase
	End Function

	''' <summary>
	''' Merges the query result into a new table named "Table" and sets DataMember to that same
	''' name, so the report binds its detail section to it.
	''' </summary>
	Private Sub ReporteEstPorEstadoAccionesMejBcp_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

		Dim dtsFase As DataSet = LlenarDatos()

		' Obtener la referencia al reporte.
		Dim report = CType(sender, Processing.Report)

		' Crear la tabla de datos.
		Dim data As New DataTable("Table")

		' Colocar el resultado del DataSet al DataTable 
		data.Merge(dtsFase.Tables(0))

		' Asignar la tabla de datos al origen de datos del reporte
		report.DataMember = "Table"
		report.DataSource = data
	End Sub

    ''' <summary>
    ''' Builds the license footer from fixed product text, the localized Licencia caption and
    ''' nombreEmpresa from the first row that LicenciaAdquirida returns for the company.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dao As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim dataLicencias As DataSet = dao.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & dataLicencias.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
