' A Telerik report listing event analyses for one area, with the company logo and localized
' captions. Setting IdEmpresa or IdArea writes the matching report parameter and a backing field.
' When the engine raises NeedDataSource, the handler reads those fields to query the area's rows
' and load the company logo. Both ids must therefore be set before rendering. Shared functions
' return resource captions plus company name and licence text.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatos.RERO

Partial Public Class ReporteAnalisisEventoPorArea
    Inherits Telerik.Reporting.Report

    Private _idEmpresa As Integer
    Private _idArea As Integer

    Public Sub New()
        InitializeComponent()
        ' Leaving DataSource empty makes Telerik raise NeedDataSource at render time, where the
        ' data is bound.
        Me.DataSource = Nothing
    End Sub

#Region "Propiedades del Reporte"

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)

            ' The report parameter is written before the field, so both hold the same id once the
            ' setter returns.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set

    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub


    ''' <summary>
    ''' No return type is declared, so this returns Object: the nombreEmpresa column of the first
    ''' row of the company table.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)

        Dim OpConfiguracion As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim objDataSetEmpresa As DsEmpresa = OpConfiguracion.CargarEmpresa(IdEmpresa)
        Return objDataSetEmpresa.tblEmpresa.Item(0).nombreEmpresa

    End Function

    Public Property IdArea() As Integer
        Get
            Return _idArea
        End Get
        Set(ByVal value As Integer)

            ' Same pattern as IdEmpresa: the parameter is updated first, and the field is what the
            ' data handler later reads.
            InicializarArea(value)
            _idArea = value
        End Set
    End Property

    Protected Sub InicializarArea(ByVal IdArea As Integer)
        ReportParameters("IdArea").Value = IdArea
    End Sub


#End Region


#Region "Textos del Reporte"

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

    Public Shared Function ct() As String
        Return My.Resources.Idioma.ReporteAnalisisEventoPorArea
    End Function

    Public Shared Function DescripcionEvento() As String
        Return My.Resources.Idioma.DescripcionEvento
    End Function

    Public Shared Function IntervencionTerceros() As String
        Return My.Resources.Idioma.IntervencionTerceros
    End Function

    Public Shared Function DescripcionIntervencion() As String
        Return My.Resources.Idioma.DescripcionIntervencion
    End Function

    Public Shared Function Activo() As String
        Return My.Resources.Idioma.Activo
    End Function

    ''' <summary>
    ''' Takes an untyped value. Nothing gives an empty string. Otherwise CBool converts it, so 1 or
    ''' "True" gives the Si text and 0 gives the No text. A value CBool cannot convert throws.
    ''' </summary>
    Public Shared Function IntervencionTerceros(ByVal tiene) As String
        If Not IsNothing(tiene) Then
            If CBool(tiene) Then
                Return My.Resources.Idioma.Si
            Else
                Return My.Resources.Idioma.No
            End If
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Maps True to the Si text and False to the No text, like the overload above but without a
    ''' Nothing case.
    ''' </summary>
    Public Shared Function Inactivo(ByVal tiene As Boolean) As String
        If tiene Then
            Return My.Resources.Idioma.Si
        Else
            Return My.Resources.Idioma.No
        End If

    End Function


#End Region

    ''' <summary>
    ''' Binds the query for the current IdArea to the processing report, then sets the logo from the
    ''' IdEmpresa company record.
    ''' </summary>
    Private Sub ReporteAnalisisEventoPorArea_NeedDataSource(sender As Object, e As System.EventArgs) Handles Me.NeedDataSource

        Dim opAnalisisDeReroPorElemento As IDaoAnalisisEventoOperativo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAnalisisEventoOperativo)
        Dim processingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)
        Dim OpBD As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' The table is named "Table" so that the DataMember set below matches it.
        Dim ds As New DataTable("Table")


        ' Merge copies the schema and rows of the query's first table into the named table.
        ds.Merge(opAnalisisDeReroPorElemento.ConsultaReporteAnalisisDeReroPorArea(IdArea).Tables(0))


        processingReport.DataMember = "Table"
        processingReport.DataSource = ds


        Dim OpConfiguracion As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim objDataSetEmpresa As DsEmpresa = OpConfiguracion.CargarEmpresa(IdEmpresa)
        picLogo.Value = objDataSetEmpresa.tblEmpresa.Item(0).logo

    End Sub


    ''' <summary>
    ''' Builds the licence line from a fixed product label, the localized Licencia word and
    ''' nombreEmpresa from the first row returned by LicenciaAdquirida.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim OpConfiguracion As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim OpConfiguracionEmpresa As AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa = New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim objDataSetEmpresaLicencia As DataSet = OpConfiguracionEmpresa.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & objDataSetEmpresaLicencia.Tables(0).Rows(0)("nombreEmpresa")
    End Function


End Class
