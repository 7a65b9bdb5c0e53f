' Builds a Telerik report of control statistics for one study, grouped by study type. Setting
' IdEmpresa or IdEstudio writes the value into the report parameter of the same name and into a
' backing field. The shared functions return localized label text, or look up the company name,
' study name and license line from services, for use by the report's expressions. When the report
' is processed, the NeedDataSource handler calls LlenarDatos, which loads the rows for the current
' IdEstudio, adds a percentage to each row and sets the total textbox. IdEstudio must therefore be
' set before the report is rendered.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa

Public Class ReporteEstadisticasControlesPorTipoEstudio

    Private _idEmpresa As Integer
    Private _idEstudio As Integer

    Public Sub New()
        InitializeComponent()

        ' The data source is cleared so that Telerik raises NeedDataSource at processing time and
        ' the data is loaded by the handler.
        DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Obtiene o establece IdEmpresa asociada al reporte
    ''' </summary>
    ''' <value>IdEmpresa asociada al reporte, 
    ''' de lo contrario el valor devuelto es 0</value>
    Public Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(value As Integer)
            ' This depends on the report defining a parameter named IdEmpresa. The parameter is
            ' updated first and the field afterwards.
            InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
    End Property
    ''' <summary>
    ''' Especifica el IdEmpresa que será asociado al reporte.
    ''' </summary>
    ''' <param name="IdEmpresa">Nuevo valor de IdEmpresa</param>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Obtener Nombre de la empresa
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)

        Dim svcConfEmpresa As IConfiguracionEmpresa
        svcConfEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim ds As DsEmpresa
        ds = svcConfEmpresa.CargarEmpresa(IdEmpresa)

        ' The company's data is expected in the first row of tblEmpresa, and only that row's name
        ' is returned.
        Return ds.tblEmpresa(0).nombreEmpresa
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
            Return Me._idEstudio
        End Get
        Set(value As Integer)
            InicializarEstudio(value)
            Me._idEstudio = value
        End Set
    End Property
    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        ' This depends on the report defining a parameter named IdEstudio.
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)

        Dim svcEtapaUno As ISistemaGestionRiesgosEtapaUno
        svcEtapaUno = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        Dim ds As DsEstudio

        ds = svcEtapaUno.CargarEstudio(IdEstudio)

        ' Only the first row of TblEstudio is read for the study name.
        Return ds.TblEstudio(0).nombreEstudio

    End Function

    Public Shared Function ReporteEstadisticasControlesPorTipoEstudio() As String
        Return My.Resources.Idioma.ReporteEstadisticasControlesPorTipoEstudio
    End Function

    Public Shared Function TipoEstudio() As String
        Return My.Resources.Idioma.TipoEstudio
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

    Private Function LlenarDatos() As DataSet
        Dim svcReporte As IDaoEstudioAmenazaControl

        svcReporte = Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEstudioAmenazaControl)

        Dim ds As DataSet
        ' The query reads the IdEstudio property, so its value at processing time decides which
        ' rows are loaded.
        ds = svcReporte.ReporteEstadisticaConstrolesPorTipoEstudio(IdEstudio)

        Dim r As DataRow
        Dim Total As Integer = 0
        '  total general
        For Each r In ds.Tables(0).Rows
            Total += r.Item("Cantidad")
        Next
        Dim Porc As Double
        For Each r In ds.Tables(0).Rows
            If Total > 0 Then
                ' Each row's share of the total, scaled to 100. For counts 3 and 1 the total is 4,
                ' giving 75 and 25.
                Porc = Convert.ToDouble(r.Item("Cantidad")) / Convert.ToDouble(Total) * Convert.ToDouble(100)
            Else
                ' With an empty table or all-zero counts the total is 0, so every row gets 0 and
                ' no division takes place.
                Porc = 0
            End If

            ' Porcentaje is stored as text from Double.ToString, so its format follows the current
            ' culture.
            r.Item("Porcentaje") = Porc.ToString()
        Next
        ' The grand total from the first pass is shown in txtTotal.
        Me.txtTotal.Value = Total
        Return ds
    End Function

    Private Sub ReporteEstadisticasControlesPorTipoEstudio_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim ds As DataSet = LlenarDatos()
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        ' The rows are merged into a new table named "Table", so that the DataMember set below
        ' matches it.
        Dim dtEstPart = New DataTable("Table")
        dtEstPart.Merge(ds.Tables(0))
        processingReport.DataMember = "Table"
        processingReport.DataSource = dtEstPart
    End Sub

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim svcConfEmpresa As IConfiguracionEmpresa
        svcConfEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim dao As DaoEmpresa
        dao = New DaoEmpresa
        Dim ds As DataSet = dao.LicenciaAdquirida(IdEmpresa)

        ' The license line joins a fixed product name, the localized license label and the company
        ' name from the first row returned by LicenciaAdquirida.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

End Class
