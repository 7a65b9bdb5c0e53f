' Shows a risk-management study's monitoring steps and gates each step on the one before it, using
' states read from a state machine. Page_Load restores the company and study ids first.
' CargarEstados then reads every step state inside one database transaction. It passes each state
' to its control along with a shared validation dictionary. Across postbacks the ids survive only
' in the label texts, so InicializarVariables must run before CargarEstados.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio

Public Class PerfilPERRMonitoreo
    Inherits BasePage

#Region "Variables de Sesion"
    ''' <summary>
    ''' Page fields do not persist between requests, so both ids are rebuilt on every load and stay
    ''' 0 when their label is empty.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
#End Region

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        InicializarVariables()
        CargarEstados()
    End Sub

    Private Sub InicializarVariables()
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                ' The query-string value is converted to Integer implicitly.
                idEmpresa = Request("IdEmpresa")
            End If
            ' The label keeps the raw value for later postbacks; a missing parameter leaves it
            ' empty.
            lblIdEmpresa.Text = Request("IdEmpresa")
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                ' Names are loaded only on the first request; postbacks do not reload them here.
                ObtenerNombresDeEstudioYEmpresa(idEstudio)
            End If
            lblIdEstudio.Text = Request("IdEstudio")

        End If
        ' Runs on every request, including postbacks, where the ids come from the labels rather
        ' than the query string.
        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If Not lblIdEstudio.Text = "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If

    End Sub

    Private Sub CargarEstados()

        ' One connection serves all the state reads; Finally closes it on both success and
        ' failure.
        Dim bdInicial As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Try
            bdInicial.BeginTran()

            Dim estadoAmenazasSinControles, estadoValorizarPEyRRHistoricos, estadoValorizarPEyRRPerfileRiesgoPorCategorias, estadoValorizarPEyRRPorDependencia, estadoValorizarPEyRRPorRiesgo, estadoValorizarPEyRRPorEscenario, estadoValorizarPEyRRPorOficinas As EstadoPosible
            Dim dicValidacion As New Dictionary(Of String, String)

            ' The dictionary holds strings, so the integers are converted, e.g. idEmpresa 5
            ' becomes "5".
            dicValidacion.Add("IdEmpresa", idEmpresa)
            dicValidacion.Add("IdEstudio", idEstudio)

            'amenazas residuales sin controles
            estadoAmenazasSinControles = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "AmenazasSinControles", bdInicial)
            bapAmenazasSinControles.FijarEstado("AmenazasSinControles", estadoAmenazasSinControles, dicValidacion)

            'PEyRR por Areas
            dicValidacion.Add("IdPagina", 0)
            ' IdPagina is added once above and then overwritten through the indexer, because a
            ' second Add of the same key would throw.
            estadoValorizarPEyRRPorDependencia = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ValorarPEyRRPorDependencia", bdInicial)
            bapPEyRRPorArea.FijarEstado("ValorarPEyRRPorDependencia", estadoValorizarPEyRRPorDependencia, dicValidacion)
            ' Each control is disabled unless the previous step is Realizado, giving the chain
            ' AmenazasSinControles, Dependencia, Oficinas, Escenario, Riesgo, Perfil, Historicos.
            ' For example, if Oficinas is still pending, Escenario is disabled even when its own
            ' state is Realizado.
            If estadoAmenazasSinControles <> EstadoPosible.Realizado Then bapPEyRRPorArea.Habilitar(False)

            'PEyRR Por Oficinas
            dicValidacion("IdPagina") = 3
            estadoValorizarPEyRRPorOficinas = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ValorarPEyRRPorOficinas", bdInicial)
            bapPEyRRPorOficina.FijarEstado("ValorarPEyRRPorOficinas", estadoValorizarPEyRRPorOficinas, dicValidacion)
            If estadoValorizarPEyRRPorDependencia <> EstadoPosible.Realizado Then bapPEyRRPorOficina.Habilitar(False)

            ' PEyRR Por Escenarios
            dicValidacion("IdPagina") = 1
            estadoValorizarPEyRRPorEscenario = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ValorarPEyRRPorEscenario", bdInicial)
            bapPEyRRPorEscenario.FijarEstado("ValorarPEyRRPorEscenario", estadoValorizarPEyRRPorEscenario, dicValidacion)
            If estadoValorizarPEyRRPorOficinas <> EstadoPosible.Realizado Then bapPEyRRPorEscenario.Habilitar(False)

            'PEyRR por Categorias
            dicValidacion("IdPagina") = 2
            estadoValorizarPEyRRPorRiesgo = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ValorarPEyRRPorRiesgo", bdInicial)
            bapPEyRRPorCategoria.FijarEstado("ValorarPEyRRPorRiesgo", estadoValorizarPEyRRPorRiesgo, dicValidacion)
            If estadoValorizarPEyRRPorEscenario <> EstadoPosible.Realizado Then bapPEyRRPorCategoria.Habilitar(False)

            'Perfil de Riesgo
            estadoValorizarPEyRRPerfileRiesgoPorCategorias = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ValorarPEyRRPErfileRiesgoPorCategorias", bdInicial)
            ' IdPagina is not reset, so this step and Historicos both carry the value 2 set for
            ' Categorias.
            bapPerfilRiesgoPorCategoria.FijarEstado("ValorarPEyRRPErfileRiesgoPorCategorias", estadoValorizarPEyRRPerfileRiesgoPorCategorias, dicValidacion)
            If estadoValorizarPEyRRPorRiesgo <> EstadoPosible.Realizado Then bapPerfilRiesgoPorCategoria.Habilitar(False)

            'Historicos de Monitoreos
            estadoValorizarPEyRRHistoricos = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ValorarPEyRRHistoricos", bdInicial)
            bapHistoricosMonitoreos.FijarEstado("ValorarPEyRRHistoricos", estadoValorizarPEyRRHistoricos, dicValidacion)
            If estadoValorizarPEyRRPerfileRiesgoPorCategorias <> EstadoPosible.Realizado Then bapHistoricosMonitoreos.Habilitar(False)

            ' The commit comes only after all seven reads succeed; any failure rolls back and
            ' rethrows.
            bdInicial.CommitTran()
        Catch ex As Exception
            bdInicial.RollbackTran()
            Throw ex
        Finally
            bdInicial.Close()
        End Try

    End Sub

    Private Sub ObtenerNombresDeEstudioYEmpresa(ByVal idEstudio As Integer)
        Dim ds As DsEstudio
        Dim servicio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        ds = servicio.CargarEstudio(idEstudio)
        ' Takes the first row of the loaded study for both names.
        Me.lblNombreEstudio.Text = ds.TblEstudio(0).nombreEstudio
        Me.lblNombreEmpresa.Text = ds.TblEstudio(0).nombreEmpresa
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Page_Load runs before this handler, so the ids have already been restored from the
        ' labels.
        Response.Redirect("MonitoreoDeRiesgos.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdEstudio=" + CStr(idEstudio))
    End Sub
End Class
