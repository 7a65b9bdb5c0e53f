' Shows the four ordered steps of one study's guide stage as buttons, each taking its state and
' enablement from a state machine. On every request Page_Load hides the error control, restores
' the company, study and monitoring ids, then CargarEstados reads every step's state inside one
' transaction. On the first request the ids come from the query string; on postbacks they come
' from labels. Opening the page moves the overall stage from NoIniciado to EnProgreso. The steps
' run SeleccionarOficinas, ResponderGuiaAutoaseguramiento, ImprimirGuiaDiligenciada,
' AnalisisIncumplimientos, and each one after the first is disabled until the one before it is
' Completo.
Imports Com.Alvozo.Comunes
Imports System.Collections.Generic
Imports System.Web.UI.Page
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos


Partial Public Class MenuGuiasAutoaseguramiento
    Inherits BasePage

    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idMonitoreo As Integer
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.ucErroresLN.Visible = False

        ' The ids must be set before CargarEstados, which queries with idEstudio.
        InicializarVariables()
        CargarEstados()

    End Sub

    Private Sub InicializarVariables()
        ' Only the first request reads the query string. The labels carry the ids across
        ' postbacks, where the fields start at 0 again.
        If Not IsPostBack Then

            If Not IsNothing(Request("IdEmpresa")) Then
                Me.idEmpresa = CInt(Request("IdEmpresa"))
            End If

            If Not IsNothing(Request("IdEstudio")) Then
                Me.idEstudio = CInt(Request("IdEstudio"))
                Me.ObtenerNombresDeEstudioYEmpresa(CInt(Me.idEstudio))
            End If

            If Not IsNothing(Request("IdMonitoreo")) Then
                Me.idMonitoreo = CInt(Request("IdMonitoreo"))
            End If

            Me.lblIdEmpresa.Text = Request("IdEmpresa")
            Me.lblIdEstudio.Text = Request("IdEstudio")
            Me.lblIdMonitoreo.Text = Request("IdMonitoreo")
        End If

        ' A missing parameter leaves its label empty, so the field stays 0. Non-numeric text makes
        ' CInt throw.
        If Not Me.lblIdEmpresa.Text = "" Then
            Me.idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If

        If Not Me.lblIdEstudio.Text = "" Then
            Me.idEstudio = CInt(Me.lblIdEstudio.Text)
        End If

        If Not Me.lblIdMonitoreo.Text = "" Then
            Me.idMonitoreo = CInt(Me.lblIdMonitoreo.Text)
        End If

    End Sub


    Private Sub CargarEstados()

        Dim dataBase As IDataBase
        dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try

            ' Every read and the possible stage update share this transaction, so a failure undoes
            ' the update.
            dataBase.BeginTran()
            Dim estadoEtapa As EstadoPosible
            estadoEtapa = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(Me.idEstudio, "MetodologiaSistemaGestionDeRiesgos",
                                                                          "EtapasMetodologiaGestionRiesgos", dataBase)

            ' Only a stage that has not yet started is moved forward; any other state is kept.
            If estadoEtapa = EstadoPosible.NoIniciado Then
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(Me.idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EtapasMetodologiaGestionRiesgos",
                                                                     EstadoPosible.EnProgreso, dataBase)

            End If

            Dim estadoSeleccionarOficinas As EstadoPosible
            Dim estadoResponderGuiaAutoaseguramiento As EstadoPosible
            Dim estadoImprimirGuiaDiligenciada As EstadoPosible
            Dim estadoAnalisisIncumplimientos As EstadoPosible

            Dim argumentos As New Dictionary(Of String, String)
            argumentos.Add("IdEmpresa", CStr(Me.idEmpresa))
            argumentos.Add("IdEstudio", CStr(Me.idEstudio))

            ' The local names do not match the steps they hold, so go by the step key passed in.
            ' Here estadoAnalisisIncumplimientos holds the SeleccionarOficinas state.
            estadoAnalisisIncumplimientos = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(Me.idEstudio,
                                                                        "MetodologiaSistemaGestionDeRiesgos",
                                                                        "SeleccionarOficinas", dataBase)

            bapSeleccionarOficinas.FijarEstado("SeleccionarOficinas", estadoAnalisisIncumplimientos, argumentos)


            estadoImprimirGuiaDiligenciada = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(Me.idEstudio,
                                                                        "MetodologiaSistemaGestionDeRiesgos",
                                                                        "ResponderGuiaAutoaseguramiento", dataBase)
            bapResponderGuiaAutoaseguramiento.FijarEstado("ResponderGuiaAutoaseguramiento", estadoImprimirGuiaDiligenciada, argumentos)

            ' ResponderGuiaAutoaseguramiento is usable only once SeleccionarOficinas, held in
            ' estadoAnalisisIncumplimientos, is Completo.
            If estadoAnalisisIncumplimientos <> EstadoPosible.Completo Then
                bapResponderGuiaAutoaseguramiento.Habilitar(False)
            End If

            estadoResponderGuiaAutoaseguramiento = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(Me.idEstudio,
                                                                     "MetodologiaSistemaGestionDeRiesgos",
                                                                     "ImprimirGuiaDiligenciada", dataBase)

            bapImprimirGuiaDiligenciada.FijarEstado("ImprimirGuiaDiligenciada", estadoResponderGuiaAutoaseguramiento, argumentos)

            ' estadoImprimirGuiaDiligenciada holds the ResponderGuiaAutoaseguramiento state, so
            ' ImprimirGuiaDiligenciada waits on that step.
            If estadoImprimirGuiaDiligenciada <> EstadoPosible.Completo Then
                bapImprimirGuiaDiligenciada.Habilitar(False)
            End If

            estadoSeleccionarOficinas = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(Me.idEstudio,
                                                                                          "MetodologiaSistemaGestionDeRiesgos",
                                                                                          "AnalisisIncumplimientos", dataBase)

            bapAnalisisIncumplimientos.FijarEstado("AnalisisIncumplimientos", estadoSeleccionarOficinas, argumentos)

            ' estadoResponderGuiaAutoaseguramiento holds the ImprimirGuiaDiligenciada state. For
            ' example, with ImprimirGuiaDiligenciada EnProgreso, AnalisisIncumplimientos is
            ' disabled even when every earlier step is Completo.
            If estadoResponderGuiaAutoaseguramiento <> EstadoPosible.Completo Then
                bapAnalisisIncumplimientos.Habilitar(False)
            End If

            dataBase.CommitTran()

        Catch ex As Exception
            ' Undoes the stage update and rethrows; Finally closes the connection either way.
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try

    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' Runs after Page_Load, so the ids here are the ones restored from the labels; only
        ' company and study are sent back.
        Response.Redirect("MonitoreoDeRiesgos.aspx?IdEmpresa=" + CStr(Me.idEmpresa) + "&IdEstudio=" + CStr(Me.idEstudio))
    End Sub

    Private Sub ObtenerNombresDeEstudioYEmpresa(ByVal idEstudio As Integer)
        Dim dsEst As DsEstudio
        Dim servicioEtapaUno As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno

        servicioEtapaUno = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dsEst = servicioEtapaUno.CargarEstudio(idEstudio)
        ' Takes the first row of TblEstudio, so the study must load at least one row.
        Me.lblNombreEstudio.Text = dsEst.TblEstudio.Item(0).nombreEstudio
        Me.lblNombreEmpresa.Text = dsEst.TblEstudio.Item(0).nombreEmpresa
    End Sub
End Class
