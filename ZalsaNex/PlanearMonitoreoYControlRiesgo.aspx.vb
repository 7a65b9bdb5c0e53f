' ASP.NET page that shows, for one study of one company, the state of the monitoring follow-up
' planning and execution steps, and links back to the monitoring list. On each load it restores
' the company, study and plan type ids, then reads both step states from the state machine inside
' one database transaction. It hands those states to the two action controls. The execute control
' is disabled until planning is Finalizada.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.Core
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Public Class PlanearMonitoreoYControlRiesgo
    Inherits BasePage
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    ''' <summary>
    ''' Stays 7 when the first request carries no TipoPlan.
    ''' </summary>
    Dim tipoPlan As Integer = 7

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        InicializarVariables()
        CargarEstados()
    End Sub

    Private Sub InicializarVariables()
        ' Fields reset on every request, so the first request copies the ids into labels and every
        ' later postback reads them back; a missing IdEmpresa is stored as "0".
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
            End If
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CInt(Request("IdEstudio"))
                ' Only runs when IdEstudio is given, and reads the first study row, so the study
                ' must exist.
                obtenerNombreEmpresaAndEstudio(idEstudio)
            End If
            If Not IsNothing(Request("TipoPlan")) Then
                tipoPlan = CInt(Request("TipoPlan"))
            End If
            lblIdEmpresa.Text = CStr(idEmpresa)
            lblIdEstudio.Text = CStr(idEstudio)
            lblTipoPlan.Text = CStr(tipoPlan)
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If
        If lblTipoPlan.Text <> "" Then
            tipoPlan = CInt(lblTipoPlan.Text)
        End If
    End Sub

    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim sge As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio = sge.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
        lblIdMonitoreo.Text = CStr(dsEstudio.TblEstudio(0).idMonitoreoActual)
    End Sub

    Private Sub CargarEstados()
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Try
            db.BeginTran()
            Dim parametros As New Dictionary(Of String, String)
            parametros.Add("IdEmpresa", CStr(idEmpresa))
            parametros.Add("IdEstudio", CStr(idEstudio))
            parametros.Add("TipoPlan", CStr(tipoPlan))

            ' Both step states come from the same transaction and the same study id.
            Dim estadoRequisito As EstadoPosible = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "PlanearSeguimiento7", db)
            bapPlanearSeguimiento.FijarEstado("PlanearSeguimiento7", estadoRequisito, parametros)

            Dim estadoDiagnosticar As EstadoPosible = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EjecutarSeguimiento7", db)
            bapEjecutarSeguimiento.FijarEstado("EjecutarSeguimiento7", estadoDiagnosticar, parametros)
            If estadoRequisito <> EstadoPosible.Finalizada Then
                bapEjecutarSeguimiento.Habilitar(False)
            End If

            db.CommitTran()
        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Only company and study go back; the plan type is not passed.
        Response.Redirect("MonitoreoDeRiesgos.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdEstudio=" & CStr(idEstudio))
    End Sub
End Class
