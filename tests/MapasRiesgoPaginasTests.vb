Imports System.Text.RegularExpressions
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.Core.MaquinaDeEstados

''' <summary>
''' The stage 2 inherent-risk profile and report pages and the stage 3 risk-map pages of the running site, on a study
''' of company 1 made through the study screen. The threats, categories, areas and scenarios the stage 2 screens would
''' put on it are written here; every row carries a unique name and is removed at the end.
''' </summary>
<Collection("BaseDeDatos")>
Public Class MapasRiesgoPaginasTests

    ''' <summary>
    ''' Every row written and every page opened in these tests belongs to company 1. CrearEstudio,
    ''' Borrar and the literal "IdEmpresa=1" and "VALUES (1, ..." in the queries all assume this
    ''' value.
    ''' </summary>
    Private Const Empresa As Integer = 1
    Private Const Metodologia As String = "MetodologiaSistemaGestionDeRiesgos"
    ''' <summary>
    ''' Prefix of the relative page paths. Destino returns paths without it, so each Obtener call
    ''' puts it back in front. The study screen lives under "Configuracion/" and is reached without
    ''' this prefix.
    ''' </summary>
    Private Const Carpeta As String = "SistemaGestionRiesgos/"

    <Fact>
    Public Sub PerfilRiesgoInherenteBajaDeCategoriaANivelRangoYAmenazas()
        ' Each test opens its own navigator and builds its own study. The Finally block then
        ' removes the study even when an assertion fails part way through.
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim datos As Estudio = CrearEstudio(navegador)
        Try
            ' The report by threat, the step before the profile, opens the profile's first step.
            Boton(navegador, navegador.Obtener(Carpeta & "SeleccionarReporteRI.aspx?IdEmpresa=1&IdEstudio=" & datos.Id), "btnAceptar", "rblReporteRI", "4")
            ' The selection page is read again after the report choice. The checks below depend on
            ' the step states that the report choice leaves behind.
            Dim seleccion As String = navegador.Obtener(Carpeta & "SeleccionarPerfilRI.aspx?IdEmpresa=1&IdEstudio=" & datos.Id)
            Assert.Contains(datos.Nombre, seleccion)
            Assert.True(Habilitada(seleccion, "bapCategoria"))
            ' The area profile waits until the category profile has been seen.
            Assert.False(Habilitada(seleccion, "bapArea"))

            ' Destino gives the target of the category button as a relative path. Opening that
            ' page is what the following state check counts as seeing the category profile.
            Dim categorias As String = navegador.Obtener(Carpeta & Destino(seleccion, "bapCategoria"))
            Assert.EndsWith("/PerfilRICategoriaRiesgo.aspx", navegador.Direccion.AbsolutePath)
            ' Category row as the profile renders it from the two threats that CrearEstudio gave
            ' the category. The test pins each following cell exactly, so any change to the
            ' columns breaks this match.
            Assert.Matches(">" & datos.Categoria & "</td><td>2</td><td>4</td><td>Alto</td>", categorias)
            ' The state is checked straight in the database as well as on the page. This catches a
            ' page that shows "Terminada" without storing the finished state.
            Assert.Equal(CInt(EstadoPosible.Terminado), EstadoDe(datos.Id, "CategoriaRiesgoPRI"))
            ' The selection page is loaded again so that the label and the enabled area button
            ' reflect the stored state. The copy held from before the category visit would still
            ' show the old state.
            seleccion = navegador.Obtener(Carpeta & "SeleccionarPerfilRI.aspx?IdEmpresa=1&IdEstudio=" & datos.Id)
            Assert.Matches("bapCategoria_lblEstadoActividad""[^>]*>Terminada<", seleccion)
            Assert.True(Habilitada(seleccion, "bapArea"))

            categorias = navegador.Obtener(Carpeta & Destino(seleccion, "bapCategoria"))
            ' EnFila finds the lnkVer control in the row that contains the category name. Pulsar
            ' follows it, which moves the navigator to the level-two page checked next.
            Dim niveles As String = Pulsar(navegador, categorias, EnFila(categorias, datos.Categoria, "lnkVer"))
            Assert.EndsWith("/PerfilRICategoriaRiesgoNivelDos.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains("lnkNivelMuyAlto", niveles)
            Assert.Contains("lnkNivelAlto", niveles)
            ' Only two levels appear because the threats were valued 5 and 3 in CrearEstudio. No
            ' threat sits at "Aceptable", so that link must not be rendered.
            Assert.DoesNotContain("lnkNivelAceptable", niveles)
            Dim rangos As String = Pulsar(navegador, niveles, P & "lnkNivelMuyAlto")
            Assert.EndsWith("/PerfilRICategoriaRiesgoNivelTres.aspx", navegador.Direccion.AbsolutePath)
            ' The range row is picked by its rendered bounds, with comma decimals, plus its
            ' trailing cell. Only threat "a" is valued at the "muy alto" level, so the threat page
            ' shows "a" with 5 and must not show "b".
            Dim amenazas As String = Pulsar(navegador, rangos, EnFila(rangos, "<td>200,00</td><td>1000,00</td><td>1</td>", "lnkVer"))
            Assert.EndsWith("/PerfilRICategoriaRiesgoNivelCuatro.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains("<td>" & datos.Amenaza & " a</td><td>5</td>", amenazas)
            Assert.DoesNotContain(datos.Amenaza & " b", amenazas)
        Finally
            Borrar(datos)
        End Try
    End Sub

    <Fact>
    Public Sub ReportesRiesgoInherenteSeEligenYMuestranLasAmenazas()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim datos As Estudio = CrearEstudio(navegador)
        Try
            ' This test starts on the report selection without touching the profile. It covers the
            ' report pages independently of stage 2 being finished.
            Dim seleccion As String = navegador.Obtener(Carpeta & "SeleccionarReporteRI.aspx?IdEmpresa=1&IdEstudio=" & datos.Id)
            Assert.Contains(datos.Nombre, seleccion)
            ' Accepting with no option ticked has to keep the user on the same page and show the
            ' warning. The next post starts from this returned page.
            Dim sinEleccion As String = Boton(navegador, seleccion, "btnAceptar")
            Assert.EndsWith("/SeleccionarReporteRI.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains("Debe seleccionar un reporte", sinEleccion)

            ' Option 1 leads to the element list for the report. The category row's lnkVerReporte
            ' then opens the inherent-risk report for that category.
            Dim lista As String = Boton(navegador, sinEleccion, "btnAceptar", "rblReporteRI", "1")
            Assert.EndsWith("/ListarElementosReporteRI.aspx", navegador.Direccion.AbsolutePath)
            Dim reporte As String = Pulsar(navegador, lista, EnFila(lista, datos.Categoria, "lnkVerReporte"))
            Assert.EndsWith("/ReportesRiesgoInherente.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(datos.Categoria, reporte)
            ' The reports show threat ids next to their names. The id of threat "a" is read from
            ' the database so the row can be matched exactly.
            Dim idA As String = CStr(Escalar("SELECT idAmenaza FROM Amenaza WHERE descripcionAmenaza = @a", New CmdParameter("@a", datos.Amenaza & " a")))
            Assert.Contains("<td>" & idA & "</td><td>" & datos.Amenaza & " a</td>", reporte)
            Assert.Contains(datos.Amenaza & " b</td>", reporte)
            ' The risk-light cell of probability 5 and impact 4 holds the threat valued there.
            Assert.Matches("<textarea[^>]*>\s*" & idA & "</textarea>", reporte)

            ' The element list is opened directly with view 3, and its back button is pressed.
            ' This checks that the back button returns to the selection whichever view the list
            ' was opened with.
            Dim otraVista As String = Boton(navegador, navegador.Obtener(Carpeta & "ListarElementosReporteRI.aspx?IdEstudio=" & datos.Id & "&VistaReporte=3"), "btnVolver")
            Assert.EndsWith("/SeleccionarReporteRI.aspx", navegador.Direccion.AbsolutePath)
            ' Option 4 is the report by threat. Both threats of the study must appear on it.
            Dim porAmenaza As String = Boton(navegador, otraVista, "btnAceptar", "rblReporteRI", "4")
            Assert.EndsWith("/ReportesRiesgoInherenteAmenaza.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains("<td>" & idA & "</td><td>" & datos.Amenaza & " a</td>", porAmenaza)
            Assert.Contains(datos.Amenaza & " b</td>", porAmenaza)

            ' The agent report is opened by URL. The agent's row must carry the same cells that
            ' the category row carried in the profile test.
            Dim agentes As String = navegador.Obtener(Carpeta & "ReporteRIAgenteGenerador.aspx?IdEmpresa=1&IdEstudio=" & datos.Id)
            Assert.Contains("<td>" & datos.Agente & "</td><td>2</td><td>4</td><td>Alto</td>", agentes)
            Dim delAgente As String = Pulsar(navegador, agentes, EnFila(agentes, datos.Agente, "lnkVer"))
            Assert.EndsWith("/ReporteRIAgenteGeneradorNivelDos.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains("<td>" & idA & "</td><td>" & datos.Amenaza & " a</td>", delAgente)
            ' The segment page is addressed by agent id. The id is read from the database through
            ' the agent's unique name.
            Dim idAgente As String = CStr(Escalar("SELECT idAgente FROM AgenteGenerador WHERE nombreAgente = @n", New CmdParameter("@n", datos.Agente)))
            Dim segmentos As String = navegador.Obtener(Carpeta & "ReporteRiesgoInherenteSegmento.aspx?IdAgente=" & idAgente & "&IdEstudio=" & datos.Id)
            Assert.Contains("<td>" & datos.Agente & " s</td><td>2</td>", segmentos)
            ' The segment's link leads to the same level-two page as the agent's link. Threat "b"
            ' must show there, because CrearEstudio tied the segment to both threats.
            Dim delSegmento As String = Pulsar(navegador, segmentos, EnFila(segmentos, datos.Agente & " s", "lnkVer"))
            Assert.EndsWith("/ReporteRIAgenteGeneradorNivelDos.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(datos.Amenaza & " b</td>", delSegmento)
        Finally
            Borrar(datos)
        End Try
    End Sub

    <Fact>
    Public Sub AgentesGeneradoresDelEstudioLlevanASusSegmentosYVuelven()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim datos As Estudio = CrearEstudio(navegador)
        Try
            ' The profile's last step, open once the agent step is finished, leads to the study's agents.
            TerminarEtapaDos(navegador, datos)
            ' TerminarEtapaDos has already visited the agent step. That is what must leave the
            ' bapSegmento button enabled here.
            Dim seleccion As String = navegador.Obtener(Carpeta & "SeleccionarPerfilRI.aspx?IdEmpresa=1&IdEstudio=" & datos.Id)
            Assert.True(Habilitada(seleccion, "bapSegmento"))
            Dim agentes As String = navegador.Obtener(Carpeta & Destino(seleccion, "bapSegmento"))
            Assert.EndsWith("/ListarAgentesGeneradoresEstudio.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(datos.Nombre, agentes)
            Assert.Contains("<td>" & datos.Agente & "</td><td>2</td><td>4</td><td>Alto</td>", agentes)

            Dim segmentos As String = Pulsar(navegador, agentes, EnFila(agentes, datos.Agente, "lnkVer"))
            Assert.EndsWith("/ReporteRiesgoInherenteSegmento.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains("<td>" & datos.Agente & " s</td><td>2</td>", segmentos)
            ' Back from the segments must return to the agent list, not to the selection. A second
            ' back from the agent list then reaches the selection, as checked below.
            agentes = Boton(navegador, segmentos, "btnVolver")
            Assert.EndsWith("/ListarAgentesGeneradoresEstudio.aspx", navegador.Direccion.AbsolutePath)

            agentes = Boton(navegador, agentes, "btnVolver")
            Assert.EndsWith("/SeleccionarPerfilRI.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(datos.Nombre, agentes)
        Finally
            Borrar(datos)
        End Try
    End Sub

    <Fact>
    Public Sub EtapaDosTerminaConElPerfilYLaAlternativaYAbreLaEtapaTres()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim datos As Estudio = CrearEstudio(navegador)
        Try
            TerminarEtapaDos(navegador, datos)
            ' The six stage-2 states that TerminarEtapaDos should have finished. Passing the name
            ' as the assertion message reports which step failed.
            For Each paso As String In {"ReportesRiesgoInherente", "CategoriaRiesgoPRI", "DependenciaPRI", "EscenarioPRI", "RiesgoInherenteAgente", "PerfilRiesgoInherente"}
                Assert.True(EstadoPosible.Terminado = EstadoDe(datos.Id, paso), paso)
            Next
            ' The stage-2 menu must show the profile as finished. This is checked through its
            ' label on the page, not only in the database.
            Dim menu As String = navegador.Obtener(Carpeta & "ValorarRiesgosPotenciales.aspx?IdEmpresa=1&IdEstudio=" & datos.Id)
            Assert.Matches("bapPerfilRiesgoInherente_lblEstadoActividad""[^>]*>Terminada<", menu)

            ' On the study dashboard, stage 2 must read finished and stage 3 must be open but
            ' pending. Stage 4 must still be locked, since no stage-3 work has been done yet.
            Dim tablero As String = navegador.Obtener(Carpeta & "PaginaSGR.aspx?IdEmpresa=1&IdEstudio=" & datos.Id)
            Assert.Matches("bapValorarRiesgosPotenciales_lblEstadoActividad""[^>]*>Terminada<", tablero)
            Assert.True(Habilitada(tablero, "bapElaborarMapaDeRiesgos"))
            Assert.Matches("bapElaborarMapaDeRiesgos_lblEstadoActividad""[^>]*>Pendiente<", tablero)
            Assert.False(Habilitada(tablero, "bapSeleccionControlesNecesarios"))
        Finally
            Borrar(datos)
        End Try
    End Sub

    <Fact>
    Public Sub EtapaTresTerminaConLasMatricesYLosObjetivosYAbreLaCuatro()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim datos As Estudio = CrearEstudio(navegador)
        ' The objective gets a name of its own. The inserts and the cleanup below can then find
        ' just this row by its description.
        Dim objetivo As String = Unico("Objetivo M")
        Try
            ' The objective and its link to the study's scenario are written before stage 2 ends.
            ' The later objectives step has an objective to offer for the scenario.
            Ejecutar("INSERT INTO ObjetivoControl (descripcionObjetivo, detalleObjetivo, idEmpresa) VALUES (@o, @o, 1)", New CmdParameter("@o", objetivo))
            Ejecutar("INSERT INTO EscenarioObjetivo (idEscenario, idObjetivo) SELECT s.idEscenario, o.idObjetivo FROM Escenario s, ObjetivoControl o WHERE s.descripcionEscenario = @s AND o.descripcionObjetivo = @o",
                     New CmdParameter("@s", datos.Escenario), New CmdParameter("@o", objetivo))
            TerminarEtapaDos(navegador, datos)
            ' The two arrays are read by the same index. Each button is paired with the state name
            ' that visiting its page should mark finished, and the steps are walked in order so
            ' that each opens the next.
            Dim pasos As String() = {"bapMatrizEscenariosVsAreasOrganizacionales", "bapMatrizEscenariosVsCategoriasRiesgo", "bapMatrizAreasOrganizacionalesVsCategoriasRiesgo", "bapMatricesDeRiesgo"}
            Dim estados As String() = {"MatrizEscenariosVsAreasOrganizacionales", "MatrizEscenariosVsCategoriasRiesgo", "MatrizAreasOrganizacionalesVsCategoriasRiesgo", "EscenariosDependencias"}
            For i As Integer = 0 To pasos.Length - 1
                ' The map page is loaded again on every pass. The enabled state of the next button
                ' reflects the step just visited.
                Dim mapa As String = navegador.Obtener(Carpeta & "ElaborarMapaDeRiesgos.aspx?IdEmpresa=1&IdEstudio=" & datos.Id)
                Assert.True(Habilitada(mapa, pasos(i)), pasos(i))
                Dim paso As String = navegador.Obtener(Carpeta & Destino(mapa, pasos(i)))
                If i = 3 Then
                    ' The risk matrices page lists the three views; the first one seen records all three.
                    paso = navegador.Obtener(Carpeta & Destino(paso, "bapEscenariosDependencias"))
                End If
                Assert.Contains(datos.Nombre, paso)
                Assert.True(EstadoPosible.Terminado = EstadoDe(datos.Id, estados(i)), estados(i))
            Next
            ' Besides the four sub-steps, the overall risk-matrices state must be finished once
            ' the last view has been seen.
            Assert.Equal(CInt(EstadoPosible.Terminado), EstadoDe(datos.Id, "MatricesDeRiesgo"))

            Dim mapa_ As String = navegador.Obtener(Carpeta & "ElaborarMapaDeRiesgos.aspx?IdEmpresa=1&IdEstudio=" & datos.Id)
            ' The objectives-by-scenario step is opened from the refreshed map. Its scenario list
            ' offers the lnkRelacionar link for the study's scenario.
            Dim escenarios As String = navegador.Obtener(Carpeta & Destino(mapa_, "bapObjetivosControlEscenarios"))
            Dim relacion As String = Pulsar(navegador, escenarios, EnFila(escenarios, datos.Escenario, "lnkRelacionar"))
            ' Casilla returns the field name of the first objective check box. Posting it with
            ' "on" ticks the objective inserted above.
            Dim asignado As String = Boton(navegador, relacion, "btnAsignarObjetivo", Casilla(relacion, "chkSeleccionarObjetivo"), "on")
            Assert.Contains("La relación se guardó correctamente.", asignado)
            ' Back on the scenario list, every scenario related finishes the step.
            Assert.Contains("lblRelacionado_0"">Si<", Boton(navegador, asignado, "btnVolver"))
            ' The map is read again after the relation is saved. The threat-objective step is only
            ' checked as enabled after the scenario step has finished.
            mapa_ = navegador.Obtener(Carpeta & "ElaborarMapaDeRiesgos.aspx?IdEmpresa=1&IdEstudio=" & datos.Id)
            Assert.True(Habilitada(mapa_, "bapObjetivosControlAmenazas"))
            Dim objetivos As String = navegador.Obtener(Carpeta & Destino(mapa_, "bapObjetivosControlAmenazas"))
            Dim amenazas As String = Pulsar(navegador, objetivos, EnFila(objetivos, objetivo, "lnkRelacionar"))
            ' Both threats of the scenario go to the objective; back on the objective list the step is finished.
            Dim campos As New List(Of String)
            ' Collects every threat check box on the page as a name and "on" pair. This ticks all
            ' of them in one post.
            For Each casilla_ As Match In Regex.Matches(amenazas, "name=""ctl00\$ContenidoPrincipal\$([^""]*\$chkSeleccionarAmenaza)""")
                campos.AddRange({casilla_.Groups(1).Value, "on"})
            Next
            ' Two threats give two name-value pairs, so 4 entries. Any other count means the page
            ' did not list exactly the scenario's two threats.
            Assert.Equal(4, campos.Count)
            Dim relacionadas As String = Boton(navegador, amenazas, "btnAsignarAmenaza", campos.ToArray())
            Assert.Contains("La relación se guardó correctamente.", relacionadas)
            Assert.Contains(objetivo, Boton(navegador, relacionadas, "btnVolver"))
            ' Relating both threats and returning to the objective list must leave this step
            ' stored as finished.
            Assert.Equal(CInt(EstadoPosible.Terminado), EstadoDe(datos.Id, "EstablecerRelacionObjetivosControlConAmenazas"))

            Dim tablero As String = navegador.Obtener(Carpeta & "PaginaSGR.aspx?IdEmpresa=1&IdEstudio=" & datos.Id)
            ' Finishing the objective steps completes stage 3 on the dashboard.
            Assert.Matches("bapElaborarMapaDeRiesgos_lblEstadoActividad""[^>]*>Terminada<", tablero)
            ' The first step of stage 4 is opened.
            Assert.Equal(CInt(EstadoPosible.Pendiente), EstadoDe(datos.Id, "IdentificarControlesNecesarios"))
            Assert.True(Habilitada(tablero, "bapSeleccionControlesNecesarios"))
            ' Inside stage 4 only its first step may be enabled. Evaluating protection stays
            ' closed until the controls are identified.
            Dim etapaCuatro As String = navegador.Obtener(Carpeta & "SeleccionControlesNecesarios.aspx?IdEmpresa=1&IdEstudio=" & datos.Id)
            Assert.True(Habilitada(etapaCuatro, "bapIdentificarControlesNecesarios"))
            Assert.False(Habilitada(etapaCuatro, "bapEvaluarProteccion"))
        Finally
            Borrar(datos)
            ' The link rows go before the objective they reference. The study rows that Borrar
            ' removes go first of all.
            Ejecutar("DELETE FROM EscenarioObjetivo WHERE idObjetivo IN (SELECT idObjetivo FROM ObjetivoControl WHERE descripcionObjetivo = @o)", New CmdParameter("@o", objetivo))
            Ejecutar("DELETE FROM ObjetivoControl WHERE descripcionObjetivo = @o", New CmdParameter("@o", objetivo))
        End Try
    End Sub

    <Fact>
    Public Sub MatrizEscenariosVsAreasDocumentaLaOcurrencia()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim datos As Estudio = CrearEstudio(navegador)
        Try
            TerminarEtapaDos(navegador, datos)
            Dim mapa As String = navegador.Obtener(Carpeta & "ElaborarMapaDeRiesgos.aspx?IdEmpresa=1&IdEstudio=" & datos.Id)
            Assert.Contains(datos.Nombre, mapa)
            Assert.True(Habilitada(mapa, "bapMatrizEscenariosVsAreasOrganizacionales"))
            ' The second matrix stays locked until the first one has been seen.
            Assert.False(Habilitada(mapa, "bapMatrizEscenariosVsCategoriasRiesgo"))

            Dim matriz As String = navegador.Obtener(Carpeta & Destino(mapa, "bapMatrizEscenariosVsAreasOrganizacionales"))
            Assert.EndsWith("/DocumentarMatrizEscenariosVsAreas.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(datos.Area & "</th>", matriz)
            Assert.Contains(datos.Escenario & "</td>", matriz)
            ' Merely opening the first matrix page marks its state finished.
            Assert.Equal(CInt(EstadoPosible.Terminado), EstadoDe(datos.Id, "MatrizEscenariosVsAreasOrganizacionales"))
            ' The cell link sits HTML-encoded inside an attribute, with one "&amp;" between two
            ' query parts. The group keeps "DocumentarOcurrenciaEscenarioArea.aspx?" followed by
            ' both parts, still encoded.
            Dim celda As Match = Regex.Match(matriz, "&quot;(DocumentarOcurrenciaEscenarioArea\.aspx\?[^&]*&amp;[^&]*)&quot;")
            Assert.True(celda.Success, "No cell to document")

            ' HtmlDecode turns "&amp;" back into "&" before the path is requested.
            Dim ocurrencia As String = navegador.Obtener(Carpeta & Net.WebUtility.HtmlDecode(celda.Groups(1).Value))
            Assert.Contains(datos.Escenario, ocurrencia)
            ' 501 characters is one over the limit the page states. It must be rejected with its
            ' message.
            Dim largo As String = Boton(navegador, ocurrencia, "btnAgregar", "txtOcurrencia", New String("x"c, 501))
            Assert.Contains("El texto no puede superar 500 caracteres.", largo)
            Dim sql As String = "SELECT COUNT(*) FROM EscenarioArea ea JOIN EstudioEscenario ee ON ee.idEstudioEscenario = ea.idEstudioEscenario WHERE ee.idEstudio = @e AND ea.ocurrencia = @o"
            ' The rejected text must not have reached the database for this study's scenario-area
            ' rows.
            Assert.Equal(0L, Contar(sql, New CmdParameter("@e", datos.Id), New CmdParameter("@o", New String("x"c, 501))))

            ' The valid text is posted from the rejection page. Its form is used as returned, so
            ' the save works from the page the user is left on.
            Dim guardado As String = Boton(navegador, largo, "btnAgregar", "txtOcurrencia", "Ocurrio dos veces en el periodo")
            Assert.Contains("La información se guardó correctamente.", guardado)
            Assert.Equal(1L, Contar(sql, New CmdParameter("@e", datos.Id), New CmdParameter("@o", "Ocurrio dos veces en el periodo")))
            Boton(navegador, guardado, "btnVolver")
            Assert.EndsWith("/DocumentarMatrizEscenariosVsAreas.aspx", navegador.Direccion.AbsolutePath)
            ' The same cell link is opened again. The saved occurrence must be shown back in the
            ' text area.
            Dim otraVez As String = navegador.Obtener(Carpeta & Net.WebUtility.HtmlDecode(celda.Groups(1).Value))
            Assert.Contains("Ocurrio dos veces en el periodo</textarea>", otraVez)
        Finally
            Borrar(datos)
        End Try
    End Sub

    <Fact>
    Public Sub ObjetivosDeControlSeAsignanAlEscenarioYASusAmenazas()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim datos As Estudio = CrearEstudio(navegador)
        Dim objetivo As String = Unico("Objetivo M")
        Try
            Ejecutar("INSERT INTO ObjetivoControl (descripcionObjetivo, detalleObjetivo, idEmpresa) VALUES (@o, @o, 1)", New CmdParameter("@o", objetivo))
            Ejecutar("INSERT INTO EscenarioObjetivo (idEscenario, idObjetivo) SELECT s.idEscenario, o.idObjetivo FROM Escenario s, ObjetivoControl o WHERE s.descripcionEscenario = @s AND o.descripcionObjetivo = @o",
                     New CmdParameter("@s", datos.Escenario), New CmdParameter("@o", objetivo))

            Dim escenarios As String = navegador.Obtener(Carpeta & "ListarEscenariosEstudio.aspx?IdEmpresa=1&IdEstudio=" & datos.Id)
            ' Row 0 of the scenario grid is the study's only scenario. It must read "No" before
            ' any objective is related.
            Assert.Contains("lblRelacionado_0"">No<", escenarios)
            Dim relacion As String = Pulsar(navegador, escenarios, EnFila(escenarios, datos.Escenario, "lnkRelacionar"))
            Assert.EndsWith("/EstablecerRelacionObjetivosControlConEscenarios.aspx", navegador.Direccion.AbsolutePath)
            ' Posting with no box ticked must warn and save nothing. The next post is built from
            ' this returned page.
            Dim sinMarcar As String = Boton(navegador, relacion, "btnAsignarObjetivo")
            Assert.Contains("No hay elementos seleccionados.", sinMarcar)
            Dim asignado As String = Boton(navegador, sinMarcar, "btnAsignarObjetivo", Casilla(sinMarcar, "chkSeleccionarObjetivo"), "on")
            Assert.Contains("La relación se guardó correctamente.", asignado)
            Dim e As New CmdParameter("@e", datos.Id)
            ' Exactly one scenario-objective row must now exist for the study's scenario.
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM EscenarioObjetivoEstudio eoe JOIN EstudioEscenario ee ON ee.idEstudioEscenario = eoe.idEstudioEscenario WHERE ee.idEstudio = @e", e))
            escenarios = Boton(navegador, asignado, "btnVolver")
            Assert.Contains("lblRelacionado_0"">Si<", escenarios)

            Dim objetivos As String = navegador.Obtener(Carpeta & "ListarEscenariosObjetivosEstudio.aspx?IdEmpresa=1&IdEstudio=" & datos.Id)
            Assert.Contains(objetivo & "</td>", objetivos)
            Dim amenazas As String = Pulsar(navegador, objetivos, EnFila(objetivos, objetivo, "lnkRelacionar"))
            Assert.EndsWith("/EstablecerRelacionObjetivosControlConAmenazas.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(datos.Amenaza & " a</td>", amenazas)
            ' Casilla picks only the first threat check box. Exactly one threat is assigned, so
            ' the count below is 1.
            Dim una As String = Boton(navegador, amenazas, "btnAsignarAmenaza", Casilla(amenazas, "chkSeleccionarAmenaza"), "on")
            Assert.Contains("La relación se guardó correctamente.", una)
            Const Asignadas As String = "SELECT COUNT(*) FROM EstudioAmenazaObjetivo eao JOIN EstudioAmenazaEscenario eae ON eae.idEstudioAmenazaEscenario = eao.idEstudioAmenazaEscenario " &
                                        "JOIN EstudioEscenario ee ON ee.idEstudioEscenario = eae.idEstudioEscenario WHERE ee.idEstudio = @e"
            Assert.Equal(1L, Contar(Asignadas, e))
            ' Unassigning with no assigned threat ticked says so and keeps the assignment.
            Assert.Contains("No hay elementos seleccionados.", Boton(navegador, una, "btnDesasignarAmenaza"))
            Assert.Equal(1L, Contar(Asignadas, e))

            ' With no threat of the study selected, the page shows the study with no scenario to choose.
            Ejecutar("UPDATE EstudioAmenaza SET seleccion = false WHERE idEstudio = @e", e)
            ' The page is opened again after the threats are unselected in the database. Its
            ' scenario list is then built from that state.
            Dim sinEscenarios As String = navegador.Obtener(Carpeta & "ListarEscenariosObjetivosEstudio.aspx?IdEmpresa=1&IdEstudio=" & datos.Id)
            Assert.Contains(datos.Nombre, sinEscenarios)
            ' The scenario dropdown must render with no options, while the study name still shows.
            Assert.Matches("id=""ctl00_ContenidoPrincipal_drpEscenarios"">\s*</select>", sinEscenarios)
        Finally
            Borrar(datos)
            Ejecutar("DELETE FROM EscenarioObjetivo WHERE idObjetivo IN (SELECT idObjetivo FROM ObjetivoControl WHERE descripcionObjetivo = @o)", New CmdParameter("@o", objetivo))
            Ejecutar("DELETE FROM ObjetivoControl WHERE descripcionObjetivo = @o", New CmdParameter("@o", objetivo))
        End Try
    End Sub

    ''' <summary>The field name (without the content prefix) of the first check box <paramref name="id"/> in a grid.</summary>
    Private Shared Function Casilla(ByVal pagina As String, ByVal id As String) As String
        ' Group 1 drops the "ctl00$ContenidoPrincipal$" prefix and keeps the rest of the name up
        ' to the check box id. For name="ctl00$ContenidoPrincipal$grid$ctl02$chkX" it returns
        ' "grid$ctl02$chkX". Only the first match on the page is used.
        Dim casilla_ As Match = Regex.Match(pagina, "name=""ctl00\$ContenidoPrincipal\$([^""]*\$" & id & ")""")
        ' A page without the box fails the test here with a message naming the id. No empty field
        ' name is passed on to the post.
        Assert.True(casilla_.Success, "No check box " & id)
        Return casilla_.Groups(1).Value
    End Function

    ''' <summary>What a test study holds: its id and the names of its rows.</summary>
    Private Class Estudio
        ''' <summary>
        ''' Read back from the database after the study screen saves, since the page does not return
        ''' it.
        ''' </summary>
        Public Id As Integer
        ''' <summary>
        ''' Unique names for the study and its rows. Amenaza is a prefix: the two threats are stored
        ''' as it plus " a" and " b", and the segment as Agente plus " s".
        ''' </summary>
        Public Nombre, Categoria, Amenaza, Area, Escenario, Agente As String
        ''' <summary>
        ''' The company process chosen on the study screen. Borrar uses it to remove the process and
        ''' its macroprocess type.
        ''' </summary>
        Public IdProceso As Integer
    End Class

    ''' <summary>
    ''' A study made through the study screen, then given what stage 2 leaves on it: one selected category with two
    ''' threats (frequency and inherent risk 5 "muy alto", and 3 "alto", both in the 200-1000 loss range), one area, one scenario and one threat agent (with one segment)
    ''' holding both threats.
    ''' </summary>
    Private Shared Function CrearEstudio(ByVal navegador As SitioTests.Navegador) As Estudio
        ' Every name comes from Unico. The lookups and deletes by name below touch only this
        ' study's rows.
        Dim datos As New Estudio With {.Nombre = Unico("Estudio M"), .Categoria = Unico("Categoria M"), .Amenaza = Unico("Amenaza M"),
                                       .Area = Unico("Area M"), .Escenario = Unico("Escenario M"), .Agente = Unico("Agente M")}
        Dim proceso As String = Unico("Proceso M")
        ' The study screen needs a process to choose. A macroprocess type and a process of that
        ' type are made with the same name, so the second insert can find the type by that name.
        Ejecutar("INSERT INTO TipoMacroproceso (nombreTipo, idEmpresa) VALUES (@n, @e)", New CmdParameter("@n", proceso), New CmdParameter("@e", Empresa))
        Ejecutar("INSERT INTO ProcesoEmpresa (idEmpresa, descripcionProceso, idTipoMacroproceso) SELECT @e, @n, idTipoMacro FROM TipoMacroproceso WHERE nombreTipo = @n",
                 New CmdParameter("@e", Empresa), New CmdParameter("@n", proceso))
        datos.IdProceso = CInt(Escalar("SELECT idProcesoEmpresa FROM ProcesoEmpresa WHERE descripcionProceso = @n", New CmdParameter("@n", proceso)))

        ' The study edit page for the company, opened without a study id, is the screen that
        ' creates a new study.
        Dim edicion As String = navegador.Obtener("Configuracion/EditarEstudio.aspx?IdEmpresa=" & Empresa)
        ' Finds the user grid row whose next cell reads 1 and keeps its check box field name. The
        ' box is ticked so that user is saved with the study, which Borrar undoes through
        ' UsuarioEstudio.
        Dim usuario As Match = Regex.Match(edicion, "name=""ctl00\$ContenidoPrincipal\$(gvUsuario\$ctl\d+\$chkUsuario)""[^<]*</td><td>1</td>")
        Assert.True(usuario.Success, "No administrator row")
        ' Posts study type 1, the name, the process and the ticked user. The confirmation text is
        ' the only sign on the page that the save worked.
        Assert.Contains("La información se guardó correctamente.", Boton(navegador, edicion, "btnGuardar", "rbtnTipoEstudio", "1", "txtEstudio", datos.Nombre,
                                                                    "drpTipoProceso", CStr(datos.IdProceso), usuario.Groups(1).Value, "on"))
        ' The new id is found by company and unique name.
        datos.Id = CInt(Escalar("SELECT idEstudio FROM Estudio WHERE idEmpresa = @e AND nombreEstudio = @n", New CmdParameter("@e", Empresa), New CmdParameter("@n", datos.Nombre)))

        Dim e As New CmdParameter("@e", datos.Id)
        Ejecutar("INSERT INTO CategoriaRiesgo (idEmpresa, descripcionCategoria, detalleCategoria) VALUES (1, @c, @c)", New CmdParameter("@c", datos.Categoria))
        ' Both threats are inserted at once. The LIKE pattern on the prefix plus " %" matches
        ' exactly these two, because the prefix is unique.
        Ejecutar("INSERT INTO Amenaza (idEmpresa, descripcionAmenaza, detalleAmenaza) VALUES (1, @a, @a), (1, @b, @b)", New CmdParameter("@a", datos.Amenaza & " a"), New CmdParameter("@b", datos.Amenaza & " b"))
        Ejecutar("INSERT INTO RiesgoAmenaza (idAmenaza, idCategoriaRiesgo) SELECT a.idAmenaza, c.idCategoriaRiesgo FROM Amenaza a, CategoriaRiesgo c WHERE a.descripcionAmenaza LIKE @a AND c.descripcionCategoria = @c",
                 New CmdParameter("@a", datos.Amenaza & " %"), New CmdParameter("@c", datos.Categoria))
        Ejecutar("INSERT INTO EstudioCategoria (idCategoriaRiesgo, seleccionCategoria, idEstudio) SELECT idCategoriaRiesgo, true, @e FROM CategoriaRiesgo WHERE descripcionCategoria = @c",
                 e, New CmdParameter("@c", datos.Categoria))
        ' Threat "a" gets 5 for both inherent risk and frequency, and threat "b" gets 3. Both get
        ' range id 4 and are selected. These values drive the level rows, range rows and
        ' risk-light cell the tests check.
        Ejecutar("INSERT INTO EstudioAmenaza (idAmenaza, idEmpresa, idEstudio, idRiesgoInherente, idFrecuencia, idRango, seleccion) " &
                 "SELECT idAmenaza, 1, @e, CASE WHEN descripcionAmenaza = @a THEN 5 ELSE 3 END, CASE WHEN descripcionAmenaza = @a THEN 5 ELSE 3 END, 4, true " &
                 "FROM Amenaza WHERE descripcionAmenaza LIKE @b",
                 e, New CmdParameter("@a", datos.Amenaza & " a"), New CmdParameter("@b", datos.Amenaza & " %"))
        ' Each category-threat link is tied to the study's category row. With one category and two
        ' threats this makes two rows.
        Ejecutar("INSERT INTO RiesgoAmenazaEstudio (idRiesgoAmenaza, idEstudioCategoria) SELECT ra.idRiesgoAmenaza, ec.idEstudioCategoria " &
                 "FROM RiesgoAmenaza ra JOIN EstudioCategoria ec ON ec.idCategoriaRiesgo = ra.idCategoriaRiesgo WHERE ec.idEstudio = @e", e)
        Ejecutar("INSERT INTO AreaOrganizacional (idEmpresa, nombreArea, descripcionArea, interna) VALUES (1, @n, @n, true)", New CmdParameter("@n", datos.Area))
        Ejecutar("INSERT INTO EstudioArea (idArea, idEstudio) SELECT idArea, @e FROM AreaOrganizacional WHERE nombreArea = @n", e, New CmdParameter("@n", datos.Area))
        ' Every study threat is crossed with every study area. With one area this yields two rows;
        ' EstudioAmenazaEscenario below does the same with the one scenario.
        Ejecutar("INSERT INTO EstudioAmenazaArea (idEstudioAmenaza, idEstudioArea) SELECT ea.idEstudioAmenaza, es.idEstudioArea FROM EstudioAmenaza ea JOIN EstudioArea es ON es.idEstudio = ea.idEstudio WHERE ea.idEstudio = @e", e)
        Ejecutar("INSERT INTO Escenario (idEmpresa, descripcionEscenario, detalleEscenario) VALUES (1, @n, @n)", New CmdParameter("@n", datos.Escenario))
        Ejecutar("INSERT INTO EstudioEscenario (idEscenario, idEstudio) SELECT idEscenario, @e FROM Escenario WHERE descripcionEscenario = @n", e, New CmdParameter("@n", datos.Escenario))
        Ejecutar("INSERT INTO EstudioAmenazaEscenario (idEstudioEscenario, idEstudioAmenaza) SELECT es.idEstudioEscenario, ea.idEstudioAmenaza FROM EstudioAmenaza ea JOIN EstudioEscenario es ON es.idEstudio = ea.idEstudio WHERE ea.idEstudio = @e", e)
        Ejecutar("INSERT INTO AgenteGenerador (idEmpresa, nombreAgente, descripcionAgente, interno) VALUES (1, @n, @n, true)", New CmdParameter("@n", datos.Agente))
        Ejecutar("INSERT INTO Segmento (idAgente, nombreSegmento, descripcionSegmento) SELECT idAgente, @s, @s FROM AgenteGenerador WHERE nombreAgente = @n",
                 New CmdParameter("@n", datos.Agente), New CmdParameter("@s", datos.Agente & " s"))
        ' The agent is joined with every threat of the study, so both threats belong to it. The
        ' segment insert below does the same for the segment.
        Ejecutar("INSERT INTO EstudioAmenazaAgente (idAgente, idEstudioAmenaza) SELECT g.idAgente, ea.idEstudioAmenaza FROM AgenteGenerador g, EstudioAmenaza ea WHERE g.nombreAgente = @n AND ea.idEstudio = @e",
                 New CmdParameter("@n", datos.Agente), e)
        Ejecutar("INSERT INTO EstudioAmenazaSegmento (idEstudioAmenaza, idSegmento, idAgente) SELECT ea.idEstudioAmenaza, s.idSegmento, s.idAgente FROM Segmento s, EstudioAmenaza ea WHERE s.nombreSegmento = @s AND ea.idEstudio = @e",
                 New CmdParameter("@s", datos.Agente & " s"), e)
        Return datos
    End Function

    ''' <summary>
    ''' Removes what CrearEstudio and the screens left, children before the rows they point to, so
    ''' each delete finds nothing still referencing it. It ends with the company-level rows found by
    ''' their unique names.
    ''' </summary>
    Private Shared Sub Borrar(ByVal datos As Estudio)
        Dim e As New CmdParameter("@e", datos.Id)
        ' The first delete clears the study's rows in ME_InstanciaHistorico, keyed by process 1
        ' and the study id as instance. The rest remove study-level link rows before
        ' EstudioEscenario, EstudioArea, EstudioCategoria, EstudioAmenaza and finally Estudio.
        For Each sql As String In {
                "DELETE FROM ME_InstanciaHistorico WHERE idProceso = 1 AND idInstancia = @e",
                "DELETE FROM EstudioAmenazaEscenario WHERE idEstudioEscenario IN (SELECT idEstudioEscenario FROM EstudioEscenario WHERE idEstudio = @e)",
                "DELETE FROM EstudioAmenazaArea WHERE idEstudioArea IN (SELECT idEstudioArea FROM EstudioArea WHERE idEstudio = @e)",
                "DELETE FROM EstudioAmenazaObjetivo WHERE idEscenarioObjetivoEstudio IN (SELECT eoe.idEscenarioObjetivoEstudio FROM EscenarioObjetivoEstudio eoe JOIN EstudioEscenario ee ON ee.idEstudioEscenario = eoe.idEstudioEscenario WHERE ee.idEstudio = @e)",
                "DELETE FROM EscenarioObjetivoEstudio WHERE idEstudioEscenario IN (SELECT idEstudioEscenario FROM EstudioEscenario WHERE idEstudio = @e)",
                "DELETE FROM EscenarioArea WHERE idEstudioEscenario IN (SELECT idEstudioEscenario FROM EstudioEscenario WHERE idEstudio = @e)",
                "DELETE FROM EscenarioCategoria WHERE idEstudioEscenario IN (SELECT idEstudioEscenario FROM EstudioEscenario WHERE idEstudio = @e)",
                "DELETE FROM AreaCategoria WHERE idEstudioArea IN (SELECT idEstudioArea FROM EstudioArea WHERE idEstudio = @e)",
                "DELETE FROM EstudioEscenario WHERE idEstudio = @e",
                "DELETE FROM EstudioArea WHERE idEstudio = @e",
                "DELETE FROM RiesgoAmenazaEstudio WHERE idEstudioCategoria IN (SELECT idEstudioCategoria FROM EstudioCategoria WHERE idEstudio = @e)",
                "DELETE FROM EstudioCategoria WHERE idEstudio = @e",
                "DELETE FROM EstudioAmenazaAgente WHERE idEstudioAmenaza IN (SELECT idEstudioAmenaza FROM EstudioAmenaza WHERE idEstudio = @e)",
                "DELETE FROM EstudioAmenazaSegmento WHERE idEstudioAmenaza IN (SELECT idEstudioAmenaza FROM EstudioAmenaza WHERE idEstudio = @e)",
                "DELETE FROM EstudioAmenazaAlternativa WHERE idEstudioAmenaza IN (SELECT idEstudioAmenaza FROM EstudioAmenaza WHERE idEstudio = @e)",
                "DELETE FROM EstudioAmenaza WHERE idEstudio = @e",
                "DELETE FROM UsuarioEstudio WHERE idEstudio = @e",
                "DELETE FROM Estudio WHERE idEstudio = @e"}
            Ejecutar(sql, e)
        Next
        ' Company-level rows go only after every study row that pointed at them is gone. Segments
        ' go before their agent.
        Ejecutar("DELETE FROM Segmento WHERE idAgente IN (SELECT idAgente FROM AgenteGenerador WHERE nombreAgente = @n)", New CmdParameter("@n", datos.Agente))
        Ejecutar("DELETE FROM AgenteGenerador WHERE nombreAgente = @n", New CmdParameter("@n", datos.Agente))
        Ejecutar("DELETE FROM Escenario WHERE descripcionEscenario = @n", New CmdParameter("@n", datos.Escenario))
        Ejecutar("DELETE FROM AreaOrganizacional WHERE nombreArea = @n", New CmdParameter("@n", datos.Area))
        Ejecutar("DELETE FROM RiesgoAmenaza WHERE idCategoriaRiesgo IN (SELECT idCategoriaRiesgo FROM CategoriaRiesgo WHERE descripcionCategoria = @n)", New CmdParameter("@n", datos.Categoria))
        Ejecutar("DELETE FROM CategoriaRiesgo WHERE descripcionCategoria = @n", New CmdParameter("@n", datos.Categoria))
        ' The same prefix pattern as in CrearEstudio removes both threats.
        Ejecutar("DELETE FROM Amenaza WHERE descripcionAmenaza LIKE @n", New CmdParameter("@n", datos.Amenaza & " %"))
        ' The type is found through the process, so it must be deleted while the process row still
        ' exists.
        Ejecutar("DELETE FROM TipoMacroproceso WHERE idTipoMacro IN (SELECT idTipoMacroproceso FROM ProcesoEmpresa WHERE idProcesoEmpresa = @p)", New CmdParameter("@p", datos.IdProceso))
        Ejecutar("DELETE FROM ProcesoEmpresa WHERE idProcesoEmpresa = @p", New CmdParameter("@p", datos.IdProceso))
    End Sub

    ''' <summary>
    ''' Finishes stage 2 through its screens, as a user does once the threats are documented: the study opened from its
    ''' dashboard, the report by threat, the four inherent-risk profile steps, and a treatment alternative for a threat.
    ''' </summary>
    Private Shared Sub TerminarEtapaDos(ByVal navegador As SitioTests.Navegador, ByVal datos As Estudio)
        ' Opening the study's dashboard is the first step a user takes. The assertion only checks
        ' that the study is shown.
        Assert.Contains(datos.Nombre, navegador.Obtener(Carpeta & "PaginaSGR.aspx?IdEmpresa=1&IdEstudio=" & datos.Id))
        ' Choosing report 4, by threat, must land on the threat report. That is the step before
        ' the profile opens.
        Boton(navegador, navegador.Obtener(Carpeta & "SeleccionarReporteRI.aspx?IdEmpresa=1&IdEstudio=" & datos.Id), "btnAceptar", "rblReporteRI", "4")
        Assert.EndsWith("/ReportesRiesgoInherenteAmenaza.aspx", navegador.Direccion.AbsolutePath)
        ' The four profile steps are taken in order, each one opened only by the visit before it.
        ' The selection page is therefore reloaded on each pass, and visiting each destination is
        ' what finishes the step.
        For Each paso As String In {"bapCategoria", "bapArea", "bapEscenario", "bapAgente"}
            Dim seleccion As String = navegador.Obtener(Carpeta & "SeleccionarPerfilRI.aspx?IdEmpresa=1&IdEstudio=" & datos.Id)
            Assert.True(Habilitada(seleccion, paso), paso)
            Assert.Contains(datos.Nombre, navegador.Obtener(Carpeta & Destino(seleccion, paso)))
        Next
        Dim menu As String = navegador.Obtener(Carpeta & "ValorarRiesgosPotenciales.aspx?IdEmpresa=1&IdEstudio=" & datos.Id)
        ' The treatment alternative step opens once the profile is done.
        Assert.True(Habilitada(menu, "bapSeleccionarAlternativaTratamientoAmenaza"))
        Dim tratamiento As String = navegador.Obtener(Carpeta & Destino(menu, "bapSeleccionarAlternativaTratamientoAmenaza"))
        Assert.EndsWith("/SeleccionarAlternativaTratamientoEtapa2.aspx", navegador.Direccion.AbsolutePath)
        ' The alternative is edited for threat "a". Its first check box is ticked with the value
        ' the page gives it.
        Dim alternativas As String = Pulsar(navegador, tratamiento, EnFila(tratamiento, datos.Amenaza & " a", "lnkEditar"))
        Dim primera As Match = Regex.Match(alternativas, "name=""ctl00\$ContenidoPrincipal\$chkAlternativa\$0"" value=""([^""]*)""")
        Assert.True(primera.Success, "No treatment alternative")
        ' The field is posted as "chkAlternativa$0", the name without the content prefix, carrying
        ' the value found by the regex above.
        Assert.Contains("La información se guardó correctamente.", Boton(navegador, alternativas, "btnGuardarAlternativa", "chkAlternativa$0", primera.Groups(1).Value))
    End Sub

    ''' <summary>The page and query a step button posts to.</summary>
    Private Shared Function Destino(ByVal pagina As String, ByVal boton_ As String) As String
        ' Matches the anchor whose id ends in the button name plus "_lnkUrlDestino". It takes the
        ' third quoted argument of its encoded script call, a ".aspx?" path whose query parts are
        ' joined by "&amp;". For
        ' "&quot;,&quot;&quot;,&quot;PerfilRICategoriaRiesgo.aspx?IdEmpresa=1&amp;IdEstudio=7&quot;"
        ' the group is the path up to "IdEstudio=7".
        Dim enlace As Match = Regex.Match(pagina, "<a id=""[^""]*" & boton_ & "_lnkUrlDestino""[^>]*&quot;,&quot;&quot;,&quot;([^&]+\.aspx\?[^&]*(?:&amp;[^&]*)*)&quot;")
        Assert.True(enlace.Success, "No link on " & boton_)
        ' The decoded path has plain "&" separators and no folder prefix, so callers add Carpeta
        ' in front.
        Return Net.WebUtility.HtmlDecode(enlace.Groups(1).Value)
    End Function

End Class
