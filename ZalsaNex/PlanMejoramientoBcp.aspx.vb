Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.Reportes

Partial Class PlanMejoramientoBcp
    Inherits BasePage

    ''' <summary>
    ''' Both ids are rebuilt on every request by InicializarVariables, because field values do not
    ''' survive between requests; the labels carry them across postbacks.
    ''' </summary>
    Private idEmpresa, idMonitoreoBcp As Integer

    ''' <summary>
    ''' Ids must be loaded first, because CargarEstados reads idEmpresa to query the workflow
    ''' states.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        InicializarVariables()
        CargarEstados()
    End Sub

    Private Sub InicializarVariables()
        ' The query string and the services are only consulted on the first request; postbacks
        ' reuse the values already stored in the labels.
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
                lblIdEmpresa.Text = Request("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)

                ' This must run before the plan synchronisation below, which reads the
                ' idMonitoreoBcp field it sets.
                idMonitoreoBcp = Me.ConsultarMonitoreoPorIdEmpresa(idEmpresa)
                consultarPlanMejoramientoBcpGeneral(idEmpresa)

            End If
        End If

        ' On postback the fields start at zero, so they are restored from the label text; an empty
        ' label leaves the field at zero.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If
        If lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = CType(lblIdMonitoreoBcp.Text, Integer)
        End If
    End Sub


    ''' <summary>
    ''' Each panel shows its own workflow step, but it is disabled unless the step before it reports
    ''' ConInformacion, forming the chain VerAccCorrSinImplat, DefAccionesCorrectivas,
    ''' PlanearSegBcp, EjecutarSegBcp.
    ''' </summary>
    Private Sub CargarEstados()
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        Dim estAnt, estAct, estSig, estAntMon1 As EstadoPosible

        Try
            ' All four state reads share one transaction on the same connection.
            db.BeginTran()

            Dim parametrosConsulta As New Generic.Dictionary(Of String, String)
            ' The company id is stored as text in the parameters that each panel receives.
            parametrosConsulta.Add("IdEmpresa", idEmpresa)

            'bapAccionesMonitAnterior
            estAntMon1 = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEmpresa, "MonitoreoBcp", "VerAccCorrSinImplat", db)
            Me.bapAccionesMonitAnterior.FijarEstado("VerAccCorrSinImplat", estAntMon1, parametrosConsulta)

            'bapDefinicionPlan
            estAnt = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEmpresa, "MonitoreoBcp", "DefAccionesCorrectivas", db)
            Me.bapDefinicionPlan.FijarEstado("DefAccionesCorrectivas", estAnt, parametrosConsulta)
            ' The first panel is always left enabled; only later panels depend on an earlier step.
            If estAntMon1 <> EstadoPosible.ConInformacion Then
                Me.bapDefinicionPlan.Habilitar(False)
            End If


            'bapPlanearSeguimiento
            estAct = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEmpresa, "MonitoreoBcp", "PlanearSegBcp", db)
            Me.bapPlanearSeguimiento.FijarEstado("PlanearSegBcp", estAct, parametrosConsulta)
            If estAnt <> EstadoPosible.ConInformacion Then
                Me.bapPlanearSeguimiento.Habilitar(False)
            End If


            'bapEjecutarSeguimiento
            estSig = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEmpresa, "MonitoreoBcp", "EjecutarSegBcp", db)
            Me.bapEjecutarSeguimiento.FijarEstado("EjecutarSegBcp", estSig, parametrosConsulta)
            If estAct <> EstadoPosible.ConInformacion Then
                Me.bapEjecutarSeguimiento.Habilitar(False)
            End If

            db.CommitTran()

        Catch ex As Exception
            ' On any failure the transaction is undone and the exception is rethrown, so the page
            ' load fails instead of showing partial states.
            db.RollbackTran()
            Throw ex
        Finally
            ' The connection is closed whether the reads succeed or fail.
            db.Close()
        End Try
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicioCE As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dtsEmpresa As DsEmpresa

        dtsEmpresa = servicioCE.CargarEmpresa(IdEmpresa)
        ' Assumes the company exists, because the first row is read without checking the count.
        lblNombreEmpresa.Text = dtsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' As a side effect, this stores the current monitoring id in a label, and it returns 0 when no
    ''' monitoring was found.
    ''' </summary>
    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)
        Dim servicio As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        Dim dsMonitoreo As DsMonitoreoBcp


        ' Obtener Monitoreo de BCP
        dsMonitoreo = servicio.CargarMonitoreoActualDeBcp(idEmpresa)
        'mostrar información en pantalla
        If dsMonitoreo.TblMonitoreoBcp.Count > 0 Then
            lblIdMonitoreoBcp.Text = dsMonitoreo.TblMonitoreoBcp(0).idMonitoreoBcp
        End If

        If lblIdMonitoreoBcp.Text = "" Then
            Return 0
        End If
        Return lblIdMonitoreoBcp.Text

    End Function
    ''' <summary>
    ''' Keeps the improvement plan in step with the activities selected in the current monitoring.
    ''' </summary>
    Sub consultarPlanMejoramientoBcpGeneral(ByVal idEmpresa As Integer)
        Dim servicio As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        Dim dsActividades As DsActividadMonitoreo
        Dim dsPlanMejoramientoBcp As DsPlanMejoramientoBcp


        dsActividades = servicio.ConsultarPEActividadesSeleccionadasEnMonitoreoActual(idEmpresa, idMonitoreoBcp)

        For Each FilaActividadMonitoreo As DsActividadMonitoreo.TblActividadMonitoreoRow In dsActividades.TblActividadMonitoreo
            dsPlanMejoramientoBcp = servicio.ConsultarExistenciaDeActividadEnPlanMejoramientoBcp(FilaActividadMonitoreo.idActividadCritica, idMonitoreoBcp)
            ' An activity with protection value 1 is removed from the plan if it has exactly one
            ' entry; any other value adds it only when no entry exists, so repeated loads do not
            ' create duplicates.
            If FilaActividadMonitoreo.valorProteccion = 1 Then
                If dsPlanMejoramientoBcp.TblPlanMejoramientoBcp.Count = 1 Then
                    servicio.EliminarActividadEnPlanMejoramientoBcp(dsPlanMejoramientoBcp.TblPlanMejoramientoBcp(0).idPlanMejoramientoBcp, idMonitoreoBcp, idEmpresa)
                End If

            ElseIf dsPlanMejoramientoBcp.TblPlanMejoramientoBcp.Count = 0 Then
                servicio.AdicionarActividadEnPlanMejoramientoBcp(idEmpresa, idMonitoreoBcp, FilaActividadMonitoreo.idActividadCritica)
            End If

        Next
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Both ids are passed back in the query string so the previous page can reopen the same
        ' company and monitoring.
        Response.Redirect("MonitoreoCumplimientoBcp.aspx" & "?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & idMonitoreoBcp)
    End Sub


End Class
