' Supplies the data and labels for a detail report of operational loss events by organizational
' area, filtered by either an amount range or a date range. Callers set IdEmpresa, the date and
' range bounds, and RangoCuantia; each setter copies its value into the same-named report
' parameter and into a private field. When the report renders, the NeedDataSource handler calls
' LlenarDatos. RangoCuantia makes LlenarDatos pick the amount query or the date query. The result
' is bound as a table, and the handler also fills the RERO period text box and the company logo.
' The report layout reads its captions and formatted values from the shared functions.
Imports System.Drawing
Imports System.Globalization
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports System.ComponentModel
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.RERO
Imports Com.Alvozo.LogicaNegocio

Imports Com.Alvozo.AccesoDatosImpl.RERO
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports Com.Alvozo.AccesoDatosImpl

Public Partial Class ReporteCantCuantiaPerdidasAreaPorRango_Detalle
    Inherits Telerik.Reporting.Report

#Region " Campos "
    ''' <summary>
    ''' Backing fields read by LlenarDatos and the NeedDataSource handler; the report parameters
    ''' keep their own copies, set by the property setters.
    ''' </summary>
    Private _idEmpresa As Integer
    Private _fechaDesde As Date
    Private _fechaHasta As Date
    Private _rangoDesde As Decimal
    Private _rangoHasta As Decimal
    ''' <summary>
    ''' True selects filtering by the amount range (RangoDesde..RangoHasta), False by the date range
    ''' (FechaDesde..FechaHasta).
    ''' </summary>
    Private _rangoCuantia As Boolean
#End Region

#Region " Constructor "

    Public Sub New()
        ' Required for telerik Reporting designer support
        InitializeComponent()
        ' With no data source assigned, Telerik raises NeedDataSource at render time, which is
        ' where the data is actually loaded.
        Me.DataSource = Nothing
    End Sub

#End Region

