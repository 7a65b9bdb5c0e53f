' Builds a Telerik report showing how a study's control objectives are spread across scenarios,
' both as a data table and as a pie chart. Setting IdEmpresa or IdEstudio also writes the value
' into the report parameter of the same name. The shared functions supply localized captions,
' company and study names, and the license line. The report's NeedDataSource handler and the
' chart's NeedDataSource handler each call LlenarDatos separately, so the query runs once per
' handler. IdEstudio and IdEmpresa must be set before rendering, because LlenarDatos and the logo
' lookup read them.
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Partial Public Class ReporteEstadisticaObjetivosControlEscenario
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
        ' With no DataSource assigned, Telerik raises NeedDataSource, so the data is supplied by
        ' the handler further down.
        Me.DataSource = Nothing
    End Sub

    Private _idEmpresa As Integer
    Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter named "IdEmpresa" must exist, or this lookup fails before the
            ' field is stored.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim configuracion As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa As DsEmpresa = configuracion.CargarEmpresa(IdEmpresa)
        ' Only the first row is read, so an id with no matching company throws instead of
        ' returning an empty name.
        Return empresa.tblEmpresa.Item(0).nombreEmpresa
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
    Property IdEstudio() As Integer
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

    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim ServicioSistemaGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno
        ServicioSistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim estudio As DsEstudio
        estudio = ServicioSistemaGestionRiesgosEtapaUno.CargarEstudio(IdEstudio)
        Return estudio.TblEstudio.Item(0).nombreEstudio
    End Function

    Public Shared Function ReporteEstadisticasObjetivoControlEscenario() As String
        Return My.Resources.Idioma.ReporteEstadisticasObjetivosControlEscenario
    End Function

    Public Shared Function Escenarios() As String
        Return My.Resources.Idioma.Escenarios
    End Function

    Public Shared Function ObjetivosControl() As String
        Return My.Resources.Idioma.ObjetivosControl
    End Function

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.Legend.Visible = False

        Dim serie As New Telerik.Reporting.Charting.ChartSeries

        ' Clearing the series and the X axis keeps a repeated render from stacking a second pie on
        ' the first.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        serie.Name = "Riesgos"
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Pie

        Dim datos As DataSet = LlenarDatos()

        For Each row As DataRow In datos.Tables(0).Rows
            ' The slice value is the Porcentaje text written by LlenarDatos. A scenario 3 at 25
            ' gets the label "<Id text> 3 - 25%".
            serie.AddItem(row("Porcentaje"), My.Resources.Idioma.Id & " " & row("idEscenario") & " - " & row("Porcentaje") & "%")
        Next

        Dim j As Integer = 0

        Dim colores() As Color = {Color.Purple, Color.SteelBlue, Color.Orange, Color.Green,
                                        Color.Yellow, Color.Navy, Color.Blue, Color.Red, Color.Cyan}

        For Each chartItem As Telerik.Reporting.Charting.ChartSeriesItem In serie.Items
            ' This cycles through the nine colors. The tenth slice resets j from 9 to 0, so it
            ' reuses Purple.
            If j > 8 Then
                j = 0
            End If

            chartItem.Appearance.FillStyle.MainColor = colores(j)
            chartItem.Appearance.FillStyle.SecondColor = colores(j)

            j += 1
        Next

        Chart1.Series.Add(serie)
    End Sub

    Private Function LlenarDatos() As DataSet

        Dim dao As IDaoEscenarioObjetivoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioObjetivoEstudio)
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' The first table must have TotalObjetivos, idEscenario and a writable Porcentaje column.
        Dim dsDatosReporte As DataSet = dao.ReporteEstadisticaObjetivosControlEscenario(IdEstudio)

        Dim porcentaje As Decimal
        Dim total As Integer = 0

        For Each row As DataRow In dsDatosReporte.Tables(0).Rows
            ' This first pass is needed because every percentage depends on the grand total.
            total += row("TotalObjetivos")
        Next

        For Each row As DataRow In dsDatosReporte.Tables(0).Rows
            ' When there are no rows, or every count is zero, each row gets 0, which avoids
            ' dividing by zero.
            If total > 0 Then
                ' For counts 3 and 1 the total is 4, giving 75 and 25. Results are rounded to two
                ' decimals, and the value is stored in the row as text.
                porcentaje = Math.Round(Convert.ToDouble(row("TotalObjetivos")) / Convert.ToDouble(total) * 100, 2)
            Else
                porcentaje = 0
            End If
            row("Porcentaje") = porcentaje.ToString()
        Next

        ' The total shown is recomputed on every call, so it matches the rows just returned.
        txtTotal.Value = total

        Return dsDatosReporte
    End Function

    Private Sub ReporteEstadisticaObjetivosControlEscenario_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim dsDatosReporte As DataSet = LlenarDatos()

        ' The sender is the processing instance of the report, and the data has to be bound there
        ' rather than on the definition.
        Dim procesingReport = CType(sender, Telerik.Reporting.Processing.Report)

        Dim table As New DataTable("Table")
        ' The copy is named "Table" so that it matches the DataMember set below.
        table.Merge(dsDatosReporte.Tables(0))

        procesingReport.DataMember = "Table"
        procesingReport.DataSource = table

        Dim configuracion As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim empresa As DsEmpresa = configuracion.CargarEmpresa(IdEmpresa)

        ' This reads the logo from the first company row, using whatever IdEmpresa is set at
        ' render time.
        picLogo.Value = empresa.tblEmpresa.Item(0).logo

    End Sub

    Public Shared Function de() As String
        ' The word is padded with spaces so it can be placed directly between two values.
        Return " " & My.Resources.Idioma.de & " "
    End Function

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracion As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoLicencia As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim dsLicencia = daoLicencia.LicenciaAdquirida(IdEmpresa)
        ' The text is the brand name, then the localized license word, then nombreEmpresa from the
        ' first row of the license query.
        Return ("ControlRisk®, " & My.Resources.Idioma.Licencia & " ") & dsLicencia.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

End Class
