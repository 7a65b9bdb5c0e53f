Imports Com.Alvozo.AccesoDatos

''' <summary>The report pages of study stages 1 to 4 (Reportes/Etapa1..4) on the running site: the viewer shows the rows the report's own code loads for the study of the URL.</summary>
<Collection("BaseDeDatos")>
Public Class ReportesEtapasPaginasTests

    ''' <summary>
    ''' In the WebForms naming scheme, this is the prefix a page gives to controls inside the master
    ''' page's ContenidoPrincipal content region. Joined to a control id, it forms the full name
    ''' handed to Pulsar.
    ''' </summary>
    Private Const P As String = "ctl00$ContenidoPrincipal$"


    ''' <summary>
    ''' Inserts a bare study of company 1 and returns the key Insertar gives back. The caller must
    ''' delete the study afterwards, as the tests do in their Finally blocks or through
    ''' EstudioEtapa4.Dispose.
    ''' </summary>
    Private Shared Function NuevoEstudio() As Integer
        Return Insertar("INSERT INTO Estudio (idEmpresa, nombreEstudio, idTipoEstudio, fechaCreacion) VALUES (1, @nombre, 1, getdate())",
                        New CmdParameter("@nombre", Unico("Estudio reportes")))
    End Function


    <Fact>
    Public Sub Etapa2DocumentacionDeAmenazasSinAmenazasDiceQueNoHayInformacion()
        ' The study gets no threats, so the documentation report has nothing to list.
        Dim idEstudio As Integer = NuevoEstudio()
        Try
            Dim pagina As String = Ingresar().Obtener("Reportes/Etapa2/ReporteDocumentacionAmenazas.aspx?IdEmpresa=1&IdEstudio=" & idEstudio)
            Assert.Contains("No hay información para mostrar en este reporte.", pagina)
            ' Checking for the absent header cell as well as the message catches a page that
            ' prints the message next to an empty table.
            Assert.DoesNotContain("<th>IdEstudio</th>", pagina)
        Finally
            ' Finally removes the study even when an assertion fails. Borrar is given the key to
            ' bind to @id.
            Borrar("DELETE FROM Estudio WHERE idEstudio = @id", idEstudio)
        End Try
    End Sub

    ''' <summary>A study carried to stage 4 as its screens leave it: one area and one category selected and related,
    ''' one threat of the category evaluated (inherent risk Alto, after controls Bajo, existing protection 3) in the area, with one agent.</summary>
    Private Class EstudioEtapa4
        Implements IDisposable
        ''' <summary>
        ''' As in the stage 7 fixture, field initializers run before New's body. IdEstudio therefore
        ''' already holds the new study's key when the inserts below use it.
        ''' </summary>
        Public ReadOnly Area As String = Unico("Area reporte")
        Public ReadOnly Categoria As String = Unico("Categoria reporte")
        Public ReadOnly Amenaza As String = Unico("Amenaza reporte")
        Public ReadOnly Agente As String = Unico("Agente reporte")
        Public ReadOnly IdEstudio As Integer = NuevoEstudio()
        ''' <summary>
        ''' Kept so that Dispose can delete each row by its key.
        ''' </summary>
        Private ReadOnly idArea, idCategoria, idAmenaza, idAgente, idEstudioArea, idEstudioAmenaza As Integer

        ''' <summary>
        ''' Parents go in first: area, category, threat and agent. Then come their links to the
        ''' study, and finally the links between those links.
        ''' </summary>
        Public Sub New()
            idArea = Insertar("INSERT INTO AreaOrganizacional (idEmpresa, nombreArea, descripcionArea) VALUES (1, @n, @n)", New CmdParameter("@n", Area))
            idCategoria = Insertar("INSERT INTO CategoriaRiesgo (idEmpresa, descripcionCategoria) VALUES (1, @n)", New CmdParameter("@n", Categoria))
            idAmenaza = Insertar("INSERT INTO Amenaza (idEmpresa, descripcionAmenaza, detalleAmenaza, eventoOperativo) VALUES (1, @n, 'Detalle', 0)", New CmdParameter("@n", Amenaza))
            idAgente = Insertar("INSERT INTO AgenteGenerador (idEmpresa, nombreAgente, descripcionAgente) VALUES (1, @n, @n)", New CmdParameter("@n", Agente))
            ' Unlike in the stage 7 fixture, this study-area row sets no seleccionImprimir.
            idEstudioArea = Insertar("INSERT INTO EstudioArea (idArea, idEstudio) VALUES (@a, @e)", New CmdParameter("@a", idArea), New CmdParameter("@e", IdEstudio))
            Dim idEstudioCategoria As Integer = Insertar("INSERT INTO EstudioCategoria (idCategoriaRiesgo, idEstudio, seleccionCategoria) VALUES (@c, @e, 1)", New CmdParameter("@c", idCategoria), New CmdParameter("@e", IdEstudio))
            ' The area-category link records occurrence 'Alta', the text the stage-3 relation
            ' report test looks for.
            Insertar("INSERT INTO AreaCategoria (idEstudioCategoria, idEstudioArea, ocurrencia) VALUES (@c, @a, 'Alta')", New CmdParameter("@c", idEstudioCategoria), New CmdParameter("@a", idEstudioArea))
            ' This row holds the risks 4 and 2 and protection 3, but no monitoring protection,
            ' since this study has no monitoring.
            idEstudioAmenaza = Insertar("INSERT INTO EstudioAmenaza (idAmenaza, idEmpresa, idEstudio, seleccion, idRiesgoInherente, idRiesgoDDControles, idProteccionEmpresa) VALUES (@a, 1, @e, 1, 4, 2, 3)", New CmdParameter("@a", idAmenaza), New CmdParameter("@e", IdEstudio))
            Insertar("INSERT INTO EstudioAmenazaArea (idEstudioAmenaza, idEstudioArea) VALUES (@m, @a)", New CmdParameter("@m", idEstudioAmenaza), New CmdParameter("@a", idEstudioArea))
            ' This is the single agent that the stage-2 documentation test and the stage-4
            ' evaluation test expect to find in the threat's row.
            Insertar("INSERT INTO EstudioAmenazaAgente (idAgente, idEstudioAmenaza) VALUES (@g, @m)", New CmdParameter("@g", idAgente), New CmdParameter("@m", idEstudioAmenaza))
        End Sub

        ''' <summary>
        ''' Reverses New: links found by the study-threat and study-area keys go first, then the
        ''' study rows, the study itself, and last the catalogue rows.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Borrar("DELETE FROM EstudioAmenazaAgente WHERE idEstudioAmenaza = @id", idEstudioAmenaza)
            Borrar("DELETE FROM EstudioAmenazaArea WHERE idEstudioAmenaza = @id", idEstudioAmenaza)
            Borrar("DELETE FROM EstudioAmenaza WHERE idEstudio = @id", IdEstudio)
            ' AreaCategoria holds the study-area key, so it goes before EstudioArea.
            ' EstudioCategoria goes next, before the study.
            Borrar("DELETE FROM AreaCategoria WHERE idEstudioArea = @id", idEstudioArea)
            Borrar("DELETE FROM EstudioCategoria WHERE idEstudio = @id", IdEstudio)
            Borrar("DELETE FROM EstudioArea WHERE idEstudio = @id", IdEstudio)
            Borrar("DELETE FROM Estudio WHERE idEstudio = @id", IdEstudio)
            Borrar("DELETE FROM AgenteGenerador WHERE idAgente = @id", idAgente)
            Borrar("DELETE FROM Amenaza WHERE idAmenaza = @id", idAmenaza)
            Borrar("DELETE FROM CategoriaRiesgo WHERE idCategoriaRiesgo = @id", idCategoria)
            Borrar("DELETE FROM AreaOrganizacional WHERE idArea = @id", idArea)
        End Sub
    End Class

    <Fact>
    Public Sub Etapa1CaracterizacionDeLaAplicacionMuestraLaAplicacionDelEstudio()
        Dim aplicacion As String = Unico("Aplicacion reporte")
        Dim idEstudio As Integer = NuevoEstudio()
        ' The application belongs to the study and carries the objective text that the report must
        ' show.
        Dim idAplicacion As Integer = Insertar("INSERT INTO Aplicacion (idEstudio, nombreAplicacion, objetivoAplicacion) VALUES (@e, @n, 'Registrar la cartera')", New CmdParameter("@e", idEstudio), New CmdParameter("@n", aplicacion))
        Try
            Dim pagina As String = Ingresar().Obtener("Reportes/Etapa1/ReporteCaracterizacionAplicacion.aspx?IdEmpresa=1&IdEstudio=" & idEstudio)
            Assert.Contains("<td>" & aplicacion & "</td>", pagina)
            Assert.Contains("<td>Registrar la cartera</td>", pagina)
        Finally
            ' The application is deleted before the study it refers to.
            Borrar("DELETE FROM Aplicacion WHERE idAplicacion = @id", idAplicacion)
            Borrar("DELETE FROM Estudio WHERE idEstudio = @id", idEstudio)
        End Try
    End Sub

    <Fact>
    Public Sub Etapa2DocumentacionDeAmenazasDesdeLaListaMuestraLaAmenazaRecienDocumentada()
        Using estudio As New EstudioEtapa4()
            ' Right after documentation the treatment alternative has not been chosen yet.
            Ejecutar("UPDATE EstudioAmenaza SET seleccion = false WHERE idEstudio = @e", New CmdParameter("@e", estudio.IdEstudio))
            ' The same browser is used both for the list and for the report reached from it.
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim lista As String = navegador.Obtener("SistemaGestionRiesgos/ListarAmenazasEstudio.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
            ' The list page, the report button and the report drop-down with value 2 are handed to
            ' Boton. The next line checks that the browser then stands on the stage-2
            ' documentation report.
            Dim pagina As String = Boton(navegador, lista, "btnReporte", "drpReportes", "2")
            Assert.EndsWith("/Reportes/Etapa2/ReporteDocumentacionAmenazas.aspx", navegador.Direccion.AbsolutePath)
            ' Without Singleline, the dots stop at line breaks. (?:(?!</tr>).)* keeps the agent
            ' cell in the same row as the threat, and \d+ allows any count between the label cell
            ' and the agent's name.
            Assert.Matches("<td>" & estudio.Amenaza & "</td>(?:(?!</tr>).)*<td>Agentes generadores</td><td>\d+</td><td>" & estudio.Agente & "</td>", pagina)
            ' With no threat selected yet, the areas-versus-categories matrix of stage 3 opens with no threat to show.
            Assert.Contains("No hay amenazas para mostrar", navegador.Obtener("SistemaGestionRiesgos/VerMatrizAreasVsRiesgos.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio))
        End Using
    End Sub

    ''' <summary>The threats by scenario and category report opens from the scenario-category matrix and from the stage 3 manual.</summary>
    <Fact>
    Public Sub Etapa3AmenazasPorEscenarioYCategoriaSeAbreDesdeLaMatrizYElManual()
        Using estudio As New EstudioEtapa4()
            ' Before any threat is placed in a scenario, both scenario matrices open with no threat to show.
            Dim navegador As SitioTests.Navegador = Ingresar()
            ' Both scenario matrices are opened before the study has any scenario row.
            For Each vacia As String In {"VerMatrizEscenariosVsRiesgos", "VerMatrizEscenariosVsAreas"}
                Assert.Contains("No hay amenazas para mostrar", navegador.Obtener("SistemaGestionRiesgos/" & vacia & ".aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio))
            Next
            ' The matrix lists the study's scenarios that hold a selected threat.
            Dim idEscenario As Integer = Insertar("INSERT INTO Escenario (idEmpresa, descripcionEscenario) VALUES (1, @n)", New CmdParameter("@n", Unico("Escenario reporte")))
            ' The scenario and its links are this test's own rows, so the Finally below deletes
            ' them before the fixture's Dispose runs.
            Dim idEstudioEscenario As Integer = Insertar("INSERT INTO EstudioEscenario (idEscenario, idEstudio) VALUES (@s, @e)", New CmdParameter("@s", idEscenario), New CmdParameter("@e", estudio.IdEstudio))
            ' INSERT ... SELECT places every threat of the study in the scenario. The fixture has
            ' exactly one threat.
            Ejecutar("INSERT INTO EstudioAmenazaEscenario (idEstudioEscenario, idEstudioAmenaza) SELECT @s, idEstudioAmenaza FROM EstudioAmenaza WHERE idEstudio = @e",
                     New CmdParameter("@s", idEstudioEscenario), New CmdParameter("@e", estudio.IdEstudio))
            Try
                Dim matriz As String = navegador.Obtener("SistemaGestionRiesgos/VerMatrizEscenariosVsRiesgos.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
                Dim reporte As String = Boton(navegador, matriz, "btnReporte", "drpReportes", "2")
                Assert.EndsWith("/Reportes/Etapa3/ReporteAmenazasDependenciasEscenarios.aspx", navegador.Direccion.AbsolutePath)
                ' The IdEstudio label may be a header cell or a data cell. The cell after it must
                ' hold this study's key.
                Assert.Matches("IdEstudio</t[dh]>\s*<td>" & estudio.IdEstudio & "<", reporte)
                Dim manual As String = navegador.Obtener("SistemaGestionRiesgos/ReportesManualEtapaTres.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
                ' The manual's link must lead to the same stage-3 report that the matrix's button
                ' opened.
                Pulsar(navegador, manual, P & "lnkUrlAmenazasRiesgosEscenarios")
                Assert.EndsWith("/Reportes/Etapa3/ReporteAmenazasDependenciasEscenarios.aspx", navegador.Direccion.AbsolutePath)
            Finally
                ' This runs before the Using block disposes the fixture, so these rows are gone
                ' before the study-threat rows they refer to are deleted.
                Borrar("DELETE FROM EstudioAmenazaEscenario WHERE idEstudioEscenario = @id", idEstudioEscenario)
                Borrar("DELETE FROM EstudioEscenario WHERE idEstudioEscenario = @id", idEstudioEscenario)
                Borrar("DELETE FROM Escenario WHERE idEscenario = @id", idEscenario)
            End Try
        End Using
    End Sub

    ''' <summary>The stage 4 manual's other reports open the stage's report page, whose Volver returns to the manual.</summary>
    <Fact>
    Public Sub Etapa4ManualLlevaAOtrosReportesYVuelve()
        Using estudio As New EstudioEtapa4()
            ' Adds a stage-4 plan (tipoPlan 4) for the study. It is deleted in the Finally, before
            ' the fixture is disposed.
            Dim idPlan As Integer = Insertar("INSERT INTO PlanMejoramientoGeneral (idEstudio, tipoPlan) VALUES (@e, 4)", New CmdParameter("@e", estudio.IdEstudio))
            Try
                Dim navegador As SitioTests.Navegador = Ingresar()
                Dim manual As String = navegador.Obtener("SistemaGestionRiesgos/ReportesManualEtapaCuatro.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
                ' Pulsar returns the page reached through the link, here the stage's reports page.
                Dim reportes As String = Pulsar(navegador, manual, P & "lnkUrlOtrosReportes")
                ' Uses Equal on the path rather than EndsWith, so the page must sit directly under
                ' /SistemaGestionRiesgos.
                Assert.Equal("/SistemaGestionRiesgos/CRG3.aspx", navegador.Direccion.AbsolutePath)
                Assert.Contains("Reportes de la etapa 4", reportes)
                ' The page Boton returns isn't used. Only where Volver leads is checked.
                Boton(navegador, reportes, "btnVolver")
                Assert.Equal("/SistemaGestionRiesgos/ReportesManualEtapaCuatro.aspx", navegador.Direccion.AbsolutePath)
            Finally
                Borrar("DELETE FROM PlanMejoramientoGeneral WHERE idPlanMejoramientoGeneral = @id", idPlan)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Etapa3RelacionAreasCategoriasMuestraLasAreasYCategoriasDelEstudio()
        Using estudio As New EstudioEtapa4()
            Dim pagina As String = Ingresar().Obtener("Reportes/Etapa3/ReporteRelacionAreasCategoriasRiesgo.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
            ' All three texts are looked for anywhere in the page, not within one row.
            Assert.Contains("<td>" & estudio.Area & "</td>", pagina)
            Assert.Contains("<td>" & estudio.Categoria & "</td>", pagina)
            Assert.Contains("<td>Alta</td>", pagina)
        End Using
    End Sub

    <Fact>
    Public Sub Etapa4EvaluacionPorAgenteMuestraElRiesgoAntesYDespuesDeControles()
        Using estudio As New EstudioEtapa4()
            Dim pagina As String = Ingresar().Obtener("Reportes/Etapa4/ReporteEvaluacionAmenazasPorAgente.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
            ' The same first-row match as Fila in the stage 5 to 7 tests, written out inline here.
            Dim fila As String = System.Text.RegularExpressions.Regex.Match(pagina, "<tr>(?:(?!</tr>).)*" & estudio.Amenaza & "(?:(?!</tr>).)*</tr>", System.Text.RegularExpressions.RegexOptions.Singleline).Value
            Assert.Contains("<td>" & estudio.Agente & "</td>", fila)
            ' Each level shows as text followed by " - " and the level name. The fixture's risks
            ' must appear as Alto and Bajo in the threat's row.
            Assert.Contains(" - Alto</td>", fila)
            Assert.Contains(" - Bajo</td>", fila)
        End Using
    End Sub

    <Fact>
    Public Sub Etapa4ResumenPEyRRPorAreaYCategoriaPromediaLaProteccion()
        Using estudio As New EstudioEtapa4()
            Dim pagina As String = Ingresar().Obtener("Reportes/Etapa4/ReporteResumenPEyRRAreasAgrupadasPorCategorias.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
            Dim fila As String = System.Text.RegularExpressions.Regex.Match(pagina, "<tr>(?:(?!</tr>).)*" & estudio.Area & "(?:(?!</tr>).)*</tr>", System.Text.RegularExpressions.RegexOptions.Singleline).Value
            Assert.Contains("<td>" & estudio.Categoria & "</td>", fila)
            ' The area and category hold one threat, with protection 3, so the average the row
            ' shows is 3 itself.
            Assert.Contains("<td>3</td>", fila)
        End Using
    End Sub

    <Fact>
    Public Sub Etapa2RiesgoInherentePorDependenciaCuentaLaAmenazaDelArea()
        Using estudio As New EstudioEtapa4()
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim pagina As String = navegador.Obtener("Reportes/Etapa2/ReporteAmenazaDependencia.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
            ' The row is found by the fixture's area name. The two empty cells after the name must
            ' be present and empty.
            Dim fila As String = System.Text.RegularExpressions.Regex.Match(pagina, "<tr>(?:(?!</tr>).)*" & estudio.Area & "(?:(?!</tr>).)*</tr>", System.Text.RegularExpressions.RegexOptions.Singleline).Value
            ' One threat in the area, of inherent risk 4 (Alto), 100 % of the area's threats.
            Assert.Contains("<td>" & estudio.Area & "</td><td></td><td></td><td>1</td><td>4</td><td>100</td>", fila)

            ' The threat also in two other areas: each area holds a third of the threats, kept to two decimals.
            Dim otras As New CmdParameter("@n", Unico("Area reporte"))
            ' Both new areas get the same name text, so the single parameter otras is used to
            ' insert them, link them and delete them by that name.
            Try
                ' The multi-row VALUES clause inserts both areas in one statement.
                Ejecutar("INSERT INTO AreaOrganizacional (idEmpresa, nombreArea, descripcionArea) VALUES (1, @n, @n), (1, @n, @n)", otras)
                Ejecutar("INSERT INTO EstudioArea (idArea, idEstudio) SELECT idArea, @e FROM AreaOrganizacional WHERE descripcionArea = @n", otras, New CmdParameter("@e", estudio.IdEstudio))
                ' The cross join links the study's threat to each study-area row whose area has
                ' the new name. Together with the fixture's own area, the threat then lies in 3
                ' areas, and 1 / 3 × 100 = 33.333… is shown as 33,33.
                Ejecutar("INSERT INTO EstudioAmenazaArea (idEstudioAmenaza, idEstudioArea) SELECT ea.idEstudioAmenaza, es.idEstudioArea FROM EstudioAmenaza ea, EstudioArea es, AreaOrganizacional ao " &
                         "WHERE ea.idEstudio = @e AND es.idEstudio = @e AND ao.idArea = es.idArea AND ao.descripcionArea = @n", otras, New CmdParameter("@e", estudio.IdEstudio))
                pagina = navegador.Obtener("Reportes/Etapa2/ReporteAmenazaDependencia.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
                ' Unlike the checks that accept [.,], this one requires a decimal comma.
                Assert.Contains("<td>" & estudio.Area & "</td><td></td><td></td><td>1</td><td>4</td><td>33,33</td>", pagina)
            Finally
                ' Only the area rows are deleted here. Their study-area rows go with the fixture's
                ' EstudioArea delete by study, and their threat-area rows go with its delete by
                ' the study-threat key.
                Ejecutar("DELETE FROM AreaOrganizacional WHERE descripcionArea = @n", otras)
            End Try
        End Using
    End Sub

    ''' <summary>Values the study's threat as the stage-2 valuation screen leaves it (loss range of impact 3 and frequency of
    ''' probability 5 of company 1, so inherent risk 4 "Alto") and its area's inherent risk; returns the id of the study-area row.</summary>
    Private Shared Function ValorarAmenaza(ByVal estudio As EstudioEtapa4) As Integer
        ' One parameter serves all three statements.
        Dim s As New CmdParameter("@s", estudio.IdEstudio)
        ' MIN picks a single id when company 1 has several ranges of impact 3 or several
        ' frequencies of probability 5. If it has none, the subquery yields NULL and the column is
        ' set to NULL.
        Escalar("UPDATE EstudioAmenaza SET idRango = (SELECT MIN(idRango) FROM RangoPerdidaEmpresa WHERE idEmpresa = 1 AND idImpacto = 3), " &
                "idFrecuencia = (SELECT MIN(idFrecuencia) FROM FrecuenciaOcurrenciaEmpresa WHERE idEmpresa = 1 AND idProbabilidad = 5) WHERE idEstudio = @s", s)
        Escalar("UPDATE EstudioArea SET idRiesgo = 4 WHERE idEstudio = @s", s)
        ' The fixture has a single study-area row, so the query returns that row's key.
        Return CInt(Escalar("SELECT idEstudioArea FROM EstudioArea WHERE idEstudio = @s", s))
    End Function

    <Fact>
    Public Sub Etapa2RiesgoInherentePorAreaMuestraLasAmenazasValoradasDelArea()
        Using estudio As New EstudioEtapa4()
            ' The returned key is later passed to the report as IdEstudioRelacionado.
            Dim idEstudioArea As Integer = ValorarAmenaza(estudio)
            ' The threat belongs to the study's selected category, as the stage-2 selection screens relate them.
            Dim s As New CmdParameter("@s", estudio.IdEstudio)
            ' The cross join pairs the study's one threat with its one category, so exactly one
            ' RiesgoAmenaza row is inserted, and Insertar returns its key.
            Dim idRiesgoAmenaza As Integer = Insertar("INSERT INTO RiesgoAmenaza (idAmenaza, idCategoriaRiesgo) SELECT ea.idAmenaza, ec.idCategoriaRiesgo FROM EstudioAmenaza ea, EstudioCategoria ec WHERE ea.idEstudio = @s AND ec.idEstudio = @s", s)
            Insertar("INSERT INTO RiesgoAmenazaEstudio (idRiesgoAmenaza, idEstudioCategoria) SELECT @r, idEstudioCategoria FROM EstudioCategoria WHERE idEstudio = @s", New CmdParameter("@r", idRiesgoAmenaza), s)
            Try
                Dim navegador As SitioTests.Navegador = Ingresar()
                ' VistaReporte=2, together with the study-area key as IdEstudioRelacionado, asks
                ' for the report of that area.
                Dim pagina As String = navegador.Obtener("Reportes/Etapa2/ReporteRiesgoInherentePorCategoriaRiesgo.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio &
                                                          "&IdEstudioRelacionado=" & idEstudioArea & "&VistaReporte=2")
                ' Here the threat's name must fill a whole cell, not just form part of one.
                Dim fila As String = System.Text.RegularExpressions.Regex.Match(pagina, "<tr>(?:(?!</tr>).)*<td>" & estudio.Amenaza & "</td>(?:(?!</tr>).)*</tr>", System.Text.RegularExpressions.RegexOptions.Singleline).Value
                Assert.Contains("<td>Alto</td>", fila)
                Assert.Contains("<td>" & estudio.Area & "</td>", fila)

                ' A scenario of the study that holds no threat: its report, opened from the scenario list, shows no threat.
                Dim escenario As String = Unico("T3 Escenario reporte")
                ' The new scenario gets no threat link.
                Dim idEscenario As Integer = Insertar("INSERT INTO Escenario (idEmpresa, descripcionEscenario) VALUES (1, @n)", New CmdParameter("@n", escenario))
                Dim idEstudioEscenario As Integer = Insertar("INSERT INTO EstudioEscenario (idEscenario, idEstudio) VALUES (@s, @e)", New CmdParameter("@s", idEscenario), New CmdParameter("@e", estudio.IdEstudio))
                Try
                    ' VistaReporte=3 makes the list show the study's scenarios.
                    Dim lista As String = navegador.Obtener("SistemaGestionRiesgos/ListarElementosReporteRI.aspx?VistaReporte=3&IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
                    ' Read from the inside out: EnFila picks the lnkVerReporte link in the
                    ' scenario's row of the list, Pulsar follows it, and Boton presses btnReporte
                    ' on the page reached.
                    Dim vacio As String = Boton(navegador, Pulsar(navegador, lista, EnFila(lista, escenario, "lnkVerReporte")), "btnReporte")
                    Assert.EndsWith("/Reportes/Etapa2/ReporteRiesgoInherentePorCategoriaRiesgo.aspx", navegador.Direccion.AbsolutePath)
                    ' The query must carry the study-scenario key, which shows the report was
                    ' opened for this scenario.
                    Assert.Contains("IdEstudioRelacionado=" & idEstudioEscenario, navegador.Direccion.Query)
                    Assert.DoesNotContain(estudio.Amenaza, vacio)
                Finally
                    ' The inner Finally removes the scenario rows before the outer one removes the
                    ' category links.
                    Borrar("DELETE FROM EstudioEscenario WHERE idEstudioEscenario = @id", idEstudioEscenario)
                    Borrar("DELETE FROM Escenario WHERE idEscenario = @id", idEscenario)
                End Try
            Finally
                ' The category link goes before the RiesgoAmenaza row it refers to.
                Borrar("DELETE FROM RiesgoAmenazaEstudio WHERE idRiesgoAmenaza = @id", idRiesgoAmenaza)
                Borrar("DELETE FROM RiesgoAmenaza WHERE idRiesgoAmenaza = @id", idRiesgoAmenaza)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Etapa2PerfilRiesgoInherentePorAreaNivel3CuentaLasAmenazasDelNivelPorRangoDePerdida()
        Using estudio As New EstudioEtapa4()
            ValorarAmenaza(estudio)
            ' The fixture keeps idArea private, so the test looks it up by the area's name.
            Dim idArea As Integer = CInt(Escalar("SELECT idArea FROM AreaOrganizacional WHERE nombreArea = @n", New CmdParameter("@n", estudio.Area)))
            Dim navegador As SitioTests.Navegador = Ingresar()
            ' The level number is appended to this URL for each request.
            Dim url As String = "Reportes/Etapa2/ReportePerfileriesgoInherentePorAreaNivel3.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio & "&IdArea=" & idArea & "&IdNivel="
            ' Level 4 (naranja) holds the threat in the range 50-200; level 1 (rojo) holds none.
            Assert.Matches("<td>50,00</td><td>200,00</td><td>1</td><td>naranja</td>", navegador.Obtener(url & "4"))
            ' On the level-1 page, no row may pair the 200,00 bound with a count of 1.
            Assert.DoesNotMatch("<td>200,00</td><td>1</td>", navegador.Obtener(url & "1"))
        End Using
    End Sub

    <Fact>
    Public Sub Etapa4ListaDeControlesDelEstudioMuestraSusControles()
        Dim control As String = Unico("Control reporte")
        Dim idEstudio As Integer = NuevoEstudio()
        ' Unlike the stage 7 fixture, this control gets no effectiveness and its study link gets
        ' no cost.
        Dim idControl As Integer = Insertar("INSERT INTO Control (descripcionControl, detalleControl, idClase, idTipo, idEmpresa) VALUES (@n, 'Revision mensual', 1, 1, 1)", New CmdParameter("@n", control))
        ' The link's key isn't kept, because the Finally deletes the link by the study's key.
        Insertar("INSERT INTO EstudioControl (idControl, idEstudio) VALUES (@c, @e)", New CmdParameter("@c", idControl), New CmdParameter("@e", idEstudio))
        Try
            Dim pagina As String = Ingresar().Obtener("Reportes/Etapa4/ReporteListaControlesEstudio.aspx?IdEmpresa=1&IdEstudio=" & idEstudio)
            Assert.Contains("<td>" & control & "</td>", pagina)
            Assert.Contains("<td>Revision mensual</td>", pagina)
        Finally
            ' The link goes first, then the study, then the control the link pointed to.
            Borrar("DELETE FROM EstudioControl WHERE idEstudio = @id", idEstudio)
            Borrar("DELETE FROM Estudio WHERE idEstudio = @id", idEstudio)
            Borrar("DELETE FROM Control WHERE idControl = @id", idControl)
        End Try
    End Sub

End Class
