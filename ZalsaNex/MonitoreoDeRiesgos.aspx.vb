Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.AccesoDatos
Imports System.Web.UI.WebControls


''' <summary>
''' Page fields are rebuilt empty on every request, so InicializarVariables refills them: from the
''' query string on the first load and from the id labels, which keep their text in view state, on
''' every postback.
''' </summary>
Public Class MonitoreoDeRiesgos
    Inherits BasePage

    Private idEstudio As Integer
    Private idEmpresa As Integer
    Private idMonitoreo As Integer

    ''' <summary>
    ''' Runs on the first load and on every postback. The variables must be set before
    ''' CargarEstados, because it reads idEstudio and idEmpresa to query the state machine and to
    ''' build the link keys.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        InicializarVariables()
        CargarEstados()
    End Sub

    Private Sub InicializarVariables()

        ucErroresLN.Visible = False

        ' The query string is read only on the first load, so the current-monitoring panel, the
        ' date list and the study names are set up once and then kept by view state.
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
            End If
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")

                Call ConsultarExistenciaMonitoreo(idEstudio)

                Call ObtenerNombresDeEstudioYEmpresa(idEstudio)
            End If

            If Not IsNothing(Request("IdMonitoreo")) Then
                idMonitoreo = Request("IdMonitoreo")
            End If

            ' The labels are where the ids are stored between requests. A missing query parameter
            ' leaves the label empty.
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")
            lblIdMonitoreo.Text = Request("IdMonitoreo")

        End If
        ' Only non-empty labels are copied back into the fields. An empty label leaves the Integer
        ' field at 0. The Text is converted to Integer implicitly, so non-numeric query text makes
        ' this throw.
        If lblIdEmpresa.Text = "" Then
        Else
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdEstudio.Text = "" Then
        Else
            idEstudio = lblIdEstudio.Text
        End If
        If lblIdMonitoreo.Text = "" Then
        Else
            idMonitoreo = Me.lblIdMonitoreo.Text
        End If
    End Sub

    ''' <summary>
    ''' Loads the study's current monitoring. With no row, it shows only the panel to open a new
    ''' monitoring and fills the date list. With a row, it shows the row's date, marks
    ''' AbrirMonitoreo and ConsultaMonitoreoSGR as Omitida, and keeps the row's id.
    ''' </summary>
    Private Sub ConsultarExistenciaMonitoreo(ByVal idEstudio As Integer)

        Dim objDsMonitoreo As DsMonitoreo
        Dim objSgrEtapaSiete As ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        objDsMonitoreo = objSgrEtapaSiete.CargarMonitoreoActual(idEstudio)

        'Si ya hay un monitoreo abierto se pone la fecha en la etiqueta
        If objDsMonitoreo.TblMonitoreo.Count <> 0 Then
            ' Only the first returned row is examined. State 1 (Abierto, as btnGuardar writes it)
            ' shows the date without offering a new monitoring.
            If objDsMonitoreo.TblMonitoreo(0).estadoMonitoreo = 1 Then
                tdMonitoreoActual.Visible = True
                Me.lblFechaMonitoreo.Text = WebCambios.ObtenerFechaComoCadenaSinHora(objDsMonitoreo.TblMonitoreo(0).fechaMonitoreo)
            End If

            ' State 2 also shows the open-new table and fills the date list, so a new monitoring
            ' can be opened from here.
            If objDsMonitoreo.TblMonitoreo(0).estadoMonitoreo = 2 Then
                tdMonitoreoActual.Visible = True
                tblAbrirNuevoMonitoreo.Visible = True
                Me.lblFechaMonitoreo.Text = WebCambios.ObtenerFechaComoCadenaSinHora(objDsMonitoreo.TblMonitoreo(0).fechaMonitoreo)
                LlenarListaFecha()
            End If

            Dim objDataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Both state writes share one transaction. Any failure rolls back both and rethrows,
            ' and the connection is closed in every case.
            Try
                objDataBase.BeginTran()

                Dim estadoInstancia As EstadoPosible = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "AbrirMonitoreo", objDataBase)

                ' If AbrirMonitoreo is already Omitida, nothing is written, but the empty
                ' transaction is still committed.
                If estadoInstancia <> EstadoPosible.Omitida Then

                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ConsultaMonitoreoSGR", EstadoPosible.Omitida, objDataBase)
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "AbrirMonitoreo", EstadoPosible.Omitida, objDataBase)

                End If

                objDataBase.CommitTran()


            Catch excep As Exception
                objDataBase.RollbackTran()
                Throw excep
            Finally
                objDataBase.Close()
            End Try

            ' Storing the id in the label makes it survive postbacks. btnGuardar checks this label
            ' before closing the previous monitoring.
            idMonitoreo = objDsMonitoreo.TblMonitoreo(0).idMonitoreo
            Me.lblIdMonitoreo.Text = idMonitoreo

        Else

            tblAbrirNuevoMonitoreo.Visible = True
            LlenarListaFecha()
        End If

    End Sub

    ''' <summary>
    ''' Validates the chosen date, closes the current monitoring if one is recorded, and opens a new
    ''' one. It then clears the PE values, updates the state machine and reloads the page.
    ''' </summary>
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click

        Dim dtFechaActual As DateTime
        Dim dtFechaSeleccionada As DateTime

        ' The calendar's TodaysDate is the reference date. Because the test is a strict less-than,
        ' a date one day before TodaysDate is rejected and TodaysDate itself is accepted. The
        ' selected value is converted from the item's text implicitly.
        dtFechaActual = cdFechaAperMonitoreo.TodaysDate
        If drpFechaMonitoreo.SelectedValue = "" Then
            lblFechaNoValida.Visible = True
            Exit Sub
        End If
        dtFechaSeleccionada = drpFechaMonitoreo.SelectedValue

        If dtFechaSeleccionada < dtFechaActual Then
            lblFechaNoValida.Visible = True
            Exit Sub
        End If

        Dim objSgrEtapaSiete As ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        Dim objDs As New DsMonitoreo

        ' The new row carries idMonitoreo 0. The real id comes back from AbrirNuevoMonitoreo.
        objDs.TblMonitoreo.AddTblMonitoreoRow(objDs.TblMonitoreo.NewTblMonitoreoRow)
        objDs.TblMonitoreo(0).idMonitoreo = 0
        objDs.TblMonitoreo(0).idEstudio = idEstudio

        objDs.TblMonitoreo(0).fechaMonitoreo = dtFechaSeleccionada
        objDs.TblMonitoreo(0).tipoMonitoreo = TipoMontoreo.PlanDeImplementacion 'Por Pagina Web = 7.
        objDs.TblMonitoreo(0).estadoMonitoreo = 1 'Abierto=1

        Try

            'Cierra el monitoreo habierto cuando abrop un nuevo monitoreo para que unicamente ha ya una con estado Abierto 
            If lblIdMonitoreo.Text <> "0" Then

                ' Any label text other than "0", an empty label included, triggers this lookup.
                ' The previous monitoring is set to state 3 before the insert, so the lookup finds
                ' the old row and not the new one.
                Dim dsMonitoreo As DsMonitoreo = objSgrEtapaSiete.CargarMonitoreoActual(idEstudio)

                If dsMonitoreo.TblMonitoreo.Count > 0 Then
                    idMonitoreo = dsMonitoreo.TblMonitoreo(0).idMonitoreo
                    objSgrEtapaSiete.ActualizarEstadoMonitoreoPorIdMonitoreo(idMonitoreo, 3)
                End If

            End If

            idMonitoreo = objSgrEtapaSiete.AbrirNuevoMonitoreo(objDs)
            lblIdMonitoreo.Text = idMonitoreo
            lblExito.Text = String.Format(GetLocalResourceObject("lblProcesoCierreFinalizado"))
            lblExito.Visible = True
            tblAbrirNuevoMonitoreo.Visible = False
            tdMonitoreoActual.Visible = True
            Me.lblFechaMonitoreo.Text = dtFechaSeleccionada

            ' Receives the study id as the label's text rather than the integer field.
            objSgrEtapaSiete.EliminarValoresPEParaNuevoMonitoreo(lblIdEstudio.Text)

            Dim objDataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                objDataBase.BeginTran()

                ' These calls run in this order, so the last stored state of AbrirMonitoreo is
                ' Omitida. All three writes commit or roll back together.
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "AbrirMonitoreo", EstadoPosible.Abierta, objDataBase)
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "AbrirMonitoreo", EstadoPosible.Omitida, objDataBase)

                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ConsultaMonitoreoSGR", EstadoPosible.Omitida, objDataBase)

                objDataBase.CommitTran()

            Catch excep As Exception
                objDataBase.RollbackTran()
                Throw excep
            Finally
                objDataBase.Close()
            End Try

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            Exit Sub
        End Try

        ' The redirect omits IdMonitoreo. The reloaded page therefore finds the new monitoring
        ' through CargarMonitoreoActual on its first load.
        Response.Redirect("MonitoreoDeRiesgos.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

    End Sub

    ''' <summary>
    ''' Items.Clear is needed because LlenarListaFecha adds to the list without clearing it, so
    ''' skipping it would duplicate the entries.
    ''' </summary>
    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        drpFechaMonitoreo.Items.Clear()
        LlenarListaFecha()
        drpFechaMonitoreo.Visible = True
        btnGuardar.Visible = False
        btnCancelar.Visible = False
    End Sub

    ''' <summary>
    ''' Replaces the list with the empty entry plus the picked date and selects that date. It then
    ''' hides the calendar, shows Guardar and Cancelar, and hides the invalid-date message.
    ''' </summary>
    Protected Sub cdFechaAperMonitoreo_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cdFechaAperMonitoreo.SelectionChanged
        drpFechaMonitoreo.Items.Clear()
        WebCambios.adicionaVacioADropDown(drpFechaMonitoreo)
        Dim itm As New ListItem(cdFechaAperMonitoreo.SelectedDate, cdFechaAperMonitoreo.SelectedDate)

        ' Inserting at index 1 requires at least one item already in the list, which the preceding
        ' adicionaVacioADropDown call must supply. Otherwise Insert throws.
        drpFechaMonitoreo.Items.Insert(1, itm)
        drpFechaMonitoreo.SelectedValue = cdFechaAperMonitoreo.SelectedDate
        cdFechaAperMonitoreo.Visible = False
        drpFechaMonitoreo.Visible = True
        btnGuardar.Visible = True
        btnCancelar.Visible = True
        lblFechaNoValida.Visible = False
    End Sub

    ''' <summary>
    ''' Uses the fields restored from the labels, so the ids survive postbacks.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("PaginaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    ''' <summary>
    ''' Changing the selection only reveals the calendar; the chosen value is read later by
    ''' btnGuardar.
    ''' </summary>
    Protected Sub drpFechaMonitoreo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpFechaMonitoreo.SelectedIndexChanged
        cdFechaAperMonitoreo.Visible = True
    End Sub

    ''' <summary>
    ''' Callers that refill an existing list clear it first.
    ''' </summary>
    Private Sub LlenarListaFecha()

        WebCambios.adicionaVacioADropDown(drpFechaMonitoreo)
        Dim itm As New ListItem(cdFechaAperMonitoreo.TodaysDate, cdFechaAperMonitoreo.TodaysDate)
        drpFechaMonitoreo.Items.Insert(1, itm)

    End Sub

    ''' <summary>
    ''' Runs on every request in one transaction. It sets EtapasMetodologiaGestionRiesgos to EnRuta
    ''' when it is still Ninguno, then reads each step's state and passes it to its link control
    ''' with the ids. A link is disabled while the state it depends on is not Omitida. The chain
    ''' runs GuiaAutoaseguramiento to ValorarPEyRR, ValorarPEyRR to PlanMejoramiento, and
    ''' PlanMejoramiento to Seguimiento.
    ''' </summary>
    Private Sub CargarEstados()

        Dim objBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            objBase.BeginTran()

            ' On a first load without IdEstudio, idEstudio is still 0 here.
            Dim estadoMonitoreo As EstadoPosible = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EtapasMetodologiaGestionRiesgos", objBase)

            If estadoMonitoreo = EstadoPosible.Ninguno Then
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EtapasMetodologiaGestionRiesgos", EstadoPosible.EnRuta, objBase)
            End If

            Dim estadoConsulta As EstadoPosible
            Dim estadoResValMonitoreo As EstadoPosible
            Dim estadoPlanMej As EstadoPosible
            Dim estadoPlanSeg As EstadoPosible
            Dim estadoAutoaseg As EstadoPosible
            'Implementa el paso Proceso de Continuación de Monitoreo de Riesgos.

            Dim dicClavesAuxParaMaquinaDeEstado As New Generic.Dictionary(Of String, String)
            ' The integer ids are converted to strings implicitly for the dictionary.
            dicClavesAuxParaMaquinaDeEstado.Add("IdEmpresa", idEmpresa)
            dicClavesAuxParaMaquinaDeEstado.Add("IdEstudio", idEstudio)

            estadoAutoaseg = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "GuiaAutoaseguramiento", objBase)
            bapGuiasMonitoreo.FijarEstado("GuiaAutoaseguramiento", estadoAutoaseg, dicClavesAuxParaMaquinaDeEstado)


            estadoConsulta = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ConsultaMonitoreoSGR", objBase)
            bapConsultaMonitoreo.FijarEstado("ConsultaMonitoreoSGR", estadoConsulta, dicClavesAuxParaMaquinaDeEstado)
            'Se habilita el vínculo analizar respuesta cuando abre el monitoreo
            If estadoConsulta <> EstadoPosible.Omitida Then
                bapConsultaMonitoreo.Habilitar(False)
            End If

            estadoResValMonitoreo = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ValorarPEyRR", objBase)
            bapValorarPEyRR.FijarEstado("ValorarPEyRR", estadoResValMonitoreo, dicClavesAuxParaMaquinaDeEstado)
            ' For example, if GuiaAutoaseguramiento is EnRuta, the ValorarPEyRR link is shown but
            ' disabled.
            If estadoAutoaseg <> EstadoPosible.Omitida Then
                bapValorarPEyRR.Habilitar(False)
            End If


            estadoPlanMej = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "PlanMejoramiento", objBase)
            bapPlanMejoramiento.FijarEstado("PlanMejoramiento", estadoPlanMej, dicClavesAuxParaMaquinaDeEstado)
            'Se habilita el vínculo Plan de Mejoramiento una vez validados los valores de PE y RR
            If estadoResValMonitoreo <> EstadoPosible.Omitida Then
                bapPlanMejoramiento.Habilitar(False)
            End If

            estadoPlanSeg = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "PlanearSeguimiento7", objBase)
            ' The control key "Seguimiento" differs from the state name "PlanearSeguimiento7" that
            ' is read.
            bapSeguimiento.FijarEstado("Seguimiento", estadoPlanSeg, dicClavesAuxParaMaquinaDeEstado)

            'Habilita la actividad de Monitorear riesgos
            If estadoPlanSeg = EstadoPosible.Omitida Then

                ' This write is part of the page transaction, so it is undone if any later step
                ' fails.
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "MonitoreoRiesgo", EstadoPosible.Omitida, objBase)

            End If
            'Se habilita Seguimiento cuando se cumplen las condiciones
            If estadoPlanMej <> EstadoPosible.Omitida Then
                bapSeguimiento.Habilitar(False)
            End If


            objBase.CommitTran()

        Catch excep As Exception
            ' The rollback undoes the EnRuta and MonitoreoRiesgo writes before the exception stops
            ' the page load.
            objBase.RollbackTran()
            Throw excep
        Finally
            objBase.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reads only the first row. If CargarEstudio returns no row, indexing row 0 throws.
    ''' </summary>
    Protected Sub ObtenerNombresDeEstudioYEmpresa(ByVal idEstudio As Integer)

        Dim objDsEstudio As DsEstudio
        Dim objSgrEtapaUno As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        objDsEstudio = objSgrEtapaUno.CargarEstudio(idEstudio)

        lblNombreEstudio.Text = objDsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = objDsEstudio.TblEstudio(0).nombreEmpresa

    End Sub

End Class
