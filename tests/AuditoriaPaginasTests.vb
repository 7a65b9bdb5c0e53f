Imports System.Text.RegularExpressions
Imports Com.Alvozo.AccesoDatos

''' <summary>
''' The audit pages of the running site, as the administrator uses them. Each test works on a company of its own, so
''' the audit it opens and the rows it makes touch no other test's data.
''' </summary>
<Collection("BaseDeDatos")>
Public Class AuditoriaPaginasTests

    ''' <summary>
    ''' Drives the audit screens of the running site through a scripted browser
    ''' (SitioTests.Navegador) and checks both the returned HTML and the rows in the database. Each
    ''' test makes its own company with NuevaEmpresa, opens an SGR audit for it with AbrirAuditoria
    ''' and, for the later screens, seeds study data with CrearEstudio and CompletarParaTratamiento.
    ''' Helpers such as GenerarGuiaControles, ResponderGuiaControles and ResponderGuiaNormas chain
    ''' the steps that later screens need done first: a guide is generated before it is answered,
    ''' and it is answered before results, findings and plans exist. The navigator's session and
    ''' current address are the state every step shares. Every test ends with BorrarEmpresa in a
    ''' Finally block.
    ''' </summary>
    Private Const P As String = "ctl00$ContenidoPrincipal$"

    ''' <summary>Raises a postback event (LinkButton, AutoPostBack list, calendar day) as __doPostBack does.</summary>
    Private Shared Function Pulsar(ByVal navegador As SitioTests.Navegador, ByVal pagina As String, ByVal control As String,
                                   Optional ByVal argumento As String = "", Optional ByVal campos As Dictionary(Of String, String) = Nothing) As String
        ' __EVENTTARGET gets the control's full name, for example P & "lnkEjecucion", and
        ' __EVENTARGUMENT gets the argument: empty for links and lists, and the day number from
        ' DiaCalendario for a calendar.
        Dim valores As New Dictionary(Of String, String) From {{"__EVENTTARGET", P & control}, {"__EVENTARGUMENT", argumento}}
        ' An AutoPostBack list must post its newly chosen value together with the event, so
        ' callers pass it here, for example {"drpAreas", idArea}. Earlier selections in a cascade
        ' are passed again in the same way. Keys are given without the prefix, which is added
        ' below.
        If campos IsNot Nothing Then
            For Each campo In campos
                ' The indexer is used rather than Add, so an entry whose prefixed name matches one
                ' already in the dictionary replaces it instead of throwing.
                valores(P & campo.Key) = campo.Value
            Next
        End If
        ' The postback goes to the address the navigator currently stands on, because it belongs
        ' to the page that rendered it. The HTML returned is the page the caller acts on next.
        Return navegador.Enviar(Actual(navegador), pagina, valores)
    End Function

    ''' <summary>Posts the form with the given fields (names without the content prefix) and the button pressed.</summary>

    ''' <summary>A company of the test's own, with the sector, type, method and logo of company 1.</summary>
    Private Shared Function NuevaEmpresa() As Integer
        ' INSERT ... SELECT copies sector, type, method and logo from company 1, so company 1 must
        ' exist; otherwise no row is inserted. SCOPE_IDENTITY() in the same batch returns the id
        ' of the row just inserted, which becomes the test's company id.
        Return CInt(Escalar("INSERT INTO Empresa (nombreEmpresa, codigo, idSector, idTipoEmpresa, idMetodo, logo) " &
                            "SELECT @nombre, @codigo, idSector, idTipoEmpresa, idMetodo, logo FROM Empresa WHERE idEmpresa = 1; SELECT SCOPE_IDENTITY()",
                            New CmdParameter("@nombre", Unico("Empresa Auditoria")), New CmdParameter("@codigo", Unico("A"))))
    End Function

    ''' <summary>Removes the company and every audit row the screens made for it.</summary>
    Private Shared Sub BorrarEmpresa(ByVal idEmpresa As Integer)
        ' The single @e parameter is bound to each statement in the list below. Every statement
        ' filters by this company, directly or through joins, so rows of other companies are never
        ' touched.
        Dim e As New CmdParameter("@e", idEmpresa)
        ' The order is children before parents. For example, RecordatorioAuditoriaFuncionario goes
        ' before RecordatorioAuditoria, which goes before AccionMejoramientoCapitulo and then
        ' PlanMejoramientoAuditoria, and Empresa goes last. Tables without idEmpresa are reached
        ' through joins to parent rows that still exist at that point, which is why PlanAuditoria
        ' comes almost last. A statement moved ahead of a table that still points at its rows
        ' would leave those rows unreachable, or be refused.
        For Each sql As String In {
                "DELETE FROM RecordatorioAuditoriaFuncionario WHERE idRecordatorioAuditoria IN (SELECT r.idRecordatorioAuditoria FROM RecordatorioAuditoria r, AccionMejoramientoCapitulo a, PlanMejoramientoAuditoria pma WHERE r.idAccionMejoramientoAuditoria = a.idAccionMejoramientoAuditoria AND a.idPlanMejoramientoAuditoria = pma.idPlanMejoramientoAuditoria AND pma.idEmpresa = @e)",
                "DELETE FROM RecordatorioAuditoria WHERE idAccionMejoramientoAuditoria IN (SELECT a.idAccionMejoramientoAuditoria FROM AccionMejoramientoCapitulo a, PlanMejoramientoAuditoria pma WHERE a.idPlanMejoramientoAuditoria = pma.idPlanMejoramientoAuditoria AND pma.idEmpresa = @e)",
                "DELETE FROM MotivoEstadoAccionAuditoria WHERE idAccionMejoramientoAuditoria IN (SELECT a.idAccionMejoramientoAuditoria FROM AccionMejoramientoCapitulo a, PlanMejoramientoAuditoria pma WHERE a.idPlanMejoramientoAuditoria = pma.idPlanMejoramientoAuditoria AND pma.idEmpresa = @e)",
                "DELETE FROM AccionMejoramientoCapitulo WHERE idPlanMejoramientoAuditoria IN (SELECT idPlanMejoramientoAuditoria FROM PlanMejoramientoAuditoria WHERE idEmpresa = @e)",
                "DELETE FROM PlanMejoramientoAuditoria WHERE idEmpresa = @e",
                "DELETE FROM AlertaFuncionario WHERE idAlerta IN (SELECT al.idAlerta FROM Alerta al, AccionTratamiento a, PlanMejoramientoAmenaza pma, EstudioAmenaza ea WHERE al.idAccionTratamiento = a.idAccionTratamiento AND a.idPlanMejoramientoAmenaza = pma.idPlanMejoramientoAmenaza AND pma.idEstudioAmenaza = ea.idEstudioAmenaza AND ea.idEmpresa = @e)",
                "DELETE FROM Alerta WHERE idAccionTratamiento IN (SELECT a.idAccionTratamiento FROM AccionTratamiento a, PlanMejoramientoAmenaza pma, EstudioAmenaza ea WHERE a.idPlanMejoramientoAmenaza = pma.idPlanMejoramientoAmenaza AND pma.idEstudioAmenaza = ea.idEstudioAmenaza AND ea.idEmpresa = @e)",
                "DELETE FROM MotivoEstadoRecomendacion WHERE idAccionTratamiento IN (SELECT a.idAccionTratamiento FROM AccionTratamiento a, PlanMejoramientoAmenaza pma, EstudioAmenaza ea WHERE a.idPlanMejoramientoAmenaza = pma.idPlanMejoramientoAmenaza AND pma.idEstudioAmenaza = ea.idEstudioAmenaza AND ea.idEmpresa = @e)",
                "DELETE FROM AccionTratamiento WHERE idPlanMejoramientoAmenaza IN (SELECT pma.idPlanMejoramientoAmenaza FROM PlanMejoramientoAmenaza pma, EstudioAmenaza ea WHERE pma.idEstudioAmenaza = ea.idEstudioAmenaza AND ea.idEmpresa = @e)",
                "DELETE FROM PlanMejoramientoAmenaza WHERE idEstudioAmenaza IN (SELECT idEstudioAmenaza FROM EstudioAmenaza WHERE idEmpresa = @e)",
                "DELETE FROM PlanMejoramientoGeneral WHERE idEstudio IN (SELECT idEstudio FROM Estudio WHERE idEmpresa = @e)",
                "DELETE FROM EstudioAmenazaAlternativa WHERE idEstudioAmenaza IN (SELECT idEstudioAmenaza FROM EstudioAmenaza WHERE idEmpresa = @e)",
                "DELETE FROM AlternativaTratamiento WHERE idEmpresa = @e",
                "DELETE FROM DescripcionModificada WHERE idEmpresa = @e",
                "DELETE FROM EstudioAmenazaEscenario WHERE idEstudioAmenaza IN (SELECT idEstudioAmenaza FROM EstudioAmenaza WHERE idEmpresa = @e)",
                "DELETE FROM EstudioEscenario WHERE idEstudio IN (SELECT idEstudio FROM Estudio WHERE idEmpresa = @e)",
                "DELETE FROM Escenario WHERE idEmpresa = @e",
                "DELETE FROM EstadoRecomendacion WHERE idEmpresa = @e",
                "DELETE FROM ManejabilidadRiesgoResidual WHERE idEmpresa = @e",
                "DELETE FROM EfectividadTratamiento WHERE idEmpresa = @e",
                "DELETE FROM EstadoRiesgo WHERE idEmpresa = @e",
                "DELETE FROM Funcionario WHERE idEmpresa = @e",
                "DELETE FROM Cargo WHERE idEmpresa = @e",
                "DELETE FROM HallazgoCumplimientoNorma WHERE idPlanAuditoria IN (SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e)",
                "DELETE FROM OficinaMotivoIncumplimientoNorma WHERE idPlanAuditoria IN (SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e)",
                "DELETE FROM HallazgoCumplimientoControl WHERE idPlanAuditoria IN (SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e)",
                "DELETE FROM OficinaMotivoIncumpControlAuditoria WHERE idPlanAuditoria IN (SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e)",
                "DELETE FROM MotivoIncumplimientoSgr WHERE idPlanAuditoria IN (SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e)",
                "DELETE FROM GuiaCumplControlAuditoria WHERE idPlanAuditoria IN (SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e)",
                "DELETE FROM EstudioAmenazaOficinaAuditoria WHERE idEstudioOficinaAuditoria IN (SELECT idEstudioOficinaAuditoria FROM EstudioOficinaAuditoria WHERE idPlanAuditoria IN (SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e))",
                "DELETE FROM EstudioOficinaAuditoria WHERE idPlanAuditoria IN (SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e)",
                "DELETE FROM EstudioAuditoria WHERE idPlanAuditoria IN (SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e)",
                "DELETE FROM EstudioAreaControl WHERE idEstudioControl IN (SELECT ec.idEstudioControl FROM EstudioControl ec, Estudio s WHERE ec.idEstudio = s.idEstudio AND s.idEmpresa = @e)",
                "DELETE FROM EstudioAmenazaControl WHERE idEstudioAmenaza IN (SELECT idEstudioAmenaza FROM EstudioAmenaza WHERE idEmpresa = @e)",
                "DELETE FROM EstudioControl WHERE idEstudio IN (SELECT idEstudio FROM Estudio WHERE idEmpresa = @e)",
                "DELETE FROM AmenazaControl WHERE idControl IN (SELECT idControl FROM Control WHERE idEmpresa = @e)",
                "DELETE FROM Control WHERE idEmpresa = @e",
                "DELETE FROM EstudioAmenazaArea WHERE idEstudioAmenaza IN (SELECT idEstudioAmenaza FROM EstudioAmenaza WHERE idEmpresa = @e)",
                "DELETE FROM EstudioAmenaza WHERE idEmpresa = @e",
                "DELETE FROM EstudioArea WHERE idEstudio IN (SELECT idEstudio FROM Estudio WHERE idEmpresa = @e)",
                "DELETE FROM Amenaza WHERE idEmpresa = @e",
                "DELETE FROM Estudio WHERE idEmpresa = @e",
                "DELETE FROM GuiaCumplimientoNorma WHERE idPlanAuditoria IN (SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e)",
                "DELETE FROM CapituloOficinaAuditoria WHERE idOficinaAuditoria IN (SELECT idOficinaAuditoria FROM OficinaAuditoria WHERE idPlanAuditoria IN (SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e))",
                "DELETE FROM OficinaAuditoria WHERE idPlanAuditoria IN (SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e)",
                "DELETE FROM AreaAuditoria WHERE idPlanAuditoria IN (SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e)",
                "DELETE FROM PlanAuditoriaObjetivo WHERE idPlanAuditoria IN (SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e)",
                "DELETE FROM AuditorPlanAuditoria WHERE idPlanAuditoria IN (SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e)",
                "DELETE FROM CronogramaAuditoria WHERE idPlanAuditoria IN (SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e)",
                "DELETE FROM ObjetivoAuditoria WHERE idEmpresa = @e",
                "DELETE FROM Norma WHERE idEmpresa = @e",
                "DELETE FROM Capitulo WHERE idEmpresa = @e",
                "DELETE FROM Usuario WHERE idEmpresa = @e",
                "DELETE FROM Oficina WHERE idArea IN (SELECT idArea FROM AreaOrganizacional WHERE idEmpresa = @e)",
                "DELETE FROM AreaOrganizacional WHERE idEmpresa = @e",
                "DELETE FROM RespuestaEmpresa WHERE idEmpresa = @e",
                "DELETE FROM PrioridadAccionTratamiento WHERE idEmpresa = @e",
                "DELETE FROM ProtExistenteRiesgoResidualEmpresa WHERE idEmpresa = @e",
                "DELETE FROM PlanAuditoria WHERE idEmpresa = @e",
                "DELETE FROM Empresa WHERE idEmpresa = @e"}
            ' Escalar runs each statement and its result is ignored. A DELETE that matches nothing
            ' removes nothing, so the full list also works for a test that stopped early and
            ' created only a few of these rows.
            Escalar(sql, e)
        Next
    End Sub

    ''' <summary>The names of the inputs whose name contains <paramref name="parte"/>.</summary>
    Private Shared Function Campos(ByVal pagina As String, ByVal parte As String) As List(Of String)
        ' The pattern takes every name="..." attribute whose value contains parte anywhere, in
        ' page order. Regex.Escape makes a "$" in parte literal, so "$chk" matches the text "$chk"
        ' instead of acting as an end anchor. Because the match can sit anywhere in the name,
        ' "$chk" also picks up names such as ...$chkTodo. Distinct drops repeats of one name. When
        ' nothing matches, the list is empty, and callers that index (0) then throw
        ' ArgumentOutOfRangeException.
        Return Regex.Matches(pagina, "name=""([^""]*" & Regex.Escape(parte) & "[^""]*)""").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).Distinct().ToList()
    End Function

    ''' <summary>The value the calendar posts for a day: days since 1 January 2000.</summary>
    Private Shared Function DiaCalendario(ByVal dia As Date) As String
        ' Taking .Date first drops any time of day, so the subtraction gives whole days. The base
        ' day itself gives "0", the day after gives "1", and days before the base give negative
        ' numbers.
        Return CStr(CInt((dia.Date - New Date(2000, 1, 1)).TotalDays))
    End Function

    ''' <summary>Opens the company's SGR audit on the steps page: picks a day in the calendar and saves it.</summary>
    Private Shared Function AbrirAuditoria(ByVal navegador As SitioTests.Navegador, ByVal idEmpresa As Integer, ByVal dia As Date) As String
        ' The steps page is loaded fresh by its address with the company id, so the audit can be
        ' opened from any point in a test. The tests that call this helper several times rely on
        ' that.
        Dim pagina As String = navegador.Obtener("PlaneacionAuditoria/PasosAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&Opcion=1")
        ' The calendar's postback sends the day number as the event argument. The page answers
        ' with the chosen date offered in drpFechaAuditoria, or with its refusal message for a day
        ' before today.
        pagina = Pulsar(navegador, pagina, "cdFechaAperAuditoria", DiaCalendario(dia))
        ' The first option on the page with a non-empty value is taken: "+" needs at least one
        ' character, so an option with value "" is skipped. If no such option exists, fecha is ""
        ' and the save below posts an empty date.
        Dim fecha As String = Regex.Match(pagina, "<option[^>]*value=""([^""]+)""").Groups(1).Value
        ' Saving posts the date together with btnGuardar. The returned page carries either the
        ' opened audit or the message that refused the date, and the first test checks both.
        Return Boton(navegador, pagina, "btnGuardar", "drpFechaAuditoria", fecha)
    End Function

    ''' <summary>
    ''' Walks from the audit main page to the steps page, shows that a past day is refused without
    ''' storing anything, opens a plan three days ahead, and follows the execution link, which must
    ''' carry the new plan's id.
    ''' </summary>
    <Fact>
    Public Sub AbreLaAuditoriaDesdeLosPasosYLlegaALaEjecucion()
        ' The company is created before Try, so Finally runs only once a company exists. If
        ' NuevaEmpresa throws, there is nothing to delete.
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim pagina As String = navegador.Obtener("PlaneacionAuditoria/PaginaPrincipalAuditoria.aspx?IdEmpresa=" & idEmpresa)
            pagina = Pulsar(navegador, pagina, "lnkAuditoriaSGR")
            ' Direccion is the address the navigator ended on after the postback. AbsolutePath
            ' leaves the query out, so only the page is compared.
            Assert.Equal("/PlaneacionAuditoria/PasosAuditoriaSGR.aspx", navegador.Direccion.AbsolutePath)

            ' A day before today is refused with the page's own message, and no audit is opened.
            pagina = AbrirAuditoria(navegador, idEmpresa, Date.Today.AddDays(-1))
            Assert.Contains("no puede ser anterior a hoy", pagina)
            ' COUNT(*) is widened with CLng so both sides of Assert.Equal are Long. Zero plan rows
            ' shows that the refusal happened before any insert.
            Assert.Equal(0L, CLng(Escalar("SELECT COUNT(*) FROM PlanAuditoria WHERE idEmpresa = @e", New CmdParameter("@e", idEmpresa))))

            pagina = AbrirAuditoria(navegador, idEmpresa, Date.Today.AddDays(3))
            ' The plan is looked up by the flags the save sets (auditoriaActual true,
            ' tipoAuditoria 1). This checks that the opened audit is the current one of its type,
            ' not only that some row exists.
            Dim idPlan As Integer = CInt(Escalar("SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e AND auditoriaActual = @si AND tipoAuditoria = 1",
                                                 New CmdParameter("@e", idEmpresa), New CmdParameter("@si", True)))

            pagina = Pulsar(navegador, pagina, "lnkEjecucion")
            Assert.Equal("/AuditoriaSGR/EjecucionAuditoriaSGR.aspx", navegador.Direccion.AbsolutePath)
            ' The plan id has to travel in the query string to the execution page, which works on
            ' the plan named there.
            Assert.Contains("IdPlanAuditoria=" & idPlan, navegador.Direccion.Query)
            Assert.Contains("lnkCumplimientoNormas", pagina)
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    ''' <summary>
    ''' Plans the audit: it checks the page's refusals, creates and edits an objective, saves the
    ''' plan with every box ticked and hours filled, checks the stored counts and total hours, and
    ''' opens the planning memo report.
    ''' </summary>
    <Fact>
    Public Sub PlaneaLaAuditoriaConObjetivoActividadesAuditorYCronograma()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim navegador As SitioTests.Navegador = Ingresar()
            ' Today is accepted as the opening day, unlike yesterday in the previous test.
            Dim pagina As String = AbrirAuditoria(navegador, idEmpresa, Date.Today)
            ' The company is new and has just one plan, so the lookup needs no other filter.
            Dim idPlan As Integer = CInt(Escalar("SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e", New CmdParameter("@e", idEmpresa)))
            ' Gives the company an active user with idPerfil 11 and a login from Unico. The single
            ' AuditorPlanAuditoria row counted later matches this one user.
            Escalar("INSERT INTO Usuario (idEmpresa, idPerfil, nombreUsuario, apellidoUsuario, login, activo) VALUES (@e, 11, 'Ana', 'Auditora', @login, @si)",
                    New CmdParameter("@e", idEmpresa), New CmdParameter("@login", Unico("aud")), New CmdParameter("@si", True))
            pagina = Pulsar(navegador, pagina, "lnkPlaneacion")
            Assert.Equal("/PlaneacionAuditoria/PlaneacionAuditoriaSGR.aspx", navegador.Direccion.AbsolutePath)

            ' Saving with no objective chosen shows the page's own message.
            pagina = Boton(navegador, pagina, "btnGuardar", "txtAlcance", "Alcance")
            Assert.Contains("Debe seleccionar al menos un objetivo", pagina)

            ' A new objective, then an edit of it, through the objectives' list.
            pagina = Boton(navegador, pagina, "btnMantObjetivos")
            ' btnAgregar on the objectives list leads to the objective editor, as the path
            ' assertion shows. The list was reached through btnMantObjetivos.
            pagina = Boton(navegador, pagina, "btnAgregar")
            Assert.Equal("/PlaneacionAuditoria/EditarObjetivoAuditoria.aspx", navegador.Direccion.AbsolutePath)
            Dim objetivo As String = Unico("Objetivo")
            ' Boton takes the pressed button and then field names and values in pairs, all without
            ' the prefix.
            pagina = Boton(navegador, pagina, "btnAceptar", "txtObjetivo", objetivo, "txtDetalleObjetivo", "Detalle")
            Assert.Contains("La información se guardó correctamente.", pagina)
            pagina = Boton(navegador, pagina, "btnVolver")
            Assert.Contains(objetivo, pagina)
            ' In the rendered HTML the quotes of the __doPostBack call appear as &#39;. The
            ' pattern captures the target from after the opening entity up to a name ending in
            ' lnkEditar. [^&]* stops at the next entity. This takes the first row's edit link,
            ' which is the only row for a new company.
            Dim editar As String = Regex.Match(pagina, "__doPostBack\(&#39;([^&]*lnkEditar)").Groups(1).Value
            ' The captured target is already the full control name, so it is posted directly and
            ' not through Pulsar, which would add the prefix a second time.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", editar}, {"__EVENTARGUMENT", ""}})
            pagina = Boton(navegador, pagina, "btnAceptar", "txtObjetivo", objetivo & " cambiado", "txtDetalleObjetivo", "Detalle")
            ' A single ObjetivoAuditoria row for the company holding the changed text shows that
            ' the edit updated the row in place and did not add a second one.
            Assert.Equal(objetivo & " cambiado", CStr(Escalar("SELECT descripcionObjetivoAud FROM ObjetivoAuditoria WHERE idEmpresa = @e", New CmdParameter("@e", idEmpresa))))

            ' The plan: every objective, activity and auditor chosen, eight hours per schedule activity.
            pagina = navegador.Obtener("PlaneacionAuditoria/PlaneacionAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan & "&Opcion=1")
            ' Only the objective chosen: the save is refused for the activities, and the objective is not stored either.
            Assert.Contains("Debe seleccionar al menos una actividad", navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {
                {P & "btnGuardar", "Guardar"}, {P & "txtAlcance", "Alcance"}, {Campos(pagina, "$chkObjetivo")(0), "on"}}))
            ' The count stays zero, so the refused save stored no part of the plan, the ticked
            ' objective included.
            Assert.Equal(0L, CLng(Escalar("SELECT COUNT(*) FROM PlanAuditoriaObjetivo WHERE idPlanAuditoria = @p", New CmdParameter("@p", idPlan))))
            ' Posting btnGuardar with its value marks it as the pressed button. All other names
            ' come from the page itself through Campos and already carry the prefix.
            Dim valores As New Dictionary(Of String, String) From {{P & "btnGuardar", "Guardar"}, {P & "txtAlcance", "Alcance de la prueba"}}
            ' "on" is what a browser sends for a ticked checkbox without a value of its own. Every
            ' name containing "$chk" is ticked: objectives, activities and auditors alike.
            For Each nombre As String In Campos(pagina, "$chk")
                valores(nombre) = "on"
            Next
            ' Each schedule hours box gets 8, which the total-hours assertion below builds on.
            For Each nombre As String In Campos(pagina, "$txtHoras")
                valores(nombre) = "8"
            Next
            pagina = navegador.Enviar(Actual(navegador), pagina, valores)
            Assert.Contains("La información se guardó correctamente.", pagina)
            Dim plan As New CmdParameter("@p", idPlan)
            Assert.Equal(1L, CLng(Escalar("SELECT COUNT(*) FROM PlanAuditoriaObjetivo WHERE idPlanAuditoria = @p", plan)))
            Assert.Equal(1L, CLng(Escalar("SELECT COUNT(*) FROM AuditorPlanAuditoria WHERE idPlanAuditoria = @p", plan)))
            ' 32 is 4 × 8: the stored total matches four hour fields at 8 each. Adding or removing
            ' a seeded schedule activity changes this number.
            Assert.Equal(32, CInt(Escalar("SELECT totalHoras FROM PlanAuditoria WHERE idPlanAuditoria = @p", plan)))
            Assert.Equal("Alcance de la prueba", CStr(Escalar("SELECT alcance FROM PlanAuditoria WHERE idPlanAuditoria = @p", plan)))

            ' The memo report reads the saved plan, so it must show the objective under its edited
            ' text.
            pagina = Boton(navegador, pagina, "btnReporte")
            Assert.Equal("/Reportes/AuditoriaSGR/MemorandoPlaneacionAuditoria.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(objetivo & " cambiado", pagina)
        Finally
            ' This runs whether the test passed or failed. The ActividadAuditoria reset below is
            ' needed because those rows carry no company id and BorrarEmpresa leaves them
            ' untouched.
            BorrarEmpresa(idEmpresa)
            ' The activities' choice is kept per audit type, not per plan: leave it as seeded.
            Escalar("UPDATE ActividadAuditoria SET seleccion = @no WHERE tipoAuditoria = 1", New CmdParameter("@no", False))
        End Try
    End Sub

    ''' <summary>
    ''' Maintains the audit's chapters and norms: the required description is checked, a chapter is
    ''' added and edited, a norm is added to it, and a duplicate norm in the same chapter is
    ''' refused.
    ''' </summary>
    <Fact>
    Public Sub MantieneCapitulosYNormasDeLaAuditoria()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim navegador As SitioTests.Navegador = Ingresar()
            ' The returned page is not needed here. The call only creates the plan whose id the
            ' maintenance page's address needs.
            AbrirAuditoria(navegador, idEmpresa, Date.Today)
            Dim idPlan As Integer = CInt(Escalar("SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e", New CmdParameter("@e", idEmpresa)))
            Dim e As New CmdParameter("@e", idEmpresa)
            ' The page name is used as the site spells it. The address carries company, plan and
            ' Opcion=1.
            Dim pagina As String = navegador.Obtener("PlaneacionAuditoria/ManteniemientoParaCumplimientoNormas.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan & "&Opcion=1")

            ' A chapter: the empty description is refused, a new one is saved, then edited from the list.
            pagina = Pulsar(navegador, pagina, "lnkMantEscenario")
            ' The link lnkMantEscenario leads to the chapters list, as the editor path asserted
            ' next shows. The same btnAgregar name is used on the list and in the editor.
            pagina = Boton(navegador, pagina, "btnAgregar")
            Assert.Equal("/PlaneacionAuditoria/EditarCapitulo.aspx", navegador.Direccion.AbsolutePath)
            ' drpTipoCapitulo is posted as "1" in every chapter the tests create. Only
            ' txtDescripcion is left empty, so the refusal comes from that field alone.
            pagina = Boton(navegador, pagina, "btnAgregar", "txtDescripcion", "", "txtDetalle", "Detalle", "drpTipoCapitulo", "1")
            Assert.Contains("Este campo es obligatorio.", pagina)
            ' Nothing is stored for the company after the refusal, so the next save is the first
            ' chapter.
            Assert.Equal(0L, CLng(Escalar("SELECT COUNT(*) FROM Capitulo WHERE idEmpresa = @e", e)))
            Dim capitulo As String = Unico("Capitulo")
            pagina = Boton(navegador, pagina, "btnAgregar", "txtDescripcion", capitulo, "txtDetalle", "Detalle", "drpTipoCapitulo", "1")
            Assert.Contains("La información se guardó correctamente.", pagina)
            pagina = Boton(navegador, pagina, "btnVolver")
            Assert.Contains(capitulo, pagina)
            ' The first edit link on the list is the new chapter's, the company's only one.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", Regex.Match(pagina, "__doPostBack\(&#39;([^&]*lnkEditar)").Groups(1).Value}, {"__EVENTARGUMENT", ""}})
            ' In the editor, the save button is again btnAgregar. It updates the row being edited,
            ' as the single-row lookup below proves.
            pagina = Boton(navegador, pagina, "btnAgregar", "txtDescripcion", capitulo & " cambiado", "txtDetalle", "Detalle", "drpTipoCapitulo", "1")
            Assert.Equal(capitulo & " cambiado", CStr(Escalar("SELECT descripcionCapitulo FROM Capitulo WHERE idEmpresa = @e", e)))
            ' The chapter's id is the value the norm editor's drpCapitulo expects.
            Dim idCapitulo As Integer = CInt(Escalar("SELECT idCapitulo FROM Capitulo WHERE idEmpresa = @e", e))

            ' A norm of that chapter, shown in the list of norms.
            pagina = Boton(navegador, pagina, "btnVolver")
            ' The second Volver steps back from the chapters list to the maintenance page that
            ' holds lnkMantNormas.
            pagina = Boton(navegador, pagina, "btnVolver")
            pagina = Pulsar(navegador, pagina, "lnkMantNormas")
            pagina = Boton(navegador, pagina, "btnAgregar")
            Dim norma As String = Unico("Norma")
            pagina = Boton(navegador, pagina, "btnAgregar", "txtDescripcion", norma, "txtDetalle", "Detalle", "drpCapitulo", CStr(idCapitulo))
            Assert.Contains("La información se guardó correctamente.", pagina)
            pagina = Boton(navegador, pagina, "btnVolver")
            Assert.Equal("/PlaneacionAuditoria/ListarNormas.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(norma, pagina)
            ' The stored norm points at the chapter chosen in drpCapitulo.
            Assert.Equal(idCapitulo, CInt(Escalar("SELECT idCapitulo FROM Norma WHERE idEmpresa = @e", e)))

            ' The same norm again in the same chapter is refused.
            pagina = Boton(navegador, pagina, "btnAgregar")
            ' Same description, same chapter, different detail. The duplicate check therefore goes
            ' by description and chapter, not by detail.
            pagina = Boton(navegador, pagina, "btnAgregar", "txtDescripcion", norma, "txtDetalle", "Otro", "drpCapitulo", CStr(idCapitulo))
            Assert.DoesNotContain("La información se guardó correctamente.", pagina)
            Assert.Contains("class=""error""", pagina)
            ' The refused duplicate left the count at one.
            Assert.Equal(1L, CLng(Escalar("SELECT COUNT(*) FROM Norma WHERE idEmpresa = @e", e)))
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    ''' <summary>
    ''' Generates the norms compliance guide for one office and answers it. Along the way it checks
    ''' the empty-area Agregar, the reasons asked for by answers short of "always", a comment
    ''' holding "&amp;", the 100 % protection of a chapter complied always, and the printed guide.
    ''' </summary>
    <Fact>
    Public Sub GeneraYRespondeLaGuiaDeCumplimientoDeNormas()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            ' One @e parameter object serves all the seeding statements below.
            Dim e As New CmdParameter("@e", idEmpresa)
            ' The company's answer scale and protection levels (no screen writes them) and one area with an office.
            Escalar("INSERT INTO RespuestaEmpresa (idDescripcion, idDescripcionA, idEmpresa, idRespuesta) SELECT idDescripcion, idDescripcionA, @e, idRespuesta FROM RespuestaEmpresa WHERE idEmpresa = 1", e)
            ' Copies company 1's protection levels. The chapter's protection asserted later is
            ' stored for this company.
            Escalar("INSERT INTO ProtExistenteRiesgoResidualEmpresa (idDescripcionPE, idDescripcionRR, idProteccion, idEmpresa) SELECT idDescripcionPE, idDescripcionRR, idProteccion, @e FROM ProtExistenteRiesgoResidualEmpresa WHERE idEmpresa = 1", e)
            ' Area with code 'A1'. The office below belongs to it through idArea, so choosing this
            ' area on the guide page makes the office selectable.
            Dim idArea As Integer = CInt(Escalar("INSERT INTO AreaOrganizacional (idEmpresa, nombreArea, codigo) VALUES (@e, @nombre, 'A1'); SELECT SCOPE_IDENTITY()", e, New CmdParameter("@nombre", Unico("Area"))))
            Dim oficina As String = Unico("Oficina")
            ' creadaPorUsuario is set true for the office; the same value is used in CrearEstudio.
            Dim idOficina As Integer = CInt(Escalar("INSERT INTO Oficina (nombreOficina, idArea, codigo, creadaPorUsuario) VALUES (@nombre, @a, 'O1', @si); SELECT SCOPE_IDENTITY()",
                                                    New CmdParameter("@nombre", oficina), New CmdParameter("@a", idArea), New CmdParameter("@si", True)))

            Dim navegador As SitioTests.Navegador = Ingresar()
            AbrirAuditoria(navegador, idEmpresa, Date.Today)
            Dim idPlan As Integer = CInt(Escalar("SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e", e))
            ' The chapter editor is opened directly by address instead of through the menus,
            ' because only the stored chapter matters here. The page returned by the save is
            ' ignored.
            Dim pagina As String = navegador.Obtener("PlaneacionAuditoria/EditarCapitulo.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan & "&Opcion=1")
            Boton(navegador, pagina, "btnAgregar", "txtDescripcion", Unico("Capitulo"), "txtDetalle", "Detalle", "drpTipoCapitulo", "1")
            Dim idCapitulo As Integer = CInt(Escalar("SELECT idCapitulo FROM Capitulo WHERE idEmpresa = @e", e))
            ' The norm editor's address carries no plan id; the chapter chosen in drpCapitulo ties
            ' the norm to this company's chapter.
            pagina = navegador.Obtener("PlaneacionAuditoria/EditarNorma.aspx?IdEmpresa=" & idEmpresa & "&Opcion=1")
            Boton(navegador, pagina, "btnAgregar", "txtDescripcion", Unico("Norma"), "txtDetalle", "Detalle", "drpCapitulo", CStr(idCapitulo))

            ' The offices to audit: Agregar without an area adds nothing; with the area and its office, the office is listed.
            pagina = navegador.Obtener("AuditoriaSGR/MenuPrincipalGuiaCumpNormaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan)
            ' lnkSeleccionOficinas on the guide menu leads to the generation page.
            pagina = Pulsar(navegador, pagina, "lnkSeleccionOficinas")
            Assert.Equal("/AuditoriaSGR/GenerarGuiaCumpNormasSGR.aspx", navegador.Direccion.AbsolutePath)
            ' Posting Agregar with an empty drpAreas stores no office, as the zero count shows.
            pagina = Boton(navegador, pagina, "btnAgregar", "drpAreas", "")
            Dim planActual As New CmdParameter("@p", idPlan)
            Assert.Equal(0L, CLng(Escalar("SELECT COUNT(*) FROM OficinaAuditoria WHERE idPlanAuditoria = @p", planActual)))
            ' The AutoPostBack of drpAreas with the area chosen has to come first. Only then does
            ' drpOficinas hold the office that Agregar posts next.
            pagina = Pulsar(navegador, pagina, "drpAreas", "", New Dictionary(Of String, String) From {{"drpAreas", CStr(idArea)}})
            pagina = Boton(navegador, pagina, "btnAgregar", "drpAreas", CStr(idArea), "drpOficinas", CStr(idOficina))
            ' The added office now appears in the page's list of chosen offices.
            Assert.Contains(oficina, pagina)

            ' The guide is generated for the chosen office and the unanswered guide report opens.
            Dim valores As New Dictionary(Of String, String) From {{P & "btnGenerarGuia", "Generar guías"}, {P & "drpAreas", CStr(idArea)}, {P & "drpOficinas", CStr(idOficina)}}
            ' Every selection checkbox on the page is ticked. With one office listed, the guide is
            ' generated for that office alone.
            For Each nombre As String In Campos(pagina, "$chkSeleccion")
                valores(nombre) = "on"
            Next
            pagina = navegador.Enviar(Actual(navegador), pagina, valores)
            ' Generating the guide redirects to the unanswered guide report.
            Assert.Equal("/Reportes/AuditoriaSGR/ReporteGuiaCumplimientoNormasSinDiligenciar.aspx", navegador.Direccion.AbsolutePath)
            ' One office and one norm give exactly one guide row.
            Assert.Equal(1L, CLng(Escalar("SELECT COUNT(*) FROM GuiaCumplimientoNorma WHERE idPlanAuditoria = @p", planActual)))

            ' Answering: the office, its chapter, the norm "always complied" with a comment; the chapter shows answered.
            pagina = navegador.Obtener("AuditoriaSGR/MenuPrincipalGuiaCumpNormaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan)
            ' lnkResponderGuia leads to the list of offices whose guide can be answered.
            pagina = Pulsar(navegador, pagina, "lnkResponderGuia")
            Assert.Contains(oficina, pagina)
            ' The first lnkResponder in the list opens the office's guide. It is the only office.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", Regex.Match(pagina, "__doPostBack\(&#39;([^&]*lnkResponder)").Groups(1).Value}, {"__EVENTARGUMENT", ""}})
            Assert.Equal("/AuditoriaSGR/ResponderGuiaCumplimientoNormas.aspx", navegador.Direccion.AbsolutePath)
            ' On the answer page, the first lnkResponder opens the chapter's norms. The pattern is
            ' the same as the one before.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", Regex.Match(pagina, "__doPostBack\(&#39;([^&]*lnkResponder)").Groups(1).Value}, {"__EVENTARGUMENT", ""}})
            ' Reads the value of the "always" answer, to be posted later with btnVolverDos.
            Dim siempre As String = Regex.Match(pagina, "<option[^>]*value=""(\d+)"">Se cumple siempre").Groups(1).Value

            ' "Not complied" asks for its reason: a new one is written and chosen.
            Dim lista As String = Campos(pagina, "$drpRespuestas")(0)
            ' The closing "<" makes the label end exactly there, so a longer label that begins
            ' with "No se cumple" cannot match.
            Dim nunca As String = Regex.Match(pagina, "<option[^>]*value=""(\d+)"">No se cumple<").Groups(1).Value
            ' Choosing the answer posts the list as the event target with its new value. For "not
            ' complied" the site leads to the reasons page.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", lista}, {"__EVENTARGUMENT", ""}, {lista, nunca}})
            ' The nested Boton calls run from the inside out: btnAgregar opens the new-reason
            ' form, btnAgregarMotivo saves a reason named by Unico, and btnVolver returns to the
            ' reasons list.
            pagina = Boton(navegador, Boton(navegador, Boton(navegador, pagina, "btnAgregar"), "btnAgregarMotivo", "txtDescripcionMotivo", Unico("Motivo")), "btnVolver")
            ' The reason is chosen by ticking the first chkMotivo. Guardar y volver stores the
            ' choice and goes back to the answer page.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{P & "btnVolver", "Guardar y volver"}, {Campos(pagina, "$chkMotivo")(0), "on"}})
            ' The answer taken back to the blank entry leaves the norm on the page.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", lista}, {"__EVENTARGUMENT", ""}, {lista, ""}})
            ' A blank answer raises no reasons page, so the navigator stays on the answer page.
            Assert.Equal("/AuditoriaSGR/ResponderGuiaCumplimientoNormas.aspx", navegador.Direccion.AbsolutePath)
            ' Another answer short of "always" with a comment holding "&": with reasons added (one after another) and one edited, and its reason
            ' chosen, the whole comment is stored.
            Dim parcial As String = Regex.Match(pagina, "<option[^>]*value=""(\d+)"">Se cumple parcialmente<").Groups(1).Value
            ' The comment is posted together with the answer change. "&" is both the form's pair
            ' separator and the HTML entity marker, so the exact stored text, checked below, shows
            ' it survived the round trips.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", lista}, {"__EVENTARGUMENT", ""}, {lista, parcial}, {Campos(pagina, "$txtComentario")(0), "Luz & agua"}})
            Dim otro As String = Unico("Motivo")
            ' btnAdicionarOtroMotivo after a saved reason keeps the form open for another one, so
            ' two reasons are written one after the other.
            pagina = Boton(navegador, Boton(navegador, Boton(navegador, pagina, "btnAgregar"), "btnAgregarMotivo", "txtDescripcionMotivo", otro), "btnAdicionarOtroMotivo")
            ' The second new reason is saved, then Volver returns to the reasons list.
            pagina = Boton(navegador, Boton(navegador, pagina, "btnAgregarMotivo", "txtDescripcionMotivo", Unico("Motivo")), "btnVolver")
            ' EnFila picks the edit link in the row that shows the first new reason. It is
            ' re-saved under the same description before returning to the list.
            pagina = Boton(navegador, Boton(navegador, Paginas.Pulsar(navegador, pagina, EnFila(pagina, otro, "lnkEditar")), "btnAgregarMotivo", "txtDescripcionMotivo", otro), "btnVolver")
            ' Only the first listed reason is ticked before saving and going back.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{P & "btnVolver", "Guardar y volver"}, {Campos(pagina, "$chkMotivo")(0), "on"}})
            ' The plan has one guide row, so the scalar reads the comment just saved, "&"
            ' included.
            Assert.Equal("Luz & agua", CStr(Escalar("SELECT comentario FROM GuiaCumplimientoNorma WHERE idPlanAuditoria = @p", planActual)))

            ' btnVolverDos saves the chapter's answers: the answer is set to "always" and the
            ' comment to "Cumplida".
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {
                {P & "btnVolverDos", "Guardar y volver"}, {Campos(pagina, "$drpRespuestas")(0), siempre}, {Campos(pagina, "$txtComentario")(0), "Cumplida"}})
            ' Tags are stripped first, so the text and the flag can sit in different cells.
            ' Singleline lets ".*" span line breaks. \b keeps "Si" from matching inside a longer
            ' word.
            Assert.Matches(New Regex("Respondida.*\bSi\b", RegexOptions.Singleline), Regex.Replace(pagina, "<[^>]+>", " "))
            ' The stored row carries the answer's option value as idRespuestaEmpresa. Finding
            ' "Cumplida" under the "always" value shows the last save replaced the "partially"
            ' answer.
            Assert.Equal("Cumplida", CStr(Escalar("SELECT comentario FROM GuiaCumplimientoNorma WHERE idPlanAuditoria = @p AND idRespuestaEmpresa = @r", planActual, New CmdParameter("@r", CInt(siempre)))))
            ' The chapter's only norm is complied always, so the office's protection for the
            ' chapter is 100. The column name is used as the schema spells it.
            Assert.Equal(100D, CDec(Escalar("SELECT proteccionExsistenteAuditoria FROM CapituloOficinaAuditoria WHERE idCapitulo = @c", New CmdParameter("@c", idCapitulo))))

            ' The answered guide, printed for the chosen office.
            pagina = navegador.Obtener("AuditoriaSGR/MenuPrincipalGuiaCumpNormaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan)
            ' lnkImprimirGuia leads to the page for printing answered guides.
            pagina = Pulsar(navegador, pagina, "lnkImprimirGuia")
            Assert.Equal("/AuditoriaSGR/ImprimirGuiaCumplNormasDiligenciada.aspx", navegador.Direccion.AbsolutePath)
            valores = New Dictionary(Of String, String) From {{P & "btnGenerarGuia", "Imprimir guías"}}
            ' Every listed guide is ticked for printing. Here that is the one office.
            For Each nombre As String In Campos(pagina, "$chkSeleccion")
                valores(nombre) = "on"
            Next
            pagina = navegador.Enviar(Actual(navegador), pagina, valores)
            Assert.Equal("/Reportes/AuditoriaSGR/ReporteGuiaDiligenciadaCumplNormasSGR.aspx", navegador.Direccion.AbsolutePath)
            ' The printed guide carries the stored comment.
            Assert.Contains("Cumplida", pagina)
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    ''' <summary>
    ''' What the study screens leave for one area and office of the company: the company's answer scale and protection
    ''' levels and action priorities (copied from company 1), a study of that area with one selected threat that has controls, and one
    ''' selected control of the threat assigned to the area. Returns the ids and names the audit screens show.
    ''' </summary>
    Private Shared Function CrearEstudio(ByVal idEmpresa As Integer) As Dictionary(Of String, Object)
        ' One @e parameter object serves every statement that filters or stamps by company.
        Dim e As New CmdParameter("@e", idEmpresa)
        ' The dictionary returns the ids and names by key: area, idArea, oficina, idOficina,
        ' idEstudio, idEstudioArea, amenaza, idEstudioAmenaza and control.
        ' CompletarParaTratamiento later adds idCargo, idEjecutor and idSupervisor. A misspelt key
        ' at a caller throws KeyNotFoundException.
        Dim d As New Dictionary(Of String, Object)
        ' Copies answer scale, protection levels and action priorities from company 1, so company
        ' 1 must have all three.
        Escalar("INSERT INTO RespuestaEmpresa (idDescripcion, idDescripcionA, idEmpresa, idRespuesta) SELECT idDescripcion, idDescripcionA, @e, idRespuesta FROM RespuestaEmpresa WHERE idEmpresa = 1", e)
        Escalar("INSERT INTO ProtExistenteRiesgoResidualEmpresa (idDescripcionPE, idDescripcionRR, idProteccion, idEmpresa) SELECT idDescripcionPE, idDescripcionRR, idProteccion, @e FROM ProtExistenteRiesgoResidualEmpresa WHERE idEmpresa = 1", e)
        Escalar("INSERT INTO PrioridadAccionTratamiento (idDescripcion, idEmpresa) SELECT idDescripcion, @e FROM PrioridadAccionTratamiento WHERE idEmpresa = 1", e)
        d("area") = Unico("Area")
        ' tieneOficinas is set true, which the norms guide test's area does not set. It marks the
        ' study's area as one with offices.
        Dim idArea As Integer = CInt(Escalar("INSERT INTO AreaOrganizacional (idEmpresa, nombreArea, codigo, tieneOficinas) VALUES (@e, @n, 'A1', @si); SELECT SCOPE_IDENTITY()", e, New CmdParameter("@n", d("area")), New CmdParameter("@si", True)))
        d("idArea") = idArea
        d("oficina") = Unico("Oficina")
        d("idOficina") = CInt(Escalar("INSERT INTO Oficina (nombreOficina, idArea, codigo, creadaPorUsuario) VALUES (@n, @a, 'O1', @si); SELECT SCOPE_IDENTITY()",
                                      New CmdParameter("@n", d("oficina")), New CmdParameter("@a", idArea), New CmdParameter("@si", True)))
        ' A study of type 1 belonging to the company. Every study row below hangs off its id.
        Dim idEstudio As Integer = CInt(Escalar("INSERT INTO Estudio (idEmpresa, nombreEstudio, idTipoEstudio) VALUES (@e, @n, 1); SELECT SCOPE_IDENTITY()", e, New CmdParameter("@n", Unico("Estudio"))))
        d("idEstudio") = idEstudio
        Dim s As New CmdParameter("@s", idEstudio)
        ' The EstudioArea id, not the area id, is what the controls guide's drpAreas posts in
        ' GenerarGuiaControles. The norms guide posts idArea instead.
        d("idEstudioArea") = CInt(Escalar("INSERT INTO EstudioArea (idArea, idEstudio) VALUES (@a, @s); SELECT SCOPE_IDENTITY()", New CmdParameter("@a", idArea), s))
        ' The parameter takes the id from the dictionary. It ties the threat and the control below
        ' to the same study area.
        Dim ea As New CmdParameter("@ea", d("idEstudioArea"))
        d("amenaza") = Unico("Amenaza")
        Dim idAmenaza As Integer = CInt(Escalar("INSERT INTO Amenaza (idEmpresa, descripcionAmenaza, codigo) VALUES (@e, @n, 'M1'); SELECT SCOPE_IDENTITY()", e, New CmdParameter("@n", d("amenaza"))))
        ' The threat is put into the study, selected and marked as having controls. Its inherent
        ' risk is copied from the RiesgoInherente row whose value is 3, so exactly one such row
        ' must exist. With none, nothing is inserted; with several, several rows are inserted and
        ' SCOPE_IDENTITY() returns the last.
        Dim idEstudioAmenaza As Integer = CInt(Escalar("INSERT INTO EstudioAmenaza (idAmenaza, idEmpresa, idEstudio, idRiesgoInherente, seleccion, tieneControl) " &
                                                       "SELECT @m, @e, @s, idRiesgo, @si, @si FROM RiesgoInherente WHERE valorRiesgoInherente = 3; SELECT SCOPE_IDENTITY()",
                                                       New CmdParameter("@m", idAmenaza), e, s, New CmdParameter("@si", True)))
        d("idEstudioAmenaza") = idEstudioAmenaza
        ' Places the study's threat in the study's area. The guide of controls is built per area.
        Escalar("INSERT INTO EstudioAmenazaArea (idEstudioAmenaza, idEstudioArea) VALUES (@m, @ea)", New CmdParameter("@m", idEstudioAmenaza), ea)
        d("control") = Unico("Control")
        Dim idControl As Integer = CInt(Escalar("INSERT INTO Control (idEmpresa, descripcionControl, codigo) VALUES (@e, @n, 'C1'); SELECT SCOPE_IDENTITY()", e, New CmdParameter("@n", d("control"))))
        ' The links build up in steps. AmenazaControl pairs threat and control. EstudioControl
        ' puts the control in the study. EstudioAmenazaControl selects the pair within the study's
        ' threat. EstudioAreaControl assigns the study's control to the area. The single guide row
        ' counted later shows the guide needs all of them.
        Dim idAmenazaControl As Integer = CInt(Escalar("INSERT INTO AmenazaControl (idAmenaza, idControl) VALUES (@m, @c); SELECT SCOPE_IDENTITY()", New CmdParameter("@m", idAmenaza), New CmdParameter("@c", idControl)))
        Dim idEstudioControl As Integer = CInt(Escalar("INSERT INTO EstudioControl (idControl, idEstudio) VALUES (@c, @s); SELECT SCOPE_IDENTITY()", New CmdParameter("@c", idControl), s))
        Escalar("INSERT INTO EstudioAmenazaControl (idAmenazaControl, idEstudioAmenaza, seleccion, idEstudioControl) VALUES (@ac, @m, @si, @ec)",
                New CmdParameter("@ac", idAmenazaControl), New CmdParameter("@m", idEstudioAmenaza), New CmdParameter("@si", True), New CmdParameter("@ec", idEstudioControl))
        Escalar("INSERT INTO EstudioAreaControl (idEstudioControl, idEstudioArea) VALUES (@ec, @ea)", New CmdParameter("@ec", idEstudioControl), ea)
        ' The caller gets the dictionary and reads the same names the screens show, so assertions
        ' can compare page text with seeded data.
        Return d
    End Function

    ''' <summary>Raises the postback of the first control whose id ends in <paramref name="id"/> (a grid's LinkButton).</summary>
    Private Shared Function PulsarEnGrilla(ByVal navegador As SitioTests.Navegador, ByVal pagina As String, ByVal id As String) As String
        ' The closing &#39; after id means the captured target must end exactly in id. [^&]* takes
        ' everything before it. For example, id "lnkResponder" matches a target ending
        ' "$lnkResponder" but not one ending "$lnkResponderTodo". The first such link on the page
        ' is used. If none is found, Groups(1).Value is "" and an empty event target is posted.
        Return navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {
            {"__EVENTTARGET", Regex.Match(pagina, "__doPostBack\(&#39;([^&]*" & id & ")&#39;").Groups(1).Value}, {"__EVENTARGUMENT", ""}})
    End Function

    ''' <summary>The guide of controls generated for the study's office: study, area and office chosen on the generation page.</summary>
    Private Shared Function GenerarGuiaControles(ByVal navegador As SitioTests.Navegador, ByVal idEmpresa As Integer, ByVal idPlan As Integer, ByVal estudio As Dictionary(Of String, Object)) As String
        ' Opcion=1 on the execution page leads lnkCumplimientoControles to the controls guide
        ' menu, whose lnkSeleccionOficinas opens the generation page asserted below.
        Dim pagina As String = navegador.Obtener("AuditoriaSGR/EjecucionAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan & "&Opcion=1")
        pagina = Pulsar(navegador, pagina, "lnkCumplimientoControles")
        pagina = Pulsar(navegador, pagina, "lnkSeleccionOficinas")
        Assert.Equal("/AuditoriaSGR/GenerarGuiaCumpControl.aspx", navegador.Direccion.AbsolutePath)
        Dim idEstudio As String = CStr(estudio("idEstudio"))
        ' Saving with the study chosen comes first, because the area list that follows belongs to
        ' the chosen study.
        pagina = Boton(navegador, pagina, "btnGuardar", "drpEstudios", idEstudio)
        ' The area list's AutoPostBack reposts the study as well, so the page keeps both choices
        ' while it fills drpOficinas.
        pagina = Pulsar(navegador, pagina, "drpAreas", "", New Dictionary(Of String, String) From {{"drpAreas", CStr(estudio("idEstudioArea"))}, {"drpEstudios", idEstudio}})
        ' Adding the office is the last step. Unlike the norms guide, no separate generate button
        ' is pressed, and the test that calls this finds the guide row right after Agregar.
        Return Boton(navegador, pagina, "btnAgregar", "drpEstudios", idEstudio, "drpAreas", CStr(estudio("idEstudioArea")), "drpOficinas", CStr(estudio("idOficina")))
    End Function

    ''' <summary>
    ''' Answers the office's one control (by default "not complied"): an answer short of "always" asks for its reason, a new reason is written and chosen,
    ''' and the threat's answers are saved with the comment. The threat is the first listed, or the one named by <paramref name="amenaza"/>.
    ''' </summary>
    Private Shared Function ResponderGuiaControles(ByVal navegador As SitioTests.Navegador, ByVal idEmpresa As Integer, ByVal idPlan As Integer, ByVal motivo As String, ByVal comentario As String,
                                                   Optional ByVal respuesta As String = "No se cumple", Optional ByVal amenaza As String = Nothing) As String
        ' Starts from the verification menu by address, so the helper can be called again for a
        ' second threat, as the two-threat test does.
        Dim pagina As String = navegador.Obtener("AuditoriaSGR/MenuPrincipalVerificacionSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan & "&Opcion=1")
        pagina = Pulsar(navegador, pagina, "lnkResponderGuia")
        ' The first lnkResponder opens the office's guide. The study has one office.
        pagina = PulsarEnGrilla(navegador, pagina, "lnkResponder")
        ' Without a threat name, the first threat's lnkResponder is taken. With one, EnFila picks
        ' the lnkResponder in the row showing that threat's name.
        pagina = If(amenaza Is Nothing, PulsarEnGrilla(navegador, pagina, "lnkResponder"),
                    navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", EnFila(pagina, amenaza, "lnkResponder")}, {"__EVENTARGUMENT", ""}}))
        ' respuesta goes into the pattern as written, so the label must hold no regex
        ' metacharacters. The trailing "<" makes it match the whole label.
        Dim valor As String = Regex.Match(pagina, "<option[^>]*value=""(\d+)"">" & respuesta & "<").Groups(1).Value
        ' The answer list's full name is read from the page; its first occurrence is used.
        Dim lista As String = Campos(pagina, "$drpRespuestasMonitoreo")(0)
        ' The AutoPostBack with the chosen answer leads to the reasons page. respuesta must
        ' therefore be an answer that asks for a reason, or the buttons below are not on the page.
        pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", lista}, {"__EVENTARGUMENT", ""}, {lista, valor}})
        pagina = Boton(navegador, pagina, "btnAgregar")
        pagina = Boton(navegador, pagina, "btnAgregarMotivo", "txtDescripcionMotivo", motivo)
        ' Volver returns from the new-reason form to the list of reasons.
        pagina = Boton(navegador, pagina, "btnVolver")
        ' The first listed chkMotivo is ticked. When the company already has another reason
        ' listed, as in the two-threat test, this may be the earlier reason and not the one just
        ' written.
        pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{P & "btnVolver", "Guardar y volver"}, {Campos(pagina, "$chkMotivo")(0), "on"}})
        ' btnVolverDos saves the threat's answers with the same answer value and the given
        ' comment. The page it returns is what the helper returns.
        Return navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {
            {P & "btnVolverDos", "Guardar y volver"}, {Campos(pagina, "$drpRespuestasMonitoreo")(0), valor}, {Campos(pagina, "$txtComentario")(0), comentario}})
    End Function

    ''' <summary>
    ''' Generates and answers the guide of controls for the study's office: the empty analysis page,
    ''' one guide row per control, the refusal to leave the reasons page without a reason, an empty
    ''' reason refused, the 0 % protection of a threat never complied, the print-all toggle, and the
    ''' analysis counting the reason.
    ''' </summary>
    <Fact>
    Public Sub GeneraYRespondeLaGuiaDeCumplimientoDeControlesConSuMotivo()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim estudio As Dictionary(Of String, Object) = CrearEstudio(idEmpresa)
            Dim navegador As SitioTests.Navegador = Ingresar()
            AbrirAuditoria(navegador, idEmpresa, Date.Today)
            Dim idPlan As Integer = CInt(Escalar("SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e", New CmdParameter("@e", idEmpresa)))
            Dim plan As New CmdParameter("@p", idPlan)

            ' Before any office is chosen, the analysis of non-compliance opens with no office to chart.
            Pulsar(navegador, navegador.Obtener("AuditoriaSGR/MenuPrincipalVerificacionSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan & "&Opcion=1"), "lnkAnalisisInc")
            Assert.Equal("/AuditoriaSGR/VerAnalisisIncumplControles.aspx", navegador.Direccion.AbsolutePath)

            ' The guide of the office: one question per control of the study's threats in its area.
            Dim pagina As String = GenerarGuiaControles(navegador, idEmpresa, idPlan, estudio)
            Assert.Contains(CStr(estudio("oficina")), pagina)
            Assert.Equal(1L, CLng(Escalar("SELECT COUNT(*) FROM GuiaCumplControlAuditoria WHERE idPlanAuditoria = @p AND idOficina = @o", plan, New CmdParameter("@o", estudio("idOficina")))))

            ' Answering "not complied" asks for the reason; leaving the page with none is refused with the page's message.
            pagina = navegador.Obtener("AuditoriaSGR/MenuPrincipalVerificacionSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan & "&Opcion=1")
            pagina = Pulsar(navegador, pagina, "lnkResponderGuia")
            pagina = PulsarEnGrilla(navegador, pagina, "lnkResponder")
            Assert.Equal("/AuditoriaSGR/ResponderGuiaCumplControlesSGR.aspx", navegador.Direccion.AbsolutePath)
            ' On the answer page the first lnkResponder opens the threat's controls; the page then
            ' shows the seeded control's name.
            pagina = PulsarEnGrilla(navegador, pagina, "lnkResponder")
            Assert.Contains(CStr(estudio("control")), pagina)
            Dim nunca As String = Regex.Match(pagina, "<option[^>]*value=""(\d+)"">No se cumple<").Groups(1).Value
            Dim respuesta As String = Campos(pagina, "$drpRespuestasMonitoreo")(0)
            ' The answer list is the event target and carries its new value, "not complied".
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", respuesta}, {"__EVENTARGUMENT", ""}, {respuesta, nunca}})
            Assert.Equal("/AuditoriaSGR/SeleccionarMotIncumplimientoSGR.aspx", navegador.Direccion.AbsolutePath)
            pagina = Boton(navegador, pagina, "btnVolver")
            ' Leaving the reasons page with none chosen is refused with the page's message, so an
            ' answer short of "always" cannot be saved without a reason.
            Assert.Contains("Debe seleccionar al menos un motivo.", pagina)

            ' A new reason (the empty one is refused), chosen for the answer.
            pagina = Boton(navegador, pagina, "btnAgregar")
            ' An empty description is refused with the required-field message before any reason is
            ' stored.
            pagina = Boton(navegador, pagina, "btnAgregarMotivo", "txtDescripcionMotivo", "")
            Assert.Contains("Este campo es obligatorio.", pagina)
            Dim motivo As String = Unico("Motivo")
            pagina = Boton(navegador, pagina, "btnAgregarMotivo", "txtDescripcionMotivo", motivo)
            Assert.Contains("La información se guardó correctamente.", pagina)
            pagina = Boton(navegador, pagina, "btnVolver")
            Assert.Contains(motivo, pagina)
            ' Ticking the reason and pressing Guardar y volver stores one
            ' OficinaMotivoIncumpControlAuditoria row for the plan and returns to the answer page.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{P & "btnVolver", "Guardar y volver"}, {Campos(pagina, "$chkMotivo")(0), "on"}})
            Assert.Equal("/AuditoriaSGR/ResponderGuiaCumplControlesSGR.aspx", navegador.Direccion.AbsolutePath)
            Assert.Equal(1L, CLng(Escalar("SELECT COUNT(*) FROM OficinaMotivoIncumpControlAuditoria WHERE idPlanAuditoria = @p", plan)))

            ' Saving the threat's answers: the threat shows answered and the office's protection against it is 0 %.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {
                {P & "btnVolverDos", "Guardar y volver"}, {Campos(pagina, "$drpRespuestasMonitoreo")(0), nunca}, {Campos(pagina, "$txtComentario")(0), "No se hace"}})
            ' The markup is stripped before matching, so "Respondida" and "Si" may sit in
            ' different cells.
            Assert.Matches(New Regex("Respondida.*\bSi\b", RegexOptions.Singleline), Regex.Replace(pagina, "<[^>]+>", " "))
            ' The comment is found under the row whose answer is the "not complied" value, which
            ' ties the comment to the answer.
            Assert.Equal("No se hace", CStr(Escalar("SELECT comentario FROM GuiaCumplControlAuditoria WHERE idPlanAuditoria = @p AND idRespuestaEmpresa = @r", plan, New CmdParameter("@r", CInt(nunca)))))
            ' A threat whose only control is never complied gives the office 0 protection against
            ' it.
            Assert.Equal(0D, CDec(Escalar("SELECT proteccionExistenteAuditoria FROM EstudioAmenazaOficinaAuditoria WHERE idEstudioAmenaza = @m", New CmdParameter("@m", estudio("idEstudioAmenaza")))))

            ' The answered guides to print: ticking and then clearing "all" marks and unmarks the office.
            pagina = navegador.Obtener("AuditoriaSGR/MenuPrincipalVerificacionSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan & "&Opcion=1")
            pagina = Pulsar(navegador, pagina, "lnkImprimirGuia")
            Assert.Equal("/AuditoriaSGR/ImprimirGuiaCumplControlesDiligenciada.aspx", navegador.Direccion.AbsolutePath)
            ' chkTodo's full name is read from the page, because it is both the event target and
            ' the posted field.
            Dim todo As String = Campos(pagina, "$chkTodo")(0)
            ' Posting chkTodo as target with "on" is a tick: every office of the plan gets
            ' seleccionImprimir set.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", todo}, {"__EVENTARGUMENT", ""}, {todo, "on"}})
            Assert.True(CBool(Escalar("SELECT seleccionImprimir FROM EstudioOficinaAuditoria WHERE idPlanAuditoria = @p", plan)))
            ' An unticked checkbox sends no field, so the same event posted without chkTodo reads
            ' as a clear. The returned page is not needed.
            navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", todo}, {"__EVENTARGUMENT", ""}})
            Assert.False(CBool(Escalar("SELECT seleccionImprimir FROM EstudioOficinaAuditoria WHERE idPlanAuditoria = @p", plan)))

            ' The analysis counts the reason once for the office.
            pagina = navegador.Obtener("AuditoriaSGR/MenuPrincipalVerificacionSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan & "&Opcion=1")
            ' After the reason was chosen, the analysis lists it with the office.
            pagina = Pulsar(navegador, pagina, "lnkAnalisisInc")
            Assert.Equal("/AuditoriaSGR/VerAnalisisIncumplControles.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(motivo, pagina)
            Assert.Contains(CStr(estudio("oficina")), pagina)
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    ''' <summary>
    ''' From a threat never complied: the finding the results raise for it, a finding of the
    ''' auditor's with its refusals (empty detail, duplicate description), the analysis of the
    ''' raised finding, and its accepted validation.
    ''' </summary>
    <Fact>
    Public Sub HallazgosDeLaAmenazaIncumplidaSeCreanEditanAnalizanYValidan()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim estudio As Dictionary(Of String, Object) = CrearEstudio(idEmpresa)
            Dim navegador As SitioTests.Navegador = Ingresar()
            AbrirAuditoria(navegador, idEmpresa, Date.Today)
            Dim idPlan As Integer = CInt(Escalar("SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e", New CmdParameter("@e", idEmpresa)))
            Dim plan As New CmdParameter("@p", idPlan)
            GenerarGuiaControles(navegador, idEmpresa, idPlan, estudio)
            ' The default answer "not complied", with comment "Nunca", leaves the threat at 0 %,
            ' which raises its finding.
            ResponderGuiaControles(navegador, idEmpresa, idPlan, Unico("Motivo"), "Nunca")

            ' The results: the audited office, and its threat at 0 % compliance, which raised a finding of its own.
            Dim pagina As String = navegador.Obtener("AuditoriaSGR/EjecucionAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan & "&Opcion=2")
            ' With Opcion=2, lnkCumplimientoControles leads to the controls results page asserted
            ' next.
            pagina = Pulsar(navegador, pagina, "lnkCumplimientoControles")
            Assert.Equal("/AuditoriaSGR/VerResultadosAuditoriaSGR.aspx", navegador.Direccion.AbsolutePath)
            pagina = Pulsar(navegador, pagina, "lnkVerCumplAmenazas")
            Assert.Equal("/AuditoriaSGR/ListarOficinasDeAuditoriaSGR.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(CStr(estudio("oficina")), pagina)
            ' The first lnkVerAmenazas opens the threats of the only audited office.
            pagina = PulsarEnGrilla(navegador, pagina, "lnkVerAmenazas")
            Assert.Equal("/AuditoriaSGR/VerCumplimientoControlesPorAmenaza.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(CStr(estudio("amenaza")), pagina)
            pagina = PulsarEnGrilla(navegador, pagina, "lnkVerHallazgos")
            Assert.Equal("/AuditoriaSGR/ListarHallazgosSGR.aspx", navegador.Direccion.AbsolutePath)
            ' The plan has one finding at this point, the raised one. Its description names the
            ' threat, as the next assertion checks.
            Dim automatico As String = CStr(Escalar("SELECT descripcionHallazgo FROM HallazgoCumplimientoControl WHERE idPlanAuditoria = @p", plan))
            Assert.Contains(CStr(estudio("amenaza")), automatico)
            Assert.Contains(automatico, pagina)

            ' A finding of the auditor's: the empty detail is refused, then it is saved and listed.
            pagina = Boton(navegador, pagina, "btnAgregar")
            Dim hallazgo As String = Unico("Hallazgo")
            ' The description is filled and the detail left empty, so the refusal comes from the
            ' detail field.
            pagina = Boton(navegador, pagina, "btnAceptar", "txtDescripcion", hallazgo, "txtDetalle", "")
            Assert.Contains("Este campo es obligatorio.", pagina)
            pagina = Boton(navegador, pagina, "btnAceptar", "txtDescripcion", hallazgo, "txtDetalle", "Detalle")
            Assert.Contains("La información se guardó correctamente.", pagina)
            pagina = Boton(navegador, pagina, "btnVolver")
            Assert.Contains(hallazgo, pagina)

            ' Editing it: the description of the other finding is refused as a duplicate; a new one and its detail are kept.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", EnFila(pagina, hallazgo, "lnkEditar")}, {"__EVENTARGUMENT", ""}})
            ' Editing the new finding with the raised finding's description is refused as a
            ' duplicate, so descriptions must be distinct within the plan's findings.
            pagina = Boton(navegador, pagina, "btnAceptar", "txtDescripcion", automatico, "txtDetalle", "Detalle")
            Assert.Contains("Ya existe hallazgo", pagina)
            pagina = Boton(navegador, pagina, "btnAceptar", "txtDescripcion", hallazgo & " cambiado", "txtDetalle", "Detalle cambiado")
            ' The row is found by its new description, which shows both description and detail
            ' changed in the same save.
            Assert.Equal("Detalle cambiado", CStr(Escalar("SELECT detalleHallazgo FROM HallazgoCumplimientoControl WHERE descripcionHallazgo = @d", New CmdParameter("@d", hallazgo & " cambiado"))))

            ' The analysis of the threat's finding shows its cause and keeps impact, recommendation and priorities.
            pagina = Boton(navegador, pagina, "btnVolver")
            ' EnFila picks the analysis link in the raised finding's row, not the auditor's
            ' finding's row.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", EnFila(pagina, automatico, "lnkAnalisis")}, {"__EVENTARGUMENT", ""}})
            Assert.Equal("/AuditoriaSGR/AnalisisHallazgoCumplControl.aspx", navegador.Direccion.AbsolutePath)
            ' The pattern has no room for other attributes, so it matches only an option exactly
            ' like <option value="N">Alta<, and the first such option on the page is taken. The
            ' same value is posted below for both drpImpacto and drpPrioridad, so both lists must
            ' give "Alta" the same value.
            Dim alta As String = Regex.Match(pagina, "<option value=""(\d+)"">Alta<").Groups(1).Value
            pagina = Boton(navegador, pagina, "btnGuardar", "txtImpacto", "Pérdida de clientes", "drpImpacto", alta, "txtRecomendacion", "Capacitar al personal", "drpPrioridad", alta)
            Assert.Contains("La información se guardó correctamente.", pagina)
            Dim fila As New CmdParameter("@d", automatico)
            Assert.Equal("Capacitar al personal", CStr(Escalar("SELECT recomendacion FROM HallazgoCumplimientoControl WHERE descripcionHallazgo = @d", fila)))
            ' The stored priority id is the posted option value.
            Assert.Equal(CInt(alta), CInt(Escalar("SELECT idPrioridad FROM HallazgoCumplimientoControl WHERE descripcionHallazgo = @d", fila)))

            ' Its validation with the office: reviewed with whom, accepted.
            pagina = Boton(navegador, pagina, "btnVolver")
            ' The validation page shows the recommendation saved by the analysis.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", EnFila(pagina, automatico, "lnkValidacion")}, {"__EVENTARGUMENT", ""}})
            Assert.Contains("Capacitar al personal", pagina)
            ' rbtAceptado "1" stores aceptado true, as the last assertion shows. The chapter test
            ' posts "2" and finds false.
            pagina = Boton(navegador, pagina, "btnGuardar", "txtRevisado", "Jefe de oficina", "rbtAceptado", "1")
            Assert.Contains("La información se guardó correctamente.", pagina)
            Assert.Equal("Jefe de oficina", CStr(Escalar("SELECT revisadoCon FROM HallazgoCumplimientoControl WHERE descripcionHallazgo = @d", fila)))
            Assert.True(CBool(Escalar("SELECT aceptado FROM HallazgoCumplimientoControl WHERE descripcionHallazgo = @d", fila)))
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    ''' <summary>
    ''' With two threats of the office never complied, one visit to the office's threats must
    ''' already list each threat's own finding, so both findings exist after that one visit.
    ''' </summary>
    <Fact>
    Public Sub DosAmenazasIncumplidasDeLaOficinaMuestranSusDosHallazgosEnLaPrimeraVisita()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim estudio As Dictionary(Of String, Object) = CrearEstudio(idEmpresa)
            ' A second threat of the study in the same area, with a control of its own assigned to the area.
            Dim e As New CmdParameter("@e", idEmpresa)
            ' The parameters below are built once and reused across the inserts for the second
            ' threat.
            Dim s As New CmdParameter("@s", estudio("idEstudio"))
            Dim si As New CmdParameter("@si", True)
            Dim ea As New CmdParameter("@ea", estudio("idEstudioArea"))
            Dim segunda As String = Unico("Amenaza")
            ' The second threat gets code 'M2', beside the 'M1' made by CrearEstudio.
            Dim a As New CmdParameter("@a", CInt(Escalar("INSERT INTO Amenaza (idEmpresa, descripcionAmenaza, codigo) VALUES (@e, @n, 'M2'); SELECT SCOPE_IDENTITY()", e, New CmdParameter("@n", segunda))))
            ' The same inherent-risk row as the first threat; the new EstudioAmenaza id is kept as
            ' @m.
            Dim m As New CmdParameter("@m", CInt(Escalar("INSERT INTO EstudioAmenaza (idAmenaza, idEmpresa, idEstudio, idRiesgoInherente, seleccion, tieneControl) " &
                                                         "SELECT @a, @e, @s, idRiesgo, @si, @si FROM RiesgoInherente WHERE valorRiesgoInherente = 3; SELECT SCOPE_IDENTITY()", a, e, s, si)))
            Escalar("INSERT INTO EstudioAmenazaArea (idEstudioAmenaza, idEstudioArea) VALUES (@m, @ea)", m, ea)
            Dim c As New CmdParameter("@c", CInt(Escalar("INSERT INTO Control (idEmpresa, descripcionControl, codigo) VALUES (@e, @n, 'C2'); SELECT SCOPE_IDENTITY()", e, New CmdParameter("@n", Unico("Control")))))
            Dim ac As New CmdParameter("@ac", CInt(Escalar("INSERT INTO AmenazaControl (idAmenaza, idControl) VALUES (@a, @c); SELECT SCOPE_IDENTITY()", a, c)))
            Dim ec As New CmdParameter("@ec", CInt(Escalar("INSERT INTO EstudioControl (idControl, idEstudio) VALUES (@c, @s); SELECT SCOPE_IDENTITY()", c, s)))
            ' The second threat's chain mirrors the one in CrearEstudio: control, threat-control
            ' pair, control in the study, pair selected for the study's threat, control assigned
            ' to the area.
            Escalar("INSERT INTO EstudioAmenazaControl (idAmenazaControl, idEstudioAmenaza, seleccion, idEstudioControl) VALUES (@ac, @m, @si, @ec)", ac, m, si, ec)
            Escalar("INSERT INTO EstudioAreaControl (idEstudioControl, idEstudioArea) VALUES (@ec, @ea)", ec, ea)
            Dim navegador As SitioTests.Navegador = Ingresar()
            AbrirAuditoria(navegador, idEmpresa, Date.Today)
            Dim idPlan As Integer = CInt(Escalar("SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e", e))
            GenerarGuiaControles(navegador, idEmpresa, idPlan, estudio)
            ' Each threat is answered by name, because the first listed threat is not known to be
            ' either one.
            ResponderGuiaControles(navegador, idEmpresa, idPlan, Unico("Motivo"), "Nunca", amenaza:=CStr(estudio("amenaza")))
            ResponderGuiaControles(navegador, idEmpresa, idPlan, Unico("Motivo"), "Nunca", amenaza:=segunda)

            ' The office's results, visited once: both threats below the line, each listing its own finding.
            Dim pagina As String = navegador.Obtener("AuditoriaSGR/EjecucionAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan & "&Opcion=2")
            ' The results page and then the office list. The returned page is the one holding
            ' lnkVerAmenazas.
            pagina = Pulsar(navegador, Pulsar(navegador, pagina, "lnkCumplimientoControles"), "lnkVerCumplAmenazas")
            ' The office's threats page is kept as HTML, so both findings pages are reached from
            ' this single visit.
            Dim amenazas As String = PulsarEnGrilla(navegador, pagina, "lnkVerAmenazas")
            ' The threats page's address is saved because the navigator moves to a findings page
            ' after each postback. Each iteration posts the kept HTML back to this address and not
            ' to the current page.
            Dim direccion As String = Actual(navegador)
            For Each amenaza As String In {CStr(estudio("amenaza")), segunda}
                pagina = navegador.Enviar(direccion, amenazas, New Dictionary(Of String, String) From {{"__EVENTTARGET", EnFila(amenazas, amenaza, "lnkVerHallazgos")}, {"__EVENTARGUMENT", ""}})
                Assert.Equal("/AuditoriaSGR/ListarHallazgosSGR.aspx", navegador.Direccion.AbsolutePath)
                ' The raised finding shows the threat's name between " - " separators, which
                ' separates one threat's finding from the other's.
                Assert.Contains(" - " & amenaza & " - ", pagina)
            Next
            ' Two rows, one per threat, after a single visit to the threats page.
            Assert.Equal(2L, CLng(Escalar("SELECT COUNT(*) FROM HallazgoCumplimientoControl WHERE idPlanAuditoria = @p", New CmdParameter("@p", idPlan))))
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    ''' <summary>
    ''' The guide of norms of the study's office answered (by default "not complied") with a new reason: a chapter and its norm, the
    ''' office chosen and its guide generated, the answer, the reason and the chapter's answers saved. Returns the chapter's name.
    ''' </summary>
    Private Shared Function ResponderGuiaNormas(ByVal navegador As SitioTests.Navegador, ByVal idEmpresa As Integer, ByVal idPlan As Integer, ByVal estudio As Dictionary(Of String, Object), ByVal motivo As String,
                                                Optional ByVal respuesta As String = "No se cumple") As String
        ' The chapter's name comes from Unico; it is looked up by description and returned to the
        ' caller.
        Dim capitulo As String = Unico("Capitulo")
        Dim pagina As String = navegador.Obtener("PlaneacionAuditoria/EditarCapitulo.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan & "&Opcion=1")
        Boton(navegador, pagina, "btnAgregar", "txtDescripcion", capitulo, "txtDetalle", "Detalle", "drpTipoCapitulo", "1")
        ' The lookup filters by description alone, with no company, so it relies on the chapter
        ' name being distinct across the database.
        Dim idCapitulo As Integer = CInt(Escalar("SELECT idCapitulo FROM Capitulo WHERE descripcionCapitulo = @c", New CmdParameter("@c", capitulo)))
        ' The norm editor is opened directly by address, with no plan id; the page returned by the
        ' save is ignored.
        pagina = navegador.Obtener("PlaneacionAuditoria/EditarNorma.aspx?IdEmpresa=" & idEmpresa & "&Opcion=1")
        Boton(navegador, pagina, "btnAgregar", "txtDescripcion", Unico("Norma"), "txtDetalle", "Detalle", "drpCapitulo", CStr(idCapitulo))
        Dim area As String = CStr(estudio("idArea"))
        Dim oficina As String = CStr(estudio("idOficina"))
        ' The generation page is opened by address. The guide-menu link steps are not needed.
        pagina = navegador.Obtener("AuditoriaSGR/GenerarGuiaCumpNormasSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan)
        ' The norms page's drpAreas takes the area id, unlike the controls page, which takes the
        ' EstudioArea id.
        pagina = Pulsar(navegador, pagina, "drpAreas", "", New Dictionary(Of String, String) From {{"drpAreas", area}})
        pagina = Boton(navegador, pagina, "btnAgregar", "drpAreas", area, "drpOficinas", oficina)
        ' Generating posts the chosen area and office again with btnGenerarGuia, and every
        ' selection box is ticked.
        Dim valores As New Dictionary(Of String, String) From {{P & "btnGenerarGuia", "Generar guías"}, {P & "drpAreas", area}, {P & "drpOficinas", oficina}}
        For Each nombre As String In Campos(pagina, "$chkSeleccion")
            valores(nombre) = "on"
        Next
        navegador.Enviar(Actual(navegador), pagina, valores)
        ' The list of guides to answer is opened by address. The first lnkResponder opens the
        ' office, the second the chapter.
        pagina = navegador.Obtener("AuditoriaSGR/ListarGuiasCumplNormasParaResponder.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan)
        pagina = PulsarEnGrilla(navegador, pagina, "lnkResponder")
        pagina = PulsarEnGrilla(navegador, pagina, "lnkResponder")
        ' Named nunca, but it holds the value of whichever label respuesta gives. The default is
        ' "not complied".
        Dim nunca As String = Regex.Match(pagina, "<option[^>]*value=""(\d+)"">" & respuesta & "<").Groups(1).Value
        Dim lista As String = Campos(pagina, "$drpRespuestas")(0)
        ' The answer change must lead to the reasons page, so respuesta must be an answer that
        ' asks for a reason.
        pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", lista}, {"__EVENTARGUMENT", ""}, {lista, nunca}})
        pagina = Boton(navegador, pagina, "btnAgregar")
        pagina = Boton(navegador, pagina, "btnAgregarMotivo", "txtDescripcionMotivo", motivo)
        pagina = Boton(navegador, pagina, "btnVolver")
        ' The first listed reason is ticked before saving and going back to the answer page.
        pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{P & "btnVolver", "Guardar y volver"}, {Campos(pagina, "$chkMotivo")(0), "on"}})
        ' btnVolverDos saves the chapter's answers with comment "Nunca". The page it returns is
        ' not needed.
        navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {
            {P & "btnVolverDos", "Guardar y volver"}, {Campos(pagina, "$drpRespuestas")(0), nunca}, {Campos(pagina, "$txtComentario")(0), "Nunca"}})
        ' The chapter's name lets callers find the chapter in the results and in the raised
        ' finding's text.
        Return capitulo
    End Function

    ''' <summary>
    ''' From a chapter not complied: the finding the norms results raise for it, a finding of the
    ''' auditor's with its refusal and edit, the analysis showing the reason and the norm, and a
    ''' validation not accepted.
    ''' </summary>
    <Fact>
    Public Sub HallazgosDelCapituloIncumplidoSeCreanEditanAnalizanYValidan()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim estudio As Dictionary(Of String, Object) = CrearEstudio(idEmpresa)
            Dim navegador As SitioTests.Navegador = Ingresar()
            AbrirAuditoria(navegador, idEmpresa, Date.Today)
            Dim idPlan As Integer = CInt(Escalar("SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e", New CmdParameter("@e", idEmpresa)))
            Dim plan As New CmdParameter("@p", idPlan)
            Dim motivo As String = Unico("Motivo")
            ' The reason's name is kept so the analysis page can be checked for it.
            Dim capitulo As String = ResponderGuiaNormas(navegador, idEmpresa, idPlan, estudio, motivo)

            ' The results of norms: the office, its chapter at 0 % compliance, and the chapter's own finding.
            Dim pagina As String = navegador.Obtener("AuditoriaSGR/EjecucionAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan & "&Opcion=2")
            ' With Opcion=2, lnkCumplimientoNormas leads to the norms results page.
            pagina = Pulsar(navegador, pagina, "lnkCumplimientoNormas")
            Assert.Equal("/AuditoriaSGR/VerResultadosAuditoriaNormas.aspx", navegador.Direccion.AbsolutePath)
            pagina = Pulsar(navegador, pagina, "lnkVerCumplCapitulos")
            Assert.Equal("/AuditoriaSGR/ListarAreasOficinasParaCumplNormas.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(CStr(estudio("oficina")), pagina)
            ' The first lnkVerCapitulos opens the chapters of the only office.
            pagina = PulsarEnGrilla(navegador, pagina, "lnkVerCapitulos")
            Assert.Equal("/AuditoriaSGR/VerCumplNormasPorCapitulo.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(capitulo, pagina)
            pagina = PulsarEnGrilla(navegador, pagina, "lnkVerHallazgos")
            Assert.Equal("/AuditoriaSGR/ListarHallazgosCumplNormas.aspx", navegador.Direccion.AbsolutePath)
            ' The plan's single norms finding at this point is the raised one, and its description
            ' names the chapter.
            Dim automatico As String = CStr(Escalar("SELECT descripcionHallazgo FROM HallazgoCumplimientoNorma WHERE idPlanAuditoria = @p", plan))
            Assert.Contains(capitulo, automatico)
            Assert.Contains(automatico, pagina)

            ' A finding of the auditor's: the empty description is refused, then it is saved, listed and edited.
            pagina = Boton(navegador, pagina, "btnAgregar")
            Dim hallazgo As String = Unico("Hallazgo")
            ' This time the description is the empty field, so the refusal comes from it while the
            ' detail is filled.
            pagina = Boton(navegador, pagina, "btnAceptar", "txtDescripcion", "", "txtDetalle", "Detalle")
            Assert.Contains("Este campo es obligatorio.", pagina)
            pagina = Boton(navegador, pagina, "btnAceptar", "txtDescripcion", hallazgo, "txtDetalle", "Detalle")
            Assert.Contains("La información se guardó correctamente.", pagina)
            pagina = Boton(navegador, pagina, "btnVolver")
            Assert.Contains(hallazgo, pagina)
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", EnFila(pagina, hallazgo, "lnkEditar")}, {"__EVENTARGUMENT", ""}})
            pagina = Boton(navegador, pagina, "btnAceptar", "txtDescripcion", hallazgo & " cambiado", "txtDetalle", "Detalle cambiado")
            ' Looked up by its new description, the finding holds the new detail as well.
            Assert.Equal("Detalle cambiado", CStr(Escalar("SELECT detalleHallazgo FROM HallazgoCumplimientoNorma WHERE descripcionHallazgo = @d", New CmdParameter("@d", hallazgo & " cambiado"))))

            ' The analysis of the chapter's finding: its cause leads to the norm not complied; impact and recommendation are kept.
            pagina = Boton(navegador, pagina, "btnVolver")
            ' The analysis link in the raised finding's row, picked by its description.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", EnFila(pagina, automatico, "lnkAnalisis")}, {"__EVENTARGUMENT", ""}})
            Assert.Equal("/AuditoriaSGR/AnalisisHallazgoCumplNorma.aspx", navegador.Direccion.AbsolutePath)
            ' The cause shown on the analysis page is the reason chosen when the norm was
            ' answered.
            Assert.Contains(motivo, pagina)
            ' lnkVerNormas lists the norms behind that reason with their answer.
            pagina = PulsarEnGrilla(navegador, pagina, "lnkVerNormas")
            Assert.Equal("/AuditoriaSGR/ListarNormasPorMotivoIncumplimiento.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains("No se cumple", pagina)
            ' Volver returns to the analysis page so impact and recommendation can be saved.
            pagina = Boton(navegador, pagina, "btnVolver")
            ' The first bare option labelled Alta; its value is posted for both impact and
            ' priority.
            Dim alta As String = Regex.Match(pagina, "<option value=""(\d+)"">Alta<").Groups(1).Value
            pagina = Boton(navegador, pagina, "btnGuardar", "txtImpacto", "Multas", "drpImpacto", alta, "txtRecomendacion", "Escribir el manual", "drpPrioridad", alta)
            Assert.Contains("La información se guardó correctamente.", pagina)
            Dim fila As New CmdParameter("@d", automatico)
            Assert.Equal("Escribir el manual", CStr(Escalar("SELECT recomendacion FROM HallazgoCumplimientoNorma WHERE descripcionHallazgo = @d", fila)))

            ' Its validation: reviewed with whom, not accepted.
            pagina = Boton(navegador, pagina, "btnVolver")
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", EnFila(pagina, automatico, "lnkValidacion")}, {"__EVENTARGUMENT", ""}})
            ' rbtAceptado "2" stores aceptado false, the opposite of "1" in the threat test.
            pagina = Boton(navegador, pagina, "btnGuardar", "txtRevisado", "Gerente", "rbtAceptado", "2")
            Assert.Contains("La información se guardó correctamente.", pagina)
            Assert.Equal("Gerente", CStr(Escalar("SELECT revisadoCon FROM HallazgoCumplimientoNorma WHERE descripcionHallazgo = @d", fila)))
            Assert.False(CBool(Escalar("SELECT aceptado FROM HallazgoCumplimientoNorma WHERE descripcionHallazgo = @d", fila)))
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    ''' <summary>
    ''' With both guides answered "not complied", walks the controls and norms results: percentages
    ''' by area and office, the findings reached from the area, the scenario and category pages, the
    ''' two-part reports, and the norms report by area.
    ''' </summary>
    <Fact>
    Public Sub ResultadosPorcentajesEInformeDeLaAuditoria()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim estudio As Dictionary(Of String, Object) = CrearEstudio(idEmpresa)
            Dim navegador As SitioTests.Navegador = Ingresar()
            AbrirAuditoria(navegador, idEmpresa, Date.Today)
            Dim idPlan As Integer = CInt(Escalar("SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e", New CmdParameter("@e", idEmpresa)))
            GenerarGuiaControles(navegador, idEmpresa, idPlan, estudio)
            ' The controls guide is answered first; the norms guide and its chapter follow for the
            ' norms half.
            ResponderGuiaControles(navegador, idEmpresa, idPlan, Unico("Motivo"), "Nunca")
            Dim capitulo As String = ResponderGuiaNormas(navegador, idEmpresa, idPlan, estudio, Unico("Motivo"))
            Dim area As String = CStr(estudio("area"))
            Dim oficina As String = CStr(estudio("oficina"))

            ' Controls: the offices' results raise the finding of the threat not complied; the area is at 0 % and, from it,
            ' its findings and its office are shown; scenarios and categories open without rows.
            Dim resultados As String = "AuditoriaSGR/VerResultadosAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan
            ' Visiting the threats results is what raises the threat's finding, so it has to come
            ' before the finding's description is read below. The page returned is not used.
            Pulsar(navegador, navegador.Obtener(resultados), "lnkVerCumplAmenazas")
            ' Each results page is reached fresh from the results address, so one step's
            ' navigation does not affect the next.
            Dim pagina As String = Pulsar(navegador, navegador.Obtener(resultados), "lnkVerCumplAreas")
            Assert.Equal("/AuditoriaSGR/VerPorcentajeCumplControlesPorArea.aspx", navegador.Direccion.AbsolutePath)
            ' The fragment ties the area's name cell to a next cell holding 0, the area's
            ' compliance. A change in the grid's markup breaks this check.
            Assert.Contains(area & "</span></td><td>0</td>", pagina)
            Dim hallazgo As String = CStr(Escalar("SELECT descripcionHallazgo FROM HallazgoCumplimientoControl WHERE idPlanAuditoria = @p", New CmdParameter("@p", idPlan)))
            ' The area page itself lists no finding; lnkVerHallazgos is needed to see it.
            Assert.DoesNotContain(hallazgo, pagina)
            pagina = PulsarEnGrilla(navegador, pagina, "lnkVerHallazgos")
            Assert.Contains(hallazgo, pagina)
            ' lnkVerOficinas on the findings page leads to the office percentages; its path and
            ' the office name are checked.
            pagina = PulsarEnGrilla(navegador, pagina, "lnkVerOficinas")
            Assert.Equal("/AuditoriaSGR/VerPorcentajeCumplControlesPorOficina.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(oficina, pagina)
            ' The scenario and category pages only have to open; the study has no scenario, and no
            ' category rows are asserted.
            Pulsar(navegador, navegador.Obtener(resultados), "lnkVerCumplEscenarios")
            Assert.Equal("/AuditoriaSGR/VerPorcentajeCumplControlesPorEscenario.aspx", navegador.Direccion.AbsolutePath)
            Pulsar(navegador, navegador.Obtener(resultados), "lnkVerCumplCategorias")
            Assert.Equal("/AuditoriaSGR/VerPorcentajeCumplControlesPorCategoria.aspx", navegador.Direccion.AbsolutePath)

            ' The audit report: study and area in part A, the finding with its cause in part B.
            pagina = Pulsar(navegador, navegador.Obtener(resultados), "lnkImformeAud")
            Assert.Equal("/AuditoriaSGR/InformeAuditoriaParteA.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(area, pagina)
            ' lnkSiguiente moves from part A to part B of the report. Part B shows the finding.
            pagina = Pulsar(navegador, pagina, "lnkSiguiente")
            Assert.Equal("/AuditoriaSGR/InformeAuditoriaParteB.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(hallazgo, pagina)

            ' Norms: the chapters' results raise the chapter's finding; the area and its office at 0 %, the finding, and the
            ' report of norms in two parts.
            Dim normas As String = "AuditoriaSGR/VerResultadosAuditoriaNormas.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan
            ' As for controls, visiting the chapters results raises the chapter's finding before
            ' it is looked for below.
            Pulsar(navegador, navegador.Obtener(normas), "lnkVerCumplCapitulos")
            pagina = Pulsar(navegador, navegador.Obtener(normas), "lnkVerCumplAreas")
            Assert.Equal("/AuditoriaSGR/VerPorcentajeCumplNormasPorArea.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(area, pagina)
            pagina = PulsarEnGrilla(navegador, pagina, "lnkVerOficinas")
            Assert.Equal("/AuditoriaSGR/VerPorcentajeCumplNormasPorOficina.aspx", navegador.Direccion.AbsolutePath)
            ' From the office percentages, lnkVerHallazgos lists the chapter's finding, whose text
            ' holds the chapter's name.
            pagina = PulsarEnGrilla(navegador, pagina, "lnkVerHallazgos")
            Assert.Contains(capitulo, pagina)
            pagina = Pulsar(navegador, navegador.Obtener(normas), "lnkImformeAud")
            Assert.Equal("/AuditoriaSGR/InformeAuditoriaCumplNormasParteA.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(area, pagina)
            pagina = Pulsar(navegador, pagina, "lnkSiguiente")
            Assert.Equal("/AuditoriaSGR/InformeAuditoriaCumplNormasParteB.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(capitulo, pagina)
            ' The area percentages page is opened by address and its report button is pressed.
            pagina = Boton(navegador, navegador.Obtener("AuditoriaSGR/VerPorcentajeCumplNormasPorArea.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan), "btnReporte")
            Assert.Equal("/Reportes/AuditoriaSGR/ReporteCumplNormasPorAreas.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(area, pagina)
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the reports of the controls audit straight from their pages' addresses with btnReporte
    ''' and checks each shows the seeded names: the threat's findings page with its Volver, the
    ''' office findings, compliance by area and office, reasons by area, and the audit report.
    ''' </summary>
    <Fact>
    Public Sub ReportesDeLaAuditoriaMuestranSusFilas()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim estudio As Dictionary(Of String, Object) = CrearEstudio(idEmpresa)
            Dim navegador As SitioTests.Navegador = Ingresar()
            AbrirAuditoria(navegador, idEmpresa, Date.Today)
            Dim idPlan As Integer = CInt(Escalar("SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e", New CmdParameter("@e", idEmpresa)))
            GenerarGuiaControles(navegador, idEmpresa, idPlan, estudio)
            Dim motivo As String = Unico("Motivo")
            ResponderGuiaControles(navegador, idEmpresa, idPlan, motivo, "Nunca")
            ' The same query string serves every page opened below.
            Dim consulta As String = "?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan

            ' The threat's findings before any is raised: Volver leads back to the office's threats.
            Dim idAmenazaAuditoria As Object = Escalar("SELECT idEstudioAmenazaAuditoria FROM EstudioAmenazaOficinaAuditoria WHERE idEstudioAmenaza = @m", New CmdParameter("@m", estudio("idEstudioAmenaza")))
            ' The findings page is opened by address with the threat's audit id, before any
            ' results page has raised a finding. Its Volver must still lead back to the office's
            ' threats.
            Dim amenazas As String = Boton(navegador, navegador.Obtener("AuditoriaSGR/ListarHallazgosSGR.aspx?IdEstudioAmenazaAuditoria=" & CStr(idAmenazaAuditoria) & "&IdEmpresa=" & idEmpresa), "btnVolver")
            Assert.Equal("/AuditoriaSGR/VerCumplimientoControlesPorAmenaza.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(CStr(estudio("amenaza")), amenazas)

            ' The findings of the audited offices, from the list of offices.
            Dim pagina As String = Boton(navegador, navegador.Obtener("AuditoriaSGR/ListarOficinasDeAuditoriaSGR.aspx" & consulta), "btnReporte")
            ' The findings report of the audited offices lists the threat.
            Assert.Equal("/Reportes/AuditoriaSGR/ReporteHallazgosAuditoriaSGR.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(CStr(estudio("amenaza")), pagina)

            ' Compliance by area and by office, the reasons by area, and the audit report.
            pagina = Boton(navegador, navegador.Obtener("AuditoriaSGR/VerPorcentajeCumplControlesPorArea.aspx" & consulta), "btnReporte")
            Assert.Equal("/Reportes/AuditoriaSGR/ReporteCumplControlesPorAreas.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(CStr(estudio("area")), pagina)
            ' The office percentages page also needs the study area's id in the address.
            pagina = Boton(navegador, navegador.Obtener("AuditoriaSGR/VerPorcentajeCumplControlesPorOficina.aspx" & consulta & "&IdEstudioArea=" & CStr(estudio("idEstudioArea"))), "btnReporte")
            Assert.Equal("/Reportes/AuditoriaSGR/ReporteCumplControlesPorOficina.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(CStr(estudio("oficina")), pagina)
            ' drpReportes "1" picks the reasons-by-area report, as the path asserted next shows.
            pagina = Boton(navegador, navegador.Obtener("AuditoriaSGR/VerAnalisisIncumplControles.aspx" & consulta & "&Opcion=1"), "btnReporte", "drpReportes", "1")
            Assert.Equal("/Reportes/AuditoriaSGR/ReporteMotivosIncumplControlesPorArea.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(CStr(estudio("oficina")), pagina)
            pagina = Boton(navegador, navegador.Obtener("AuditoriaSGR/InformeAuditoriaParteA.aspx" & consulta), "btnReporte")
            Assert.Equal("/Reportes/AuditoriaSGR/ReporteInformeAuditoriaSGR.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(CStr(estudio("area")), pagina)
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    ''' <summary>
    ''' What the study and configuration screens leave for the treatment plan of the study's threat: the threat in a
    ''' scenario, one treatment alternative of the company's own for it, the company's action states, manageability, effectiveness and risk
    ''' states (copied from company 1), and a position of the area with two officials.
    ''' </summary>
    Private Shared Sub CompletarParaTratamiento(ByVal idEmpresa As Integer, ByVal estudio As Dictionary(Of String, Object))
        ' @e stamps the copied and new rows with the company; @m is the study's threat.
        Dim e As New CmdParameter("@e", idEmpresa)
        Dim m As New CmdParameter("@m", estudio("idEstudioAmenaza"))
        ' A scenario of the company, put into the study and linked to the study's threat through
        ' the next two inserts.
        Dim idEscenario As Integer = CInt(Escalar("INSERT INTO Escenario (idEmpresa, descripcionEscenario, codigo) VALUES (@e, @n, 'E1'); SELECT SCOPE_IDENTITY()", e, New CmdParameter("@n", Unico("Escenario"))))
        Dim idEstudioEscenario As Integer = CInt(Escalar("INSERT INTO EstudioEscenario (idEscenario, idEstudio) VALUES (@c, @s); SELECT SCOPE_IDENTITY()",
                                                         New CmdParameter("@c", idEscenario), New CmdParameter("@s", estudio("idEstudio"))))
        Escalar("INSERT INTO EstudioAmenazaEscenario (idEstudioEscenario, idEstudioAmenaza) VALUES (@c, @m)", New CmdParameter("@c", idEstudioEscenario), m)
        ' Each entry is "Table (columns) SELECT columns". The table name is the text before the
        ' first space, so every entry must start with it followed by a space.
        For Each tabla As String In {"EstadoRecomendacion (idDescripcion, idEmpresa, valorRecomendacion) SELECT idDescripcion, @e, valorRecomendacion",
                                     "ManejabilidadRiesgoResidual (idDescripcion, idEmpresa) SELECT idDescripcion, @e",
                                     "EfectividadTratamiento (idDescripcion, idEmpresa) SELECT idDescripcion, @e",
                                     "EstadoRiesgo (idDescripcion, idEmpresa) SELECT idDescripcion, @e"}
            ' Worked case: "EstadoRiesgo (idDescripcion, idEmpresa) SELECT idDescripcion, @e"
            ' becomes "INSERT INTO EstadoRiesgo (idDescripcion, idEmpresa) SELECT idDescripcion,
            ' @e FROM EstadoRiesgo WHERE idEmpresa = 1", a copy of company 1's rows under the new
            ' company.
            Escalar("INSERT INTO " & tabla & " FROM " & tabla.Substring(0, tabla.IndexOf(" "c)) & " WHERE idEmpresa = 1", e)
        Next
        ' The alternative's text lives in DescripcionModificada. The alternative row points to it
        ' by id and is then linked to the study's threat.
        Dim idDescripcion As Integer = CInt(Escalar("INSERT INTO DescripcionModificada (texto, idEmpresa) VALUES ('Evitar', @e); SELECT SCOPE_IDENTITY()", e))
        Dim idAlternativa As Integer = CInt(Escalar("INSERT INTO AlternativaTratamiento (idDescripcion, idEmpresa) VALUES (@d, @e); SELECT SCOPE_IDENTITY()", New CmdParameter("@d", idDescripcion), e))
        Escalar("INSERT INTO EstudioAmenazaAlternativa (idAlternativa, idEstudioAmenaza) VALUES (@a, @m)", New CmdParameter("@a", idAlternativa), m)
        ' The position belongs to the study's area, which is what the follow-up pages' area and
        ' position lists are filled with.
        Dim idCargo As Integer = CInt(Escalar("INSERT INTO Cargo (idEmpresa, idArea, nombreCargo, codigo) VALUES (@e, @a, 'Jefe', 'J1'); SELECT SCOPE_IDENTITY()", e, New CmdParameter("@a", estudio("idArea"))))
        ' The ids are added to the caller's dictionary; the follow-up tests read them from there.
        estudio("idCargo") = idCargo
        estudio("idEjecutor") = CInt(Escalar("INSERT INTO Funcionario (idCargo, nombreFuncionario, idEmpresa, codigo) VALUES (@c, 'Ana Ejecutora', @e, 'F1'); SELECT SCOPE_IDENTITY()", New CmdParameter("@c", idCargo), e))
        ' Two officials of the same position, so executor and supervisor can differ. The tests use
        ' this to pass the same-person check.
        estudio("idSupervisor") = CInt(Escalar("INSERT INTO Funcionario (idCargo, nombreFuncionario, idEmpresa, codigo) VALUES (@c, 'Luis Supervisor', @e, 'F2'); SELECT SCOPE_IDENTITY()", New CmdParameter("@c", idCargo), e))
    End Sub

    ''' <summary>
    ''' From a threat partly complied: a treatment action with its refusal, a follow-up with
    ''' distinct executor and supervisor and its dates, an alert with its type refusal,
    ''' effectiveness, and the action's state changes with and without a reason.
    ''' </summary>
    <Fact>
    Public Sub PlanDeTratamientoDelIncumplimientoDeControles()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim estudio As Dictionary(Of String, Object) = CrearEstudio(idEmpresa)
            CompletarParaTratamiento(idEmpresa, estudio)
            Dim navegador As SitioTests.Navegador = Ingresar()
            AbrirAuditoria(navegador, idEmpresa, Date.Today)
            Dim idPlan As Integer = CInt(Escalar("SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e", New CmdParameter("@e", idEmpresa)))
            GenerarGuiaControles(navegador, idEmpresa, idPlan, estudio)
            ' "Se cumple parcialmente" with comment "A medias" leaves the threat in the plan, as
            ' the next lines show.
            ResponderGuiaControles(navegador, idEmpresa, idPlan, Unico("Motivo"), "A medias", "Se cumple parcialmente")
            ' With Opcion=3, lnkCumplimientoControles leads to the treatment plan's steps.
            Dim pasos As String = "AuditoriaSGR/EjecucionAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan & "&Opcion=3"

            ' The plan holds the threat whose protection is not appropriate: a treatment action for it (the empty one is refused).
            Dim pagina As String = Pulsar(navegador, navegador.Obtener(pasos), "lnkCumplimientoControles")
            Assert.Equal("/AuditoriaSGR/PasosPlanTratamientoSGR.aspx", navegador.Direccion.AbsolutePath)
            ' lnkDefinicionPlan lists the threats the plan holds, the study's threat among them.
            pagina = Pulsar(navegador, pagina, "lnkDefinicionPlan")
            Assert.Contains(CStr(estudio("amenaza")), pagina)
            pagina = PulsarEnGrilla(navegador, pagina, "lnkVerAcciones")
            pagina = Boton(navegador, pagina, "btnAdicionarAT")
            Assert.Equal("/AuditoriaSGR/EditarAccionTratamientoCumplControles.aspx", navegador.Direccion.AbsolutePath)
            ' Singleline lets ".*?" cross lines. Being lazy, it stops at the first numbered option
            ' after the list's name, which skips a blank first item. That option is the company's
            ' own alternative.
            Dim alternativa As String = Regex.Match(pagina, "drpAlternativaTratamiento.*?<option value=""(\d+)""", RegexOptions.Singleline).Groups(1).Value
            Dim prioridad As String = Regex.Match(pagina, "<option value=""(\d+)"">Alta<").Groups(1).Value
            ' Only the action's description is empty, so the refusal comes from it.
            pagina = Boton(navegador, pagina, "btnAceptar", "txtDescAccionTratamiento", "", "txtDetalleAccionTratamiento", "Detalle", "drpAlternativaTratamiento", alternativa, "drpPrioridad", prioridad)
            Assert.Contains("Este campo es obligatorio.", pagina)
            Dim accion As String = Unico("Accion")
            pagina = Boton(navegador, pagina, "btnAceptar", "txtDescAccionTratamiento", accion, "txtDetalleAccionTratamiento", "Detalle", "drpAlternativaTratamiento", alternativa, "drpPrioridad", prioridad)
            Assert.Contains("La información se guardó correctamente.", pagina)
            ' The action is found by its description, which relies on the name from Unico being
            ' distinct.
            Dim idAccion As Integer = CInt(Escalar("SELECT idAccionTratamiento FROM AccionTratamiento WHERE descripcionAccion = @a", New CmdParameter("@a", accion)))
            Dim fila As New CmdParameter("@id", idAccion)

            ' The follow-up: the same official as executor and supervisor is refused; two officials and the dates are kept.
            pagina = Pulsar(navegador, navegador.Obtener("AuditoriaSGR/PasosPlanTratamientoSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan), "lnkPlaneacionSeguimiento")
            ' The follow-up planning list shows the new action under lnkVerPlan; lnkEditarPlan
            ' then opens its editor.
            pagina = PulsarEnGrilla(navegador, pagina, "lnkVerPlan")
            Assert.Contains(accion, pagina)
            pagina = PulsarEnGrilla(navegador, pagina, "lnkEditarPlan")
            Assert.Equal("/AuditoriaSGR/EditarPlanSeguimientoAmenazaCumplControles.aspx", navegador.Direccion.AbsolutePath)
            Dim area As String = CStr(estudio("idArea"))
            Dim cargo As String = CStr(estudio("idCargo"))
            ' The lists cascade. Each AutoPostBack reposts every earlier choice with the new one,
            ' so the page rebuilds the lists in order and the values posted at Guardar are among
            ' those loaded.
            pagina = Pulsar(navegador, pagina, "drpAreaOrgEjecutora", "", New Dictionary(Of String, String) From {{"drpAreaOrgEjecutora", area}})
            pagina = Pulsar(navegador, pagina, "drpCargoEjecutor", "", New Dictionary(Of String, String) From {{"drpAreaOrgEjecutora", area}, {"drpCargoEjecutor", cargo}})
            pagina = Pulsar(navegador, pagina, "drpAreaOrgSupervisora", "", New Dictionary(Of String, String) From {{"drpAreaOrgEjecutora", area}, {"drpCargoEjecutor", cargo}, {"drpAreaOrgSupervisora", area}})
            pagina = Pulsar(navegador, pagina, "drpCargoSupervisor", "", New Dictionary(Of String, String) From {{"drpAreaOrgEjecutora", area}, {"drpCargoEjecutor", cargo}, {"drpAreaOrgSupervisora", area}, {"drpCargoSupervisor", cargo}})
            ' Commitment twenty days ahead and follow-up ten days ahead, so the follow-up falls
            ' before the commitment.
            Dim compromiso As Date = Date.Today.AddDays(20)
            Dim seguimiento As Date = Date.Today.AddDays(10)
            ' Names and values alternate, eight pairs and sixteen items. The last pair puts the
            ' executor in the supervisor's place, which the first save must refuse.
            Dim seguimientoCampos As String() = {"drpAreaOrgEjecutora", area, "drpCargoEjecutor", cargo, "drpAreaOrgSupervisora", area, "drpCargoSupervisor", cargo,
                                      "txtFechaCompromiso", compromiso.ToString("dd/MM/yyyy"), "txtFechaDeSeguimiento", seguimiento.ToString("dd/MM/yyyy"),
                                      "drpFuncionarioEjecutor", CStr(estudio("idEjecutor")), "drpFuncionarioSupervisor", CStr(estudio("idEjecutor"))}
            pagina = Boton(navegador, pagina, "btnGuardar", seguimientoCampos)
            Assert.Contains("no pueden ser el mismo", pagina)
            ' Index Length − 1 (15) is the value of drpFuncionarioSupervisor; it is swapped for
            ' the other official.
            seguimientoCampos(seguimientoCampos.Length - 1) = CStr(estudio("idSupervisor"))
            pagina = Boton(navegador, pagina, "btnGuardar", seguimientoCampos)
            Assert.Contains("La información se guardó correctamente.", pagina)
            Assert.Equal(CInt(estudio("idSupervisor")), CInt(Escalar("SELECT idFuncionarioSupervisor FROM AccionTratamiento WHERE idAccionTratamiento = @id", fila)))
            ' Date.Today carries no time, so the stored commitment date compares equal only if it
            ' was stored as that day.
            Assert.Equal(compromiso, CDate(Escalar("SELECT fechaCompromiso FROM AccionTratamiento WHERE idAccionTratamiento = @id", fila)))

            ' An alert of the action for the executor.
            pagina = Boton(navegador, pagina, "btnAlertas")
            ' btnAlertas opens the alert editor for the action.
            Assert.Equal("/AuditoriaSGR/EditarRecordatorioCumplControles.aspx", navegador.Direccion.AbsolutePath)
            ' Choosing the area fills the officials' checkboxes, one of which is ticked below.
            pagina = Pulsar(navegador, pagina, "drpArea", "", New Dictionary(Of String, String) From {{"drpArea", area}})
            ' The first numbered alert type after the list's name, skipping its blank item.
            Dim tipo As String = Regex.Match(pagina, "drpTipoAlerta.*?<option value=""(\d+)""", RegexOptions.Singleline).Groups(1).Value
            ' The alert date is the follow-up day minus two, eight days from today. The first
            ' official's checkbox is ticked.
            Dim valores As New Dictionary(Of String, String) From {
                {P & "btnGuardar", "Guardar"}, {P & "txtFechaAlerta", seguimiento.AddDays(-2).ToString("dd/MM/yyyy")}, {P & "drpTipoAlerta", tipo},
                {P & "txtAsunto", "Revisar avance"}, {P & "txtMensajeAlerta", "Revisar el avance"}, {P & "drpArea", area}, {Campos(pagina, "$chkFuncionario")(0), "on"}}
            ' The alert type left at its blank first item is refused with the page's message; nothing is stored.
            Dim sinTipo As New Dictionary(Of String, String)(valores)
            ' The copy lets the type be blanked here while valores keeps it for the save that
            ' follows.
            sinTipo(P & "drpTipoAlerta") = ""
            Assert.Contains("Debe seleccionar el tipo de alerta.", navegador.Enviar(Actual(navegador), pagina, sinTipo))
            ' The refused post stored no alert with this subject.
            Assert.Equal(0L, CLng(Escalar("SELECT COUNT(*) FROM Alerta WHERE idAccionTratamiento = @id AND asuntoAlerta = 'Revisar avance'", fila)))
            pagina = navegador.Enviar(Actual(navegador), pagina, valores)
            Assert.Contains("La información se guardó correctamente.", pagina)
            ' One official linked to the saved alert.
            Assert.Equal(1L, CLng(Escalar("SELECT COUNT(*) FROM AlertaFuncionario af, Alerta a WHERE af.idAlerta = a.idAlerta AND a.idAccionTratamiento = @id AND a.asuntoAlerta = 'Revisar avance'", fila)))

            ' The execution: the threat's effectiveness and the action's state "in progress" with its reason.
            pagina = Pulsar(navegador, navegador.Obtener("AuditoriaSGR/PasosPlanTratamientoSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan), "lnkEjecucionSeguimiento")
            ' lnkEjecucionSeguimiento opens the execution page of the plan.
            Assert.Equal("/AuditoriaSGR/EjecutarPlanSeguimientoCumplControles.aspx", navegador.Direccion.AbsolutePath)
            Dim efectivo As String = Regex.Match(pagina, "<option value=""(\d+)"">Efectivo<").Groups(1).Value
            Dim abierto As String = Regex.Match(pagina, "<option value=""(\d+)"">Abierto<").Groups(1).Value
            ' The threat's value is the first numbered option after drpAmenazas.
            Dim amenaza As String = Regex.Match(pagina, "drpAmenazas.*?<option[^>]*value=""(\d+)""", RegexOptions.Singleline).Groups(1).Value
            pagina = Boton(navegador, pagina, "btnGuardar", "drpAmenazas", amenaza, "drpEfectividades", efectivo, "drpEstadosRiesgo", abierto)
            ' The plan row of the study's threat holds the effectiveness just posted.
            Assert.Equal(CInt(efectivo), CInt(Escalar("SELECT idEfectividad FROM PlanMejoramientoAmenaza WHERE idEstudioAmenaza = @m", New CmdParameter("@m", estudio("idEstudioAmenaza")))))
            pagina = PulsarEnGrilla(navegador, pagina, "lnkSeleccionarEstado")
            Assert.Equal("/AuditoriaSGR/SeleccionarEstadoAccionMejCumplControles.aspx", navegador.Direccion.AbsolutePath)
            ' A new action starts with "Pendiente" selected.
            Assert.Matches("<option selected=""selected"" value=""\d+"">Pendiente<", pagina)
            ' The match stops before the accented letter of the label, so it works however that
            ' letter is written in the HTML.
            Dim enEjecucion As String = Regex.Match(pagina, "<option value=""(\d+)"">En ejecuci").Groups(1).Value
            ' Choosing "in progress" leads to the reasons page, as the path asserted next shows.
            pagina = Pulsar(navegador, pagina, "drpEstadosAT", "", New Dictionary(Of String, String) From {{"drpEstadosAT", enEjecucion}})
            Assert.Equal("/AuditoriaSGR/SelMotivoEstadoAccionCumplControles.aspx", navegador.Direccion.AbsolutePath)
            pagina = Boton(navegador, pagina, "btnVolver")
            Assert.Contains("Debe seleccionar al menos un motivo.", pagina)
            pagina = Boton(navegador, pagina, "btnAgregar")
            pagina = Boton(navegador, pagina, "btnAgregarMotivo", "txtDescripcionMotivo", "Falta presupuesto")
            Assert.Contains("La información se guardó correctamente.", pagina)
            pagina = Boton(navegador, pagina, "btnVolver")
            ' The new reason is ticked and saved; the page returns to the state page.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{P & "btnVolver", "Guardar y volver"}, {Campos(pagina, "$chkMotivo")(0), "on"}})
            Assert.Equal("/AuditoriaSGR/SeleccionarEstadoAccionMejCumplControles.aspx", navegador.Direccion.AbsolutePath)
            Assert.Equal(CInt(enEjecucion), CInt(Escalar("SELECT idEstadoAccion FROM AccionTratamiento WHERE idAccionTratamiento = @id", fila)))
            ' The chosen reason is stored as selected for the action.
            Assert.True(CBool(Escalar("SELECT seleccionado FROM MotivoEstadoRecomendacion WHERE idAccionTratamiento = @id", fila)))

            ' "Terminada" (value 5) asks for no reason: the page stays, the action's reasons are dropped, and saving keeps the state.
            Dim terminada As String = Regex.Match(pagina, "<option value=""(\d+)"">Terminada<").Groups(1).Value
            ' Choosing "Terminada" raises no reasons page; the navigator stays on the state page.
            pagina = Pulsar(navegador, pagina, "drpEstadosAT", "", New Dictionary(Of String, String) From {{"drpEstadosAT", terminada}})
            Assert.Equal("/AuditoriaSGR/SeleccionarEstadoAccionMejCumplControles.aspx", navegador.Direccion.AbsolutePath)
            Assert.Equal(0L, CLng(Escalar("SELECT COUNT(*) FROM MotivoEstadoRecomendacion WHERE idAccionTratamiento = @id", fila)))
            ' Saving posts the state again with a comment; the state stored afterwards is
            ' "Terminada".
            Assert.Contains("La información se guardó correctamente.", Boton(navegador, pagina, "btnGuardar", "drpEstadosAT", terminada, "txtComentario", "Hecho"))
            Assert.Equal(CInt(terminada), CInt(Escalar("SELECT idEstadoAccion FROM AccionTratamiento WHERE idAccionTratamiento = @id", fila)))
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    ''' <summary>
    ''' From a chapter partly complied: empty statistics, an improvement action with its refusal,
    ''' follow-up with distinct officials and a reminder, effectiveness, the action in progress with
    ''' its reason, the refusal to leave its reasons unticked, and statistics that list the action.
    ''' </summary>
    <Fact>
    Public Sub PlanDeMejoramientoDelIncumplimientoDeNormas()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim estudio As Dictionary(Of String, Object) = CrearEstudio(idEmpresa)
            CompletarParaTratamiento(idEmpresa, estudio)
            Dim navegador As SitioTests.Navegador = Ingresar()
            AbrirAuditoria(navegador, idEmpresa, Date.Today)
            Dim idPlan As Integer = CInt(Escalar("SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e", New CmdParameter("@e", idEmpresa)))
            ' The answer "Se cumple parcialmente" keeps the chapter in the improvement plan.
            Dim capitulo As String = ResponderGuiaNormas(navegador, idEmpresa, idPlan, estudio, Unico("Motivo"), "Se cumple parcialmente")
            ' The steps address is reused to reach planning and execution fresh.
            Dim pasos As String = "AuditoriaSGR/PasosPlanMejoramientoCapitulo.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan

            ' Before any improvement action, the plan's statistics open with nothing counted.
            Dim vacia As String = Boton(navegador, Pulsar(navegador, navegador.Obtener(pasos), "lnkEjecucionSeguimiento"), "btnEstadisticasAT")
            Assert.Equal("/AuditoriaSGR/VerEstadisticasEstadoAccionesCumplNormas.aspx", navegador.Direccion.AbsolutePath)
            ' The fragment ties the percentage cell's markup to a value of 0; a change in the
            ' grid's markup breaks this check.
            Assert.Contains("Porcentaje</td><td style=""height:20px;width:70px;""><span>0</span>", vacia)

            ' The plan holds the chapter whose protection is not appropriate: an improvement action for it (the empty one is refused).
            Dim pagina As String = Pulsar(navegador, navegador.Obtener("AuditoriaSGR/EjecucionAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan & "&Opcion=3"), "lnkCumplimientoNormas")
            ' With Opcion=3, lnkCumplimientoNormas leads to the improvement plan's steps.
            Assert.Equal("/AuditoriaSGR/PasosPlanMejoramientoCapitulo.aspx", navegador.Direccion.AbsolutePath)
            pagina = Pulsar(navegador, pagina, "lnkDefinicionPlan")
            Assert.Contains(capitulo, pagina)
            pagina = PulsarEnGrilla(navegador, pagina, "lnkVerAcciones")
            pagina = Boton(navegador, pagina, "btnAdicionarAT")
            Assert.Equal("/AuditoriaSGR/EditarAccionMejoramientoAuditoria.aspx", navegador.Direccion.AbsolutePath)
            Dim alternativa As String = Regex.Match(pagina, "drpAlternativaTratamiento.*?<option value=""(\d+)""", RegexOptions.Singleline).Groups(1).Value
            Dim prioridad As String = Regex.Match(pagina, "<option value=""(\d+)"">Alta<").Groups(1).Value
            ' The refusal of an empty description is checked before the save that stores the
            ' action.
            pagina = Boton(navegador, pagina, "btnAceptar", "txtDescAccionTratamiento", "", "txtDetalleAccionTratamiento", "Detalle", "drpAlternativaTratamiento", alternativa, "drpPrioridad", prioridad)
            Assert.Contains("Este campo es obligatorio.", pagina)
            Dim accion As String = Unico("Accion")
            pagina = Boton(navegador, pagina, "btnAceptar", "txtDescAccionTratamiento", accion, "txtDetalleAccionTratamiento", "Detalle", "drpAlternativaTratamiento", alternativa, "drpPrioridad", prioridad)
            Assert.Contains("La información se guardó correctamente.", pagina)
            pagina = Boton(navegador, pagina, "btnVolver")
            ' After Volver, the action appears under lnkVerAcciones.
            pagina = PulsarEnGrilla(navegador, pagina, "lnkVerAcciones")
            Assert.Contains(accion, pagina)
            ' The action is identified by its description in every query below.
            Dim fila As New CmdParameter("@a", accion)

            ' The follow-up: the same official twice is refused; two officials and the dates are kept, and a reminder is added.
            pagina = Pulsar(navegador, navegador.Obtener(pasos), "lnkPlaneacionSeguimiento")
            pagina = PulsarEnGrilla(navegador, pagina, "lnkVerAcciones")
            ' EnFila picks lnkPlanear in the new action's row.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", EnFila(pagina, accion, "lnkPlanear")}, {"__EVENTARGUMENT", ""}})
            Assert.Equal("/AuditoriaSGR/IngresarPlaneacionSegAccionMejoramiento.aspx", navegador.Direccion.AbsolutePath)
            Dim area As String = CStr(estudio("idArea"))
            Dim cargo As String = CStr(estudio("idCargo"))
            pagina = Pulsar(navegador, pagina, "drpAreaOrgEjecutora", "", New Dictionary(Of String, String) From {{"drpAreaOrgEjecutora", area}})
            pagina = Pulsar(navegador, pagina, "drpCargoEjecutor", "", New Dictionary(Of String, String) From {{"drpAreaOrgEjecutora", area}, {"drpCargoEjecutor", cargo}})
            pagina = Pulsar(navegador, pagina, "drpAreaOrgSupervisora", "", New Dictionary(Of String, String) From {{"drpAreaOrgEjecutora", area}, {"drpCargoEjecutor", cargo}, {"drpAreaOrgSupervisora", area}})
            pagina = Pulsar(navegador, pagina, "drpCargoSupervisor", "", New Dictionary(Of String, String) From {{"drpAreaOrgEjecutora", area}, {"drpCargoEjecutor", cargo}, {"drpAreaOrgSupervisora", area}, {"drpCargoSupervisor", cargo}})
            Dim seguimiento As Date = Date.Today.AddDays(10)
            ' This time both officials are the supervisor, so the refused pair comes from the
            ' executor's side.
            Dim seguimientoCampos As String() = {"drpAreaOrgEjecutora", area, "drpCargoEjecutor", cargo, "drpAreaOrgSupervisora", area, "drpCargoSupervisor", cargo,
                                                 "txtFechaCompromiso", Date.Today.AddDays(20).ToString("dd/MM/yyyy"), "txtFechaDeSeguimiento", seguimiento.ToString("dd/MM/yyyy"),
                                                 "drpFuncionarioEjecutor", CStr(estudio("idSupervisor")), "drpFuncionarioSupervisor", CStr(estudio("idSupervisor"))}
            pagina = Boton(navegador, pagina, "btnGuardar", seguimientoCampos)
            Assert.Contains("no pueden ser el mismo", pagina)
            ' Index Length − 3 (13) is the value of drpFuncionarioEjecutor; with it set to the
            ' executor, the pair becomes distinct.
            seguimientoCampos(seguimientoCampos.Length - 3) = CStr(estudio("idEjecutor"))
            pagina = Boton(navegador, pagina, "btnGuardar", seguimientoCampos)
            Assert.Contains("La información se guardó correctamente.", pagina)
            Assert.Equal(CInt(estudio("idEjecutor")), CInt(Escalar("SELECT idFuncionarioEjecutor FROM AccionMejoramientoCapitulo WHERE descripcionAccion = @a", fila)))
            ' btnAlertas opens the reminder editor for the action.
            pagina = Boton(navegador, pagina, "btnAlertas")
            Assert.Equal("/AuditoriaSGR/EditarRecordatorioAuditoria.aspx", navegador.Direccion.AbsolutePath)
            pagina = Pulsar(navegador, pagina, "drpArea", "", New Dictionary(Of String, String) From {{"drpArea", area}})
            ' The reminder is saved without an alert type field, unlike the controls alert, and
            ' the page accepts it.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {
                {P & "btnGuardar", "Guardar"}, {P & "txtFechaAlerta", seguimiento.AddDays(-2).ToString("dd/MM/yyyy")}, {P & "txtAsunto", "Revisar el manual"},
                {P & "txtMensajeAlerta", "Revisar el avance"}, {P & "drpArea", area}, {Campos(pagina, "$chkFuncionario")(0), "on"}})
            Assert.Contains("La información se guardó correctamente.", pagina)
            ' One reminder with this subject for the action.
            Assert.Equal(1L, CLng(Escalar("SELECT COUNT(*) FROM RecordatorioAuditoria r, AccionMejoramientoCapitulo a WHERE r.idAccionMejoramientoAuditoria = a.idAccionMejoramientoAuditoria AND a.descripcionAccion = @a AND r.asuntoAlerta = 'Revisar el manual'", fila)))

            ' A new action starts pending (state value 3), and the statistics count it so.
            Assert.Contains(">Id 3 - Pendiente - 100%<", Boton(navegador, navegador.Obtener("AuditoriaSGR/EjecutarSeguimientoAccionesMejCumplNormas.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan), "btnEstadisticasAT"))
            ' The execution: the chapter's effectiveness, and the action "in progress" with its reason; the statistics count it.
            pagina = Pulsar(navegador, navegador.Obtener(pasos), "lnkEjecucionSeguimiento")
            ' The execution page lists the plan's chapter with its effectiveness list.
            Assert.Equal("/AuditoriaSGR/EjecutarSeguimientoAccionesMejCumplNormas.aspx", navegador.Direccion.AbsolutePath)
            Dim efectivo As String = Regex.Match(pagina, "<option value=""(\d+)"">Efectivo<").Groups(1).Value
            ' The effectiveness is posted with Guardar; the list's full name is read from the
            ' page.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{P & "btnGuardar", "Guardar"}, {Campos(pagina, "$drpEfectividad")(0), efectivo}})
            ' The company has one improvement plan row, which holds the effectiveness.
            Assert.Equal(CInt(efectivo), CInt(Escalar("SELECT idEfectividad FROM PlanMejoramientoAuditoria WHERE idEmpresa = @e", New CmdParameter("@e", idEmpresa))))
            pagina = PulsarEnGrilla(navegador, pagina, "lnkVerAcciones")
            ' Here lnkVerAcciones leads to the action's state page, where "Pendiente" is selected.
            Assert.Equal("/AuditoriaSGR/SeleccionarEstadoAccionMejCumplNormas.aspx", navegador.Direccion.AbsolutePath)
            Assert.Matches("<option selected=""selected"" value=""\d+"">Pendiente<", pagina)
            Dim enEjecucion As String = Regex.Match(pagina, "<option value=""(\d+)"">En ejecuci").Groups(1).Value
            Dim estado As String = Campos(pagina, "$drpEstadoAccion")(0)
            ' The comment is posted with the state change and is stored even though the page moves
            ' on to the reasons page.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", estado}, {"__EVENTARGUMENT", ""}, {estado, enEjecucion}, {Campos(pagina, "$txtComentario")(0), "Avanza"}})
            Assert.Equal("/AuditoriaSGR/SelMotivoEstadoAccionCumplNormas.aspx", navegador.Direccion.AbsolutePath)
            Assert.Equal("Avanza", CStr(Escalar("SELECT comentario FROM AccionMejoramientoCapitulo WHERE descripcionAccion = @a", fila)))
            pagina = Boton(navegador, pagina, "btnVolver")
            Assert.Contains("Debe seleccionar al menos un motivo.", pagina)
            pagina = Boton(navegador, pagina, "btnAgregar")
            pagina = Boton(navegador, pagina, "btnAgregarMotivo", "txtDescripcionMotivo", "Falta de personal")
            Assert.Contains("La información se guardó correctamente.", pagina)
            pagina = Boton(navegador, pagina, "btnVolver")
            ' The new reason is ticked and saved; the page returns to the state page.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{P & "btnVolver", "Guardar y volver"}, {Campos(pagina, "$chkMotivo")(0), "on"}})
            Assert.Equal("/AuditoriaSGR/SeleccionarEstadoAccionMejCumplNormas.aspx", navegador.Direccion.AbsolutePath)
            Assert.True(CBool(Escalar("SELECT m.seleccionado FROM MotivoEstadoAccionAuditoria m, AccionMejoramientoCapitulo a WHERE m.idAccionMejoramientoAuditoria = a.idAccionMejoramientoAuditoria AND a.descripcionAccion = @a", fila)))

            ' Back to the reasons through another state: unticking the only chosen reason is refused, and it stays chosen.
            Dim pendiente As String = Regex.Match(pagina, "<option value=""(\d+)"">Pendiente<").Groups(1).Value
            ' Choosing "Pendiente" also leads back to the reasons page here.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", estado}, {"__EVENTARGUMENT", ""}, {estado, pendiente}, {Campos(pagina, "$txtComentario")(0), "Avanza"}})
            Assert.Equal("/AuditoriaSGR/SelMotivoEstadoAccionCumplNormas.aspx", navegador.Direccion.AbsolutePath)
            ' Volver with no box ticked unticks the only chosen reason, and the page refuses it.
            Assert.Contains("Debe seleccionar al menos un motivo.", Boton(navegador, pagina, "btnVolver"))
            ' The refusal left the reason selected.
            Assert.True(CBool(Escalar("SELECT m.seleccionado FROM MotivoEstadoAccionAuditoria m, AccionMejoramientoCapitulo a WHERE m.idAccionMejoramientoAuditoria = a.idAccionMejoramientoAuditoria AND a.descripcionAccion = @a", fila)))
            pagina = Boton(navegador, navegador.Obtener("AuditoriaSGR/EjecutarSeguimientoAccionesMejCumplNormas.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan), "btnEstadisticasAT")
            Assert.Equal("/AuditoriaSGR/VerEstadisticasEstadoAccionesCumplNormas.aspx", navegador.Direccion.AbsolutePath)
            ' The statistics now list the action.
            Assert.Contains(accion, pagina)
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    ''' <summary>
    ''' Shows a study's change trail listing the insert of its area, then the refusal of a period
    ''' that ends after today.
    ''' </summary>
    <Fact>
    Public Sub PistasDeUnEstudioMuestranLosCambiosDeSusAreasYLaFechaFuturaSeRechaza()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim estudio As String = Unico("Estudio pistas")
            ' The study takes the lowest study type and today's date of creation.
            Dim idEstudio As Integer = CInt(Escalar("INSERT INTO Estudio (idEmpresa, nombreEstudio, idTipoEstudio, fechaCreacion) SELECT @e, @n, MIN(idTipoEstudio), GETDATE() FROM TipoEstudio; SELECT SCOPE_IDENTITY()",
                                                    New CmdParameter("@e", idEmpresa), New CmdParameter("@n", estudio)))
            ' The area gets a name only.
            Dim idArea As Integer = CInt(Escalar("INSERT INTO AreaOrganizacional (idEmpresa, nombreArea) VALUES (@e, @n); SELECT SCOPE_IDENTITY()",
                                                 New CmdParameter("@e", idEmpresa), New CmdParameter("@n", Unico("Area pistas"))))
            ' The insert to be found in the study's trail.
            Escalar("INSERT INTO EstudioArea (idEstudio, idArea) VALUES (@s, @a)", New CmdParameter("@s", idEstudio), New CmdParameter("@a", idArea))
            Dim navegador As SitioTests.Navegador = Ingresar()
            ' The trail of changes starts at the configuration page; lnkUrlPistasAuditoriaEstudio
            ' lists the studies.
            Dim pagina As String = navegador.Obtener("Configuracion/RastrosCambiosBD.aspx?IdEmpresa=" & idEmpresa)
            pagina = Pulsar(navegador, pagina, "lnkUrlPistasAuditoriaEstudio")
            ' EnFila picks lnkConsultar in the study's row.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", EnFila(pagina, estudio, "lnkConsultar")}, {"__EVENTARGUMENT", ""}})
            Assert.Equal("/Configuracion/RastrosCambiosEGR.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(estudio, pagina)
            ' Filtering by the element EstudioArea and the action INSERT lists the insert made
            ' above.
            pagina = Boton(navegador, pagina, "btnAceptar", "drpElementos", "EstudioArea", "drpCriteriosRelacion", "INSERT")
            Assert.Matches("<td>INSERT</td>", pagina)
            Assert.DoesNotContain("No se encontraron cambios", pagina)
            ' A radio button's AutoPostBack posts its own id as the value, which selects the
            ' period mode.
            pagina = Pulsar(navegador, pagina, "rbnPorPeriodo", "", New Dictionary(Of String, String) From {{"rbnPorPeriodo", "rbnPorPeriodo"}})
            ' The end date is tomorrow. The start date is fixed.
            pagina = Boton(navegador, pagina, "btnAceptar", "drpElementos", "EstudioArea", "drpCriteriosRelacion", "INSERT", "rbnPorPeriodo", "rbnPorPeriodo",
                           "txtDe", "01/01/2020", "txtHasta", Date.Today.AddDays(1).ToString("dd/MM/yyyy"))
            Assert.Contains("La fecha final no puede ser posterior a hoy.", pagina)
        Finally
            ' BorrarEmpresa's list has no _AUD tables, so the trail rows are removed after it.
            ' Running after it also catches any trail rows the deletions leave for this company.
            BorrarEmpresa(idEmpresa)
            Escalar("DELETE FROM EstudioArea_AUD WHERE idEmpresa = @e", New CmdParameter("@e", idEmpresa))
            Escalar("DELETE FROM AreaOrganizacional_AUD WHERE idEmpresa = @e", New CmdParameter("@e", idEmpresa))
        End Try
    End Sub

End Class
