Imports ZalsaNex.MetodosAuxiliares
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Core.MaquinaDeEstados

''' <summary>
''' Menu page for one company's BCP monitoring process: it shows one button per step and enables or
''' disables each from its state-machine state.
''' </summary>
Public Class MenuGuiaCumplimientoRequerimientos
    Inherits BasePage

    ''' <summary>
    ''' idEmpresa and idMonitoreoBcp are lost after each request; InicializarVariables rebuilds them
    ''' from the hidden labels, which carry them across postbacks.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idMonitoreoBcp As Integer

    ''' <summary>
    ''' InicializarVariables must run before CargarEstados, because every state lookup there is
    ''' keyed by idEmpresa.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        InicializarVariables()
        CargarEstados()
    End Sub

    Private Sub InicializarVariables()
        ' Request values are read only on the first request; on postbacks the labels are the only
        ' source.
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
                lblIdEmpresa.Text = Request("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)

                ' The lookup also fills lblIdMonitoreoBcp, so the id survives postbacks even when
                ' no IdMonitoreoBcp was passed.
                idMonitoreoBcp = ConsultarMonitoreoPorIdEmpresa(idEmpresa)
            End If

            ' An explicit IdMonitoreoBcp in the request overrides the one looked up from the
            ' company.
            If Not IsNothing(Request("IdMonitoreoBcp")) Then
                idMonitoreoBcp = Request("IdMonitoreoBcp")
                lblIdMonitoreoBcp.Text = Request("IdMonitoreoBcp")
            End If

        End If

        'Actualizo las variables del Estado con la informacion disponible
        If Not lblIdEmpresa.Text = "" Then idEmpresa = CInt(lblIdEmpresa.Text)
        ' An empty label leaves the field at its default of 0.
        If Not lblIdMonitoreoBcp.Text = "" Then idMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicio As IConfiguracionEmpresa
        Dim dsEmpresa As DsEmpresa

        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        dsEmpresa = servicio.CargarEmpresa(IdEmpresa)
        ' The name shown comes from the first row of the returned data set.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)
        Dim dsMonitoreoBcp As DsMonitoreoBcp
        Dim servicio As Com.Alvozo.LogicaNegocio.BCP.IMonitoreoBcp

        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        dsMonitoreoBcp = servicio.CargarMonitoreoActualDeBcp(idEmpresa)
        ' Only the first current monitoring row is used; with none, the label keeps its previous
        ' text and that text is returned.
        If dsMonitoreoBcp.TblMonitoreoBcp.Count > 0 Then
            lblIdMonitoreoBcp.Text = dsMonitoreoBcp.TblMonitoreoBcp(0).idMonitoreoBcp
        End If

        Return lblIdMonitoreoBcp.Text
    End Function

    Private Sub CargarEstados()
        Dim dataBase As Com.Alvozo.AccesoDatos.IDataBase
        dataBase = Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase)

        Try
            ' Every state read and the one possible update share this transaction: commit on
            ' success, rollback and rethrow on any error, and the connection is closed in every
            ' case.
            dataBase.BeginTran()

            Dim estadoActual As EstadoPosible
            Dim estadoPaso As EstadoPosible
            Dim estadoActividad As EstadoPosible
            Dim pasos As Dictionary(Of String, String)
            Dim estadoPasoAnterior As EstadoPosible

            'Verifico el estado del Proceso, si está inicio,  lo marco como en proceso
            estadoActual = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEmpresa, "MonitoreoBcp", "AbrirMonitoreoBcp", dataBase)
            ' Opening the menu moves the opening step from Inicio to EnProceso, but only the first
            ' time.
            If estadoActual = EstadoPosible.Inicio Then
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "AbrirMonitoreoBcp", EstadoPosible.EnProceso, dataBase)
            End If

            pasos = New Dictionary(Of String, String)
            ' The same parameter dictionary, holding only the company id, is passed to every step
            ' button.
            pasos.Add("IdEmpresa", idEmpresa)

            estadoPaso = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEmpresa, "MonitoreoBcp", "SelOficBcp", dataBase)
            bapSeleccionarOficinas.FijarEstado("SelOficBcp", estadoPaso, pasos)
            estadoPasoAnterior = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEmpresa, "MonitoreoBcp", "ResponderGuiaCumpl", dataBase)
            bapResponderGuiaCumplimiento.FijarEstado("ResponderGuiaCumpl", estadoPasoAnterior, pasos)
            ' Answering the guide is enabled only once office selection is Terminado.
            If estadoPaso <> EstadoPosible.Terminado Then
                bapResponderGuiaCumplimiento.Habilitar(False)
            End If

            estadoPaso = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEmpresa, "MonitoreoBcp", "ImprimirGuiaBcp", dataBase)
            bapImprimirGuiaDiligenciada.FijarEstado("ImprimirGuiaBcp", estadoPaso, pasos)
            ' Printing and analysis are both gated on the answering step, not on each other. For
            ' example, with SelOficBcp Terminado and ResponderGuiaCumpl EnProceso, only the
            ' answering button stays enabled.
            If estadoPasoAnterior <> EstadoPosible.Terminado Then
                bapImprimirGuiaDiligenciada.Habilitar(False)
            End If

            estadoPaso = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEmpresa, "MonitoreoBcp", "AnalImcpBcp", dataBase)
            bapAnalisisIncumplimientos.FijarEstado("AnalImcpBcp", estadoPaso, pasos)
            If estadoPasoAnterior <> EstadoPosible.Terminado Then
                bapAnalisisIncumplimientos.Habilitar(False)
            End If


            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' idEmpresa here has been restored from the label by Page_Load.
        Response.Redirect("MonitoreoCumplimientoBcp.aspx?IdEmpresa=" & idEmpresa)
    End Sub
End Class
