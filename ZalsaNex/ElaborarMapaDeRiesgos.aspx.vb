Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Public Class ElaborarMapaDeRiesgos

    Inherits BasePage

    ''' <summary>
    ''' Page fields are recreated on each request, so both ids are rebuilt from the query string or
    ''' from the hidden labels every time the page loads.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer

    ''' <summary>
    ''' InicializarVariables must run before CargarEstados, because every state lookup and every
    ''' block parameter uses idEmpresa and idEstudio.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        InicializarVariables()
        CargarEstados()

    End Sub

    ''' <summary>
    ''' On the first request, the ids come from the query string and are copied into lblIdEmpresa
    ''' and lblIdEstudio. On postbacks, only the labels' text is available, so it is converted back
    ''' into the integer fields.
    ''' </summary>
    Private Sub InicializarVariables()
        If Not IsPostBack Then

            If Not IsNothing(Request.Item("IdEmpresa")) Then
                idEmpresa = Request.Item("IdEmpresa")
            End If
            lblIdEmpresa.Text = Request.Item("IdEmpresa")
            If Not IsNothing(Request.Item("IdEstudio")) Then
                idEstudio = Request.Item("IdEstudio")
                ' The study and company names are loaded only on the first request; after that,
                ' the name labels keep their own text.
                obtenerNombreEmpresaAndEstudio(idEstudio)
            End If
            lblIdEstudio.Text = Request.Item("IdEstudio")
        End If
        ' This runs on every request, so on a first load it also reassigns the value that was just
        ' read from the query string.
        If lblIdEmpresa.Text <> "" Then idEmpresa = lblIdEmpresa.Text
        If lblIdEstudio.Text <> "" Then idEstudio = lblIdEstudio.Text
    End Sub

    Private Sub CargarEstados()
        ' All state reads, and the possible update below, share one transaction. Any exception
        ' rolls it back and is rethrown, and the connection is closed whichever way the method
        ' ends.
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            dataBase.BeginTran()
            Dim estado As EstadoPosible
            ' A study with no recorded stage state is moved to Disponible here, so the methodology
            ' stage becomes Disponible the first time this page is opened.
            estado = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EtapasMetodologiaGestionRiesgos", dataBase)
            If estado = EstadoPosible.Indefinido Then
                'Se establece el estado de Etapas de metodología del sistema de gestión de riesgos, ya que debido a los cambios realizados en la primera página del sistema, esta página ya no la muestra, siendo entonces esta la primera página de la etapa de elaboracion de mapa de riesgos que se muestra y donde se debe de establecer el estado apropiado al estudio
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EtapasMetodologiaGestionRiesgos", EstadoPosible.Disponible, dataBase)
            End If

            Dim estadoMatrizEscenariosVsAreas As EstadoPosible
            Dim estadoMatrizAreasVsCategoriasRiesgo As EstadoPosible
            Dim estadoMatrizEscenariosVsCategorias As EstadoPosible
            Dim estadoMatrices As EstadoPosible
            Dim estadoObjetivosEscenarios As EstadoPosible
            Dim estadoObjetivosAmenazas As EstadoPosible
            ' The same company and study parameters are passed to every block that is given a
            ' state.
            Dim parametros As New Dictionary(Of String, String)
            parametros.Add("IdEmpresa", idEmpresa)
            parametros.Add("IdEstudio", idEstudio)

            ' Each block follows the same pattern: read its stored state, display it, then disable
            ' the block unless the preceding step is Terminado.
            estadoMatrizEscenariosVsAreas = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "MatrizEscenariosVsAreasOrganizacionales", dataBase)
            bapMatrizEscenariosVsAreasOrganizacionales.FijarEstado("MatrizEscenariosVsAreasOrganizacionales", estadoMatrizEscenariosVsAreas, parametros)

            estadoMatrizEscenariosVsCategorias = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "MatrizEscenariosVsCategoriasRiesgo", dataBase)
            bapMatrizEscenariosVsCategoriasRiesgo.FijarEstado("MatrizEscenariosVsCategoriasRiesgo", estadoMatrizEscenariosVsCategorias, parametros)

            If Not estadoMatrizEscenariosVsAreas = EstadoPosible.Terminado Then
                ' This branch is entered when scenarios-vs-areas is not Terminado but
                ' scenarios-vs-categories is. For example, if the stored states are Disponible and
                ' Terminado, the service adjusts the stored states, and the local variable becomes
                ' Disponible.
                If Not estadoMatrizEscenariosVsAreas = EstadoPosible.Terminado And estadoMatrizEscenariosVsCategorias = EstadoPosible.Terminado Then
                    ManejarEstadosMatrizEscenariosAreas(idEstudio)
                    ' Resetting the local state matters for the check further down: the
                    ' areas-vs-categories block then sees a non-Terminado predecessor and is
                    ' disabled as well.
                    estadoMatrizEscenariosVsCategorias = EstadoPosible.Disponible
                    'Para que la matriz sea mostrada como Disponible por primera vez
                    bapMatrizEscenariosVsCategoriasRiesgo.FijarEstado("MatrizEscenariosVsCategoriasRiesgo", EstadoPosible.Disponible, parametros)
                    bapMatrizEscenariosVsCategoriasRiesgo.Habilitar(False)
                Else
                    ' Whenever scenarios-vs-areas is unfinished, the scenarios-vs-categories block
                    ' ends up disabled, whichever branch is taken.
                    bapMatrizEscenariosVsCategoriasRiesgo.Habilitar(False)
                End If
            End If

            estadoMatrizAreasVsCategoriasRiesgo = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "MatrizAreasOrganizacionalesVsCategoriasRiesgo", dataBase)
            bapMatrizAreasOrganizacionalesVsCategoriasRiesgo.FijarEstado("MatrizAreasOrganizacionalesVsCategoriasRiesgo", estadoMatrizAreasVsCategoriasRiesgo, parametros)
            If Not estadoMatrizEscenariosVsCategorias = EstadoPosible.Terminado Then
                bapMatrizAreasOrganizacionalesVsCategoriasRiesgo.Habilitar(False)
            End If

            estadoMatrices = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "MatricesDeRiesgo", dataBase)
            bapMatricesDeRiesgo.FijarEstado("MatricesDeRiesgo", estadoMatrices, parametros)
            If Not estadoMatrizAreasVsCategoriasRiesgo = EstadoPosible.Terminado Then
                bapMatricesDeRiesgo.Habilitar(False)
            End If

            ' estadoObjetivosAmenazas holds the state of ObjetivosControlEscenarios, and it is
            ' that value which gates the ObjetivosControlAmenazas block below.
            estadoObjetivosAmenazas = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ObjetivosControlEscenarios", dataBase)
            bapObjetivosControlEscenarios.FijarEstado("ObjetivosControlEscenarios", estadoObjetivosAmenazas, parametros)
            If Not estadoMatrices = EstadoPosible.Terminado Then
                bapObjetivosControlEscenarios.Habilitar(False)
            End If

            ' estadoObjetivosEscenarios holds the ObjetivosControlAmenazas state; it is only
            ' displayed and gates nothing further.
            estadoObjetivosEscenarios = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ObjetivosControlAmenazas", dataBase)
            bapObjetivosControlAmenazas.FijarEstado("ObjetivosControlAmenazas", estadoObjetivosEscenarios, parametros)
            If Not estadoObjetivosAmenazas = EstadoPosible.Terminado Then
                bapObjetivosControlAmenazas.Habilitar(False)
            End If
            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
    End Sub

    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)

        Dim sistemaGestionRiesgos As ISistemaGestionRiesgosEtapaUno
        Dim dsEstudio As DsEstudio
        sistemaGestionRiesgos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        dsEstudio = sistemaGestionRiesgos.CargarEstudio(idEstudio)
        ' This reads the first row of TblEstudio, so CargarEstudio must return at least one row
        ' for the given study.
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Both ids are passed back in the query string, so the destination page can reopen the
        ' same company and study.
        Response.Redirect("PaginaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    ''' <summary>
    ''' The stage-three service obtained from LocalizadorServicios adjusts the stored matrix states
    ''' for the study.
    ''' </summary>
    Private Sub ManejarEstadosMatrizEscenariosAreas(ByVal idEstudio As Integer)
        Dim sistemaGestionRiesgos As ISistemaGestionRiesgosEtapaTres
        sistemaGestionRiesgos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        sistemaGestionRiesgos.ManejarEstadosMatrizEscenariosAreas(idEstudio)
    End Sub
End Class
