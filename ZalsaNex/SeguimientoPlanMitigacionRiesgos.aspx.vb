' ASP.NET page that shows the two follow-up steps of a risk mitigation plan for one study. On
' first load it reads company, study and plan type from the query string and keeps them in labels,
' so they survive postbacks. On every load it asks the state machine for the state of each step
' inside one database transaction and passes that state to the step controls. It disables the
' execution step unless planning is started. The navigation buttons redirect while carrying the
' same identifiers.
Imports System.Web.UI
Imports Com.Alvozo
Imports com.alvozo.Logica
Imports com.alvozo.LogicaNegocio
Imports Com.Alvozo.Comunes
Imports com.alvozo.LogicaNegocio.ComunService
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports com.alvozo.Comunes.Constantes
Public Class SeguimientoPlanMitigacionRiesgos
    Inherits BasePage
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    ''' <summary>
    ''' Default plan type, used when the query string has no TipoPlan; it is then stored in
    ''' lblTipoPlan just like a supplied value.
    ''' </summary>
    Dim tipoPlan As Integer = 7
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        InicializarVariables()
        CargarEstados()
    End Sub

    ''' <summary>
    ''' Fields are not kept between requests, so the values are copied into labels on first load and
    ''' read back from them on every load, postbacks included; the implicit string-to-Integer
    ''' conversions throw on non-numeric input.
    ''' </summary>
    Private Sub InicializarVariables()
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
            End If
            ' The label is filled even when the parameter is missing; it then stays empty, the
            ' check below is skipped and idEmpresa keeps 0.
            lblIdEmpresa.Text = Request("IdEmpresa")
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                ' Only called when IdEstudio is present; otherwise the name labels are left
                ' untouched.
                obtenerNombreEmpresaAndEstudio(idEstudio)
            End If
            lblIdEstudio.Text = Request("IdEstudio")
            If Not IsNothing(Request("TipoPlan")) Then
                tipoPlan = Request("TipoPlan")
            End If
            lblTipoPlan.Text = tipoPlan
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = lblIdEstudio.Text
        End If
        If lblTipoPlan.Text <> "" Then
            tipoPlan = lblTipoPlan.Text
        End If
    End Sub

    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim proxy As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio
        dsEstudio = proxy.CargarEstudio(idEstudio)
        ' Expects at least one row; an unknown study leaves TblEstudio empty and index 0 throws.
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
    End Sub

    Private Sub CargarEstados()


        ' Both state lookups share one transaction; any failure rolls back and rethrows, and
        ' Finally closes the connection in every case.
        Dim dataBase As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
        Try
            dataBase.BeginTran()
            Dim estadoPlanearSeguimiento As Core.MaquinaDeEstados.EstadoPosible
            Dim estadoEjecutarSeguimiento As Core.MaquinaDeEstados.EstadoPosible

            Dim parametros As New Dictionary(Of String, String)
            parametros.Add("IdEmpresa", idEmpresa)
            parametros.Add("IdEstudio", idEstudio)
            Dim proxy As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
            parametros.Add("TipoPlan", tipoPlan)

            estadoPlanearSeguimiento = Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "PlanearSeguimiento7", dataBase)
            bapPlanearSeguimiento.FijarEstado("PlanearSeguimiento7", estadoPlanearSeguimiento, parametros)

            estadoEjecutarSeguimiento = Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EjecutarSeguimientoMonitoreo", dataBase)
            bapEjecutarSeguimientoMonitoreo.FijarEstado("EjecutarSeguimientoMonitoreo", estadoEjecutarSeguimiento, parametros)

            ' Execution is only enabled while planning is in state Iniciado; any other planning
            ' state disables it.
            If estadoPlanearSeguimiento <> Core.MaquinaDeEstados.EstadoPosible.Iniciado Then
                bapEjecutarSeguimientoMonitoreo.Habilitar(False)
            End If

            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
    End Sub

    Protected Sub lnkPlanearSeguimiento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkPlanearSeguimiento.Click
        ' Passes all three identifiers so the target page can rebuild the same context.
        Response.Redirect("PlanearSeguimientoAccionTratamiento.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&TipoPlan=" & tipoPlan)
    End Sub

    Protected Sub lnkEjecutarSeguimiento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkEjecutarSeguimiento.Click
    End Sub
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Returns with company and study only; the plan type is not passed back.
        Response.Redirect("MonitoreoDeRiesgos.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

End Class