#Region " NOMBRE EMPRESA "

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal Value As Integer)
            ' The report parameter is updated before the field, so expressions in the layout that
            ' read Parameters.IdEmpresa see the same value the code uses.
            Me.InicializarEmpresa(Value)
            _idEmpresa = Value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' No return type is declared, so the result is Object. It takes the name from the first row of
    ''' the company dataset and throws if the company is not found.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        'Nombre de la empresa asignada al reporte.
        Dim confEmpresa As IConfiguracionEmpresa = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim empresa As LogicaNegocio.DsEmpresa = confEmpresa.CargarEmpresa(IdEmpresa)
        Return empresa.tblEmpresa(0).nombreEmpresa
    End Function

    Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

#End Region

#Region " Fecha Desde "

    Public Property FechaDesde() As Date
        Get
            Return _fechaDesde
        End Get
        Set(ByVal Value As Date)
            Me.InicializarFechaDesde(Value)
            _fechaDesde = Value
        End Set
    End Property

    Protected Sub InicializarFechaDesde(ByVal FechaDesde As Date)
        Me.ReportParameters("FechaDesde").Value = FechaDesde
    End Sub

#End Region

#Region " Fecha Hasta "

    Public Property FechaHasta() As Date
        Get
            Return _fechaHasta
        End Get
        Set(ByVal Value As Date)
            Me.InicializarFechaHasta(Value)
            _fechaHasta = Value
        End Set
    End Property

    Protected Sub InicializarFechaHasta(ByVal FechaHasta As Date)
        Me.ReportParameters("FechaHasta").Value = FechaHasta
    End Sub

#End Region

#Region " Rango Desde "

    Public Property RangoDesde() As Decimal
        Get
            Return _rangoDesde
        End Get
        Set(ByVal Value As Decimal)
            Me.InicializarRangoDesde(Value)
            _rangoDesde = Value
        End Set
    End Property

    Protected Sub InicializarRangoDesde(ByVal RangoDesde As Decimal)
        Me.ReportParameters("RangoDesde").Value = RangoDesde
    End Sub

#End Region

#Region " Rango Hasta "

    Public Property RangoHasta() As Decimal
        Get
            Return _rangoHasta
        End Get
        Set(ByVal Value As Decimal)
            Me.InicializarRangoHasta(Value)
            _rangoHasta = Value
        End Set
    End Property

    Protected Sub InicializarRangoHasta(ByVal RangoHasta As Decimal)
        Me.ReportParameters("RangoHasta").Value = RangoHasta
    End Sub

#End Region

#Region " Rango Cuantia "

    Public Property RangoCuantia() As Boolean
        Get
            Return _rangoCuantia
        End Get
        Set(ByVal Value As Boolean)
            Me.InicializarRangoCuantia(Value)
            _rangoCuantia = Value
        End Set
    End Property

    Protected Sub InicializarRangoCuantia(ByVal RangoCuantia As Boolean)
        Me.ReportParameters("RangoCuantia").Value = RangoCuantia
    End Sub

#End Region

#Region " Titulo Reporte "

    ''' <summary>
    ''' Parameter is untyped. True yields the title for the amount-range variant, any other value
    ''' the title for the date-range variant.
    ''' </summary>
    Shared Function CantidadCuantiaPerdidaAreaOrganizacionalPorRango(ByVal rangoCuantia) As String
        If (rangoCuantia = True) Then
            Return My.Resources.Idioma.CantidadCuantiaPerdidaAreaPorRangoCuantia
        End If

        Return My.Resources.Idioma.CantidadCuantiaPerdidaAreaPorRangoFecha
    End Function

#End Region

#Region " Etiquetas "

    Shared Function Modulo() As String
        Return My.Resources.Idioma.Modulo
    End Function

    Shared Function modRero() As String
        Return My.Resources.Idioma.modRero
    End Function

    Shared Function Periodo() As String
        Return My.Resources.Idioma.Periodo
    End Function

    Shared Function Descripcion() As String
        Return My.Resources.Idioma.Descripcion
    End Function

    Shared Function EventoOperativo() As String
        Return My.Resources.Idioma.EventoOperativo
    End Function

    Shared Function FechaRegistro() As String
        Return My.Resources.Idioma.Fecha
    End Function

    ''' <summary>
    ''' Builds a compound caption from the shared "Fecha" resource plus a qualifier, separated by
    ''' one space.
    ''' </summary>
    Shared Function Inicio() As String
        Return My.Resources.Idioma.Fecha + " " + (My.Resources.Idioma.Inicio)
    End Function

    Shared Function Fin() As String
        Return My.Resources.Idioma.Fecha + " " + (My.Resources.Idioma.Fin)
    End Function

    Shared Function CuantiaML() As String
        Return My.Resources.Idioma.CuantiaML
    End Function

    Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function

    Shared Function Categoria() As String
        Return My.Resources.Idioma.CategoriaRiesgo
    End Function

    Shared Function Descubrimiento() As String
        Return My.Resources.Idioma.Fecha + " " + (My.Resources.Idioma.Descubrimiento)
    End Function

    Shared Function Contabilizacion() As String
        Return My.Resources.Idioma.Fecha + " " + (My.Resources.Idioma.Contabilizacion)
    End Function

    Shared Function Divisa() As String
        Return My.Resources.Idioma.Divisa
    End Function

    Shared Function CuantiaRecuperada() As String
        Return My.Resources.Idioma.CuantiaRecuperada
    End Function

    Shared Function CuantiaRecuperadaPorSeguro() As String
        Return My.Resources.Idioma.CuantiaRecuperadaPorSeguro
    End Function

    Shared Function TipoPerdida() As String
        Return My.Resources.Idioma.TipoPerdida
    End Function

    Shared Function LineaOperativa() As String
        Return My.Resources.Idioma.LineaOperativa
    End Function

    Shared Function AreaOrganizacional() As String
        Return My.Resources.Idioma.AreaOrganizacional
    End Function

    Shared Function Desde() As String
        Return My.Resources.Idioma.Desde
    End Function

#End Region

#Region " De dónde a dónde "

    Shared Function Hasta() As String
        Return My.Resources.Idioma.Hasta
    End Function

    ''' <summary>
    ''' Start bound shown in the header. In amount mode the decimal is formatted with zero decimals,
    ''' so 2500.6 prints as 2501 with the current culture's digit grouping. Otherwise the date
    ''' argument is returned through an implicit conversion to String.
    ''' </summary>
    Shared Function De(ByVal rangoCuantia, ByVal fechaDesde, ByVal rangoDesde) As String
        If (rangoCuantia = True) Then
            Return FormatNumber(rangoDesde, 0)
        End If
        Return fechaDesde
    End Function

    ''' <summary>
    ''' Mirror of De for the upper bound: formatted amount when rangoCuantia is True, otherwise the
    ''' end date converted to String.
    ''' </summary>
    Shared Function Final(ByVal rangoCuantia, ByVal fechaHasta, ByVal rangoHasta) As String
        If (rangoCuantia = True) Then
            Return FormatNumber(rangoHasta, 0)
        End If

        Return fechaHasta
    End Function

    ''' <summary>
    ''' Caption for the range row; it matches the mode used by De and Final.
    ''' </summary>
    Shared Function Rango(ByVal rangoCuantia) As String
        If (rangoCuantia = True) Then
            Return My.Resources.Idioma.RangoCuantia
        End If
        Return My.Resources.Idioma.PeriodoTiempo
    End Function

#End Region

#Region " Métodos Compartidos "

    Shared Function Zona() As String
        Return My.Resources.Idioma.Zona
    End Function

    ''' <summary>
    ''' Returns the empty string only when both arguments are Nothing. If just one is present, the
    ''' office label is still produced, and a Nothing office appends nothing after the colon.
    ''' </summary>
    Shared Function MostrarOficina(ByVal o, ByVal creadaPorUsuario) As String
        If Not (IsNothing(o) And IsNothing(creadaPorUsuario)) Then
            Return My.Resources.Idioma.Oficina + ": " & o
        Else
            Return ""
        End If
    End Function

    Shared Function MostrarFechaSinHora(ByVal fecha As Date)
        ' Date.MinValue is treated as "no date" and shown blank instead of as the minimum date.
        If fecha = Date.MinValue Then
            Return ""
        Else
            ' The Colombian Spanish culture is fixed so the output is day/month/year no matter
            ' what culture the server uses.
            Return fecha.ToString("dd/MM/yyyy", CultureInfo.GetCultureInfo("es-CO"))
        End If
    End Function

#End Region

#Region " Llenar datos "

    Private Sub ReporteCantCuantiaPerdidasAreaPorRango_Detalle_NeedDataSource( _
    ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Me.NeedDataSource

        ' The sender is the processing instance being rendered. Data must be assigned to it, not
        ' to the report definition, for this run to see it.
        Dim processingReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)

        'Se carga la DataTable y se pasa al reporte
        Dim tblPrincipal As LogicaNegocio.DsEventoOperativo = Me.LlenarDatos(RangoCuantia)

        ' Merging copies the typed event table into a plain table named "Table", and DataMember is
        ' set to that same name so the report binds to it.
        Dim tbl1 As New DataTable("Table")
        tbl1.Merge(tblPrincipal.TblEventoOperativo)
        processingReport.DataMember = "Table"
        processingReport.DataSource = tbl1

        'Se obtiene el periodo del RERO de la entidad
        Dim dsPeriodo As DataSet = Me.LlenarDatos(RangoCuantia)

        Dim objPeriodo As New DaoCategoriaRiesgoRERO()
        ' PeriodoRERO is expected to return one row whose first two columns are the period start
        ' and end dates. An empty result throws at the Rows(0) access below.
        Dim dt As DataSet = objPeriodo.PeriodoRERO(Me.IdEmpresa)

        ' Produces text of the form "<de> start <a> end", with both dates in the current culture's
        ' short date format.
        Me.txtPeriodo.Value = My.Resources.Idioma.de _
                                & " " & FormatDateTime(CType(dt.Tables(0).Rows(0).Item(0), Date), DateFormat.ShortDate) _
                                & " " & My.Resources.Idioma.a _
                                & " " & FormatDateTime(CType(dt.Tables(0).Rows(0).Item(1), Date), DateFormat.ShortDate)

        'Se obtiene el logo de la empresa
        Dim confEmpresa As IConfiguracionEmpresa = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim empresa As LogicaNegocio.DsEmpresa = confEmpresa.CargarEmpresa(Me.IdEmpresa)
        ' The logo comes from the first company row, loaded separately from the name lookup in
        ' NombreEmpresaActual.
        Me.picLogo.Value = empresa.tblEmpresa(0).logo
    End Sub

    ''' <summary>
    ''' consulta is the RangoCuantia flag. Both branches send the same company id and differ only in
    ''' which pair of bounds and which DAO query is used.
    ''' </summary>
    Private Function LlenarDatos(ByVal consulta As Boolean) As LogicaNegocio.DsEventoOperativo
        Dim daoRero As IDaoAreaOrganizacionalRERO
        ' The DAO implementation is resolved through the data-access service locator instead of
        ' being constructed directly.
        daoRero = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaOrganizacionalRERO), IDaoAreaOrganizacionalRERO)

        Dim tblPrincipal As LogicaNegocio.DsEventoOperativo

        If consulta Then
            tblPrincipal = daoRero.ReporteCantCuantiaPorAreaOrganizacionalPorRangoCuantia_Detalle(Me.IdEmpresa, _
                                                                                                  Me.RangoDesde, _
                                                                                                  Me.RangoHasta)
        Else
            tblPrincipal = daoRero.ReporteCantCuantiaPorAreaOrganizacionalPorPeriodoTiempo_Detalle(Me.IdEmpresa, _
                                                                                                   Me.FechaDesde, _
                                                                                                   Me.FechaHasta)
        End If

        Return tblPrincipal
    End Function

#End Region

#Region " Total "
    Shared Function TotalEventos() As String
        Return My.Resources.Idioma.TotalEventos
    End Function

    Shared Function TotalCuantia() As String
        Return My.Resources.Idioma.TotalCuantia
    End Function
#End Region

#Region " Licencia a "
    ''' <summary>
    ''' Overloads De by argument count: with no arguments it returns the "de" connector padded with
    ''' spaces, for joining text such as page numbers.
    ''' </summary>
    Shared Function De() As String
        Return " " & My.Resources.Idioma.de & " "
    End Function

    ''' <summary>
    ''' Builds the license footer as the product name, the localized "Licencia" word and the company
    ''' name from the first row returned by LicenciaAdquirida. It throws if that result has no rows.
    ''' </summary>
    Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim confEmpresa As IConfiguracionEmpresa = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim daoEmpresa As New DaoEmpresa()
        Dim empresa As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & empresa.Tables(0).Rows(0)("nombreEmpresa")
    End Function
#End Region

End Class
