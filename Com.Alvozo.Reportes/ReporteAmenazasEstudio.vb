' Builds a report that lists the threats of one study for one company. Setting IdEmpresa or
' IdEstudio stores the value and also writes it into the report parameter of the same name. When
' the engine raises NeedDataSource, the handler loads the study's threat rows for IdEstudio, binds
' them as the data source, and loads the company logo for IdEmpresa. Both ids must therefore be
' set before rendering. The shared functions return localized resource text and names of the
' company, study and license.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.Configuracion
Imports Com.Alvozo.AccesoDatos.ControlDeRiesgos
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa

Partial Public Class ReporteAmenazasEstudio
    Inherits Telerik.Reporting.Report
    Public Sub New()

        InitializeComponent()
        ' Clearing DataSource makes the engine raise NeedDataSource, so data is loaded at render
        ' time from the ids set by then.
        DataSource = Nothing
    End Sub

    Private _idEmpresa As Int32
    Property IdEmpresa() As Int32
        Get
            Return _idEmpresa
        End Get
        Set(value As Int32)
            ' The report parameter is updated before the backing field.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Int32)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    Shared Function NombreEmpresaActual(ByVal IdEmpresa As Int32)
        Dim Servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim DsEmpresa As DsEmpresa = Servicio.CargarEmpresa(IdEmpresa)
        ' Reads the first row of tblEmpresa, so an id with no matching row fails here instead of
        ' returning an empty name.
        Return DsEmpresa.tblEmpresa(0).nombreEmpresa

    End Function
    Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function
    Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function
    Private _idEstudio As Int32
    Property IdEstudio() As Int32
        Get
            Return _idEstudio
        End Get
        Set(value As Int32)
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property
    Protected Sub InicializarEstudio(ByVal IdEstudio As Int32)
        ReportParameters("IdEstudio").Value = IdEstudio
    End Sub
    Shared Function NombreEstudioActual(ByVal IdEstudio As Int32)
        Dim Servicio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim DsEstudio As DsEstudio = Servicio.CargarEstudio(IdEstudio)
        ' Same first-row rule as NombreEmpresaActual, applied to TblEstudio.
        Return DsEstudio.TblEstudio(0).nombreEstudio

    End Function
    Shared Function ReporteListadoGeneralAmenazasSeleccionadas() As String
        Return My.Resources.Idioma.ReporteListadoGeneralAmenazasSeleccionadas
    End Function
    Shared Function Alternativa() As String
        Return My.Resources.Idioma.AlternativaDeTRatamientoDelRiesgo
    End Function

    Private Sub ReporteAmenazasEstudio_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim DaoEstudioAmenaza As New DaoEstudioAmenaza

        'Sacamos la informacion del dataset de la base de datos
        Dim dsEstudioAmenaza As DsEstudioAmenaza = DaoEstudioAmenaza.ReporteEstudioAmenazaPoridEstudio(IdEstudio)


        ' The table is named "Table" to match the DataMember set below. Merge copies the schema
        ' and rows of TblEstudioAmenaza into it.
        Dim final As New DataTable("Table")

        final.Merge(dsEstudioAmenaza.TblEstudioAmenaza)

        processingReport.DataMember = "Table"
        processingReport.DataSource = final
        Dim ServicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = ServicioEmpresa.CargarEmpresa(IdEmpresa)
        ' The logo comes from the first company row, loaded again here rather than taken from the
        ' threat data.
        Me.picLogo.Value = dsEmpresa.tblEmpresa(0).logo
    End Sub
    Shared Function de() As String
        ' Puts one space on each side of the localized word so it can sit between two values
        ' without extra padding.
        Return " " & My.Resources.Idioma.de & " "
    End Function
    Shared Function Licencia(ByVal IdEmpresa As Int32) As String
        Dim Servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim dao As New DaoEmpresa
        Dim ds As DataSet = dao.LicenciaAdquirida(IdEmpresa)

        Dim LblLicencia = "ControlRisk®, " + My.Resources.Idioma.Licencia + " "
        ' Appends the nombreEmpresa column from the first row of the first table that
        ' LicenciaAdquirida returns.
        Return (LblLicencia) & ds.Tables(0).Rows(0).Item("nombreEmpresa")

    End Function

End Class
