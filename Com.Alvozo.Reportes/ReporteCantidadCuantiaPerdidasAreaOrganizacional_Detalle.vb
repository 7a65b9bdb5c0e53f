' Builds a Telerik report that lists operational loss events, in detail, by organizational area
' for one company. Setting IdEmpresa stores the company id in the field and copies it into the
' "IdEmpresa" report parameter. When the engine raises NeedDataSource, the handler loads the event
' rows through the area data-access service and binds them as a table named "Table". It also fills
' the period text box and the logo, and every query there uses IdEmpresa, so the property must be
' set before processing. The shared functions return localized captions and formatted values for
' the text boxes.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Partial Public Class ReporteCantidadCuantiaPerdidasAreaOrganizacional_Detalle
    Inherits Telerik.Reporting.Report
    ''' <summary>
    ''' Backing field for IdEmpresa. It stays 0 until the property is set, and each query in
    ''' NeedDataSource and LlenarDatos reads it through the property.
    ''' </summary>
    Dim _idEmpresa As Integer
    Public Sub New()
        InitializeComponent()
        ' Define the data source for the root report only.
        Me.DataSource = Nothing

    End Sub

    Public Property IdEmpresa() As Integer

        Get

            Return Me._idEmpresa
        End Get

        Set(ByVal value As Integer)
            ' The parameter is written before the field, so if the parameter lookup throws, the
            ' stored id keeps its old value.
            Me.InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
    End Property
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' Requires the report definition to declare a parameter named exactly "IdEmpresa", because
        ' the indexer looks it up by that name.
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub


    '******* FUNCIONES UTILIZADAS PARA EFECTOS DE LOS TEXTBOX
    ''' <summary>
    ''' Retorna el nombre de la empresa actual por medio del parámetro IdEmpresa
    ''' </summary>
    ''' <param name="IdEmpresa">Identificador de la empresa con la cual estamos trabajando</param>
    ''' <returns>El nombre de la empresa actual en una cadena de caracteres</returns>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim svConfEmpr As LogicaNegocio.Configuracion.IConfiguracionEmpresa
        svConfEmpr = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = svConfEmpr.CargarEmpresa(IdEmpresa)
        ' Reads only the first company row, and an empty tblEmpresa makes Item(0) throw. No return
        ' type is declared, so the name comes back as Object.
        Return dsEmpresa.tblEmpresa.Item(0).nombreEmpresa
    End Function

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

    Public Shared Function CantidadCuantiaPerdidaAreaOrganizacional() As String
        Return My.Resources.Idioma.CantidadCuantiaPerdidaArea
    End Function
    Public Shared Function Descripcion() As String
        Return My.Resources.Idioma.Descripcion
    End Function
    Public Shared Function EventoOperativo() As String
        Return My.Resources.Idioma.EventoOperativo
    End Function

    Public Shared Function FechaRegistro() As String
        Return My.Resources.Idioma.Fecha
    End Function

    Public Shared Function Inicio() As String
        ' Joins two resource strings with a space, giving the date word followed by the start
        ' word; Fin and Contabilizacion follow the same pattern.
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
        Return My.Resources.Idioma.Descubrimiento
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
    Public Shared Function MostrarOficina(ByVal o As Object, ByVal creadaPorUsuario As Object) As String
        ' Returns empty only when both arguments are Nothing, and And evaluates both sides. If
        ' only creadaPorUsuario is set, the result is the office label, a colon and a space with
        ' nothing after it. If o is "Centro", the label is followed by ": Centro".
        If Not (IsNothing(o) And IsNothing(creadaPorUsuario)) Then
            Return My.Resources.Idioma.Oficina & ": " & o
        Else
            Return ""
        End If
    End Function
    Public Shared Function MostrarFechaSinHora(ByVal fecha As Date)
        ' Date.MinValue is treated as an unset date and prints empty. Other dates use
        ' day/month/year under es-CO whatever the thread culture is, so 5 March 2021 gives
        ' "05/03/2021".
        If fecha = Date.MinValue Then
            Return ""
        Else
            Return fecha.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.GetCultureInfo("es-CO"))
        End If
    End Function

    Private Sub ReporteCantidadYCuantiaPorCategoria_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        ' Binding goes on the processing instance passed as sender, not on Me, because the
        ' constructor leaves the definition's DataSource as Nothing.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        'llenar los datos
        Dim dt As DsEventoOperativo = LlenarDatos()
        Dim dtaux As New DataTable("Table")
        ' Merge copies the schema and rows of TblEventoOperativo into a table named "Table",
        ' matching the DataMember set next.
        dtaux.Merge(dt.TblEventoOperativo)

        processingReport.DataMember = "Table"
        processingReport.DataSource = dtaux


        Dim dsPeriodo As DsEventoOperativo = LlenarDatos()
        Dim daoCatRERO As New AccesoDatosImpl.RERO.DaoCategoriaRiesgoRERO
        Dim dsP As DataSet = daoCatRERO.PeriodoRERO(Me.IdEmpresa)
        ' Takes column 0 of the first period row as the start and column 1 as the end, formats
        ' each as a short date, and joins them with the localized "from" and "to" words. An empty
        ' result throws.
        Me.txtPeriodo.Value = My.Resources.Idioma.de & " " & FormatDateTime(dsP.Tables(0).Rows(0).Item(0), DateFormat.ShortDate) & " " & My.Resources.Idioma.a & " " & FormatDateTime(dsP.Tables(0).Rows(0).Item(1), DateFormat.ShortDate)

        Dim svConfEmpr As LogicaNegocio.Configuracion.IConfiguracionEmpresa
        svConfEmpr = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = svConfEmpr.CargarEmpresa(IdEmpresa)
        ' The logo comes from the first company row, loaded again here by the same service call
        ' that NombreEmpresaActual makes.
        Me.picLogo.Value = dsEmpresa.tblEmpresa.Item(0).logo

    End Sub

    Private Function LlenarDatos() As DsEventoOperativo
        Dim sv As IDaoAreaOrganizacionalRERO
        sv = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaOrganizacionalRERO)

        Dim ds As DsEventoOperativo
        ' Filtering by company is left to the data-access method. If the property was never set,
        ' it receives 0.
        ds = sv.ReporteCantidadCuantiaPorAreaOrganizacional_Detalle(Me.IdEmpresa)

        Return ds

    End Function

    Public Shared Function TotalEventos() As String
        Return My.Resources.Idioma.TotalEventos
    End Function
    Public Shared Function TotalCuantia() As String
        Return My.Resources.Idioma.TotalCuantia
    End Function
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracion As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        configuracion = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)

        Dim daoEmpresa As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa

        Dim dsEmpresa As DataSet

        dsEmpresa = daoEmpresa.LicenciaAdquirida(IdEmpresa)

        ' Puts a fixed brand prefix and the localized licence word before the nombreEmpresa column
        ' of the first row from LicenciaAdquirida. The configuration service fetched above is not
        ' used in building this result.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dsEmpresa.Tables(0).Rows(0).Item("nombreEmpresa")

    End Function
End Class
