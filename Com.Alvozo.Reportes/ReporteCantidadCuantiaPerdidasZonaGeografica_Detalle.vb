' Feeds a Telerik report that lists one company's operational events and their loss amounts by
' geographic zone. Setting IdEmpresa copies the id into the report parameter of the same name, and
' the data lookups here read that id, so it must be set before the report is processed. When
' processing starts, the NeedDataSource handler loads the events through the organizational-area
' data access object and binds them as one table. It also fills the period text box and the logo
' from company services. Shared functions return localized labels and formatted values that report
' expressions can call.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Processing
Imports System.Data

Imports Com.Alvozo.AccesoDatosImpl
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports Com.Alvozo.AccesoDatosImpl.RERO

Imports Com.Alvozo.LogicaNegocio.Configuracion

Partial Public Class ReporteCantidadCuantiaPerdidasZonaGeografica_Detalle
    Inherits Telerik.Reporting.Report

    Public Sub New()
        InitializeComponent()
        ' Leaving DataSource empty makes Telerik raise NeedDataSource at processing time, which is
        ' where the data is bound.
        Me.DataSource = Nothing
    End Sub

    Dim _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The id is pushed into the report parameter before the field is stored, so report
            ' expressions that read the parameter and the code that reads the property see the
            ' same company.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Declared with no return type, so it returns Object. It reads the name from the first company
    ''' row and assumes CargarEmpresa returns at least one row.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim _servicioConfiguracionEmpresa As IConfiguracionEmpresa
        _servicioConfiguracionEmpresa = _
            LocalizadorServicios.ObtenerServicio( _
                LocalizadorServicios.ConfiguracionEmpresa)

        Dim ds As DsEmpresa
        ds = _servicioConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        Return ds.tblEmpresa(0).nombreEmpresa
    End Function

#Region "traduccion"

    ''' <summary>
    ''' The shared functions in this region return texts from the Idioma resources so report
    ''' expressions can show them in the current language. Some of them join "Fecha" and a qualifier
    ''' with a single space.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function Modulo() As String
        Return My.Resources.Idioma.Modulo
    End Function

    Public Shared Function modRero() As String
        Return My.Resources.Idioma.modRero
    End Function

    Public Shared Function Periodo() As String
        Return My.Resources.Idioma.Periodo
    End Function


    Public Shared Function CantidadCuantiaPerdidaZona() As String
        Return My.Resources.Idioma.CantidadCuantiaPerdidaZona
    End Function

    Public Shared Function Descripcion() As String
        Return My.Resources.Idioma.Descripcion
    End Function

    Public Shared Function EventoOperativo() As String
        Return My.Resources.Idioma.EventoOperativo
    End Function

    ''' <summary>
    ''' Returns the plain "Fecha" resource with no qualifier added.
    ''' </summary>
    Public Shared Function FechaRegistro() As String
        Return My.Resources.Idioma.Fecha
    End Function

    Public Shared Function Inicio() As String
        Return My.Resources.Idioma.Fecha & " " & My.Resources.Idioma.Inicio
    End Function

    Public Shared Function Fin() As String
        Return My.Resources.Idioma.Fecha & " " & My.Resources.Idioma.Fin
    End Function

    Public Shared Function CuantiaML() As String
        Return My.Resources.Idioma.CuantiaML
    End Function

    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function

    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.CategoriaRiesgo
    End Function

    Public Shared Function Descubrimiento() As String
        Return My.Resources.Idioma.Fecha & " " & My.Resources.Idioma.Descubrimiento
    End Function

    Public Shared Function Contabilizacion() As String
        Return My.Resources.Idioma.Fecha & " " & My.Resources.Idioma.Contabilizacion
    End Function

    Public Shared Function Divisa() As String
        Return My.Resources.Idioma.Divisa
    End Function

    Public Shared Function CuantiaRecuperada() As String
        Return My.Resources.Idioma.CuantiaRecuperada
    End Function

    Public Shared Function CuantiaRecuperadaPorSeguro() As String
        Return My.Resources.Idioma.CuantiaRecuperadaPorSeguro
    End Function

    Public Shared Function TipoPerdida() As String
        Return My.Resources.Idioma.TipoPerdida
    End Function

    Public Shared Function LineaOperativa() As String
        Return My.Resources.Idioma.LineaOperativa
    End Function

    Public Shared Function AreaOrganizacional() As String
        Return My.Resources.Idioma.AreaOrganizacional
    End Function
    Public Shared Function Zona() As String
        Return My.Resources.Idioma.Zona
    End Function
    ''' <summary>
    ''' Because it uses And, it returns an empty string only when both arguments are Nothing. If
    ''' only o is Nothing, concatenating Nothing adds nothing, so the result is the office label
    ''' followed by ": ".
    ''' </summary>
    Public Shared Function MostrarOficina(o As Object, creadaPorUsuario As Object) As String
        If (IsNothing(o) And IsNothing(creadaPorUsuario)) Then
            Return ""
        Else
            Return My.Resources.Idioma.Oficina & ": " & o
        End If
    End Function
    Public Shared Function MostrarFechaSinHora(ByVal fecha As DateTime)
        ' Date.MinValue is treated as "no date" and shown as blank instead of as year 1.
        If (fecha = Date.MinValue) Then
            Return ""
        Else
            ' The fixed pattern and the es-CO culture give a zero-padded day/month/year text
            ' whatever the culture of the server.
            Return fecha.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.GetCultureInfo("es-CO"))
        End If

    End Function
#End Region

    Private Sub ReporteCantidadYCuantiaPorZonaGeografica_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim oReport As Processing.Report
        ' The sender is the processing instance of the report, so binding its DataSource affects
        ' only this run, not the definition.
        oReport = DirectCast(sender, Processing.Report)
        Dim ds As DsEventoOperativo
        ds = LlenarDatos()
        Dim tabla As DataTable
        ' Merging into a new table named "Table" makes the DataMember set below match the table's
        ' name.
        tabla = New DataTable("Table")
        tabla.Merge(ds.TblEventoOperativo)

        oReport.DataMember = "Table"
        oReport.DataSource = tabla

        Dim dsEmpresa As DataSet
        dsEmpresa = LlenarDatos()
        Dim _daoCategoriaRiesgoRERO As New DaoCategoriaRiesgoRERO
        Dim tabla2 As DataSet
        tabla2 = _daoCategoriaRiesgoRERO.PeriodoRERO(IdEmpresa)
        ' Takes the first row of PeriodoRERO, with column 0 as the start and column 1 as the end.
        ' Each is converted with CDate and shown as a short date, so the query must return at
        ' least one row.
        txtPeriodo.Value = My.Resources.Idioma.de & " " & FormatDateTime(CDate(tabla2.Tables(0).Rows(0).Item(0)), DateFormat.ShortDate) & " " & My.Resources.Idioma.a & " " & FormatDateTime(CDate(tabla2.Tables(0).Rows(0).Item(1)), DateFormat.ShortDate)

        Dim _servicioConfiguracionEmpresa As IConfiguracionEmpresa
        _servicioConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim _empresa As DsEmpresa
        _empresa = _servicioConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        ' The logo comes from the first company row returned for the same IdEmpresa.
        picLogo.Value = _empresa.tblEmpresa(0).logo
    End Sub

    Private Function LlenarDatos() As DsEventoOperativo
        Dim _daoAreaOrganizacionalRERO As IDaoAreaOrganizacionalRERO = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaOrganizacionalRERO)
        ' The detail rows are filtered by the IdEmpresa property, which depends on that property
        ' already being set.
        Dim ds As DsEventoOperativo = _daoAreaOrganizacionalRERO.ReporteCantidadCuantiaPorZonaGeografica_Detalle(IdEmpresa)
        Return ds
    End Function


    Public Shared Function TotalEventos() As String
        Return My.Resources.Idioma.TotalEventos
    End Function

    Public Shared Function TotalCuantia() As String
        Return My.Resources.Idioma.TotalCuantia
    End Function

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoempresa As New DaoEmpresa
        Dim tabla As DataSet
        tabla = daoempresa.LicenciaAdquirida(IdEmpresa)
        ' Prefixes the localized license word with a fixed product text and appends the company
        ' name from the first row of LicenciaAdquirida.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & tabla.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

End Class
