Imports System.Net
Imports System.Text.RegularExpressions
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.Core.MaquinaDeEstados

''' <summary>
''' The stage-7 pages of a risk study (monitoring, mitigation plan, self-assurance guides, results, the manual) on the
''' running site, as the administrator uses them on company 1. The study is made through the study screen and carried
''' to stage 7 through the state machine the earlier stage pages drive; everything a test makes is removed at its end.
''' </summary>
<Collection("BaseDeDatos")>
Public Class Etapa7PaginasTests

    ''' <summary>
    ''' Company id shared by the study set-up and its clean-up; the page addresses and most SQL
    ''' filters write company 1 out directly, so they must keep the same value as this constant.
    ''' </summary>
    Private Const Empresa As Integer = 1

    ''' <summary>
    ''' Opens the monitoring from the dashboard link, checks that a missing or past date is refused
    ''' and stores nothing, then opens it and checks that the mitigation plan page makes exactly one
    ''' stage-7 plan, even on a second visit.
    ''' </summary>
    <Fact>
    Public Sub MonitoreoSeAbreYElPlanDeMitigacionSeCrea()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim estudio As New EstudioEtapa7(navegador)
        Try
            ' The dashboard is fetched first because the link's target address and the form the
            ' postback needs both come from its HTML.
            Dim tablero As String = navegador.Obtener("SistemaGestionRiesgos/PaginaSGR.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            Dim destino As String = "MonitoreoDeRiesgos.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id
            ' The target address is looked for HTML-encoded between encoded quotes, so
            ' "?IdEmpresa=1&IdEstudio=5" must appear as "?IdEmpresa=1&amp;IdEstudio=5" wrapped in
            ' "&quot;" marks.
            Assert.Contains("&quot;" & WebUtility.HtmlEncode(destino) & "&quot;", tablero)
            ' Raises the link's postback with the standard WebForms __EVENTTARGET field naming the
            ' link control, and sends it to the monitoring page's address.
            Dim monitoreo As String = navegador.Enviar("SistemaGestionRiesgos/" & destino, tablero, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", P & "bapMonitoreoRiesgo$lnkUrlDestino"}, {"__EVENTARGUMENT", ""}})
            ' Reaching a page that shows this study's unique name shows the postback landed on
            ' this study's monitoring.
            Assert.Contains(estudio.Nombre, monitoreo)

            ' The blank date entry, or a date before today (picked in the calendar), is refused and opens nothing.
            Assert.Contains("La fecha del monitoreo no puede ser anterior a hoy.", Boton(navegador, monitoreo, "btnGuardar", "drpFechaMonitoreo", ""))
            ' A postback from the date drop-down with the blank entry brings back the page with
            ' the calendar control, which the next request targets.
            Dim calendario As String = navegador.Enviar(Actual(navegador), monitoreo, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", P & "drpFechaMonitoreo"}, {"__EVENTARGUMENT", ""}, {P & "drpFechaMonitoreo", ""}})
            ' The day-selection argument of an ASP.NET Calendar is a day count from the start of
            ' 2000. For example, if today were 10 days after that date, yesterday would be sent as
            ' 9.
            Dim ayer As Integer = CInt((Date.Today.AddDays(-1) - New Date(2000, 1, 1)).TotalDays)
            ' Picking yesterday in the calendar leaves that past date as the drop-down's offered
            ' option in the returned page.
            Dim pasado As String = navegador.Enviar(Actual(navegador), calendario, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", P & "cdFechaAperMonitoreo"}, {"__EVENTARGUMENT", CStr(ayer)}, {P & "drpFechaMonitoreo", ""}})
            ' Fecha reads the first non-empty option of the calendar page, which is the past date
            ' just picked, so the save is attempted with it.
            Dim rechazo As String = Boton(navegador, pasado, "btnGuardar", "drpFechaMonitoreo", Fecha(pasado))
            Assert.Contains("La fecha del monitoreo no puede ser anterior a hoy.", rechazo)
            ' Neither refused save may leave a monitoring row behind for the study.
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM Monitoreo WHERE idEstudio = @e", New CmdParameter("@e", estudio.Id)))

            ' The save is built from the first monitoring page rather than the calendar page, so
            ' the default date it offers is the one posted.
            Dim abierto As String = Boton(navegador, monitoreo, "btnGuardar", "drpFechaMonitoreo", Fecha(monitoreo))
            Assert.Contains("Fecha de apertura del monitoreo:", abierto)
            ' The study's idMonitoreoActual column must now point at the monitoring just opened;
            ' the queries below use it.
            Dim idMonitoreo As Integer = CInt(Escalar("SELECT idMonitoreoActual FROM Estudio WHERE idEstudio = @e", New CmdParameter("@e", estudio.Id)))
            ' The new row must belong to the study with state 1 (the open state, as opposed to the
            ' 2 that closing leaves) and type 7.
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM Monitoreo WHERE idMonitoreo = @m AND idEstudio = @e AND estadoMonitoreo = 1 AND tipoMonitoreo = 7",
                                    New CmdParameter("@m", idMonitoreo), New CmdParameter("@e", estudio.Id)))

            ' The mitigation plan of the open monitoring is made on the first visit; with no threat above the
            ' acceptable protection, defining the weaknesses' impact has nothing to do.
            Dim plan As String = navegador.Obtener("SistemaGestionRiesgos/PlanMitigacionRiesgos.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            Assert.Contains("Plan de mitigación de riesgos", plan)
            ' The first visit must create exactly one plan of type 7, tied to the open monitoring
            ' and not just to the study.
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM PlanMejoramientoGeneral WHERE idEstudio = @e AND tipoPlan = 7 AND idMonitoreo = @m",
                                    New CmdParameter("@e", estudio.Id), New CmdParameter("@m", idMonitoreo)))
            ' The TipoPlan=7 query value picks the stage-7 plan that the previous visit made.
            Dim impacto As String = navegador.Obtener("SistemaGestionRiesgos/DefinirImpactoDebilidadesAmenaza.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id & "&TipoPlan=7")
            Assert.Contains("Todas las amenazas tienen una protección existente apropiada.", impacto)
            ' The back button must return to the plan page, which the next assertion checks
            ' through the browser's current path.
            Boton(navegador, impacto, "btnVolver")
            Assert.Equal("/SistemaGestionRiesgos/PlanMitigacionRiesgos.aspx", navegador.Direccion.AbsolutePath)
            ' A second visit to the plan page must not make another plan; the count below counts
            ' every plan of the study, whatever its type.
            navegador.Obtener("SistemaGestionRiesgos/PlanMitigacionRiesgos.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM PlanMejoramientoGeneral WHERE idEstudio = @e", New CmdParameter("@e", estudio.Id)))
        Finally
            ' Removes the plans, monitorings, state history and the study itself, so a failed
            ' assertion leaves no rows behind.
            estudio.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Walks the monitoring activities through their buttons. It checks that each one is disabled
    ''' until the one before it is done, and that closing the follow-up finishes the stage and opens
    ''' the manual.
    ''' </summary>
    <Fact>
    Public Sub ActividadesDelMonitoreoSeHabilitanEnOrdenHastaElManual()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim estudio As New EstudioEtapa7(navegador)
        ' Both helpers start as Nothing so that the Finally block disposes only what was actually
        ' built before a failure.
        Dim datos As DatosEtapas = Nothing
        Dim categoria As CategoriaEtapas = Nothing
        Try
            datos = New DatosEtapas(estudio.Id)
            categoria = New CategoriaEtapas(estudio.Id, datos)
            ' What stages 3 and 4 leave: the scenario's protection and the category in the area, and the residual-risk plan.
            Ejecutar("INSERT INTO EscenarioArea (idEstudioEscenario, idEstudioArea, idProteccionEmpresa) SELECT ee.idEstudioEscenario, ea.idEstudioArea, 3 FROM EstudioEscenario ee, EstudioArea ea WHERE ee.idEstudio = @e AND ea.idEstudio = @e", New CmdParameter("@e", estudio.Id))
            ' Likewise one category times one area gives one AreaCategoria row.
            Ejecutar("INSERT INTO AreaCategoria (idEstudioCategoria, idEstudioArea) SELECT ec.idEstudioCategoria, ea.idEstudioArea FROM EstudioCategoria ec, EstudioArea ea WHERE ec.idEstudio = @e AND ea.idEstudio = @e", New CmdParameter("@e", estudio.Id))
            ' A stage-4 plan (type 4). It is separate from the type-7 plan the monitoring makes,
            ' so later counts filtered on type 7 are not affected.
            Ejecutar("INSERT INTO PlanMejoramientoGeneral (idEstudio, tipoPlan) VALUES (@e, 4)", New CmdParameter("@e", estudio.Id))
            ' The dashboard is kept as an address rather than a page so that it can be fetched
            ' fresh, with current activity states, at the end.
            Dim tablero As String = "SistemaGestionRiesgos/PaginaSGR.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id
            ' After the step, the browser is on the monitoring page; its address is captured at
            ' once so the page can be reloaded after each later activity.
            Dim monitoreo As String = Paso(navegador, navegador.Obtener(tablero), "bapMonitoreoRiesgo")
            Dim pagina As String = Actual(navegador)
            ' Saving with the offered date opens the monitoring. The returned page is not used,
            ' because the page is reloaded below to see the enabled buttons.
            Boton(navegador, monitoreo, "btnGuardar", "drpFechaMonitoreo", Fecha(monitoreo))
            ' Opening the monitoring enables its query and its guides; the results wait for the guides.
            monitoreo = navegador.Obtener(pagina)
            ' The second argument is the assertion message, so a failure names the button that was
            ' in the wrong state.
            Assert.True(Habilitada(monitoreo, "bapConsultaMonitoreo"), "bapConsultaMonitoreo")
            Assert.False(Habilitada(monitoreo, "bapValorarPEyRR"), "bapValorarPEyRR")

            ' The guides' steps in order: the office joins the monitoring, its guide is answered, printed and analysed.
            Dim guias As String = Paso(navegador, monitoreo, "bapGuiasMonitoreo")
            ' The guides page address is kept because each guide step leaves the browser on its
            ' own page.
            Dim guiasPagina As String = Actual(navegador)
            ' Answering is still disabled, since no office has joined the monitoring yet.
            Assert.False(Habilitada(guias, "bapResponderGuiaAutoaseguramiento"), "bapResponderGuiaAutoaseguramiento")
            Dim oficinas As String = Paso(navegador, guias, "bapSeleccionarOficinas")
            ' Valor turns the area's unique display name into the drop-down value the form must
            ' post.
            Dim area As String = Valor(oficinas, datos.Area)
            ' A postback on the area drop-down is needed before adding, because it fills the
            ' office drop-down that Valor reads next.
            oficinas = navegador.Enviar(Actual(navegador), oficinas, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", P & "drpAreas"}, {"__EVENTARGUMENT", ""}, {P & "drpAreas", area}})
            ' Both drop-downs are posted again with the add button, because the form sends all its
            ' fields together.
            Assert.Contains(datos.Oficina, Boton(navegador, oficinas, "btnAgregar", "drpAreas", area, "drpOficinas", Valor(oficinas, datos.Oficina)))
            ' The step is done when its page opens with the offices of the monitoring listed.
            Paso(navegador, navegador.Obtener(guiasPagina), "bapSeleccionarOficinas")
            ' A fresh guides page is needed to see whether the print step has been enabled.
            guias = navegador.Obtener(guiasPagina)
            ' Printing waits until the guide has been answered.
            Assert.False(Habilitada(guias, "bapImprimirGuiaDiligenciada"), "bapImprimirGuiaDiligenciada")
            Dim lista As String = Paso(navegador, guias, "bapResponderGuiaAutoaseguramiento")
            ' EnFila locates the respond link in the row that shows the office, and Pulsar follows
            ' it.
            Dim guia As String = Pulsar(navegador, lista, EnFila(lista, datos.Oficina, "lnkResponder"))
            Dim preguntas As String = Pulsar(navegador, guia, EnFila(guia, datos.Amenaza, "lnkResponder"))
            ' The answer drop-down's full form name carries its grid container prefix, so it is
            ' read from the HTML; group 1 holds the name without the surrounding quotes.
            Dim respuesta As String = Regex.Match(preguntas, "name=""([^""]*drpRespuestasMonitoreo)""").Groups(1).Value
            ' The post needs the company's own answer row id, not the answer value, so it is
            ' looked up by the value 5 that the guide treats as full compliance.
            Dim cumplida As String = CStr(Escalar("SELECT re.idRespuestaEmpresa FROM RespuestaEmpresa re JOIN Respuesta r ON r.idRespuesta = re.idRespuesta WHERE re.idEmpresa = 1 AND r.valorRespuesta = 5"))
            ' The drop-down raises its own postback when changed, so the answer is first sent as
            ' the event target.
            preguntas = navegador.Enviar(Actual(navegador), preguntas, New Dictionary(Of String, String) From {{"__EVENTTARGET", respuesta}, {"__EVENTARGUMENT", ""}, {respuesta, cumplida}})
            ' The save button is found by name suffix, for the same container-prefix reason as the
            ' answer drop-down.
            Dim volverDos As String = Regex.Match(preguntas, "name=""([^""]*btnVolverDos)""").Groups(1).Value
            ' The button is posted by its name with the value "Guardar", and the answer is
            ' repeated so that the save request carries it.
            navegador.Enviar(Actual(navegador), preguntas, New Dictionary(Of String, String) From {{volverDos, "Guardar"}, {respuesta, cumplida}})
            ' Back on the answered list, then the printed guide and the analysis, each by its button.
            For Each paso_ As String In {"bapResponderGuiaAutoaseguramiento", "bapImprimirGuiaDiligenciada", "bapAnalisisIncumplimientos"}
                ' Each step is started from a freshly loaded guides page, because the previous
                ' step left the browser elsewhere and enabled the next button there.
                Paso(navegador, navegador.Obtener(guiasPagina), paso_)
            Next
            monitoreo = navegador.Obtener(pagina)
            ' The regex finds the activity's status label by the id suffix and requires its text
            ' to be "Terminada".
            Assert.Matches("bapGuiasMonitoreo_lblEstadoActividad""[^>]*>Terminada<", monitoreo)
            ' The improvement plan stays disabled until the results have been valued.
            Assert.False(Habilitada(monitoreo, "bapPlanMejoramiento"), "bapPlanMejoramiento")

            ' The results open with the threats without controls; each valuation opens after the one before.
            Dim resultados As String = Paso(navegador, monitoreo, "bapValorarPEyRR")
            Dim resultadosPagina As String = Actual(navegador)
            ' The valuations by area wait for the threats-without-controls step.
            Assert.False(Habilitada(resultados, "bapPEyRRPorArea"), "bapPEyRRPorArea")
            Paso(navegador, resultados, "bapAmenazasSinControles")
            ' The order matters: each valuation is enabled only by the one before it, so
            ' reordering this list makes a Paso fail on a disabled button.
            For Each paso_ As String In {"bapPEyRRPorArea", "bapPEyRRPorOficina", "bapPEyRRPorEscenario", "bapPEyRRPorCategoria", "bapPerfilRiesgoPorCategoria", "bapHistoricosMonitoreos"}
                Paso(navegador, navegador.Obtener(resultadosPagina), paso_)
            Next
            monitoreo = navegador.Obtener(pagina)
            ' Follow-up waits for the improvement plan.
            Assert.False(Habilitada(monitoreo, "bapSeguimiento"), "bapSeguimiento")

            ' The plan's first step opens by its button; once the impact is defined, the second one stays open.
            Dim plan As String = Paso(navegador, monitoreo, "bapPlanMejoramiento")
            Dim planPagina As String = Actual(navegador)
            ' Designing corrective actions waits until the impact has been defined.
            Assert.False(Habilitada(plan, "bapDiseñarAccionesCorrectivas"), "bapDiseñarAccionesCorrectivas")
            ' With the scenario protection inserted above, no threat needs an impact, so this step
            ' reports that every threat is covered.
            Assert.Contains("Todas las amenazas tienen una protección existente apropiada.", Paso(navegador, plan, "bapDefinirImpactoAmenaza"))
            ' Reloading the plan page shows that the design step is now enabled, and it is
            ' followed.
            Paso(navegador, navegador.Obtener(planPagina), "bapDiseñarAccionesCorrectivas")
            monitoreo = navegador.Obtener(pagina)

            ' With no threat left to follow, planning the follow-up closes the monitoring and the stage, which opens the manual.
            Paso(navegador, Paso(navegador, monitoreo, "bapSeguimiento"), "bapPlanearSeguimiento")
            ' Planning the follow-up must have closed exactly one monitoring, with state 2.
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM Monitoreo WHERE idEstudio = @e AND estadoMonitoreo = 2", New CmdParameter("@e", estudio.Id)))
            navegador.Obtener(pagina)
            Dim etapas As String = navegador.Obtener(tablero)
            ' The dashboard's monitoring activity must now read as finished.
            Assert.Matches("bapMonitoreoRiesgo_lblEstadoActividad""[^>]*>Terminada<", etapas)
            Assert.Contains("Manual de administración de riesgos", Paso(navegador, etapas, "bapGenerarManualAdminriesgos"))
        Finally
            ' This runs before the DatosEtapas clean-up because its subquery finds the rows
            ' through EstudioArea. Once that table is emptied, these rows would no longer be
            ' matched and would stay.
            Ejecutar("DELETE FROM EscenarioArea WHERE idEstudioArea IN (SELECT idEstudioArea FROM EstudioArea WHERE idEstudio = @e)", New CmdParameter("@e", estudio.Id))
            ' Same reason as the line above, for the area-category rows.
            Ejecutar("DELETE FROM AreaCategoria WHERE idEstudioArea IN (SELECT idEstudioArea FROM EstudioArea WHERE idEstudio = @e)", New CmdParameter("@e", estudio.Id))
            ' The category goes before the stage data, because its RiesgoAmenaza row refers to the
            ' threat that DatosEtapas deletes.
            If categoria IsNot Nothing Then categoria.Dispose()
            ' The stage data goes before the study, because its reason clean-up finds rows through
            ' the study's Monitoreo rows, which the study's Dispose deletes.
            If datos IsNot Nothing Then datos.Dispose()
            estudio.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Finishes the monitoring stage, then follows the manual from the dashboard into the stage-one
    ''' reports, back again, and into the stage-seven reports.
    ''' </summary>
    <Fact>
    Public Sub ManualLlevaALosReportesDeCadaEtapa()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim estudio As New EstudioEtapa7(navegador)
        Try
            ' The monitoring page is opened directly by address; the dashboard link route is
            ' already covered by the first test.
            Dim monitoreo As String = navegador.Obtener("SistemaGestionRiesgos/MonitoreoDeRiesgos.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            Assert.Contains("Fecha de apertura del monitoreo:", Boton(navegador, monitoreo, "btnGuardar", "drpFechaMonitoreo", Fecha(monitoreo)))
            ' A visit to the plan page makes the stage-7 plan, which the manual reads.
            navegador.Obtener("SistemaGestionRiesgos/PlanMitigacionRiesgos.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            ' Marks the monitoring stage as finished, as its own page would, so the dashboard
            ' offers the manual link.
            estudio.Terminar("MonitoreoRiesgo")

            Dim tablero As String = navegador.Obtener("SistemaGestionRiesgos/PaginaSGR.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            Dim destino As String = "GenerarManualAdmonRiesgo.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id
            ' Same encoded-address check as in the first test, here for the manual.
            Assert.Contains("&quot;" & WebUtility.HtmlEncode(destino) & "&quot;", tablero)
            Dim manual As String = navegador.Enviar("SistemaGestionRiesgos/" & destino, tablero, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", P & "bapGenerarManualAdminriesgos$lnkUrlDestino"}, {"__EVENTARGUMENT", ""}})
            Assert.Contains("Manual de administración de riesgos", manual)

            ' Follows the stage-one link of the manual, which leads to the stage-one reports page,
            ' as the path check shows.
            Dim etapa1 As String = Pulsar(navegador, manual, P & "lnkUrlMarcoReferencia")
            Assert.Equal("/SistemaGestionRiesgos/ReportesManualEtapaUno.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(estudio.Nombre, etapa1)
            Dim caracterizacion As String = Pulsar(navegador, etapa1, P & "lnkUrlCaracterizacion")
            Assert.Equal("/Reportes/Etapa1/ReporteCaracterizacionAplicacion.aspx", navegador.Direccion.AbsolutePath)
            ' The report lays out the study id as a header cell followed by a value cell; the
            ' header may be a td or a th element.
            Assert.Matches("IdEstudio</t[dh]>\s*<td>" & estudio.Id & "<", caracterizacion)
            ' The browser is on the report, so the stage-one page is loaded again before pressing
            ' its back button.
            Boton(navegador, navegador.Obtener("SistemaGestionRiesgos/ReportesManualEtapaUno.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id), "btnVolver")
            Assert.Equal("/SistemaGestionRiesgos/GenerarManualAdmonRiesgo.aspx", navegador.Direccion.AbsolutePath)

            ' The current address is the manual again; it is reloaded to get a form for the guides
            ' link postback.
            Dim etapa7 As String = Pulsar(navegador, navegador.Obtener(Actual(navegador)), P & "lnkUrlGuiasMonitoreo")
            Assert.Equal("/SistemaGestionRiesgos/ReportesManualEtapaSiete.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(estudio.Nombre, etapa7)
        Finally
            estudio.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Answers the guide with low compliance. It covers the required reason, the reason editor's
    ''' validation, the comment surviving the detour and the analysis counting the office.
    ''' </summary>
    <Fact>
    Public Sub GuiaDeAutoaseguramientoSeGeneraRespondeYAnaliza()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim estudio As New EstudioEtapa7(navegador)
        Dim datos As DatosEtapas = Nothing
        Try
            ' Stage data is built only after the study exists, because every study row needs its
            ' id.
            datos = New DatosEtapas(estudio.Id)
            Dim monitoreo As String = navegador.Obtener("SistemaGestionRiesgos/MonitoreoDeRiesgos.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            Assert.Contains("Fecha de apertura del monitoreo:", Boton(navegador, monitoreo, "btnGuardar", "drpFechaMonitoreo", Fecha(monitoreo)))

            ' The office of the study's area joins the monitoring, and its guide is made from the area's threats and controls.
            Dim oficinas As String = navegador.Obtener("SistemaGestionRiesgos/GuiasAutoaseguramiento.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            Dim area As String = Valor(oficinas, datos.Area)
            oficinas = navegador.Enviar(Actual(navegador), oficinas, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", P & "drpAreas"}, {"__EVENTARGUMENT", ""}, {P & "drpAreas", area}})
            ' The add postback returns the guides page, which must list the office.
            oficinas = Boton(navegador, oficinas, "btnAgregar", "drpAreas", area, "drpOficinas", Valor(oficinas, datos.Oficina))
            Assert.Contains(datos.Oficina, oficinas)
            ' One office with one control of its area yields exactly one guide row for the study.
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM GuiaAutoaseguramientoControl g JOIN EstudioOficina eo ON eo.idEstudioOficina = g.idEstudioOficina WHERE eo.idEstudio = @e",
                                    New CmdParameter("@e", estudio.Id)))

            Dim lista As String = navegador.Obtener("SistemaGestionRiesgos/ListarGuiasParaResponder.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            Dim guia As String = Pulsar(navegador, lista, EnFila(lista, datos.Oficina, "lnkResponder"))
            Assert.EndsWith("/SistemaGestionRiesgos/ResponderGuia.aspx", navegador.Direccion.AbsolutePath)
            Dim preguntas As String = Pulsar(navegador, guia, EnFila(guia, datos.Amenaza, "lnkResponder"))
            ' The question text is built from the control's id and name and the position that
            ' DatosEtapas made its executor.
            Assert.Contains("¿El control " & datos.IdControl & " - " & datos.Control & " fue ejecutado por el cargo " & datos.Cargo, preguntas)
            Dim respuesta As String = Regex.Match(preguntas, "name=""([^""]*drpRespuestasMonitoreo)""").Groups(1).Value
            ' The answer row with value 1, the lowest level, which is short of full compliance and
            ' so requires a reason.
            Dim pocoCumplida As String = CStr(Escalar("SELECT re.idRespuestaEmpresa FROM RespuestaEmpresa re JOIN Respuesta r ON r.idRespuesta = re.idRespuesta WHERE re.idEmpresa = 1 AND r.valorRespuesta = 1"))
            ' The comment field is posted together with the answer, so that the test can later
            ' check that it was kept through the reason screens.
            Dim motivos As String = navegador.Enviar(Actual(navegador), preguntas, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", respuesta}, {"__EVENTARGUMENT", ""}, {respuesta, pocoCumplida}, {Regex.Match(preguntas, "name=""([^""]*txtComentario)""").Groups(1).Value, "Revisar"}})
            ' A low answer sends the browser to the reason selection page rather than back to the
            ' guide.
            Assert.EndsWith("/SistemaGestionRiesgos/SeleccionarMotivoIncumplimiento.aspx", navegador.Direccion.AbsolutePath)

            ' An answer short of full compliance needs a reason: going back with none is refused.
            Assert.Contains("Debe seleccionar al menos un motivo.", Boton(navegador, motivos, "btnVolver"))
            ' The add button opens the reason editor; the list's state is left on the returned
            ' page.
            Dim edicion As String = Boton(navegador, motivos, "btnAgregar")
            ' An empty description must be refused by the editor.
            Assert.Contains("El motivo es obligatorio.", Boton(navegador, edicion, "btnAgregarMotivo", "txtDescripcionMotivo", ""))
            Dim motivo As String = Unico("Motivo E7")
            ' A unique reason text, so that the count and the row lookups below match only this
            ' test's reason.
            Assert.Contains("La información se guardó correctamente.", Boton(navegador, edicion, "btnAgregarMotivo", "txtDescripcionMotivo", motivo))
            ' After saving, the editor page is reloaded from the current address before its back
            ' button is pressed.
            motivos = Boton(navegador, navegador.Obtener(Actual(navegador)), "btnVolver")
            Assert.Contains(motivo, motivos)
            ' The comment typed with the answer comes back from editing a reason and adding another, and is stored.
            motivos = Boton(navegador, Boton(navegador, Pulsar(navegador, motivos, EnFila(motivos, motivo, "lnkEditar")), "btnAgregarMotivo", "txtDescripcionMotivo", motivo), "btnAdicionarOtroMotivo")
            ' A second reason is added and saved; it stays unticked, so only the first reason may
            ' end up linked to the office.
            motivos = Boton(navegador, Boton(navegador, motivos, "btnAgregarMotivo", "txtDescripcionMotivo", Unico("Motivo E7")), "btnVolver")
            ' The checkbox sits in the same grid row as the edit link, so its name is the link's
            ' name with the control part swapped and the page prefix removed. For example,
            ' "gvListaMotivos$ctl02$lnkEditar" becomes "gvListaMotivos$ctl02$chkMotivo".
            Dim marca As String = EnFila(motivos, motivo, "lnkEditar").Replace(P, "").Replace("lnkEditar", "chkMotivo")
            ' Only the first reason is ticked ("on" is the value a checked box posts) before going
            ' back to the guide.
            guia = Boton(navegador, motivos, "btnVolver", marca, "on")
            Assert.EndsWith("/SistemaGestionRiesgos/ResponderGuia.aspx", navegador.Direccion.AbsolutePath)
            ' The comment typed with the answer must be stored on the guide row, even after the
            ' editing round trips.
            Assert.Equal("Revisar", CStr(Escalar("SELECT g.comentario FROM GuiaAutoaseguramientoControl g JOIN EstudioOficina eo ON eo.idEstudioOficina = g.idEstudioOficina WHERE eo.idEstudio = @e",
                                                 New CmdParameter("@e", estudio.Id))))
            Dim volverDos As String = Regex.Match(guia, "name=""([^""]*btnVolverDos)""").Groups(1).Value
            ' The guide is saved with the same low answer posted again.
            guia = navegador.Enviar(Actual(navegador), guia, New Dictionary(Of String, String) From {{volverDos, "Guardar"}, {respuesta, pocoCumplida}})
            ' The guide's row for the threat must now show "Si" in the cell after the threat.
            Assert.Matches(datos.Amenaza & "</td><td>\s*<span[^>]*>Si</span>", guia)
            ' The stored answer must be exactly the chosen low answer row.
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM GuiaAutoaseguramientoControl g JOIN EstudioOficina eo ON eo.idEstudioOficina = g.idEstudioOficina WHERE eo.idEstudio = @e AND g.idRespuestaEmpresa = @r",
                                    New CmdParameter("@e", estudio.Id), New CmdParameter("@r", CInt(pocoCumplida))))
            ' Exactly one office link must exist for the ticked reason, which shows that the
            ' unticked second reason was not attached in its place.
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM OficinaMotivoIncumplimiento o JOIN MotivoIncumplimiento m ON m.idMotivoIncumplimiento = o.idMotivoIncumplimiento WHERE m.motivo = @m",
                                    New CmdParameter("@m", motivo)))

            Dim analisis As String = navegador.Obtener("SistemaGestionRiesgos/AnalizarIncumplimientos.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            Assert.Contains(motivo, analisis)
            ' The analysis must list the office with a count of 1 in the next cell.
            Assert.Matches(datos.Oficina & "</a></td><td[^>]*><span[^>]*>1</span>", analisis)
        Finally
            If datos IsNot Nothing Then datos.Dispose()
            estudio.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' With a fully compliant guide, the by-area results show full protection and no residual risk
    ''' for the threat, and the by-office results show the same average. It also checks that the
    ''' scenario and category valuations open in order.
    ''' </summary>
    <Fact>
    Public Sub ResultadosDelMonitoreoMuestranProteccionYRiesgoResidual()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim estudio As New EstudioEtapa7(navegador)
        Dim datos As DatosEtapas = Nothing
        Try
            datos = New DatosEtapas(estudio.Id)
            Dim monitoreo As String = navegador.Obtener("SistemaGestionRiesgos/MonitoreoDeRiesgos.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            Boton(navegador, monitoreo, "btnGuardar", "drpFechaMonitoreo", Fecha(monitoreo))
            ' Full score by default (5 of 5).
            ResponderGuiaCompleta(navegador, estudio.Id, datos)

            Dim perfil As String = navegador.Obtener("SistemaGestionRiesgos/PerfilPERRMonitoreo.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            Assert.Contains(estudio.Nombre, perfil)
            ' The test uses IdPagina 0 for the by-area view and 3 for the by-office view.
            Dim porArea As String = navegador.Obtener("SistemaGestionRiesgos/ValorarSADelRiesgo.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id & "&IdPagina=0")
            ' Captures the single table row that holds the threat. The tempered pattern never
            ' crosses a closing tr tag, and Singleline lets the dot span line breaks inside the
            ' row.
            Dim fila As String = Regex.Match(porArea, "<tr>(?:(?!</tr>).)*" & datos.Amenaza & "(?:(?!</tr>).)*</tr>", RegexOptions.Singleline).Value
            Assert.Contains(datos.Escenario, fila)
            ' The decimal separator depends on the site's culture, so both comma and point are
            ' accepted. The full answer is expected to give 100 protection and 0 residual.
            Assert.Matches("PE 100[,.]00 %", fila)
            Assert.Matches("RR 0[,.]00 %", fila)
            Dim porOficina As String = navegador.Obtener("SistemaGestionRiesgos/ValorarSADelRiesgo.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id & "&IdPagina=3")
            Assert.Contains(datos.Oficina, porOficina)
            ' The office page's average cell must show the same full protection.
            Assert.Matches("Promedio</td><td[^>]*><span[^>]*>PE 100[,.]00 %", porOficina)
            ' With the scenario's protection in the area that stage 4 leaves, the valuations by scenario and by risk category
            ' follow by their steps; the latter opens with nothing to choose, as the study's threat has no category.
            Ejecutar("INSERT INTO EscenarioArea (idEstudioEscenario, idEstudioArea, idProteccionEmpresa) SELECT ee.idEstudioEscenario, ea.idEstudioArea, 3 FROM EstudioEscenario ee, EstudioArea ea WHERE ee.idEstudio = @e AND ea.idEstudio = @e", New CmdParameter("@e", estudio.Id))
            ' The results page is kept as an address and fetched fresh before each step, because
            ' each step leaves the browser on the valuation page.
            Dim resultados As String = "SistemaGestionRiesgos/PerfilPERRMonitoreo.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id
            Paso(navegador, navegador.Obtener(resultados), "bapPEyRRPorEscenario")
            Dim porCategoria As String = Paso(navegador, navegador.Obtener(resultados), "bapPEyRRPorCategoria")
            ' The category step opens the same valuation page as the other views.
            Assert.Equal("/SistemaGestionRiesgos/ValorarSADelRiesgo.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(estudio.Nombre, porCategoria)
        Finally
            ' This runs before the stage data clean-up, because it finds the rows through the
            ' EstudioArea rows that DatosEtapas deletes.
            Ejecutar("DELETE FROM EscenarioArea WHERE idEstudioArea IN (SELECT idEstudioArea FROM EstudioArea WHERE idEstudio = @e)", New CmdParameter("@e", estudio.Id))
            If datos IsNot Nothing Then datos.Dispose()
            estudio.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The by-area residual risk report button must open the stage-7 report for the study's area.
    ''' </summary>
    <Fact>
    Public Sub ReporteDeRiesgoResidualPorAreaMuestraElMonitoreoActual()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim estudio As New EstudioEtapa7(navegador)
        Dim datos As DatosEtapas = Nothing
        Try
            datos = New DatosEtapas(estudio.Id)
            Dim monitoreo As String = navegador.Obtener("SistemaGestionRiesgos/MonitoreoDeRiesgos.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            Boton(navegador, monitoreo, "btnGuardar", "drpFechaMonitoreo", Fecha(monitoreo))
            ResponderGuiaCompleta(navegador, estudio.Id, datos)
            Dim porArea As String = navegador.Obtener("SistemaGestionRiesgos/ValorarSADelRiesgo.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id & "&IdPagina=0")
            ' The button press must lead to the report page, which the path assertion checks.
            Dim reporte As String = Boton(navegador, porArea, "btnReporteRR")
            Assert.Equal("/Reportes/Etapa7/ReporteRiesgoResidualYProteccionExistentePorArea.aspx", navegador.Direccion.AbsolutePath)
            ' The area's unique name must appear as a cell of its own.
            Assert.Contains("<td>" & datos.Area & "</td>", reporte)
        Finally
            If datos IsNot Nothing Then datos.Dispose()
            estudio.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Printing the answered guide for a ticked area or office row must produce a report naming
    ''' both the office and the control.
    ''' </summary>
    <Fact>
    Public Sub GuiaDiligenciadaSeImprimeConLasRespuestasDeLaOficina()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim estudio As New EstudioEtapa7(navegador)
        Dim datos As DatosEtapas = Nothing
        Try
            datos = New DatosEtapas(estudio.Id)
            Dim monitoreo As String = navegador.Obtener("SistemaGestionRiesgos/MonitoreoDeRiesgos.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            Boton(navegador, monitoreo, "btnGuardar", "drpFechaMonitoreo", Fecha(monitoreo))
            ResponderGuiaCompleta(navegador, estudio.Id, datos)
            Dim imprimir As String = navegador.Obtener("SistemaGestionRiesgos/ImprimirGuiaDiligenciada.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            ' Takes the first row's selection checkbox; the study has only the one area and
            ' office, so there is one row to tick.
            Dim marca As String = Regex.Match(imprimir, "name=""ctl00\$ContenidoPrincipal\$(gvAreasYOficinasMonitoreo\$ctl\d+\$chkSeleccion)""").Groups(1).Value
            ' The checkbox is posted with "on", which is what a ticked box sends, together with
            ' the generate button.
            Dim reporte As String = Boton(navegador, imprimir, "btnGenerarGuia", marca, "on")
            Assert.Equal("/Reportes/Etapa7/ReporteGuiaDeAutoaseguramientoControlesDiligenciadaPorArea.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(datos.Oficina, reporte)
            Assert.Contains(datos.Control, reporte)
        Finally
            If datos IsNot Nothing Then datos.Dispose()
            estudio.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Two monitorings of the same study, the first with full marks and the second with 1 of 5,
    ''' must both appear in the area history, the office history, the manual's history report and
    ''' the category profile.
    ''' </summary>
    <Fact>
    Public Sub HistoricoYPerfilPorCategoriaMuestranElMonitoreo()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim estudio As New EstudioEtapa7(navegador)
        Dim datos As DatosEtapas = Nothing
        Dim categoria As CategoriaEtapas = Nothing
        Try
            datos = New DatosEtapas(estudio.Id)
            Dim monitoreo As String = navegador.Obtener("SistemaGestionRiesgos/MonitoreoDeRiesgos.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            Boton(navegador, monitoreo, "btnGuardar", "drpFechaMonitoreo", Fecha(monitoreo))
            ' First monitoring: full compliance.
            ResponderGuiaCompleta(navegador, estudio.Id, datos)
            ' The area results page records the area's averages for the current monitoring, which the history reads.
            navegador.Obtener("SistemaGestionRiesgos/ValorarSADelRiesgo.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id & "&IdPagina=0")
            ' That monitoring is closed (state 2, as planning its follow-up leaves it) and a second one is opened on the
            ' monitoring page, where the control is seldom carried out (1 of 5).
            Ejecutar("UPDATE Monitoreo SET estadoMonitoreo = 2 WHERE idMonitoreo = (SELECT idMonitoreoActual FROM Estudio WHERE idEstudio = @e)", New CmdParameter("@e", estudio.Id))
            ' A fresh monitoring page is needed, because the previous one was closed directly in
            ' the database.
            monitoreo = navegador.Obtener("SistemaGestionRiesgos/MonitoreoDeRiesgos.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            Boton(navegador, monitoreo, "btnGuardar", "drpFechaMonitoreo", Fecha(monitoreo))
            ' Both monitorings must now exist for the study, the closed one and the newly opened
            ' one.
            Assert.Equal(2L, Contar("SELECT COUNT(*) FROM Monitoreo WHERE idEstudio = @e", New CmdParameter("@e", estudio.Id)))
            ' Answering with value 1 gives the figures asserted below: 1 of 5 is 20 protection and
            ' 100 - 20 = 80 residual, against 100 and 0 for the full answer.
            ResponderGuiaCompleta(navegador, estudio.Id, datos, 1)
            ' Visiting the area results page again records the second monitoring's averages, as
            ' the first visit did for the first one.
            navegador.Obtener("SistemaGestionRiesgos/ValorarSADelRiesgo.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id & "&IdPagina=0")
            ' Both monitorings are dated today, so their history rows share the date and differ
            ' only in the two figures. The format matches the rows' date text.
            Dim hoy As String = Date.Today.ToString("dd/MM/yyyy")

            Dim historico As String = navegador.Obtener("SistemaGestionRiesgos/HistoricoMonitoreo.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            Assert.Contains(datos.Area, historico)
            ' Asking for the report with no element ticked is refused.
            Assert.Contains("Seleccione un elemento para ver el reporte.", Boton(navegador, historico, "btnReporte"))
            ' The first area row's checkbox; there is only the study's one area.
            Dim marca As String = Regex.Match(historico, "name=""(ctl00\$ContenidoPrincipal\$gvAreas\$ctl\d+\$chkArea)""").Groups(1).Value
            ' Ticking raises a postback, and the radio list is posted as "areas" so that the grid
            ' shows area figures.
            Dim area As String = navegador.Enviar(Actual(navegador), historico, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", marca}, {"__EVENTARGUMENT", ""}, {marca, "on"}, {P & "rblElemento", "areas"}})
            ' The row of the first monitoring: full protection, no residual risk.
            Assert.Matches(hoy & "</span>\s*</td><td>100[,.]00</td><td>0[,.]00</td>", area)
            ' The row of the second monitoring: 20 protection, 80 residual.
            Assert.Matches(hoy & "</span>\s*</td><td>20[,.]00</td><td>80[,.]00</td>", area)
            ' The area row's link opens the office history for that area.
            Dim oficinas As String = Pulsar(navegador, historico, EnFila(historico, datos.Area, "lnkVerOficinas"))
            Assert.Equal("/SistemaGestionRiesgos/HistoricoMonitoreoOficinas.aspx", navegador.Direccion.AbsolutePath)
            ' The first office row's checkbox, ticked through its own postback.
            Dim oficina As String = Regex.Match(oficinas, "name=""(ctl00\$ContenidoPrincipal\$gvOficinas\$ctl\d+\$chkOficina)""").Groups(1).Value
            Dim porOficina As String = navegador.Enviar(Actual(navegador), oficinas, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", oficina}, {"__EVENTARGUMENT", ""}, {oficina, "on"}})
            Assert.Contains(datos.Oficina, porOficina)
            ' The office history must repeat both monitorings' figures, as the office is the
            ' area's only one.
            Assert.Matches(hoy & "</span>\s*</td><td>100[,.]00</td><td>0[,.]00</td>", porOficina)
            Assert.Matches(hoy & "</span>\s*</td><td>20[,.]00</td><td>80[,.]00</td>", porOficina)

            ' The manual's history report by area asks for the area first (the manual reads the mitigation plan the plan page makes).
            navegador.Obtener("SistemaGestionRiesgos/PlanMitigacionRiesgos.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            Dim manual As String = navegador.Obtener("SistemaGestionRiesgos/ReportesManualEtapaSiete.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            ' The manual's history-by-area link opens a selection page first.
            Dim seleccion As String = Pulsar(navegador, manual, P & "lnkUrlReporteHistoricoPorArea")
            Assert.Equal("/SistemaGestionRiesgos/SeleccionElementoParaVerReporte.aspx", navegador.Direccion.AbsolutePath)
            ' Accepting with the blank entry must leave the browser on the selection page.
            Boton(navegador, seleccion, "btnAceptar", "drpElemento", "")
            Assert.Equal("/SistemaGestionRiesgos/SeleccionElementoParaVerReporte.aspx", navegador.Direccion.AbsolutePath)
            ' Choosing the study's area leads to the report.
            Dim reporte As String = Boton(navegador, seleccion, "btnAceptar", "drpElemento", Valor(seleccion, datos.Area))
            Assert.Equal("/Reportes/Etapa7/ReporteHistoricoMonitoreosPorAreas.aspx", navegador.Direccion.AbsolutePath)
            ' The report shows the study-area id, which is read here to build the expected cell.
            Dim idEstudioArea As Integer = CInt(Escalar("SELECT idEstudioArea FROM EstudioArea WHERE idEstudio = @e", New CmdParameter("@e", estudio.Id)))
            Assert.Contains("IdEstudioArea</th><td>" & idEstudioArea & "</td>", reporte)
            ' The report lists both monitorings' figures, each row ending in today's date.
            Assert.Matches("<td>100[,.]00</td><td>0[,.]00</td><td>" & hoy, reporte)
            Assert.Matches("<td>20[,.]00</td><td>80[,.]00</td><td>" & hoy, reporte)

            ' The residual-risk profile of the current monitoring groups the threat under its category, and lists it by area.
            categoria = New CategoriaEtapas(estudio.Id, datos)
            ' The profile must use the current monitoring, the second one, and so show 20 and 80.
            Dim perfil As String = navegador.Obtener("SistemaGestionRiesgos/PerfilRiesgoPorCategoriaEtapa7.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            ' Same single-row capture as above, keyed on the category's unique name.
            Dim fila As String = Regex.Match(perfil, "<tr>(?:(?!</tr>).)*" & categoria.Nombre & "(?:(?!</tr>).)*</tr>", RegexOptions.Singleline).Value
            ' Protection 20 and residual 80, with a cell of any text between them.
            Assert.Matches("<td>20[,.]00</td><td[^>]*>[^<]+</td><td>80[,.]00</td>", fila)
            Dim amenazas As String = Pulsar(navegador, perfil, EnFila(perfil, categoria.Nombre, "lnkVer"))
            ' The category's threats page lists the threat with the area (after an id and dash)
            ' and the protection 20.
            Assert.Matches(datos.Amenaza & "</td><td>\d+ - " & datos.Area & "</td><td>20[,.]00</td>", amenazas)
            ' The button posts under the name "AmenazaRangoNivel" and opens the range and level
            ' view.
            Dim rangos As String = Boton(navegador, perfil, "AmenazaRangoNivel")
            Assert.Equal("/SistemaGestionRiesgos/VerAmenazasPorRangoYNivel.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains("Total de amenazas", rangos)
            ' The back button must return to the category profile, whose form is then used for the
            ' report.
            perfil = Boton(navegador, rangos, "btnVolver")
            Assert.Equal("/SistemaGestionRiesgos/PerfilRiesgoPorCategoriaEtapa7.aspx", navegador.Direccion.AbsolutePath)
            Dim perfilReporte As String = Boton(navegador, perfil, "btnReporte")
            Assert.Equal("/Reportes/Etapa7/ReportePerfilDeRiesgoResidualPorCategoriaDeRiesgo.aspx", navegador.Direccion.AbsolutePath)
            ' The report names the category after an id and a dash.
            Assert.Matches("<td>\d+ - " & categoria.Nombre & "</td>", perfilReporte)
        Finally
            If categoria IsNot Nothing Then categoria.Dispose()
            If datos IsNot Nothing Then datos.Dispose()
            estudio.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' A low answer creates the need for an improvement action. The action is entered through the
    ''' design screens, and it must then appear in the stage-7 manual reports and the design page's
    ''' own reports.
    ''' </summary>
    <Fact>
    Public Sub AccionDeMejoramientoDelMonitoreoSaleEnLosReportesDeSeguimiento()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim estudio As New EstudioEtapa7(navegador)
        Dim datos As DatosEtapas = Nothing
        Try
            datos = New DatosEtapas(estudio.Id)
            Dim monitoreo As String = navegador.Obtener("SistemaGestionRiesgos/MonitoreoDeRiesgos.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            Boton(navegador, monitoreo, "btnGuardar", "drpFechaMonitoreo", Fecha(monitoreo))
            ' The control is seldom carried out (answer value 1 of 5), so the threat needs an improvement action.
            ResponderGuiaCompleta(navegador, estudio.Id, datos, 1)
            ' A visit to the plan page creates the type-7 plan that the impact and design pages
            ' use.
            navegador.Obtener("SistemaGestionRiesgos/PlanMitigacionRiesgos.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            ' Defining the weaknesses' impact lists the threat with its monitoring protection (4) by the protection's own text.
            Dim impacto As String = navegador.Obtener("SistemaGestionRiesgos/DefinirImpactoDebilidadesAmenaza.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id & "&TipoPlan=7")
            Assert.Matches(datos.Amenaza & "</span></td><td>[^<]*</td><td>[^<]*</td><td>4 - Baja</td>", impacto)
            ' Stage 4 chose "avoid" (the company's first alternative) as the threat's treatment alternative.
            Ejecutar("INSERT INTO EstudioAmenazaAlternativa (idAlternativa, idEstudioAmenaza) SELECT 1, idEstudioAmenaza FROM EstudioAmenaza WHERE idEstudio = @e",
                     New CmdParameter("@e", estudio.Id))

            ' The design page needs the treatment alternative inserted just above in order to
            ' offer "Evitar" in the editor.
            Dim diseno As String = navegador.Obtener("SistemaGestionRiesgos/DiseñarAccionesTratamiento.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id & "&TipoPlan=7")
            Assert.Contains(datos.Amenaza, diseno)
            ' The manageability drop-down sits inside the threats grid, so its short name is read
            ' from the page.
            Dim manejabilidad As String = Regex.Match(diseno, "name=""ctl00\$ContenidoPrincipal\$(gvListaAmenazas\$ctl\d+\$drpManejabilidadRiesgo)""").Groups(1).Value
            ' Posting 1 for manageability; the reports below expect "Manejable" for the action's
            ' threat.
            diseno = Boton(navegador, diseno, "btnGuardar", manejabilidad, "1")
            Assert.Contains("La información se guardó correctamente.", diseno)
            Dim acciones As String = Pulsar(navegador, diseno, EnFila(diseno, datos.Amenaza, "lnkVerAcciones"))
            ' No actions exist yet for the threat.
            Assert.Contains("No existen acciones de mejoramiento.", acciones)
            Dim edicion As String = Boton(navegador, acciones, "btnAdicionarAT")
            Assert.Equal("/SistemaGestionRiesgos/EditarAccionTratamiento.aspx", navegador.Direccion.AbsolutePath)

            ' An action with no description is refused.
            Assert.Contains("Campo obligatorio", Boton(navegador, edicion, "btnAceptar", "txtDescAccionTratamiento", ""))
            ' A refused action must leave no action row anywhere in the study's plans.
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM AccionTratamiento a JOIN PlanMejoramientoAmenaza p ON p.idPlanMejoramientoAmenaza = a.idPlanMejoramientoAmenaza JOIN PlanMejoramientoGeneral g ON g.idPlanMejoramientoGeneral = p.idPlanMejoramientoGeneral WHERE g.idEstudio = @e",
                                    New CmdParameter("@e", estudio.Id)))
            ' The supervising area must be posted back on its own first, which fills the
            ' supervisor position drop-down that Valor reads below.
            Dim area As String = Valor(edicion, datos.Area)
            edicion = navegador.Enviar(Actual(navegador), edicion, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", P & "drpAreaSupervisora"}, {"__EVENTARGUMENT", ""}, {P & "drpAreaSupervisora", area}})
            Dim accion As String = Unico("Accion E7")
            ' Every field is posted together. Priority 2 and the position from DatosEtapas appear
            ' again in the report rows checked below.
            Assert.Contains("La información se guardó correctamente.", Boton(navegador, edicion, "btnAceptar", "txtDescAccionTratamiento", accion, "txtDetalleAccionTratamiento", "Capacitar al cargo",
                                                                            "drpAlternativaTratamiento", Valor(edicion, "Evitar"), "drpPrioridad", "2", "drpAreaSupervisora", area,
                                                                            "drpCargoSupervisor", Valor(edicion, datos.Cargo)))
            ' Exactly one action with this unique text must be stored under a type-7 plan of the
            ' study.
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM AccionTratamiento a JOIN PlanMejoramientoAmenaza p ON p.idPlanMejoramientoAmenaza = a.idPlanMejoramientoAmenaza JOIN PlanMejoramientoGeneral g ON g.idPlanMejoramientoGeneral = p.idPlanMejoramientoGeneral WHERE g.idEstudio = @e AND g.tipoPlan = 7 AND a.descripcionAccion = @a",
                                    New CmdParameter("@e", estudio.Id), New CmdParameter("@a", accion)))

            ' The stage-7 manual's follow-up reports show the action and count it by state.
            Dim manual As String = navegador.Obtener("SistemaGestionRiesgos/ReportesManualEtapaSiete.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            Dim reporte As String = Pulsar(navegador, manual, P & "lnkUrlAccionesMejoramiento")
            Assert.Equal("/Reportes/Etapa7/ReporteAccionesTratamientoEtapa7.aspx", navegador.Direccion.AbsolutePath)
            ' The action's row carries its alternative, its manageability and the supervising
            ' position. The threat appears earlier in the same report, matched across any text.
            Assert.Matches(datos.Amenaza & "</td>.*<td>" & accion & "</td><td>Evitar</td><td>Manejable</td><td>" & datos.Cargo & "</td>", reporte)
            Dim estadisticas As String = Pulsar(navegador, navegador.Obtener("SistemaGestionRiesgos/ReportesManualEtapaSiete.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id), P & "lnkUrlEstadisticasPorEstado")
            Assert.Equal("/Reportes/Etapa7/ReporteEstadisticasPorEstadoAccionDeMejoramieno.aspx", navegador.Direccion.AbsolutePath)
            ' A single action, shown with 1 and with 100 in the next cell, because it is the only
            ' action.
            Assert.Matches("<td>1</td><td>100</td>", estadisticas)
            ' The design page's reports: the action grouped by the area that carries it out, and the threats that need actions.
            Dim porArea As String = Boton(navegador, navegador.Obtener("SistemaGestionRiesgos/DiseñarAccionesTratamiento.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id & "&TipoPlan=7"), "btnReporte", "drpReportes", "3")
            Assert.Equal("/Reportes/Etapa7/ReporteAccionesMejoraAgrupadasPorArea.aspx", navegador.Direccion.AbsolutePath)
            ' In the grouped report, the area name follows the position and a numeric cell.
            Assert.Matches("<td>" & accion & "</td><td>Evitar</td><td>Manejable</td><td>" & datos.Cargo & "</td><td>\d+</td><td>" & datos.Area & "</td>", porArea)
            Dim relacion As String = Boton(navegador, navegador.Obtener("SistemaGestionRiesgos/DiseñarAccionesTratamiento.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id & "&TipoPlan=7"), "btnReporteRelacion")
            Assert.Equal("/Reportes/Etapa7/ReporteAmenazasQueRequierenAccionesDeMejoramiento.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains("<td>" & datos.Amenaza & "</td>", relacion)
        Finally
            ' This runs before the study's Dispose, because it finds the actions through the plan
            ' rows that the study's clean-up deletes.
            Ejecutar("DELETE FROM AccionTratamiento WHERE idPlanMejoramientoAmenaza IN (SELECT p.idPlanMejoramientoAmenaza FROM PlanMejoramientoAmenaza p JOIN PlanMejoramientoGeneral g ON g.idPlanMejoramientoGeneral = p.idPlanMejoramientoGeneral WHERE g.idEstudio = @e)",
                     New CmdParameter("@e", estudio.Id))
            ' Must precede DatosEtapas.Dispose, which deletes the EstudioAmenaza rows that this
            ' subquery relies on.
            Ejecutar("DELETE FROM EstudioAmenazaAlternativa WHERE idEstudioAmenaza IN (SELECT idEstudioAmenaza FROM EstudioAmenaza WHERE idEstudio = @e)", New CmdParameter("@e", estudio.Id))
            If datos IsNot Nothing Then datos.Dispose()
            estudio.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The office of the study's area joins the monitoring and answers its guide through the guide screens, by default in
    ''' full: the control is always carried out (answer value 5 of 5). A lower answer is given with a new reason of non-compliance.
    ''' </summary>
    Private Shared Sub ResponderGuiaCompleta(ByVal navegador As SitioTests.Navegador, ByVal idEstudio As Integer, ByVal datos As DatosEtapas, Optional ByVal puntaje As Integer = 5)
        ' The monitoring must already be open; the office is added to it from the guides page.
        Dim oficinas As String = navegador.Obtener("SistemaGestionRiesgos/GuiasAutoaseguramiento.aspx?IdEmpresa=1&IdEstudio=" & idEstudio)
        Dim area As String = Valor(oficinas, datos.Area)
        ' The area postback fills the office drop-down before the add.
        oficinas = navegador.Enviar(Actual(navegador), oficinas, New Dictionary(Of String, String) From {
            {"__EVENTTARGET", P & "drpAreas"}, {"__EVENTARGUMENT", ""}, {P & "drpAreas", area}})
        ' The added office gets the guide that is answered next.
        Boton(navegador, oficinas, "btnAgregar", "drpAreas", area, "drpOficinas", Valor(oficinas, datos.Oficina))
        Dim lista As String = navegador.Obtener("SistemaGestionRiesgos/ListarGuiasParaResponder.aspx?IdEmpresa=1&IdEstudio=" & idEstudio)
        Dim guia As String = Pulsar(navegador, lista, EnFila(lista, datos.Oficina, "lnkResponder"))
        Dim preguntas As String = Pulsar(navegador, guia, EnFila(guia, datos.Amenaza, "lnkResponder"))
        Dim respuesta As String = Regex.Match(preguntas, "name=""([^""]*drpRespuestasMonitoreo)""").Groups(1).Value
        ' Looks up the company's answer row for the requested value, 5 by default.
        Dim elegida As String = CStr(Escalar("SELECT re.idRespuestaEmpresa FROM RespuestaEmpresa re JOIN Respuesta r ON r.idRespuesta = re.idRespuesta WHERE re.idEmpresa = 1 AND r.valorRespuesta = @v",
                                             New CmdParameter("@v", puntaje)))
        ' The drop-down change is sent as its own postback before anything else.
        preguntas = navegador.Enviar(Actual(navegador), preguntas, New Dictionary(Of String, String) From {{"__EVENTTARGET", respuesta}, {"__EVENTARGUMENT", ""}, {respuesta, elegida}})
        ' Any score below 5 leads to the reason page, which refuses to go back until a reason is
        ' ticked.
        If puntaje < 5 Then
            ' Opens the reason editor and saves one new unique reason.
            Boton(navegador, Boton(navegador, preguntas, "btnAgregar"), "btnAgregarMotivo", "txtDescripcionMotivo", Unico("Motivo E7"))
            ' Reloads the editor from its address and goes back to the reason list.
            Dim motivos As String = Boton(navegador, navegador.Obtener(Actual(navegador)), "btnVolver")
            ' The first reason row's checkbox; it is the only reason of this monitoring.
            Dim marca As String = Regex.Match(motivos, "name=""ctl00\$ContenidoPrincipal\$(gvListaMotivos\$ctl\d+\$chkMotivo)""").Groups(1).Value
            ' Returns to the guide with the reason ticked.
            preguntas = Boton(navegador, motivos, "btnVolver", marca, "on")
        End If
        Dim volverDos As String = Regex.Match(preguntas, "name=""([^""]*btnVolverDos)""").Groups(1).Value
        ' The save must post the chosen answer again, or the guide would not carry it.
        navegador.Enviar(Actual(navegador), preguntas, New Dictionary(Of String, String) From {{volverDos, "Guardar"}, {respuesta, elegida}})
    End Sub

    ''' <summary>The value of the drop-down item that shows <paramref name="texto"/>.</summary>
    Private Shared Function Valor(ByVal pagina As String, ByVal texto As String) As String
        ' Matches the first option whose visible text ends with the escaped text just before the
        ' closing tag; text before it, such as an id prefix, is allowed. An option with an empty
        ' value is never matched.
        Dim opcion As Match = Regex.Match(pagina, "<option[^>]*value=""([^""]+)""[^>]*>[^<]*" & Regex.Escape(texto) & "<")
        ' A missing item fails the test here, with the text in the message, rather than posting an
        ' empty value.
        Assert.True(opcion.Success, "No item " & texto)
        Return opcion.Groups(1).Value
    End Function

    ''' <summary>
    ''' What stages 2 to 6 leave in the study for its guides, as their screens save it: one area with one office of its own
    ''' and one job position, one threat of the area evaluated with one selected control, the control run and supervised
    ''' by that position in the area. Catalogue rows carry unique names; everything is removed with the monitoring's rows.
    ''' </summary>
    Private Class DatosEtapas
        Implements IDisposable
        ''' <summary>
        ''' Unique catalogue names, so that the text lookups in pages and SQL (for example by threat
        ''' description) find only this test's rows.
        ''' </summary>
        Public ReadOnly Area As String = Unico("Area E7")
        Public ReadOnly Oficina As String = Unico("Oficina E7")
        Public ReadOnly Cargo As String = Unico("Cargo E7")
        Public ReadOnly Amenaza As String = Unico("Amenaza E7")
        Public ReadOnly Control As String = Unico("Control E7")
        Public ReadOnly Escenario As String = Unico("Escenario E7")
        ''' <summary>
        ''' The control's id; the guide's question text shows it.
        ''' </summary>
        Public ReadOnly IdControl As Integer
        ''' <summary>
        ''' Ids kept for Dispose to delete the catalogue rows made here.
        ''' </summary>
        Private ReadOnly idEstudio, idArea, idAmenaza, idEscenario As Integer

        ''' <summary>
        ''' Inserts run in dependency order, each reusing ids returned by earlier ones; for example,
        ''' the office and position both need the area's id.
        ''' </summary>
        Public Sub New(ByVal idEstudio As Integer)
            Me.idEstudio = idEstudio
            Dim e As New CmdParameter("@e", idEstudio)
            ' The area is created with offices enabled, so the office below can belong to it.
            idArea = Insertar("INSERT INTO AreaOrganizacional (idEmpresa, nombreArea, descripcionArea, tieneOficinas) VALUES (1, @n, @n, 1)", New CmdParameter("@n", Area))
            Insertar("INSERT INTO Oficina (nombreOficina, idArea, creadaPorUsuario) VALUES (@n, @a, 1)", New CmdParameter("@n", Oficina), New CmdParameter("@a", idArea))
            Dim idCargo As Integer = Insertar("INSERT INTO Cargo (idEmpresa, idArea, nombreCargo) VALUES (1, @a, @n)", New CmdParameter("@a", idArea), New CmdParameter("@n", Cargo))
            idAmenaza = Insertar("INSERT INTO Amenaza (idEmpresa, descripcionAmenaza, detalleAmenaza, eventoOperativo) VALUES (1, @n, 'Detalle', 0)", New CmdParameter("@n", Amenaza))
            ' Same company as the threat, so the control can be linked to it below.
            IdControl = Insertar("INSERT INTO Control (descripcionControl, detalleControl, idClase, idTipo, idEmpresa) VALUES (@n, 'Revision', 1, 1, 1)", New CmdParameter("@n", Control))
            Dim idAmenazaControl As Integer = Insertar("INSERT INTO AmenazaControl (idAmenaza, idControl) VALUES (@a, @c)", New CmdParameter("@a", idAmenaza), New CmdParameter("@c", IdControl))
            ' The area is placed in the study; the study-level rows below refer to this
            ' EstudioArea row.
            Dim idEstudioArea As Integer = Insertar("INSERT INTO EstudioArea (idArea, idEstudio) VALUES (@a, @e)", New CmdParameter("@a", idArea), e)
            ' The threat is added to the study selected and with a control; the other figures are
            ' stored as given.
            Dim idEstudioAmenaza As Integer = Insertar("INSERT INTO EstudioAmenaza (idAmenaza, idEmpresa, idEstudio, seleccion, tieneControl, idRiesgoInherente, idRiesgoDDControles, idProteccionEmpresa) VALUES (@a, 1, @e, 1, 1, 4, 2, 3)",
                                                       New CmdParameter("@a", idAmenaza), e)
            ' The threat is tied to the study's area, so the guide for the area's office asks
            ' about it.
            Insertar("INSERT INTO EstudioAmenazaArea (idEstudioAmenaza, idEstudioArea) VALUES (@m, @a)", New CmdParameter("@m", idEstudioAmenaza), New CmdParameter("@a", idEstudioArea))
            Dim idEstudioControl As Integer = Insertar("INSERT INTO EstudioControl (idControl, idEstudio) VALUES (@c, @e)", New CmdParameter("@c", IdControl), e)
            idEscenario = Insertar("INSERT INTO Escenario (idEmpresa, descripcionEscenario) VALUES (1, @n)", New CmdParameter("@n", Escenario))
            Dim idEstudioEscenario As Integer = Insertar("INSERT INTO EstudioEscenario (idEstudio, idEscenario) VALUES (@e, @s)", e, New CmdParameter("@s", idEscenario))
            Dim idEstudioAmenazaEscenario As Integer = Insertar("INSERT INTO EstudioAmenazaEscenario (idEstudioAmenaza, idEstudioEscenario) VALUES (@m, @s)",
                                                                New CmdParameter("@m", idEstudioAmenaza), New CmdParameter("@s", idEstudioEscenario))
            Insertar("INSERT INTO EstudioEscenarioAmenazaControl (idEstudioAmenazaEscenario, idControl) VALUES (@s, @c)", New CmdParameter("@s", idEstudioAmenazaEscenario), New CmdParameter("@c", IdControl))
            ' The selected study control is tied to the threat and the scenario, so the guide has
            ' one control to ask about.
            Insertar("INSERT INTO EstudioAmenazaControl (idAmenazaControl, idEstudioAmenaza, seleccion, idEstudioControl, idEstudioEscenario) VALUES (@ac, @m, 1, @c, @s)",
                     New CmdParameter("@ac", idAmenazaControl), New CmdParameter("@m", idEstudioAmenaza), New CmdParameter("@c", idEstudioControl), New CmdParameter("@s", idEstudioEscenario))
            ' The same position is both supervisor and executor of the control in the area, which
            ' is why the question names it.
            Insertar("INSERT INTO EstudioAreaControl (idCargoSupervisor, idEstudioControl, idEstudioArea, idCargoEjecutor) VALUES (@g, @c, @a, @g)",
                     New CmdParameter("@g", idCargo), New CmdParameter("@c", idEstudioControl), New CmdParameter("@a", idEstudioArea))
        End Sub


        ''' <summary>
        ''' Deletes in order of reference: rows pointing at others go before the rows they point at,
        ''' and study rows go before the catalogue rows. It must run before the study's Dispose,
        ''' because reasons are found through the study's monitorings.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Dim e As New CmdParameter("@e", idEstudio)
            Ejecutar("DELETE FROM OficinaMotivoIncumplimiento WHERE idEstudioOficina IN (SELECT idEstudioOficina FROM EstudioOficina WHERE idEstudio = @e)", e)
            ' Reasons are found through the study's monitorings, so Monitoreo rows must still
            ' exist at this point.
            Ejecutar("DELETE FROM MotivoIncumplimiento WHERE idMonitoreoActual IN (SELECT idMonitoreo FROM Monitoreo WHERE idEstudio = @e)", e)
            Ejecutar("DELETE FROM GuiaAutoaseguramientoControl WHERE idEstudioOficina IN (SELECT idEstudioOficina FROM EstudioOficina WHERE idEstudio = @e)", e)
            Ejecutar("DELETE FROM EstudioAmenazaOficina WHERE idEstudioOficina IN (SELECT idEstudioOficina FROM EstudioOficina WHERE idEstudio = @e)", e)
            ' Study offices go only after every row that refers to them.
            Ejecutar("DELETE FROM EstudioOficina WHERE idEstudio = @e", e)
            Ejecutar("DELETE FROM EstudioAreaControl WHERE idEstudioArea IN (SELECT idEstudioArea FROM EstudioArea WHERE idEstudio = @e)", e)
            Ejecutar("DELETE FROM EstudioAmenazaControl WHERE idEstudioAmenaza IN (SELECT idEstudioAmenaza FROM EstudioAmenaza WHERE idEstudio = @e)", e)
            Ejecutar("DELETE FROM EstudioControl WHERE idEstudio = @e", e)
            Ejecutar("DELETE FROM EstudioEscenarioAmenazaControl WHERE idEstudioAmenazaEscenario IN (SELECT s.idEstudioAmenazaEscenario FROM EstudioAmenazaEscenario s JOIN EstudioAmenaza a ON a.idEstudioAmenaza = s.idEstudioAmenaza WHERE a.idEstudio = @e)", e)
            Ejecutar("DELETE FROM EstudioAmenazaEscenario WHERE idEstudioAmenaza IN (SELECT idEstudioAmenaza FROM EstudioAmenaza WHERE idEstudio = @e)", e)
            Ejecutar("DELETE FROM EstudioEscenario WHERE idEstudio = @e", e)
            ' The scenario catalogue row goes only after its study scenario row.
            Ejecutar("DELETE FROM Escenario WHERE idEscenario = @s", New CmdParameter("@s", idEscenario))
            Ejecutar("DELETE FROM EstudioAmenazaArea WHERE idEstudioAmenaza IN (SELECT idEstudioAmenaza FROM EstudioAmenaza WHERE idEstudio = @e)", e)
            Ejecutar("DELETE FROM EstudioAmenaza WHERE idEstudio = @e", e)
            Ejecutar("DELETE FROM EstudioArea WHERE idEstudio = @e", e)
            Ejecutar("DELETE FROM AmenazaControl WHERE idAmenaza = @a", New CmdParameter("@a", idAmenaza))
            Ejecutar("DELETE FROM Control WHERE idControl = @c", New CmdParameter("@c", IdControl))
            Ejecutar("DELETE FROM Amenaza WHERE idAmenaza = @a", New CmdParameter("@a", idAmenaza))
            ' Positions and offices go before their area.
            Ejecutar("DELETE FROM Cargo WHERE idArea = @a", New CmdParameter("@a", idArea))
            Ejecutar("DELETE FROM Oficina WHERE idArea = @a", New CmdParameter("@a", idArea))
            Ejecutar("DELETE FROM AreaOrganizacional WHERE idArea = @a", New CmdParameter("@a", idArea))
        End Sub
    End Class

    ''' <summary>The risk category stage 2 gives the study's threat, selected in the study.</summary>
    Private Class CategoriaEtapas
        Implements IDisposable
        ''' <summary>
        ''' Unique name, so that the page rows and reports can be found by it.
        ''' </summary>
        Public ReadOnly Nombre As String = Unico("Categoria E7")
        Private ReadOnly idCategoria As Integer

        Public Sub New(ByVal idEstudio As Integer, ByVal datos As DatosEtapas)
            ' Each insert returns its new identity through SCOPE_IDENTITY, which CInt turns into
            ' the id.
            idCategoria = CInt(Escalar("INSERT INTO CategoriaRiesgo (idEmpresa, descripcionCategoria, detalleCategoria) VALUES (1, @n, @n); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", Nombre)))
            ' The threat is found by its unique description from DatosEtapas, so that object must
            ' already exist.
            Dim idRiesgoAmenaza As Integer = CInt(Escalar("INSERT INTO RiesgoAmenaza (idAmenaza, idCategoriaRiesgo) SELECT idAmenaza, @c FROM Amenaza WHERE descripcionAmenaza = @a; SELECT SCOPE_IDENTITY()",
                                                          New CmdParameter("@c", idCategoria), New CmdParameter("@a", datos.Amenaza)))
            ' The category is made selected in the study.
            Dim idEstudioCategoria As Integer = CInt(Escalar("INSERT INTO EstudioCategoria (idCategoriaRiesgo, seleccionCategoria, idEstudio) VALUES (@c, 1, @e); SELECT SCOPE_IDENTITY()",
                                                             New CmdParameter("@c", idCategoria), New CmdParameter("@e", idEstudio)))
            ' Links the threat's category row to the study's category.
            Ejecutar("INSERT INTO RiesgoAmenazaEstudio (idRiesgoAmenaza, idEstudioCategoria) VALUES (@r, @c)", New CmdParameter("@r", idRiesgoAmenaza), New CmdParameter("@c", idEstudioCategoria))
        End Sub

        ''' <summary>
        ''' Rows that refer to the category go first, the category last.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Dim c As New CmdParameter("@c", idCategoria)
            Ejecutar("DELETE FROM RiesgoAmenazaEstudio WHERE idRiesgoAmenaza IN (SELECT idRiesgoAmenaza FROM RiesgoAmenaza WHERE idCategoriaRiesgo = @c)", c)
            ' These monitoring rows are made by the site's pages, not by this constructor, and
            ' must go before their study category.
            Ejecutar("DELETE FROM EstudioCategoriaMonitoreo WHERE idEstudioCategoria IN (SELECT idEstudioCategoria FROM EstudioCategoria WHERE idCategoriaRiesgo = @c)", c)
            Ejecutar("DELETE FROM EstudioCategoria WHERE idCategoriaRiesgo = @c", c)
            Ejecutar("DELETE FROM RiesgoAmenaza WHERE idCategoriaRiesgo = @c", c)
            Ejecutar("DELETE FROM CategoriaRiesgo WHERE idCategoriaRiesgo = @c", c)
        End Sub
    End Class

    ''' <summary>The date the monitoring drop-down offers (its one non-empty item).</summary>
    Private Shared Function Fecha(ByVal pagina As String) As String
        ' The pattern needs at least one character of value, so the drop-down's blank entry is
        ' skipped and the first real date is returned.
        Dim opcion As Match = Regex.Match(pagina, "<option[^>]*value=""([^""]+)""")
        Assert.True(opcion.Success, "No date offered")
        Return opcion.Groups(1).Value
    End Function

    ''' <summary>
    ''' A study of company 1 saved through the study screen (with the administrator as its user) and opened on the
    ''' dashboard, with stage 6 then finished as its own page records it, so that stage 7 is open.
    ''' </summary>
    Private Class EstudioEtapa7
        Implements IDisposable
        ''' <summary>
        ''' Unique study name; the id is looked up by it after saving through the screen.
        ''' </summary>
        Public ReadOnly Nombre As String = Unico("Estudio E7")
        Public ReadOnly Id As Integer
        Private ReadOnly idProceso As Integer

        ''' <summary>
        ''' The process must exist before the study screen is loaded, because its id is posted as
        ''' the process type.
        ''' </summary>
        Public Sub New(ByVal navegador As SitioTests.Navegador)
            Dim proceso As String = Unico("Proceso E7")
            Ejecutar("INSERT INTO TipoMacroproceso (nombreTipo, idEmpresa) VALUES (@n, @e)", New CmdParameter("@n", proceso), New CmdParameter("@e", Empresa))
            ' The process is tied to the process type through the type's unique name.
            Ejecutar("INSERT INTO ProcesoEmpresa (idEmpresa, descripcionProceso, idTipoMacroproceso) SELECT @e, @n, idTipoMacro FROM TipoMacroproceso WHERE nombreTipo = @n",
                     New CmdParameter("@e", Empresa), New CmdParameter("@n", proceso))
            ' The process id is kept both for the form post and for the clean-up.
            idProceso = CInt(Escalar("SELECT idProcesoEmpresa FROM ProcesoEmpresa WHERE descripcionProceso = @n", New CmdParameter("@n", proceso)))
            Dim edicion As String = navegador.Obtener("Configuracion/EditarEstudio.aspx?IdEmpresa=" & Empresa)
            ' Finds the user grid row whose next cell reads 1 and takes its checkbox name without
            ' the page prefix.
            Dim administrador As Match = Regex.Match(edicion, "name=""ctl00\$ContenidoPrincipal\$(gvUsuario\$ctl\d+\$chkUsuario)""[^<]*</td><td>1</td>")
            Assert.True(administrador.Success, "No administrator row")
            ' Saves the study with type 1, the unique name, the process and the administrator
            ' ticked.
            Assert.Contains("La información se guardó correctamente.", Boton(navegador, edicion, "btnGuardar", "rbtnTipoEstudio", "1", "txtEstudio", Nombre,
                                                                           "drpTipoProceso", CStr(idProceso), administrador.Groups(1).Value, "on"))
            ' The study's id is found by company and unique name.
            Id = CInt(Escalar("SELECT idEstudio FROM Estudio WHERE idEmpresa = @e AND nombreEstudio = @n", New CmdParameter("@e", Empresa), New CmdParameter("@n", Nombre)))
            ' Opened once from the study list, as the user does: the dashboard's first visit reopens the later stages.
            navegador.Obtener("SistemaGestionRiesgos/PaginaSGR.aspx?IdEmpresa=1&IdEstudio=" & Id)
            ' Marks the stage whose name is given here as finished, which is what opens stage 7 on
            ' the dashboard.
            Terminar("ElaborarGuiasAutocontrol")
        End Sub

        ''' <summary>Records a stage as finished, as the stage's own page does.</summary>
        Public Sub Terminar(ByVal etapa As String)
            Paginas.Terminar(Id, etapa)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Plans, monitorings, state history and user links must go before the study, and the
            ' process type before its process.
            Dim e As New CmdParameter("@e", Id)
            Ejecutar("DELETE FROM PlanMejoramientoAmenaza WHERE idPlanMejoramientoGeneral IN (SELECT idPlanMejoramientoGeneral FROM PlanMejoramientoGeneral WHERE idEstudio = @e)", e)
            Ejecutar("DELETE FROM PlanMejoramientoGeneral WHERE idEstudio = @e", e)
            Ejecutar("DELETE FROM Monitoreo WHERE idEstudio = @e", e)
            ' State-machine history of this study, kept under process 1 with the study id as the
            ' instance.
            Ejecutar("DELETE FROM ME_InstanciaHistorico WHERE idProceso = 1 AND idInstancia = @e", e)
            Ejecutar("DELETE FROM UsuarioEstudio WHERE idEstudio = @e", e)
            Ejecutar("DELETE FROM Estudio WHERE idEstudio = @e", e)
            ' Finds the type through the process row, so it must run before the process is
            ' deleted.
            Ejecutar("DELETE FROM TipoMacroproceso WHERE idTipoMacro IN (SELECT idTipoMacroproceso FROM ProcesoEmpresa WHERE idProcesoEmpresa = @p)", New CmdParameter("@p", idProceso))
            Ejecutar("DELETE FROM ProcesoEmpresa WHERE idProcesoEmpresa = @p", New CmdParameter("@p", idProceso))
        End Sub
    End Class

End Class
