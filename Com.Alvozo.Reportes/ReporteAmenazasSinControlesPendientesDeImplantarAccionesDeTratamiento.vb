' Defines a Telerik report of treatment actions for the threats that ConsultarAmenazasSinControles
' returns for a study and a general improvement plan. Shared functions give the report's
' expressions localized labels, company and study names, and a license line. The IdEmpresa and
' IdEstudio setters copy their values into the report parameters of the same name. When the report
' is processed, NeedDataSource reads IdEstudio and IdPlanMejoramientoGeneral, so callers must set
' both before rendering. It gathers each threat's actions, stamps the threat's columns onto them,
' and binds the result as a single flat table.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports System.Data


Partial Public Class ReporteAmenazasSinControlesPendientesDeImplantarAccionesDeTratamiento

    Public Sub New()
        InitializeComponent()
        ' Leaving DataSource empty lets the NeedDataSource handler below supply the data when the
        ' report is processed.
        Me.DataSource = Nothing
    End Sub

    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim ConfiguracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim empresa As DsEmpresa


        ' The method expects CargarEmpresa to return at least one company row, because indexing
        ' row 0 of an empty table throws.
        empresa = ConfiguracionEmpresa.CargarEmpresa(IdEmpresa)

        Return empresa.tblEmpresa(0).nombreEmpresa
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
    Private _idEmpresa As Integer

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the backing field, so if the "IdEmpresa"
            ' parameter is missing the setter throws and the field keeps its old value.
            Me.InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters.Item("IdEmpresa").Value = IdEmpresa
    End Sub

    Private _idEstudio As Integer

    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            Me.InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    Private _idPlanMejoramientoGeneral As Integer

    ''' <summary>
    ''' Unlike IdEmpresa and IdEstudio, this value has no report parameter and is read only by
    ''' NeedDataSource to filter the threats.
    ''' </summary>
    Public Property IdPlanMejoramientoGeneral() As Integer
        Get
            Return _idPlanMejoramientoGeneral
        End Get
        Set(ByVal value As Integer)
            _idPlanMejoramientoGeneral = value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters.Item("IdEstudio").Value = IdEstudio
    End Sub
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim estudio As DsEstudio
        Dim sistemaGestionRiesgosEtapauno As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)

        ' As with NombreEmpresaActual, the method reads row 0 only, so the study must exist.
        estudio = sistemaGestionRiesgosEtapauno.CargarEstudio(IdEstudio)
        Return estudio.TblEstudio(0).nombreEstudio
    End Function


    Public Shared Function ReporteAmenazasSinControlesPendientesDeImplantarAccionesDeTratamiento() As String
        Return My.Resources.Idioma.ReporteAmenazasSinControlesPendientesDeImplantarAccionesDeTratamiento
    End Function

    Public Shared Function Escenario() As String
        Return My.Resources.Idioma.Escenario
    End Function
    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenaza
    End Function
    Public Shared Function Prioridad() As String
        Return My.Resources.Idioma.Prioridad
    End Function
    Public Shared Function AlternativaDeTRatamientoDelRiesgo() As String
        Return My.Resources.Idioma.AlternativaDeTRatamientoDelRiesgo
    End Function
    Public Shared Function AreaOrganizacionalResponsable() As String
        Return My.Resources.Idioma.AreaOrganizacionalResponsable
    End Function
    Public Shared Function AccionDeTratamiento() As String
        Return My.Resources.Idioma.AccionDeTratamiento
    End Function
    Public Shared Function RiesgoInherente() As String
        Return My.Resources.Idioma.RiesgoInherente
    End Function

    Public Shared Function ProteccionExistente() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function
    Public Shared Function RiesgoResidual() As String
        Return My.Resources.Idioma.RiesgoResidual
    End Function
    Public Shared Function CargoResponsable() As String
        Return My.Resources.Idioma.CargoResponsable
    End Function


    Private Sub ReporteAmenazasSinControlesPendientesDeImplantarAccionesDeTratamiento_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim sistemaGestionRiesgosEtapaSiete As ISistemaGestionRiesgosEtapaSiete = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), ISistemaGestionRiesgosEtapaSiete)
        ' This query selects the threats whose actions are collected, and each returned threat row
        ' supplies an idPlanMejoramientoAmenaza used for the lookup below.
        Dim dsAmenazas As DsEstudioAmenaza = sistemaGestionRiesgosEtapaSiete.ConsultarAmenazasSinControles(IdEstudio, IdPlanMejoramientoGeneral, False)
        Dim ds As New LogicaNegocio.DsAccionTratamiento

        For Each filaAmenaza As DsEstudioAmenaza.TblEstudioAmenazaRow In dsAmenazas.TblEstudioAmenaza
            ' The stage-four service is resolved again for each threat, and each call fetches only
            ' that threat's actions.
            Dim sistemaGestionRiesgosEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
            Dim dsc As DsAccionTratamiento = sistemaGestionRiesgosEtapaCuatro.ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenaza(filaAmenaza.idPlanMejoramientoAmenaza)
            For Each ac As DsAccionTratamiento.TblAccionTratamientoRow In dsc.TblAccionTratamiento
                ' The action rows do not carry threat data themselves, so the threat's and
                ' scenario's identifiers and descriptions are copied onto each one. This lets the
                ' flat table show them per action. For example, two threats with 3 and 1 actions
                ' yield 4 rows, each labelled with its own threat.
                ac.idAmenaza = filaAmenaza.idAmenaza
                ac.descripcionAmenaza = filaAmenaza.descripcionAmenaza
                ac.descripcionRiesgoInherente = filaAmenaza.descripcionRiesgoInherente
                ac.descripcionPE = filaAmenaza.descripcionPE
                ac.descripcionRR = filaAmenaza.descripcionRR
                ac.idEscenario = filaAmenaza.idEscenario
                ac.descripcionEscenario = filaAmenaza.descripcionEscenario

            Next
            ' Merging after the stamping loop moves the already-filled rows into the combined
            ' dataset. A threat with no actions adds nothing.
            ds.Merge(dsc)
        Next

        ' The sender is the processing instance of the report, so the data is bound to that
        ' instance rather than to this definition.
        Dim report As Telerik.Reporting.Processing.Report = DirectCast(sender, Telerik.Reporting.Processing.Report)
        Dim dataBase As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Copying the typed action table into a plain table named "Table" gives DataMember a name
        ' that matches the bound source.
        Dim dt As New DataTable("Table")
        dt.Merge(ds.TblAccionTratamiento)
        report.DataMember = dt.TableName
        report.DataSource = dt


    End Sub

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dao As New DaoEmpresa
        Dim dsLicencia As DataSet = dao.LicenciaAdquirida(IdEmpresa)
        ' The license line joins a fixed product name, the localized "Licencia" text and the
        ' licensed company's name from the first row of the first table.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & dsLicencia.Tables(0).Rows(0)("nombreEmpresa")
    End Function

End Class
