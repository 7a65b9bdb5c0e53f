Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Web page for a company's BCP compliance monitoring. It shows the current monitoring, or lets the
''' user open a new one from a date picked on a calendar. It also records the "MonitoreoBcp"
''' state-machine steps inside database transactions.
''' </summary>
Public Class MonitoreoCumplimientoBcp
    Inherits BasePage

    ''' <summary>
    ''' Page fields are rebuilt on every request, so InicializarVariables restores both ids from the
    ''' labels before any handler reads them.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idMonitoreo As Integer


    ''' <summary>
    ''' Load runs before control click handlers, so CargarEstados shows the step states as stored
    ''' before any handler on this request changes them.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        InicializarVariables()
        CargarEstados()
    End Sub

    ''' <summary>
    ''' On the first request the ids come from the query string and are copied into labels. On
    ''' postbacks the label text is the only source.
    ''' </summary>
    Private Sub InicializarVariables()
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request.Item("IdEmpresa")) Then
                ' The query value is a string converted implicitly to Integer, so a non-numeric
                ' value throws here.
                idEmpresa = Request.Item("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
                ' Runs only on the first request. btnGuardar calls it again after a new monitoring
                ' is opened.
                ConsultarExistenciaMonitoreo(idEmpresa)
                lblIdEmpresa.Text = Request.Item("IdEmpresa")

            End If
            If Not IsNothing(Request.Item("IdMonitoreo")) Then
                idMonitoreo = Request.Item("IdMonitoreo")
                lblIdMonitoreo.Text = Request.Item("IdMonitoreo")
            End If
        End If

        ' An empty label means no id was ever received, so the field keeps its default of 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdMonitoreo.Text <> "" Then
            idMonitoreo = lblIdMonitoreo.Text
        End If

    End Sub

    ''' <summary>
    ''' Expects the service to return at least one company row, since index 0 on an empty table
    ''' throws.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicioEmpresa As IConfiguracionEmpresa
        servicioEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa
        dsEmpresa = servicioEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Chooses which panels are visible from the company's current monitoring. When a monitoring
    ''' exists, it stores that monitoring's id in lblIdMonitoreo for btnGuardar.
    ''' </summary>
    Private Sub ConsultarExistenciaMonitoreo(ByVal idEmpresa As Integer)
        Dim servicio As IMonitoreoBcp
        Dim dsMonitoreo As DsMonitoreoBcp
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        dsMonitoreo = servicio.CargarMonitoreoActualDeBcp(idEmpresa)

        ' No row means the company has no current monitoring, so the Else branch shows only the
        ' opening form.
        If dsMonitoreo.TblMonitoreoBcp.Count <> 0 Then

            ' Estado 1 only shows the current date. Estado 2 also shows the opening form, so a new
            ' monitoring can be opened.
            If dsMonitoreo.TblMonitoreoBcp(0).estado = 1 Then
                tdMonitoreoActual.Visible = True
                lblFechaMonitoreo.Text = WebCambios.ObtenerFechaComoCadenaSinHora(dsMonitoreo.TblMonitoreoBcp(0).fechaMonitoreo)
            End If

            If dsMonitoreo.TblMonitoreoBcp(0).estado = 2 Then


                tdMonitoreoActual.Visible = True
                tblAbrirNuevoMonitoreo.Visible = True
                lblFechaMonitoreo.Text = WebCambios.ObtenerFechaComoCadenaSinHora(dsMonitoreo.TblMonitoreoBcp(0).fechaMonitoreo)

                'Llenar la lista de fechas en el dropdown list
                LlenarListaFecha()

            End If


            'Probablemente mejor en la capa de negocio, pero tiene que hacerse para arreglar el error

            'Realizar consulta de estado
            Dim db As IDataBase
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' The read and the conditional write share one transaction, so they commit or roll
            ' back together. The connection is closed in every case.
            Try

                db.BeginTran()

                Dim estadoActual As EstadoPosible = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia( _
                    idEmpresa, _
                    "MonitoreoBcp", _
                    "AbrirMonitoreoBcp", _
                    db)

                'Si el estado es = a 3 (Exitoso) entonces, no pasa nada. Si es diferente a 3, entonces hay que 
                ' ponerlo [Temp, mejor validar si el estado es configurado]
                If estadoActual <> EstadoPosible.Finalizado Then

                    ' Written only when the step is not already Finalizado, so later loads leave
                    ' it unchanged.
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia( _
                        idEmpresa, _
                        "MonitoreoBcp", _
                        "AbrirMonitoreoBcp", _
                        EstadoPosible.Finalizado, _
                        db)

                End If


                db.CommitTran()

            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                db.Close()
            End Try


            ' Kept in the label so it survives to the postback where btnGuardar compares it with
            ' "0".
            idMonitoreo = dsMonitoreo.TblMonitoreoBcp(0).idMonitoreoBcp
            lblIdMonitoreo.Text = idMonitoreo

        Else
            tblAbrirNuevoMonitoreo.Visible = True
            LlenarListaFecha()
        End If

    End Sub

    ''' <summary>
    ''' Insert at index 1 throws on an empty collection, so adicionaVacioADropDown must add its
    ''' entry first. The second entry is the calendar's today as both text and value.
    ''' </summary>
    Private Sub LlenarListaFecha()
        WebCambios.adicionaVacioADropDown(drpFechaMonitoreo)

        Dim Item As ListItem = New ListItem(cdFechaAperMonitoreo.TodaysDate, cdFechaAperMonitoreo.TodaysDate)
        drpFechaMonitoreo.Items.Insert(1, Item)
    End Sub

    ''' <summary>
    ''' Validates the chosen date and passes state 3 for any current monitoring. It then opens a new
    ''' monitoring through the service, records the step transitions and refreshes the panels.
    ''' </summary>
    Protected Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click

        Dim fechaActual As Date = cdFechaAperMonitoreo.TodaysDate
        ' Rejects the empty entry, whose value is not a date.
        If Not IsDate(drpFechaMonitoreo.SelectedValue) Then
            lblFechaNoValida.Visible = True
            Exit Sub
        End If
        Dim fechaSelecionada As Date = CDate(drpFechaMonitoreo.SelectedValue)
        ' Only dates before the calendar's today are rejected. Choosing today passes; choosing
        ' yesterday shows lblFechaNoValida and saves nothing.
        If fechaSelecionada < fechaActual Then

            lblFechaNoValida.Visible = True

        Else
            Dim servicio As IMonitoreoBcp
            servicio = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.MonitoreoBcp)

            Dim dsMonitoreo As New DsMonitoreoBcp

            ' The table is new and gets exactly one row, so index 0 below addresses it. Id 0 is
            ' sent, and the service returns the id to use.
            dsMonitoreo.TblMonitoreoBcp.AddTblMonitoreoBcpRow(dsMonitoreo.TblMonitoreoBcp.NewTblMonitoreoBcpRow)

            dsMonitoreo.TblMonitoreoBcp(0).idMonitoreoBcp = 0
            dsMonitoreo.TblMonitoreoBcp(0).idEmpresa = idEmpresa
            dsMonitoreo.TblMonitoreoBcp(0).fechaMonitoreo = fechaSelecionada
            dsMonitoreo.TblMonitoreoBcp(0).estado = 1
            dsMonitoreo.TblMonitoreoBcp(0).anterior = False

            Try
                ' True for any text other than "0", including an empty label. The current
                ' monitoring found here is passed state 3 before the new one is opened.
                If lblIdMonitoreo.Text <> "0" Then
                    Dim dSMonitoreo2 As DsMonitoreoBcp = servicio.CargarMonitoreoActualDeBcp(idEmpresa)
                    If dSMonitoreo2.TblMonitoreoBcp.Count > 0 Then
                        idMonitoreo = dSMonitoreo2.TblMonitoreoBcp(0).idMonitoreoBcp
                        servicio.ActualizarEstadoMonitoreoBcpPorIdMonitoreo(idMonitoreo, 3)
                    End If

                End If

                ' The returned id replaces the earlier one in both the field and the label.
                idMonitoreo = servicio.AbrirNuevoMonitoreoDeCumplimiento(dsMonitoreo)
                lblIdMonitoreo.Text = idMonitoreo

                lblExito.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblProcesoCierreFinalizado"))
                lblExito.Visible = True
                tblAbrirNuevoMonitoreo.Visible = False
                tdMonitoreoActual.Visible = True
                ' Set with the default Date-to-String conversion. ConsultarExistenciaMonitoreo,
                ' called below, may overwrite it in its own format.
                lblFechaMonitoreo.Text = fechaSelecionada

                'Actualizar el estado del proceso reiniciar el proceso: de estado -> Habilitado.
                Dim db As IDataBase
                db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

                ' Both transitions run in one transaction, Habilitado first and then Finalizado,
                ' so both are committed or neither is.
                Try

                    db.BeginTran()

                    'Actualizando el estado del proceso a habilitado, porque se reinicia de nuevo el monitoreo
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "AbrirMonitoreoBcp", EstadoPosible.Habilitado, db)

                    'Actualizando el estado que es la apertura del monitoreo a finalizado
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "AbrirMonitoreoBcp", EstadoPosible.Finalizado, db)

                    db.CommitTran()


                Catch ex As Exception

                    db.RollbackTran()
                    Throw ex

                Finally

                    db.Close()

                End Try


            Catch ex As ExceptionLogicaNegocio
                ' Only ExceptionLogicaNegocio is caught, including one rethrown by the inner
                ' block. Such an error is shown and the handler stops; other exceptions leave the
                ' page.
                ucErroresLN.Visible = True
                ucErroresLN.llenarErrores(ex)
                Exit Sub
            End Try


            ' Reached only when saving succeeded; it rebuilds the panels from the stored data.
            ConsultarExistenciaMonitoreo(idEmpresa)

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the list with only today's date and hides the save and cancel buttons, undoing a
    ''' calendar selection.
    ''' </summary>
    Protected Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        drpFechaMonitoreo.Items.Clear()
        LlenarListaFecha()
        drpFechaMonitoreo.Visible = True
        btnGuardar.Visible = False
        btnCancelar.Visible = False
    End Sub

    Protected Sub drpFechaMonitoreo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpFechaMonitoreo.SelectedIndexChanged
        cdFechaAperMonitoreo.Visible = True
    End Sub

    ''' <summary>
    ''' Replaces the list with the empty entry plus the picked date, selects it and shows the save
    ''' and cancel buttons. The same conversion produces the item value and SelectedValue, so the
    ''' selection matches.
    ''' </summary>
    Protected Sub cdFechaAperMonitoreo_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cdFechaAperMonitoreo.SelectionChanged
        drpFechaMonitoreo.Items.Clear()
        WebCambios.adicionaVacioADropDown(drpFechaMonitoreo)

        Dim Item As ListItem = New ListItem(cdFechaAperMonitoreo.SelectedDate, cdFechaAperMonitoreo.SelectedDate)
        drpFechaMonitoreo.Items.Insert(1, Item)

        drpFechaMonitoreo.SelectedValue = cdFechaAperMonitoreo.SelectedDate

        cdFechaAperMonitoreo.Visible = False
        drpFechaMonitoreo.Visible = True

        btnGuardar.Visible = True
        btnCancelar.Visible = True

        ' Clears an earlier date error now that a new date was picked.
        lblFechaNoValida.Visible = False

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Page_Load has already restored idEmpresa from lblIdEmpresa.
        Response.Redirect("PaginaPrincipalBCP.aspx?IdEmpresa=" & idEmpresa)
    End Sub


    ''' <summary>
    ''' Runs on every load in one transaction. It puts the opening step in TareaProgreso when it has
    ''' no state, passes each step's state to its button panel, and enables later steps only after
    ''' earlier ones.
    ''' </summary>
    Private Sub CargarEstados()

        Dim db As IDataBase

        db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Try

            db.BeginTran()

            Dim estadoActual As EstadoPosible

            'Estableciendo estado actual en progreso para Monitoreo.
            estadoActual = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEmpresa, "MonitoreoBcp", "AbrirMonitoreoBcp", db)

            If estadoActual = EstadoPosible.Ninguno Then
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "AbrirMonitoreoBcp", EstadoPosible.TareaProgreso, db)
            End If

            'Cargando los valores de los otros procesos.
            Dim EstadoGuiaCumplimientoBcp As EstadoPosible
            Dim EstadoPlanMejoramientoBcp As EstadoPosible
            Dim EstadoResultadosMonitoreoBcp As EstadoPosible

            Dim parametros As Dictionary(Of String, String)

            parametros = New Dictionary(Of String, String)
            ' The Integer id is converted implicitly to the string value the panels receive.
            parametros.Add("IdEmpresa", idEmpresa)

            EstadoGuiaCumplimientoBcp = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEmpresa, "MonitoreoBcp", "GuiaCumplimientoBcp", db)
            bapGuiasMonitoreo.FijarEstado("GuiaCumplimientoBcp", EstadoGuiaCumplimientoBcp, parametros)

            EstadoResultadosMonitoreoBcp = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEmpresa, "MonitoreoBcp", "ResultadosMonitoreoBcp", db)
            bapVerResultados.FijarEstado("ResultadosMonitoreoBcp", EstadoResultadosMonitoreoBcp, parametros)

            ' Results stay disabled until the compliance guide is Finalizado.
            If EstadoGuiaCumplimientoBcp <> EstadoPosible.Finalizado Then
                bapVerResultados.Habilitar(False)
            Else
                bapVerResultados.Habilitar(True)
            End If


            EstadoPlanMejoramientoBcp = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEmpresa, "MonitoreoBcp", "PlanMejoramientoBcp", db)
            bapPlanMejoramiento.FijarEstado("PlanMejoramientoBcp", EstadoPlanMejoramientoBcp, parametros)

            ' Only disables. When results are finished, the plan panel keeps whatever FijarEstado
            ' set.
            If EstadoResultadosMonitoreoBcp <> EstadoPosible.Finalizado Then
                bapPlanMejoramiento.Habilitar(False)
            End If

            ' A finished improvement plan marks the whole "MonitoreoCumplimientoBcp" step as
            ' Finalizado.
            If EstadoPlanMejoramientoBcp = EstadoPosible.Finalizado Then
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEmpresa, "MonitoreoBcp", "MonitoreoCumplimientoBcp", EstadoPosible.Finalizado, db)

            End If


            db.CommitTran()

        Catch ex As Exception

            db.RollbackTran()
            Throw ex

        Finally

            db.Close()

        End Try


    End Sub


End Class
