Imports System.Text.RegularExpressions
Imports Com.Alvozo.AccesoDatos

''' <summary>The report pages of the treatment actions (Reportes/Etapa4) and of study stages 5 to 7 (Reportes/Etapa5..7)
''' on the running site: the viewer shows the rows the report's own code loads for the study of the URL.</summary>
<Collection("BaseDeDatos")>
Public Class ReportesEtapas5a7PaginasTests


    ''' <summary>
    ''' Returns the first table row, from a bare &lt;tr&gt; tag to its &lt;/tr&gt;, that contains
    ''' the given text. The pattern (?:(?!&lt;/tr&gt;).)* keeps the match inside one row, and
    ''' Singleline lets it cross line breaks within that row. Regex.Escape makes the text match
    ''' literally. When no row holds the text, the result is the empty string, so the Contains
    ''' checks made on it fail rather than passing on text found elsewhere in the page.
    ''' </summary>
    Private Shared Function Fila(ByVal pagina As String, ByVal texto As String) As String
        Return Regex.Match(pagina, "<tr>(?:(?!</tr>).)*" & Regex.Escape(texto) & "(?:(?!</tr>).)*</tr>", RegexOptions.Singleline).Value
    End Function

    ''' <summary>A study carried to stage 7 as its screens leave it: one threat in one scenario and one area, one control
    ''' of the threat with its cost and the posts that run and supervise it in the area, a treatment plan with one action,
    ''' the current monitoring with one office of the area and its self-assurance guide, and an improvement plan of that
    ''' monitoring with one action.</summary>
    Private Class EstudioEtapa7
        Implements IDisposable
        ''' <summary>
        ''' Field initializers run at the start of New, before its body, so these texts are already
        ''' set when the inserts below store them. Each test then finds its table row by one of
        ''' them. That works only while no other row of the same page carries the same text.
        ''' </summary>
        Public ReadOnly Amenaza As String = Unico("Amenaza reporte")
        Public ReadOnly Escenario As String = Unico("Escenario reporte")
        Public ReadOnly Cargo As String = Unico("Cargo reporte")
        Public ReadOnly Area As String = Unico("Area reporte")
        Public ReadOnly Oficina As String = Unico("Oficina reporte")
        Public ReadOnly Control As String = Unico("Control reporte")
        Public ReadOnly AccionTratamiento As String = Unico("Accion tratamiento")
        Public ReadOnly AccionMejora As String = Unico("Accion mejora")
        ''' <summary>
        ''' Keys that the tests put into the report URLs. Being ReadOnly, they are assigned once, in
        ''' New.
        ''' </summary>
        Public ReadOnly IdEstudio, IdPlanTratamiento, IdPlanMejora, IdMonitoreo, IdEstudioControl As Integer
        ''' <summary>
        ''' Kept only so that Dispose can delete these rows by their own keys.
        ''' </summary>
        Private ReadOnly idAmenaza, idEscenario, idCargo, idArea, idOficina, idControl, idAmenazaControl As Integer

        ''' <summary>
        ''' Rows go in from parent to child, because each link row takes keys returned by earlier
        ''' inserts, so the order can't be changed freely. Every row uses company 1, which is the
        ''' IdEmpresa every test passes in its URL. Both plans and the monitoring hang off
        ''' IdEstudio.
        ''' </summary>
        Public Sub New()
            IdEstudio = Insertar("INSERT INTO Estudio (idEmpresa, nombreEstudio, idTipoEstudio, fechaCreacion) VALUES (1, @n, 1, getdate())", New CmdParameter("@n", Unico("Estudio reportes")))
            idAmenaza = Insertar("INSERT INTO Amenaza (idEmpresa, descripcionAmenaza, detalleAmenaza, eventoOperativo) VALUES (1, @n, 'Detalle', 0)", New CmdParameter("@n", Amenaza))
            ' Existing protection 3 (Media) after the stage-4 evaluation, 2 (Alta) after the monitoring.
            Dim idEstudioAmenaza As Integer = Insertar("INSERT INTO EstudioAmenaza (idAmenaza, idEmpresa, idEstudio, seleccion, idRiesgoInherente, idRiesgoDDControles, idProteccionEmpresa, idProteccionEmpresaMonitoreo, tieneControl) VALUES (@a, 1, @e, 1, 4, 2, 3, 2, 1)", New CmdParameter("@a", idAmenaza), New CmdParameter("@e", IdEstudio))
            idEscenario = Insertar("INSERT INTO Escenario (idEmpresa, descripcionEscenario, detalleEscenario) VALUES (1, @n, @n)", New CmdParameter("@n", Escenario))
            Dim idEstudioEscenario As Integer = Insertar("INSERT INTO EstudioEscenario (idEscenario, idEstudio) VALUES (@s, @e)", New CmdParameter("@s", idEscenario), New CmdParameter("@e", IdEstudio))
            ' The threat's place in the scenario repeats the stage-4 protection 3 of the
            ' study-threat row.
            Dim idEstudioAmenazaEscenario As Integer = Insertar("INSERT INTO EstudioAmenazaEscenario (idEstudioEscenario, idEstudioAmenaza, idProteccionEmpresa) VALUES (@s, @a, 3)", New CmdParameter("@s", idEstudioEscenario), New CmdParameter("@a", idEstudioAmenaza))
            idCargo = Insertar("INSERT INTO Cargo (idEmpresa, nombreCargo, descripcionCargo) VALUES (1, @n, @n)", New CmdParameter("@n", Cargo))
            idArea = Insertar("INSERT INTO AreaOrganizacional (idEmpresa, nombreArea, descripcionArea) VALUES (1, @n, @n)", New CmdParameter("@n", Area))
            Dim idEstudioArea As Integer = Insertar("INSERT INTO EstudioArea (idArea, idEstudio, seleccionImprimir) VALUES (@a, @e, 1)", New CmdParameter("@a", idArea), New CmdParameter("@e", IdEstudio))
            Dim idEstudioAmenazaArea As Integer = Insertar("INSERT INTO EstudioAmenazaArea (idEstudioAmenaza, idEstudioArea) VALUES (@m, @a)", New CmdParameter("@m", idEstudioAmenaza), New CmdParameter("@a", idEstudioArea))
            ' A manual preventive control of medium effectiveness and medium cost.
            idControl = Insertar("INSERT INTO Control (descripcionControl, detalleControl, idEfectividadControl, idClase, idTipo, idEmpresa) VALUES (@n, 'Revision mensual', 2, 1, 1, 1)", New CmdParameter("@n", Control))
            ' The control's cost row holds idCosto 2 and the factors 1.5 and 0.75, which the
            ' stage-5 cost report test reads back with two decimals each.
            IdEstudioControl = Insertar("INSERT INTO EstudioControl (idControl, idEstudio, idCosto, totalFactorRedControl, factorCostoCosteado) VALUES (@c, @e, 2, 1.5, 0.75)", New CmdParameter("@c", idControl), New CmdParameter("@e", IdEstudio))
            idAmenazaControl = Insertar("INSERT INTO AmenazaControl (idAmenaza, idControl) VALUES (@a, @c)", New CmdParameter("@a", idAmenaza), New CmdParameter("@c", idControl))
            Insertar("INSERT INTO EstudioAmenazaControl (idAmenazaControl, idEstudioAmenaza, seleccion, idEstudioControl, idEstudioEscenario) VALUES (@ac, @a, 1, @c, @s)", New CmdParameter("@ac", idAmenazaControl), New CmdParameter("@a", idEstudioAmenaza), New CmdParameter("@c", IdEstudioControl), New CmdParameter("@s", idEstudioEscenario))
            Insertar("INSERT INTO EstudioEscenarioAmenazaControl (idEstudioAmenazaEscenario, idControl) VALUES (@s, @c)", New CmdParameter("@s", idEstudioAmenazaEscenario), New CmdParameter("@c", idControl))
            ' The same post is both supervisor and executor, since @g is bound once and used
            ' twice. The stage-6 row of the control therefore names that one post.
            Insertar("INSERT INTO EstudioAreaControl (idCargoSupervisor, idEstudioControl, idEstudioArea, idCargoEjecutor) VALUES (@g, @c, @a, @g)", New CmdParameter("@g", idCargo), New CmdParameter("@c", IdEstudioControl), New CmdParameter("@a", idEstudioArea))
            ' Stage 4: a treatment plan whose action reduces the threat (alternative 2, Reducir; manageability 1, Manejable).
            IdPlanTratamiento = Insertar("INSERT INTO PlanMejoramientoGeneral (idEstudio, tipoPlan) VALUES (@e, 4)", New CmdParameter("@e", IdEstudio))
            ' Accion reads the idCargo field for the executing post, so it must run after the
            ' Cargo insert above.
            Accion(idEstudioAmenaza, idEstudioEscenario, IdPlanTratamiento, AccionTratamiento)
            ' Stage 7: the current monitoring, one office of the area and its guide answered 4 of 5, and an improvement plan.
            IdMonitoreo = Insertar("INSERT INTO Monitoreo (idEstudio, estadoMonitoreo, fechaMonitoreo, tipoMonitoreo) VALUES (@e, 1, getdate(), 1)", New CmdParameter("@e", IdEstudio))
            ' The monitoring row is inserted before this UPDATE because the study's
            ' idMonitoreoActual needs its key. The office, guide answer and improvement plan below
            ' all carry the same IdMonitoreo.
            Ejecutar("UPDATE Estudio SET idMonitoreoActual = @m WHERE idEstudio = @e", New CmdParameter("@m", IdMonitoreo), New CmdParameter("@e", IdEstudio))
            ' The office is attached to the area inserted above, and the stage-7 tests expect the
            ' area and the office in the same row.
            idOficina = Insertar("INSERT INTO Oficina (nombreOficina, idArea, descripcionOficina) VALUES (@n, @a, @n)", New CmdParameter("@n", Oficina), New CmdParameter("@a", idArea))
            Dim idEstudioOficina As Integer = Insertar("INSERT INTO EstudioOficina (idOficina, idEstudioArea, idMonitoreoActual, idEstudio, seleccionImprimir) VALUES (@o, @a, @m, @e, 1)", New CmdParameter("@o", idOficina), New CmdParameter("@a", idEstudioArea), New CmdParameter("@m", IdMonitoreo), New CmdParameter("@e", IdEstudio))
            ' The guide answer repeats every key of the chain: monitoring, area, office, threat
            ' and control, together with their study rows. Because it is the monitoring's only
            ' answer, its value 4 is also the average of all the monitoring's answers.
            Insertar("INSERT INTO GuiaAutoaseguramientoControl (idMonitoreo, idArea, idEstudioAmenaza, idControl, idOficina, idEstudioOficina, idEstudioArea, idAmenaza, idEstudioAmenazaArea, idEstudioControl, valorRespuesta) VALUES (@m, @ar, @ea, @c, @o, @eo, @esa, @a, @eaa, @ec, 4)",
                     New CmdParameter("@m", IdMonitoreo), New CmdParameter("@ar", idArea), New CmdParameter("@ea", idEstudioAmenaza), New CmdParameter("@c", idControl), New CmdParameter("@o", idOficina),
                     New CmdParameter("@eo", idEstudioOficina), New CmdParameter("@esa", idEstudioArea), New CmdParameter("@a", idAmenaza), New CmdParameter("@eaa", idEstudioAmenazaArea), New CmdParameter("@ec", IdEstudioControl))
            ' The improvement plan differs from the treatment plan by tipoPlan 7 and by its
            ' monitoring key. Giving it its own action lets each plan's report be checked for
            ' leaving out the other plan's action.
            IdPlanMejora = Insertar("INSERT INTO PlanMejoramientoGeneral (idEstudio, tipoPlan, idMonitoreo) VALUES (@e, 7, @m)", New CmdParameter("@e", IdEstudio), New CmdParameter("@m", IdMonitoreo))
            Accion(idEstudioAmenaza, idEstudioEscenario, IdPlanMejora, AccionMejora)
        End Sub

        ''' <summary>
        ''' Adds one action to a plan through three linked rows: the plan-threat row for the threat
        ''' in the scenario, a fresh alternative row for the threat, and the action itself. The
        ''' action points at both and names the post as executor, with today's date as its
        ''' commitment date. Each call makes new rows, so after the two calls in New the
        ''' study-threat has two plan-threat rows and two alternative rows, one pair per plan.
        ''' </summary>
        Private Sub Accion(ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer, ByVal idPlan As Integer, ByVal descripcion As String)
            Dim idPlanAmenaza As Integer = Insertar("INSERT INTO PlanMejoramientoAmenaza (idEstudioAmenaza, idPlanMejoramientoGeneral, idManejabilidad, idEstudioEscenario) VALUES (@a, @p, 1, @s)", New CmdParameter("@a", idEstudioAmenaza), New CmdParameter("@p", idPlan), New CmdParameter("@s", idEstudioEscenario))
            Dim idAlternativa As Integer = Insertar("INSERT INTO EstudioAmenazaAlternativa (idAlternativa, idEstudioAmenaza) VALUES (2, @a)", New CmdParameter("@a", idEstudioAmenaza))
            Insertar("INSERT INTO AccionTratamiento (idPlanMejoramientoAmenaza, descripcionAccion, detalleAccion, idEstadoAccion, idCargoEjecutor, idEstudioAmenazaAlternativa, fechaCompromiso) VALUES (@p, @n, 'Detalle', 1, @c, @a, getdate())",
                     New CmdParameter("@p", idPlanAmenaza), New CmdParameter("@n", descripcion), New CmdParameter("@c", idCargo), New CmdParameter("@a", idAlternativa))
        End Sub

        ''' <summary>
        ''' Deletes in the reverse of the insert order, removing each row before any row whose key
        ''' it holds, and ends with the catalogue rows. Rows that hold no study key are reached
        ''' through subqueries on the study's threat, area and scenario rows, so those parent rows
        ''' must still exist when each subquery runs.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Dim e As New CmdParameter("@e", IdEstudio)
            ' Actions go first. The subquery reads PlanMejoramientoAmenaza, and each action points
            ' at a plan-threat row and an alternative row, both deleted in the next two steps.
            Ejecutar("DELETE FROM AccionTratamiento WHERE idPlanMejoramientoAmenaza IN (SELECT idPlanMejoramientoAmenaza FROM PlanMejoramientoAmenaza WHERE idEstudioAmenaza IN (SELECT idEstudioAmenaza FROM EstudioAmenaza WHERE idEstudio = @e))", e)
            Ejecutar("DELETE FROM PlanMejoramientoAmenaza WHERE idEstudioAmenaza IN (SELECT idEstudioAmenaza FROM EstudioAmenaza WHERE idEstudio = @e)", e)
            Ejecutar("DELETE FROM EstudioAmenazaAlternativa WHERE idEstudioAmenaza IN (SELECT idEstudioAmenaza FROM EstudioAmenaza WHERE idEstudio = @e)", e)
            ' Removes both plans, the stage-4 plan and the monitoring's improvement plan, now that
            ' no plan-threat row refers to them.
            Ejecutar("DELETE FROM PlanMejoramientoGeneral WHERE idEstudio = @e", e)
            ' Guide rows hold the office, area and control keys, so they go before EstudioOficina,
            ' Monitoreo and the control rows.
            Ejecutar("DELETE FROM GuiaAutoaseguramientoControl WHERE idMonitoreo = @m", New CmdParameter("@m", IdMonitoreo))
            Ejecutar("DELETE FROM EstudioOficina WHERE idEstudio = @e", e)
            Ejecutar("DELETE FROM Monitoreo WHERE idEstudio = @e", e)
            ' The area-control and threat-control links are found by the study-control key, and
            ' both must go before EstudioControl itself.
            Ejecutar("DELETE FROM EstudioAreaControl WHERE idEstudioControl = @c", New CmdParameter("@c", IdEstudioControl))
            Ejecutar("DELETE FROM EstudioAmenazaControl WHERE idEstudioControl = @c", New CmdParameter("@c", IdEstudioControl))
            Ejecutar("DELETE FROM EstudioControl WHERE idEstudio = @e", e)
            ' Reached through EstudioArea, so this runs before the next line removes those rows.
            Ejecutar("DELETE FROM EstudioAmenazaArea WHERE idEstudioArea IN (SELECT idEstudioArea FROM EstudioArea WHERE idEstudio = @e)", e)
            Ejecutar("DELETE FROM EstudioArea WHERE idEstudio = @e", e)
            ' This link holds the catalogue control's key and the threat-scenario row's key, so it
            ' goes before both of them.
            Ejecutar("DELETE FROM EstudioEscenarioAmenazaControl WHERE idControl = @id", New CmdParameter("@id", idControl))
            ' Reached through EstudioEscenario, which is deleted next.
            Ejecutar("DELETE FROM EstudioAmenazaEscenario WHERE idEstudioEscenario IN (SELECT idEstudioEscenario FROM EstudioEscenario WHERE idEstudio = @e)", e)
            Ejecutar("DELETE FROM EstudioEscenario WHERE idEstudio = @e", e)
            Ejecutar("DELETE FROM EstudioAmenaza WHERE idEstudio = @e", e)
            Ejecutar("DELETE FROM Estudio WHERE idEstudio = @e", e)
            ' Catalogue rows go last. The threat-control link goes before the control and the
            ' threat, and the office goes before the area it belongs to.
            Ejecutar("DELETE FROM AmenazaControl WHERE idAmenazaControl = @id", New CmdParameter("@id", idAmenazaControl))
            Ejecutar("DELETE FROM Control WHERE idControl = @id", New CmdParameter("@id", idControl))
            Ejecutar("DELETE FROM Oficina WHERE idOficina = @id", New CmdParameter("@id", idOficina))
            Ejecutar("DELETE FROM AreaOrganizacional WHERE idArea = @id", New CmdParameter("@id", idArea))
            Ejecutar("DELETE FROM Cargo WHERE idCargo = @id", New CmdParameter("@id", idCargo))
            Ejecutar("DELETE FROM Escenario WHERE idEscenario = @id", New CmdParameter("@id", idEscenario))
            Ejecutar("DELETE FROM Amenaza WHERE idAmenaza = @id", New CmdParameter("@id", idAmenaza))
        End Sub
    End Class

    <Fact>
    Public Sub Etapa4AccionesDeTratamientoMuestraLaAccionDelPlanConSuEscenario()
        ' Using runs Dispose when the block ends, whether or not an assertion fails, so the
        ' fixture's rows are deleted in either case. Each test builds its own study.
        Using estudio As New EstudioEtapa7()
            ' The plan key selects the stage-4 plan, and the page is expected to list only that
            ' plan's actions.
            Dim pagina As String = Ingresar().Obtener("Reportes/Etapa4/ReporteAccionesTratamiento.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio & "&IdplanMejoramientoGeneral=" & estudio.IdPlanTratamiento)
            Dim accion As String = Fila(pagina, estudio.AccionTratamiento)
            Assert.Contains("<td>" & estudio.Amenaza & "</td><td>Media</td>", accion)
            ' The three cells must be adjacent and in this order: alternative, manageability, then
            ' the executing post that Accion stored.
            Assert.Contains("<td>Reducir</td><td>Manejable</td><td>" & estudio.Cargo & "</td>", accion)
            Assert.Contains("<td>" & estudio.Escenario & "</td>", accion)
            ' The improvement plan's action belongs to another plan.
            Assert.DoesNotContain(estudio.AccionMejora, pagina)
        End Using
    End Sub

    <Fact>
    Public Sub Etapa5FactoresDeCostoMuestraElCostoYLaEfectividadDelControl()
        Using estudio As New EstudioEtapa7()
            Dim pagina As String = Ingresar().Obtener("Reportes/Etapa5/ReporteFactoresDeCostoDeControlesPorEstudio.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
            Dim control As String = Fila(pagina, estudio.Control)
            Assert.Contains("<td>2-Medio</td>", control)
            ' [.,] accepts either decimal separator, so the check doesn't depend on the culture
            ' the site formats numbers with. The factors 1.5 and 0.75 must appear side by side,
            ' each with two decimals.
            Assert.Matches("<td>1[.,]50</td><td>0[.,]75</td>", control)
        End Using
    End Sub

    <Fact>
    Public Sub Etapa5EspecificacionDeUnControlSinEspecificarDiceQueNoHayInformacion()
        Using estudio As New EstudioEtapa7()
            Dim pagina As String = Ingresar().Obtener("Reportes/Etapa5/ReporteEspecificacionDeControles.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio & "&IdEstudioControl=" & estudio.IdEstudioControl)
            ' The message has to sit in the element displayed inline, so a copy of the message in
            ' a hidden element would not pass. The next check also requires that no reportData
            ' text appears anywhere in the page.
            Assert.Contains("style=""display:inline;"">No hay información para mostrar en este reporte.", pagina)
            Assert.DoesNotContain("reportData", pagina)
        End Using
    End Sub

    <Fact>
    Public Sub Etapa6AsignacionDeResponsabilidadesMuestraLosCargosDelControlEnElArea()
        Using estudio As New EstudioEtapa7()
            Dim pagina As String = Ingresar().Obtener("Reportes/Etapa6/ReporteAsignacionResponsabilidadesPorEjecucionYSupervisionControles.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
            Dim control As String = Fila(pagina, estudio.Control)
            ' Area and post are checked separately, so their cells may sit anywhere in the
            ' control's row. Only the class and type cells must be adjacent.
            Assert.Contains("<td>" & estudio.Area & "</td>", control)
            Assert.Contains("<td>" & estudio.Cargo & "</td>", control)
            Assert.Contains("<td>Preventivo</td><td>Manual</td>", control)
        End Using
    End Sub

    <Fact>
    Public Sub Etapa7AreasYOficinasDelMonitoreoActualMuestraLaOficinaDeLaGuia()
        Using estudio As New EstudioEtapa7()
            Dim pagina As String = Ingresar().Obtener("Reportes/Etapa7/ReporteAreasYOficinasSeleccionadasEnElMonitoreoActual.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
            ' The row is found by the office name and must also name the area the office belongs
            ' to.
            Assert.Contains("<td>" & estudio.Area & "</td>", Fila(pagina, estudio.Oficina))
        End Using
    End Sub

    <Fact>
    Public Sub Etapa7RiesgoResidualYProteccionPorAreaPromediaLasRespuestasDeLaGuia()
        Using estudio As New EstudioEtapa7()
            ' Both the study key and the monitoring key go in the URL. In the pattern below, the
            ' area name is escaped because it is placed inside a regex. The False cell must follow
            ' the name directly, and the two [^<]* cells between the percentages may hold any
            ' text.
            Dim pagina As String = Ingresar().Obtener("Reportes/Etapa7/ReporteRiesgoResidualYProteccionExistentePorArea.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio & "&IdMonitoreo=" & estudio.IdMonitoreo)
            ' One answer of 4 out of 5: 80 % existing protection, 20 % residual risk.
            Assert.Matches("<td>" & Regex.Escape(estudio.Area) & "</td><td>False</td><td>80[.,]00</td><td>[^<]*</td><td>[^<]*</td><td>20[.,]00</td>", Fila(pagina, estudio.Area))
        End Using
    End Sub

    <Fact>
    Public Sub Etapa7GuiaDeAutoaseguramientoDelMonitoreoMuestraLaAmenazaYElControlPorOficina()
        Using estudio As New EstudioEtapa7()
            Dim pagina As String = Ingresar().Obtener("Reportes/Etapa7/ReporteGuiaDeAutoaseguramientoDeControlesPorArea.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio & "&Opcion=0")
            ' Opcion=0 is passed along with the study key. The control's row must hold the threat
            ' and, side by side, the area and office of the guide answer.
            Dim guia As String = Fila(pagina, estudio.Control)
            Assert.Contains("<td>" & estudio.Amenaza & "</td>", guia)
            Assert.Contains("<td>" & estudio.Area & "</td><td>" & estudio.Oficina & "</td>", guia)
        End Using
    End Sub

    <Fact>
    Public Sub Etapa7AccionesDeMejoramientoMuestranLaProteccionDelMonitoreo()
        Using estudio As New EstudioEtapa7()
            Dim pagina As String = Ingresar().Obtener("Reportes/Etapa7/ReporteAccionesTratamientoEtapa7.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio & "&IdplanMejoramientoGeneral=" & estudio.IdPlanMejora & "&idMonitoreo=" & estudio.IdMonitoreo)
            ' The row is the one holding the improvement action that Accion added to the plan
            ' selected by IdPlanMejora.
            Dim accion As String = Fila(pagina, estudio.AccionMejora)
            ' The protection evaluated by the monitoring (Alta), not the stage-4 one (Media).
            Assert.Contains("<td>" & estudio.Amenaza & "</td><td>Alta</td>", accion)
            Assert.Contains("<td>" & estudio.Escenario & "</td>", accion)
            ' The stage-4 action belongs to the treatment plan, which this plan key does not
            ' select.
            Assert.DoesNotContain(estudio.AccionTratamiento, pagina)
        End Using
    End Sub

End Class
