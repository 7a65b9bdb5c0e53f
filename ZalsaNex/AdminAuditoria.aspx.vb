' Shows the three ordered steps of one study's risk-methodology stage as buttons, each taking its
' state from a state machine. On every request Page_Load first restores the company and study ids,
' then CargarEstados reads each step's state inside one database transaction. On the first request
' the ids come from the query string; on postbacks they come from labels. Opening the page moves
' the overall stage from NoIniciado to EnProgreso, and each step after the first is disabled until
' the step before it is Completo. The return button sends the same ids back to the map page.
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.Comunes
Imports System.Collections.Generic
Imports System.Web.UI.Page
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Partial Public Class LocalizarAmenazasEnMatrices
    Inherits BasePage

    ''' <summary>
    ''' Stays 0 when no IdEmpresa was ever supplied, because nothing else assigns it.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer

    ''' <summary>
    ''' The order matters because CargarEstados queries with idEstudio, which InicializarVariables
    ''' must set first.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        InicializarVariables()
        CargarEstados()

    End Sub

    Private Sub InicializarVariables()
        ' Only the first request reads the query string. Copying the values into the labels lets
        ' later postbacks, which start with fresh fields, recover them.
        If Not IsPostBack Then

            If Not IsNothing(Request("IdEmpresa")) Then
                Me.idEmpresa = CInt(Request("IdEmpresa"))
            End If

            ' A missing parameter leaves the label empty, and the checks below then skip it.
            Me.lblIdEmpresa.Text = Request("IdEmpresa")

            If Not IsNothing(Request("IdEstudio")) Then
                Me.idEstudio = CInt(Request("IdEstudio"))
                obtenerNombreEmpresaAndEstudio(CInt(Me.idEstudio))
            End If

            Me.lblIdEstudio.Text = Request("IdEstudio")

        End If

        ' Runs on every request; on the first one it just repeats the query-string parse.
        ' Non-numeric text makes CInt throw.
        If Not Me.lblIdEmpresa.Text = "" Then
            Me.idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If

        If Not Me.lblIdEstudio.Text = "" Then
            Me.idEstudio = CInt(Me.lblIdEstudio.Text)
        End If

    End Sub

    Private Sub CargarEstados()
        Dim dataBase As IDataBase
        dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try

            ' All reads and the possible stage update share one transaction, so a failure anywhere
            ' undoes the update.
            dataBase.BeginTran()

            Dim estadoEtapa As EstadoPosible
            estadoEtapa = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(Me.idEstudio, "MetodologiaSistemaGestionDeRiesgos",
                                                                              "EtapasMetodologiaGestionRiesgos", dataBase)

            ' Only the first visit to the stage for this study changes it; any other state is left
            ' as is.
            If estadoEtapa = EstadoPosible.NoIniciado Then

                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(Me.idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EtapasMetodologiaGestionRiesgos",
                                                                     EstadoPosible.EnProgreso, dataBase)
            End If

            Dim estadoRegistroAmenazasEscenarios As EstadoPosible
            Dim estadoRegistroAmenazasDependencias As EstadoPosible
            Dim estadoRegistroDependenciasRiesgos As EstadoPosible

            ' The same company and study ids are passed to every step button.
            Dim argumentos As New Dictionary(Of String, String)
            argumentos.Add("IdEmpresa", CStr(Me.idEmpresa))
            argumentos.Add("IdEstudio", CStr(Me.idEstudio))

            estadoRegistroAmenazasDependencias = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(Me.idEstudio,
                                                                        "MetodologiaSistemaGestionDeRiesgos",
                                                                        "EscenariosDependencias", dataBase)

            bapEscenariosDependencias.FijarEstado("EscenariosDependencias", estadoRegistroAmenazasDependencias, argumentos)

            estadoRegistroAmenazasEscenarios = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(Me.idEstudio,
                                                                        "MetodologiaSistemaGestionDeRiesgos",
                                                                        "EscenariosRiesgos", dataBase)
            bapEscenariosRiesgos.FijarEstado("EscenariosRiesgos", estadoRegistroAmenazasEscenarios, argumentos)

            ' Gating chain: EscenariosRiesgos needs EscenariosDependencias Completo, and
            ' DependenciasRiesgos needs EscenariosRiesgos Completo. For example, with
            ' EscenariosDependencias EnProgreso, the EscenariosRiesgos button is disabled whatever
            ' its own state.
            If estadoRegistroAmenazasDependencias <> EstadoPosible.Completo Then
                bapEscenariosRiesgos.Habilitar(False)
            End If

            estadoRegistroDependenciasRiesgos = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(Me.idEstudio,
                                                                     "MetodologiaSistemaGestionDeRiesgos",
                                                                     "DependenciasRiesgos", dataBase)

            bapDependenciasRiesgos.FijarEstado("DependenciasRiesgos", estadoRegistroDependenciasRiesgos, argumentos)

            If estadoRegistroAmenazasEscenarios <> EstadoPosible.Completo Then
                bapDependenciasRiesgos.Habilitar(False)
            End If

            dataBase.CommitTran()

        Catch ex As Exception
            ' Undoes the stage update and rethrows; the connection is closed in Finally either
            ' way.
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try

    End Sub


    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim dsEst As Com.Alvozo.LogicaNegocio.DsEstudio
        Dim servicioEtapaUno As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno

        servicioEtapaUno = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dsEst = servicioEtapaUno.CargarEstudio(idEstudio)
        ' Uses the first row of TblEstudio, so the study must load at least one row.
        Me.lblNombreEstudio.Text = dsEst.TblEstudio.Item(0).nombreEstudio
        Me.lblNombreEmpresa.Text = dsEst.TblEstudio.Item(0).nombreEmpresa
    End Sub
    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' Click handlers run after Page_Load, so these ids are the ones restored from the labels.
        Response.Redirect("ElaborarMapadeRiesgos.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdEstudio=" + CStr(idEstudio))
    End Sub 'btnVolver_Click
End Class
