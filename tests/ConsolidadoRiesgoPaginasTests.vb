Imports Com.Alvozo.AccesoDatos

''' <summary>
''' The consolidated inherent and residual risk pages and their reports, as the administrator opens them on a company
''' of the test's own: one study whose area, threat and category carry an inherent risk and a closed monitoring.
''' </summary>
<Collection("BaseDeDatos")>
Public Class ConsolidadoRiesgoPaginasTests

    ''' <summary>
    ''' ASP.NET builds the unique names of controls inside the master page's ContenidoPrincipal
    ''' content area from this prefix. Every posted field name and every __EVENTTARGET below must
    ''' start with it, or the page will not tie the value to its control.
    ''' </summary>
    Private Const P As String = "ctl00$ContenidoPrincipal$"

    ''' <summary>
    ''' Follows one area from the empty page to the filled grid, its chart and its breakdown by
    ''' category. The 1 and 3 in each row match the single threat CrearEstudio writes and its
    ''' inherent value 3.
    ''' </summary>
    <Fact>
    Public Sub ConsolidadoRiesgoInherentePorAreaMuestraElAreaDelEstudio()
        ' Created before the Try, so if creating the company fails there is no id for the Finally
        ' to clean up.
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim navegador As SitioTests.Navegador = Ingresar()
            ' Requested before CrearEstudio, while the company has no study rows, so the page must
            ' show its empty-data message.
            Dim vacia As String = navegador.Obtener("ConsolidadoRiesgo/ConsolidadoRIPorArea.aspx?IdEmpresa=" & idEmpresa)
            Assert.Contains("No hay datos de riesgo inherente para mostrar", vacia)

            Dim area As String = CrearEstudio(idEmpresa, False)
            Dim pagina As String = navegador.Obtener("ConsolidadoRiesgo/ConsolidadoRIPorArea.aspx?IdEmpresa=" & idEmpresa)
            ' The area name from Unico is made only of letters and hex digits, so it can go into
            ' the regex pattern without escaping.
            Assert.Matches("<td>" & area & "</td><td>1</td><td>3</td>", pagina)

            ' Posting __EVENTTARGET with the link's unique name and an empty __EVENTARGUMENT
            ' reproduces the postback a LinkButton triggers through __doPostBack. The page just
            ' returned is passed because its form is the one being posted back.
            Dim grafica As String = navegador.Enviar("ConsolidadoRiesgo/ConsolidadoRIPorArea.aspx?IdEmpresa=" & idEmpresa, pagina,
                New Dictionary(Of String, String) From {{"__EVENTTARGET", P & "lnkTotalAmenazas"}, {"__EVENTARGUMENT", ""}})
            Assert.Contains(area, grafica)
            Assert.Contains("Chart", grafica)

            ' In a GridView with a header row, ctl02 names the first data row. This is therefore
            ' the lnkVer link on the only area's row, and the postback moves the browser to the
            ' area-and-category page.
            Dim categorias As String = navegador.Enviar("ConsolidadoRiesgo/ConsolidadoRIPorArea.aspx?IdEmpresa=" & idEmpresa, grafica,
                New Dictionary(Of String, String) From {{"__EVENTTARGET", P & "gvRIArea$ctl02$lnkVer"}, {"__EVENTARGUMENT", ""}})
            ' Direccion reflects where the last request ended, so checking its path proves the
            ' redirect happened, not only that some markup matched.
            Assert.Equal("/ConsolidadoRiesgo/ConsolidadoRIPorAreaYCategoria.aspx", navegador.Direccion.AbsolutePath)
            Assert.Matches("<td>Categoria\w+</td><td>1</td><td>3</td>", categorias)
        Finally
            ' Finally runs even when an assertion throws, so the company's rows are removed
            ' whether the test passes or fails.
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the same area through residual risk. Nothing appears until a closed monitoring exists;
    ''' then the area row carries the area's 40/60 and the category row the category's 30/70.
    ''' </summary>
    <Fact>
    Public Sub ConsolidadoRiesgoResidualPorAreaMuestraElMonitoreoCerrado()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim area As String = CrearEstudio(idEmpresa, False)
            Dim navegador As SitioTests.Navegador = Ingresar()
            ' CrearEstudio ran with monitoreado False, so no Monitoreo row exists yet and the area
            ' must be absent from the page.
            Dim sinMonitoreo As String = navegador.Obtener("ConsolidadoRiesgo/ConsolidadoRRPorArea.aspx?IdEmpresa=" & idEmpresa)
            Assert.Contains("No hay áreas con riesgo residual monitoreado", sinMonitoreo)
            Assert.DoesNotContain(area, sinMonitoreo)

            ' Called after the empty page was read, so the next GET of the same URL shows only the
            ' effect of the new monitoring rows.
            CerrarMonitoreo(idEmpresa)
            Dim pagina As String = navegador.Obtener("ConsolidadoRiesgo/ConsolidadoRRPorArea.aspx?IdEmpresa=" & idEmpresa)
            Assert.Matches("<td>" & area & "</td><td>1</td><td>40</td><td>60</td>", pagina)
            Assert.DoesNotContain("No hay áreas con riesgo residual monitoreado", pagina)

            Dim categorias As String = navegador.Enviar("ConsolidadoRiesgo/ConsolidadoRRPorArea.aspx?IdEmpresa=" & idEmpresa, pagina,
                New Dictionary(Of String, String) From {{"__EVENTTARGET", P & "gvRRGeneralArea$ctl02$lnkVer"}, {"__EVENTARGUMENT", ""}})
            ' The residual page names join their parts with "And", where the inherent pages use
            ' "Y".
            Assert.Equal("/ConsolidadoRiesgo/ConsolidadoRRPorAreaAndCategoria.aspx", navegador.Direccion.AbsolutePath)
            Assert.Matches("<td>Categoria\w+</td><td>1</td><td>30</td><td>70</td>", categorias)
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    ''' <summary>
    ''' Covers both inherent reports. The area report is reached by posting the report button from
    ''' the consolidated page; the category report needs a drill-down into the area's categories
    ''' first.
    ''' </summary>
    <Fact>
    Public Sub ReporteConsolidadoGeneralRiesgoInherenteAreasMuestraLaFilaDelArea()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim area As String = CrearEstudio(idEmpresa, False)
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim consolidado As String = navegador.Obtener("ConsolidadoRiesgo/ConsolidadoRIPorArea.aspx?IdEmpresa=" & idEmpresa)
            ' A submit button's click is posted as its name with its text as value, with no
            ' __EVENTTARGET. ASP.NET raises the button's Click from that pair.
            Dim reporte As String = navegador.Enviar("ConsolidadoRiesgo/ConsolidadoRIPorArea.aspx?IdEmpresa=" & idEmpresa, consolidado,
                New Dictionary(Of String, String) From {{P & "btnReporte", "Reporte"}})
            Assert.Equal("/Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoInherente/ReporteConsolidadoGeneralRiesgoInherenteAreas.aspx", navegador.Direccion.AbsolutePath)
            ' The .* lets any report cells sit between the area name and the count and value.
            Assert.Matches("<td>" & area & "</td>.*<td>1</td><td>3</td>", reporte)

            ' Posts back from the saved consolidated page, not from the report, so the drill-down
            ' starts from the same grid the report came from.
            Dim categorias As String = navegador.Enviar("ConsolidadoRiesgo/ConsolidadoRIPorArea.aspx?IdEmpresa=" & idEmpresa, consolidado,
                New Dictionary(Of String, String) From {{"__EVENTTARGET", P & "gvRIArea$ctl02$lnkVer"}, {"__EVENTARGUMENT", ""}})
            Dim reporteCategorias As String = navegador.Enviar("ConsolidadoRiesgo/ConsolidadoRIPorAreaYCategoria.aspx", categorias,
                New Dictionary(Of String, String) From {{P & "btnReporte", "Reporte"}})
            Assert.Equal("/Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoInherente/ReporteConsolidadoGeneralRiesgoInherenteAreasYCategorias.aspx", navegador.Direccion.AbsolutePath)
            Assert.Matches("<td>Categoria\w+</td>", reporteCategorias)
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    ''' <summary>
    ''' Residual counterpart of the report test. The study is created already monitored, since an
    ''' unmonitored study shows no residual rows.
    ''' </summary>
    <Fact>
    Public Sub ReporteConsolidadoGeneralRiesgoResidualAreaMuestraLaFilaDelArea()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim area As String = CrearEstudio(idEmpresa, True)
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim consolidado As String = navegador.Obtener("ConsolidadoRiesgo/ConsolidadoRRPorArea.aspx?IdEmpresa=" & idEmpresa)
            Dim reporte As String = navegador.Enviar("ConsolidadoRiesgo/ConsolidadoRRPorArea.aspx?IdEmpresa=" & idEmpresa, consolidado,
                New Dictionary(Of String, String) From {{P & "btnReporte", "Reporte"}})
            Assert.Equal("/Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoResidual/ReporteConsolidadoGeneralRiesgoResidualArea.aspx", navegador.Direccion.AbsolutePath)
            ' The report row lists 40 and 60 before the count 1, while ConsolidadoRRPorArea's grid
            ' shows the count first.
            Assert.Matches("<td>" & area & "</td>.*<td>40</td><td>60</td><td>1</td>", reporte)

            Dim categorias As String = navegador.Enviar("ConsolidadoRiesgo/ConsolidadoRRPorArea.aspx?IdEmpresa=" & idEmpresa, consolidado,
                New Dictionary(Of String, String) From {{"__EVENTTARGET", P & "gvRRGeneralArea$ctl02$lnkVer"}, {"__EVENTARGUMENT", ""}})
            Dim reporteCategorias As String = navegador.Enviar("ConsolidadoRiesgo/ConsolidadoRRPorAreaAndCategoria.aspx", categorias,
                New Dictionary(Of String, String) From {{P & "btnReporte", "Reporte"}})
            Assert.Equal("/Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoResidual/ReporteConsolidadoGeneralRiesgoResidualAreaCategoria.aspx", navegador.Direccion.AbsolutePath)
            Assert.Matches("<td>Categoria\w+</td>", reporteCategorias)
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    ''' <summary>
    ''' Walks the view-selection page both ways for inherent risk. First it goes category, process,
    ''' threat; then, after the category gets a valuation, it goes process, category, threat.
    ''' </summary>
    <Fact>
    Public Sub SeleccionVistaConsolidadoRiesgoLlevaAlRiesgoInherentePorCategoriaProcesoYAmenaza()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            CrearEstudio(idEmpresa, False)
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim vista As String = navegador.Obtener("ConsolidadoRiesgo/SeleccionVistaConsolidadoRiesgo.aspx?IdEmpresa=" & idEmpresa)
            ' rblClaseRiesgo 1 leads to the inherent-risk (RI) pages. rblVista 2 with an empty
            ' ddlTipoProceso is refused with a message, so the browser stays on the selection
            ' page.
            Dim sinTipo As String = Boton(navegador, vista, "btnContinuar", "rblClaseRiesgo", "1", "rblVista", "2", "ddlTipoProceso", "")
            Assert.Contains("Seleccione el tipo de proceso que desea consolidar.", sinTipo)

            ' Posted from the page carrying the message, since that is now the browser's page.
            ' With rblVista 1 no process type is needed, and the browser moves on to element
            ' selection.
            Dim elemento As String = Boton(navegador, sinTipo, "btnContinuar", "rblClaseRiesgo", "1", "rblVista", "1", "ddlTipoProceso", "")
            Assert.Equal("/ConsolidadoRiesgo/SeleccionDeElementoRiesgo.aspx", navegador.Direccion.AbsolutePath)
            Dim categorias As String = Pulsar(navegador, elemento, P & "lnkCategoria")
            Assert.Equal("/ConsolidadoRiesgo/ConsolidadoRIPorCategoria.aspx", navegador.Direccion.AbsolutePath)
            Assert.Matches("<td>Categoria\w+</td><td>1</td><td>3</td>", categorias)

            Dim procesos As String = Pulsar(navegador, categorias, P & "gvRICategoria$ctl02$lnkVer")
            Assert.Equal("/ConsolidadoRiesgo/ConsolidadoRIPorCategoriaYProceso.aspx", navegador.Direccion.AbsolutePath)
            Assert.Matches("<td>Estudio\w+</td><td>1</td><td>3</td>", procesos)
            Dim amenazas As String = Pulsar(navegador, procesos, P & "gvRIProceso$ctl02$lnkVer")
            Assert.Equal("/ConsolidadoRiesgo/ConsolidadoRIPorCategoriaYProcesoYAmenaza.aspx", navegador.Direccion.AbsolutePath)
            ' The threat page shows the value 3 alone, with no count column before it.
            Assert.Matches("<td>Amenaza\w+</td><td>3</td>", amenazas)

            ' The study's valuation leaves its category the inherent risk of its threat.
            Escalar("UPDATE EstudioCategoria SET idRiesgo = (SELECT idRiesgo FROM RiesgoInherente WHERE valorRiesgoInherente = 3) WHERE idEstudio IN (SELECT idEstudio FROM Estudio WHERE idEmpresa = @e)",
                    New CmdParameter("@e", idEmpresa))
            ' Fetched again so the second walk starts from a fresh selection page rather than from
            ' the threat page the first walk ended on.
            vista = navegador.Obtener("ConsolidadoRiesgo/SeleccionVistaConsolidadoRiesgo.aspx?IdEmpresa=" & idEmpresa)
            ' The inner Boton reaches element selection; Pulsar then follows lnkProceso from that
            ' page.
            procesos = Pulsar(navegador, Boton(navegador, vista, "btnContinuar", "rblClaseRiesgo", "1", "rblVista", "1", "ddlTipoProceso", ""), P & "lnkProceso")
            Assert.Equal("/ConsolidadoRiesgo/ConsolidadoRIPorProceso.aspx", navegador.Direccion.AbsolutePath)
            categorias = Pulsar(navegador, procesos, P & "gvRIProceso$ctl02$lnkVer")
            Assert.Equal("/ConsolidadoRiesgo/ConsolidadoRIPorProcesoYCategoria.aspx", navegador.Direccion.AbsolutePath)
            amenazas = Pulsar(navegador, categorias, P & "gvRICategoria$ctl02$lnkVer")
            Assert.Equal("/ConsolidadoRiesgo/ConsolidadoRIPorProcesoYCategoriaYAmenaza.aspx", navegador.Direccion.AbsolutePath)
            Assert.Matches("<td>Amenaza\w+</td><td>3</td>", amenazas)
            Assert.Contains("Chart", amenazas)
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    ''' <summary>
    ''' Residual drill-down by process and by category. The threat gets its own monitoring figures,
    ''' 45 and 55, which differ from the area's 40/60 and the category's 30/70, so each page shows
    ''' which source it reads.
    ''' </summary>
    <Fact>
    Public Sub ConsolidadoRiesgoResidualPorProcesoYCategoriaMuestraElMonitoreoDelEstudio()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            CrearEstudio(idEmpresa, True)
            ' The monitoring screen leaves each monitored threat's protection and residual risk.
            Escalar("UPDATE EstudioAmenaza SET proteccionExistenteMonitoreo = 45, riesgoResidualMonitoreo = 55 WHERE idEmpresa = @e", New CmdParameter("@e", idEmpresa))
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim vista As String = navegador.Obtener("ConsolidadoRiesgo/SeleccionVistaConsolidadoRiesgo.aspx?IdEmpresa=" & idEmpresa)
            ' rblClaseRiesgo 2 switches to the residual (RR) pages, as the paths asserted next
            ' confirm.
            Dim elemento As String = Boton(navegador, vista, "btnContinuar", "rblClaseRiesgo", "2", "rblVista", "1", "ddlTipoProceso", "")
            Dim procesos As String = Pulsar(navegador, elemento, P & "lnkProceso")
            Assert.Equal("/ConsolidadoRiesgo/ConsolidadoRRPorProceso.aspx", navegador.Direccion.AbsolutePath)
            ' Process rows show 45 and 55, the threat figures just written, not CerrarMonitoreo's
            ' area or category figures.
            Assert.Matches("<td>Estudio\w+</td><td>1</td><td>45</td><td>55</td>", procesos)
            Dim categoriasProceso As String = Pulsar(navegador, procesos, P & "gvRRGeneralProceso$ctl02$lnkVer")
            Assert.Equal("/ConsolidadoRiesgo/ConsolidadoRRPorProcesoAndCategoriaRiesgo.aspx", navegador.Direccion.AbsolutePath)
            Assert.Matches("<td>Categoria\w+</td><td>1</td><td>45</td><td>55</td>", categoriasProceso)

            ' Volver goes back one step. A second Volver from the process page returns to the page
            ' that offers lnkCategoria.
            procesos = Boton(navegador, categoriasProceso, "btnVolver")
            Assert.Equal("/ConsolidadoRiesgo/ConsolidadoRRPorProceso.aspx", navegador.Direccion.AbsolutePath)
            Dim categorias As String = Pulsar(navegador, Boton(navegador, procesos, "btnVolver"), P & "lnkCategoria")
            Assert.Equal("/ConsolidadoRiesgo/ConsolidadoRRPorCategoria.aspx", navegador.Direccion.AbsolutePath)
            ' From the category side the category monitoring's 30 and 70 appear, and they stay on
            ' the category-and-process page. Only the threat page shows 45 and 55 again.
            Assert.Matches("<td>Categoria\w+</td><td>1</td><td>30</td><td>70</td>", categorias)
            Dim procesosCategoria As String = Pulsar(navegador, categorias, P & "gvRRGeneralCategoria$ctl02$lnkVer")
            Assert.Equal("/ConsolidadoRiesgo/ConsolidadoRRPorCategoriaAndProceso.aspx", navegador.Direccion.AbsolutePath)
            Assert.Matches("<td>Estudio\w+</td><td>1</td><td>30</td><td>70</td>", procesosCategoria)
            ' The category-and-process page uses the same grid id, gvRRGeneralCategoria, as the
            ' category page, hence the repeated name.
            Dim amenazas As String = Pulsar(navegador, procesosCategoria, P & "gvRRGeneralCategoria$ctl02$lnkVer")
            Assert.Equal("/ConsolidadoRiesgo/ConsolidadoRRPorCategoriaAndProcesoAndAmenaza.aspx", navegador.Direccion.AbsolutePath)
            Assert.Matches("<td>Amenaza\w+</td><td>45</td><td>55</td>", amenazas)
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    ''' <summary>
    ''' Inherent category report. The row is checked only by the position of its cells.
    ''' </summary>
    <Fact>
    Public Sub ReporteConsolidadoGeneralRiesgoInherenteCategoriasMuestraLaFilaDeLaCategoria()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            CrearEstudio(idEmpresa, False)
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim consolidado As String = navegador.Obtener("ConsolidadoRiesgo/ConsolidadoRIPorCategoria.aspx?IdEmpresa=" & idEmpresa)
            Dim reporte As String = Boton(navegador, consolidado, "btnReporte")
            Assert.Equal("/Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoInherente/ReporteConsolidadoGeneralRiesgoInherenteCategorias.aspx", navegador.Direccion.AbsolutePath)
            ' Eight cells of tag-free text separate the category name from the count 1 and value
            ' 3. Adding or removing a report column before them changes this count.
            Assert.Matches("<td>Categoria\w+</td>(<td>[^<]*</td>){8}<td>1</td><td>3</td>", reporte)
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    ''' <summary>
    ''' Residual category report, which must show the category monitoring's 30 and 70 rather than
    ''' the area's figures.
    ''' </summary>
    <Fact>
    Public Sub ReporteConsolidadoGeneralRiesgoResidualCategoriaMuestraLaProteccionDeLaCategoria()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            CrearEstudio(idEmpresa, True)
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim consolidado As String = navegador.Obtener("ConsolidadoRiesgo/ConsolidadoRRPorCategoria.aspx?IdEmpresa=" & idEmpresa)
            Dim reporte As String = Boton(navegador, consolidado, "btnReporte")
            Assert.Equal("/Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoResidual/ReporteConsolidadoGeneralRiesgoResidualCategoria.aspx", navegador.Direccion.AbsolutePath)
            ' Six free cells follow the category name, then 30, 70 and the count 1.
            Assert.Matches("<td>Categoria\w+</td>(<td>[^<]*</td>){6}<td>30</td><td>70</td><td>1</td>", reporte)
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    ''' <summary>
    ''' Puts the monitored threat at the company's highest protection id. It then checks the profile
    ''' by category, its loss-range page, the way back and the profile report.
    ''' </summary>
    <Fact>
    Public Sub ConsolidadoRiesgoResidualPerfilPorCategoriaCuentaLaAmenazaEnSuNivel()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            CrearEstudio(idEmpresa, True)
            Dim navegador As SitioTests.Navegador = Ingresar()
            ' The monitoring screen leaves each threat's protection level: here the weakest one of the company (muy alto).
            Escalar("UPDATE EstudioAmenaza SET idProteccionEmpresaMonitoreo = (SELECT MAX(idProteccionEmpresa) FROM ProtExistenteRiesgoResidualEmpresa WHERE idEmpresa = @e) WHERE idEmpresa = @e",
                    New CmdParameter("@e", idEmpresa))
            Dim consolidado As String = navegador.Obtener("ConsolidadoRiesgo/ConsolidadoRRPorCategoria.aspx?IdEmpresa=" & idEmpresa)
            Dim perfil As String = Boton(navegador, consolidado, "btnPerfilRiesgo")
            Assert.Equal("/ConsolidadoRiesgo/ConsolidadoRRPorCategoriaPerfilDeRiesgo.aspx", navegador.Direccion.AbsolutePath)
            ' After the count come the level columns. Muy alto shows 1 through its link and the
            ' next two levels show 0; each level cell is a link even when it counts nothing.
            Assert.Matches("<td>Categoria\w+</td><td>1</td><td><a [^>]*lnkMuyAlto[^>]*>1</a></td><td><a [^>]*>0</a></td><td><a [^>]*>0</a></td>", perfil)
            ' The muy alto link on the only category row opens that level's threats grouped by
            ' loss range.
            Dim rangos As String = Pulsar(navegador, perfil, P & "gvPerfilRRPorCategoria$ctl02$lnkMuyAlto")
            Assert.Contains("Amenazas del nivel por rango de pérdida", rangos)
            ' Volver from the ranges page goes straight back to the category consolidated page,
            ' not to the profile.
            consolidado = Boton(navegador, rangos, "btnVolver")
            Assert.Equal("/ConsolidadoRiesgo/ConsolidadoRRPorCategoria.aspx", navegador.Direccion.AbsolutePath)

            ' The report's rows end with the grave count, its level and the total.
            Dim reporte As String = Boton(navegador, Boton(navegador, consolidado, "btnPerfilRiesgo"), "btnReporte")
            Assert.Equal("/Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoResidual/ReportePerfilRiesgoRRPorCategoria.aspx", navegador.Direccion.AbsolutePath)
            ' In this report a grave count of zero still prints 0, while the cell after it stays
            ' empty.
            Assert.Matches("<td>Categoria\w+</td>(<td></td>){3}<td>0</td><td></td><td>1</td>", reporte)
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    ''' <summary>
    ''' Area profile for the same threat. The threat is first counted under muy alto, then moved to
    ''' the level-4 protection row, where both the profile and its report count it as grave.
    ''' </summary>
    <Fact>
    Public Sub ConsolidadoRiesgoResidualPerfilPorAreaCuentaLaAmenazaDelMonitoreoCerrado()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim area As String = CrearEstudio(idEmpresa, True)
            Dim navegador As SitioTests.Navegador = Ingresar()
            ' The same protection choice as in the category-profile test, so the area profile
            ' counts the threat under muy alto.
            Escalar("UPDATE EstudioAmenaza SET idProteccionEmpresaMonitoreo = (SELECT MAX(idProteccionEmpresa) FROM ProtExistenteRiesgoResidualEmpresa WHERE idEmpresa = @e) WHERE idEmpresa = @e",
                    New CmdParameter("@e", idEmpresa))
            ' The consolidated page is fetched and its profile button posted in one expression. No
            ' assertion is made on the consolidated page itself.
            Dim perfil As String = Boton(navegador, navegador.Obtener("ConsolidadoRiesgo/ConsolidadoRRPorArea.aspx?IdEmpresa=" & idEmpresa), "btnPerfilRiesgo")
            Assert.Equal("/ConsolidadoRiesgo/ConsolidadoRRPorAreaPerfilDeRiesgo.aspx", navegador.Direccion.AbsolutePath)
            Assert.Matches("<td>" & area & "</td><td>1</td><td><a [^>]*lnkMuyAlto[^>]*>1</a></td>", perfil)

            ' The protection level of grave residual risk: the profile and its report count the threat there.
            Escalar("UPDATE EstudioAmenaza SET idProteccionEmpresaMonitoreo = (SELECT pee.idProteccionEmpresa FROM ProtExistenteRiesgoResidualEmpresa pee, ProtExistenteRiesgoResidual pe " &
                    "WHERE pee.idProteccion = pe.idProteccion AND pe.idNivel = 4 AND pee.idEmpresa = @e) WHERE idEmpresa = @e", New CmdParameter("@e", idEmpresa))
            ' The update just above needs exactly one copied protection row at level 4, since its
            ' subquery must yield a single id.
            perfil = Boton(navegador, navegador.Obtener("ConsolidadoRiesgo/ConsolidadoRRPorArea.aspx?IdEmpresa=" & idEmpresa), "btnPerfilRiesgo")
            ' Muy alto now shows 0 and grave shows 1: the profile counts the threat under the
            ' level of its monitoring protection.
            Assert.Matches("<td>" & area & "</td><td>1</td><td><a [^>]*>0</a></td><td><a [^>]*lnkGrave[^>]*>1</a></td>", perfil)
            Dim reporte As String = Boton(navegador, perfil, "btnReporte")
            Assert.Equal("/Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoResidual/ReportePerfilRiesgoRRPorArea.aspx", navegador.Direccion.AbsolutePath)
            ' The report row reads area, count 1, level 4 and 1 again.
            Assert.Matches("<td>" & area & "</td><td>1</td><td>4</td><td>1</td>", reporte)
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    ''' <summary>
    ''' Inherent profile by area. It needs the company's own copies of company 1's risk
    ''' descriptions, impacts and loss ranges, and then checks the profiles and reports filtered by
    ''' a process type.
    ''' </summary>
    <Fact>
    Public Sub PerfilDeRiesgoInherentePorAreaLlevaALasAmenazasDelNivelPorRangoDePerdida()
        Dim idEmpresa As Integer = NuevaEmpresa()
        ' One parameter object is shared by the many commands of this test and its Finally block.
        Dim e As New CmdParameter("@e", idEmpresa)
        Try
            Dim area As String = CrearEstudio(idEmpresa, False)
            ' The company's method parameters as its configuration screens leave them (those of company 1), and the
            ' threat valued in the loss range of impact 3.
            Escalar("INSERT INTO RiesgoInherenteEmpresa (idEmpresa, idRiesgo, idDescripcion) SELECT @e, idRiesgo, idDescripcion FROM RiesgoInherenteEmpresa WHERE idEmpresa = 1 AND idRiesgo <> 3", e)
            ' Impacts and loss ranges are copied before the range is assigned, because the update
            ' at the end of this block looks ranges up among the company's own rows.
            Escalar("INSERT INTO ImpactoEmpresa (idEmpresa, idImpacto, idDescripcion) SELECT @e, idImpacto, idDescripcion FROM ImpactoEmpresa WHERE idEmpresa = 1", e)
            Escalar("INSERT INTO RangoPerdidaEmpresa (seleccion, idTipoImpacto, idEmpresa, descripcion, idImpacto, valorInicial, valorFinal, puntoMedio) " &
                    "SELECT seleccion, idTipoImpacto, @e, descripcion, idImpacto, valorInicial, valorFinal, puntoMedio FROM RangoPerdidaEmpresa WHERE idEmpresa = 1", e)
            ' MIN picks one range when several share impact 3, so the threat sits in exactly one
            ' range. The test expects that range to run from 50,00 to 200,00.
            Escalar("UPDATE EstudioAmenaza SET idRango = (SELECT MIN(idRango) FROM RangoPerdidaEmpresa WHERE idEmpresa = @e AND idImpacto = 3) WHERE idEmpresa = @e", e)
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim consolidado As String = navegador.Obtener("ConsolidadoRiesgo/ConsolidadoRIPorArea.aspx?IdEmpresa=" & idEmpresa)
            Dim perfil As String = Boton(navegador, consolidado, "btnPerfilRiesgo")
            Assert.Equal("/ConsolidadoRiesgo/ConsolidadoPerfilDeRiesgoInherentePorArea.aspx", navegador.Direccion.AbsolutePath)
            ' Only the area name and count are pinned here; the level column is followed next.
            Assert.Matches("<td>" & area & "</td><td>1</td>", perfil)

            ' Inherent risk 3 is level 2 (amarillo), the third column of levels.
            Dim rangos As String = Pulsar(navegador, perfil, P & "gvPerfilRiesgoPorArea$ctl02$lnkVerAlto")
            Assert.Equal("/ConsolidadoRiesgo/ConsolidadoPerfilDeRiesgoInherenteRangosPerdida.aspx", navegador.Direccion.AbsolutePath)
            ' The bounds print with a comma as decimal separator and two decimals, followed by the
            ' count 1 of threats in that range.
            Assert.Matches("<td>50,00</td><td>200,00</td><td>1</td>", rangos)
            ' EnFila is given this row's bounds and the lnkVer name, so the link followed is the
            ' one in the range row just asserted.
            Dim amenazas As String = Pulsar(navegador, rangos, EnFila(rangos, "<td>50,00</td><td>200,00</td>", "lnkVer"))
            Assert.Matches("<td>Amenaza\w+</td>", amenazas)

            ' The study belongs to a process type and its threat is valued 4 (level 4, grave): the profiles and
            ' reports of that type count it there, by area and by category.
            Dim idTipo As Integer = Insertar("INSERT INTO TipoMacroproceso (nombreTipo, idEmpresa) VALUES (@n, @e)", New CmdParameter("@n", Unico("Tipo")), e)
            ' Every study of the company gets the new process type, which the type-filtered views
            ' below select.
            Escalar("UPDATE Estudio SET idTipoMacroproceso = @t WHERE idEmpresa = @e", New CmdParameter("@t", idTipo), e)
            ' Moving the threat's inherent risk to the row of value 4 puts it in the grave column
            ' of the type views.
            Escalar("UPDATE EstudioAmenaza SET idRiesgoInherente = (SELECT idRiesgo FROM RiesgoInherente WHERE valorRiesgoInherente = 4) WHERE idEmpresa = @e", e)
            ' The same steps run for the area view and the category view. elemento builds both the
            ' link name and the expected page and report paths.
            For Each elemento As String In {"Area", "Categoria"}
                Dim vista As String = navegador.Obtener("ConsolidadoRiesgo/SeleccionVistaConsolidadoRiesgo.aspx?IdEmpresa=" & idEmpresa)
                ' This time rblVista 2 carries the type's id, so the selection page accepts it,
                ' unlike the empty choice in the selection test.
                Dim consolidadoTipo As String = Pulsar(navegador, Boton(navegador, vista, "btnContinuar", "rblClaseRiesgo", "1", "rblVista", "2", "ddlTipoProceso", CStr(idTipo)), P & "lnk" & elemento)
                Dim perfilTipo As String = Boton(navegador, consolidadoTipo, "btnPerfilRiesgo")
                Assert.Equal("/ConsolidadoRiesgo/ConsolidadoPerfilDeRiesgoInherentePor" & elemento & ".aspx", navegador.Direccion.AbsolutePath)
                ' Only the grave link's count is checked, not which row holds it.
                Assert.Matches("lnkVerGrave[^>]*>1</a>", perfilTipo)
                Dim reporte As String = Boton(navegador, perfilTipo, "btnReporte")
                Assert.Equal("/Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoInherente/ReportePerfilRIPor" & elemento & ".aspx", navegador.Direccion.AbsolutePath)
                ' The closing </tr> pins 1 and 4 as the last cells of the row. The category row
                ' has three empty cells between its name and the count.
                Assert.Matches(If(elemento = "Area", "<td>" & area & "</td>", "<td>Categoria\w+</td>(<td></td>){3}") & "<td>1</td><td>4</td></tr>", reporte)
            Next
        Finally
            ' Cleans tables that BorrarEmpresa does not touch. If the test failed before the type
            ' was inserted, this delete simply matches no row.
            Escalar("DELETE FROM TipoMacroproceso WHERE idEmpresa = @e", e)
            ' The threat's idRango is cleared before the ranges are deleted, so no row points at a
            ' deleted range.
            Escalar("UPDATE EstudioAmenaza SET idRango = NULL WHERE idEmpresa = @e", e)
            Escalar("DELETE FROM RangoPerdidaEmpresa WHERE idEmpresa = @e", e)
            Escalar("DELETE FROM ImpactoEmpresa WHERE idEmpresa = @e", e)
            ' BorrarEmpresa runs last and also removes the RiesgoInherenteEmpresa rows copied
            ' above.
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub


    ''' <summary>
    ''' Residual profile by process. The threat carries its own figures and the grave-level
    ''' protection, and the report is opened from the ranges page.
    ''' </summary>
    <Fact>
    Public Sub ConsolidadoRiesgoResidualPerfilPorProcesoCuentaLaAmenazaGraveYAbreSuReporte()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Dim e As New CmdParameter("@e", idEmpresa)
        Try
            CrearEstudio(idEmpresa, True)
            ' The monitoring screen leaves the threat's protection and residual risk, at the protection level of grave residual risk.
            Escalar("UPDATE EstudioAmenaza SET proteccionExistenteMonitoreo = 45, riesgoResidualMonitoreo = 55, idProteccionEmpresaMonitoreo = (SELECT pee.idProteccionEmpresa FROM ProtExistenteRiesgoResidualEmpresa pee, ProtExistenteRiesgoResidual pe " &
                    "WHERE pee.idProteccion = pe.idProteccion AND pe.idNivel = 4 AND pee.idEmpresa = @e) WHERE idEmpresa = @e", e)
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim vista As String = navegador.Obtener("ConsolidadoRiesgo/SeleccionVistaConsolidadoRiesgo.aspx?IdEmpresa=" & idEmpresa)
            ' Goes through element selection and then lnkProceso, for residual risk with no
            ' process type.
            Dim procesos As String = Pulsar(navegador, Boton(navegador, vista, "btnContinuar", "rblClaseRiesgo", "2", "rblVista", "1", "ddlTipoProceso", ""), P & "lnkProceso")
            Dim perfil As String = Boton(navegador, procesos, "btnPerfilRiesgo")
            Assert.Equal("/ConsolidadoRiesgo/ConsolidadoRRPorProcesoPerfilDeRiesgo.aspx", navegador.Direccion.AbsolutePath)
            ' In the process profile the muy alto link has no text at all, where the category
            ' profile printed 0.
            Assert.Matches("<td>Estudio\w+</td><td>1</td><td><a [^>]*lnkMuyAlto[^>]*></a></td><td><a [^>]*lnkGrave[^>]*>1</a></td>", perfil)
            ' The grave link on the first process row opens the ranges page.
            Dim rangos As String = Pulsar(navegador, perfil, P & "gvPerfilRRPorProceso$ctl02$lnkGrave")
            Assert.Contains("Amenazas del nivel por rango de pérdida", rangos)

            ' The report's rows end with the grave count and its level.
            Dim reporte As String = Boton(navegador, rangos, "btnReporte")
            Assert.Equal("/Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoResidual/ReportePerfilRiesgoRRPorProceso.aspx", navegador.Direccion.AbsolutePath)
            ' Fourteen free cells follow the study name, then the grave count 1 and level 4 close
            ' the row.
            Assert.Matches("<td>Estudio\w+</td>(<td>[^<]*</td>){14}<td>1</td><td>4</td></tr>", reporte)
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    ''' <summary>
    ''' The Guid "N" format gives 32 hex digits with no hyphens, and the first 10 follow the prefix.
    ''' For example, Unico("Area") gives something like Area3f9c0a1b2d, which the tests' \w+
    ''' patterns match when the prefix has no spaces.
    ''' </summary>
    Private Shared Function Unico(ByVal prefijo As String) As String
        Return prefijo & Guid.NewGuid().ToString("N").Substring(0, 10)
    End Function

    ''' <summary>A company of the test's own, with the sector, type and method of company 1.</summary>
    Private Shared Function NuevaEmpresa() As Integer
        ' INSERT ... SELECT copies sector, type and method from company 1, so that company must
        ' exist. The unique name and code keep this company apart from any other in the shared
        ' database.
        Return Insertar("INSERT INTO Empresa (nombreEmpresa, codigo, idSector, idTipoEmpresa, idMetodo) " &
                        "SELECT @nombre, @codigo, idSector, idTipoEmpresa, idMetodo FROM Empresa WHERE idEmpresa = 1",
                        New CmdParameter("@nombre", Unico("Empresa Consolidado ")), New CmdParameter("@codigo", Unico("C")))
    End Function

    ''' <summary>
    ''' The rows the study screens leave for one area, threat and category: the threat selected with controls, its
    ''' inherent risk the level of value 3, given to the company with company 1's text; with monitoreado, a closed monitoring (state 3) that
    ''' found 40 % existing protection and 60 % residual risk in the area. Returns the area's name.
    ''' </summary>
    Private Shared Function CrearEstudio(ByVal idEmpresa As Integer, ByVal monitoreado As Boolean) As String
        Dim e As New CmdParameter("@e", idEmpresa)
        ' The name is returned to the caller, which builds its regex patterns from it.
        Dim nombreArea As String = Unico("Area")
        Dim idArea As Integer = Insertar("INSERT INTO AreaOrganizacional (idEmpresa, nombreArea, codigo) VALUES (@e, @n, @n)", e, New CmdParameter("@n", nombreArea))
        ' idTipoEstudio is fixed at 1 for every study created here.
        Dim idEstudio As Integer = Insertar("INSERT INTO Estudio (idEmpresa, nombreEstudio, idTipoEstudio) VALUES (@e, @n, 1)", e, New CmdParameter("@n", Unico("Estudio")))
        Dim idAmenaza As Integer = Insertar("INSERT INTO Amenaza (idEmpresa, descripcionAmenaza, codigo) VALUES (@e, @n, @n)", e, New CmdParameter("@n", Unico("Amenaza")))
        Dim idCategoria As Integer = Insertar("INSERT INTO CategoriaRiesgo (idEmpresa, descripcionCategoria, codigo) VALUES (@e, @n, @n)", e, New CmdParameter("@n", Unico("Categoria")))
        ' The level id is looked up by its value 3, not assumed. The same id goes into the
        ' company's description row and into the threat's inherent risk.
        Dim idRiesgo As Integer = CInt(Escalar("SELECT idRiesgo FROM RiesgoInherente WHERE valorRiesgoInherente = 3"))
        ' Only the row for this one level is copied; the inherent profile test copies the others
        ' when it needs them.
        Insertar("INSERT INTO RiesgoInherenteEmpresa (idEmpresa, idRiesgo, idDescripcion) SELECT @e, idRiesgo, idDescripcion FROM RiesgoInherenteEmpresa WHERE idEmpresa = 1 AND idRiesgo = @r",
                 e, New CmdParameter("@r", idRiesgo))
        Dim idEstudioArea As Integer = Insertar("INSERT INTO EstudioArea (idArea, idEstudio) VALUES (@a, @s)", New CmdParameter("@a", idArea), New CmdParameter("@s", idEstudio))
        ' This EstudioAmenaza row, keyed by idEmpresa, is the one the tests' later UPDATEs change.
        Dim idEstudioAmenaza As Integer = Insertar("INSERT INTO EstudioAmenaza (idAmenaza, idEmpresa, idEstudio, idRiesgoInherente, seleccion, tieneControl) VALUES (@m, @e, @s, @r, 1, 1)",
                                                   New CmdParameter("@m", idAmenaza), e, New CmdParameter("@s", idEstudio), New CmdParameter("@r", idRiesgo))
        ' Each link row uses ids returned by earlier inserts, so the order is fixed: area and
        ' study come before EstudioArea, and EstudioArea and EstudioAmenaza come before
        ' EstudioAmenazaArea.
        Insertar("INSERT INTO EstudioAmenazaArea (idEstudioAmenaza, idEstudioArea) VALUES (@m, @a)", New CmdParameter("@m", idEstudioAmenaza), New CmdParameter("@a", idEstudioArea))
        ' The category reaches the study by two routes. RiesgoAmenaza pairs threat and category,
        ' EstudioCategoria marks the category selected in the study, and RiesgoAmenazaEstudio
        ' joins the two.
        Dim idRiesgoAmenaza As Integer = Insertar("INSERT INTO RiesgoAmenaza (idAmenaza, idCategoriaRiesgo) VALUES (@m, @c)", New CmdParameter("@m", idAmenaza), New CmdParameter("@c", idCategoria))
        Dim idEstudioCategoria As Integer = Insertar("INSERT INTO EstudioCategoria (idCategoriaRiesgo, idEstudio, seleccionCategoria) VALUES (@c, @s, 1)", New CmdParameter("@c", idCategoria), New CmdParameter("@s", idEstudio))
        Insertar("INSERT INTO RiesgoAmenazaEstudio (idRiesgoAmenaza, idEstudioCategoria) VALUES (@r, @c)", New CmdParameter("@r", idRiesgoAmenaza), New CmdParameter("@c", idEstudioCategoria))
        ' Monitoring comes last because CerrarMonitoreo selects the company's EstudioArea and
        ' EstudioCategoria rows, which must already exist.
        If monitoreado Then CerrarMonitoreo(idEmpresa)
        Return nombreArea
    End Function

    ''' <summary>A closed monitoring of the company's study with 40 % protection and 60 % residual risk in its area
    ''' and 30 % / 70 % in its category, read with
    ''' the protection levels of company 1.</summary>
    Private Shared Sub CerrarMonitoreo(ByVal idEmpresa As Integer)
        ' Meant to be called once per company: a second call would copy company 1's protection
        ' levels again and add a second Monitoreo.
        Dim e As New CmdParameter("@e", idEmpresa)
        ' The company's protection levels are the ones the profile tests later choose from, by MAX
        ' id or by level 4.
        Escalar("INSERT INTO ProtExistenteRiesgoResidualEmpresa (idDescripcionPE, idDescripcionRR, idProteccion, idEmpresa) " &
                "SELECT idDescripcionPE, idDescripcionRR, idProteccion, @e FROM ProtExistenteRiesgoResidualEmpresa WHERE idEmpresa = 1", e)
        ' One Monitoreo row is added per study of the company, with state 3. With CrearEstudio's
        ' single study, the returned id is that row's.
        Dim idMonitoreo As Integer = Insertar("INSERT INTO Monitoreo (idEstudio, estadoMonitoreo) SELECT idEstudio, 3 FROM Estudio WHERE idEmpresa = @e", e)
        ' One row per study area, carrying 40 and 60 as the area's figures under this monitoring.
        Insertar("INSERT INTO EstudioAreaMonitoreo (idEstudioArea, idMonitoreo, proteccionExistenteMonitoreo, riesgoResidualMonitoreo) " &
                 "SELECT ea.idEstudioArea, @m, 40, 60 FROM EstudioArea ea, Estudio s WHERE ea.idEstudio = s.idEstudio AND s.idEmpresa = @e",
                 New CmdParameter("@m", idMonitoreo), e)
        ' Every area of each study is paired with every category of the same study; with one of
        ' each, that is one row.
        Escalar("INSERT INTO AreaCategoria (idEstudioArea, idEstudioCategoria) SELECT ea.idEstudioArea, ec.idEstudioCategoria " &
                "FROM EstudioArea ea, EstudioCategoria ec, Estudio s WHERE ea.idEstudio = s.idEstudio AND ec.idEstudio = s.idEstudio AND s.idEmpresa = @e", e)
        ' The category figures are 30 and 70, under the same monitoring id.
        Escalar("INSERT INTO EstudioCategoriaMonitoreo (idEstudioCategoria, idMonitoreo, proteccionExistenteMonitoreo, riesgoResidualMonitoreo) " &
                "SELECT ec.idEstudioCategoria, @m, 30, 70 FROM EstudioCategoria ec, Estudio s WHERE ec.idEstudio = s.idEstudio AND s.idEmpresa = @e",
                New CmdParameter("@m", idMonitoreo), e)
    End Sub

    ''' <summary>Removes the company and every row its study left.</summary>
    Private Shared Sub BorrarEmpresa(ByVal idEmpresa As Integer)
        Dim e As New CmdParameter("@e", idEmpresa)
        ' Children go first. The monitoring details and AreaCategoria precede Monitoreo,
        ' RiesgoAmenazaEstudio precedes EstudioCategoria and RiesgoAmenaza, EstudioAmenazaArea
        ' precedes EstudioAmenaza, and Empresa goes last. Most statements find the company's rows
        ' by joining through Estudio or Amenaza, so those tables are emptied only after the
        ' statements that rely on them.
        For Each sql As String In {
            "DELETE FROM EstudioAreaMonitoreo WHERE idMonitoreo IN (SELECT m.idMonitoreo FROM Monitoreo m, Estudio s WHERE m.idEstudio = s.idEstudio AND s.idEmpresa = @e)",
            "DELETE FROM EstudioCategoriaMonitoreo WHERE idMonitoreo IN (SELECT m.idMonitoreo FROM Monitoreo m, Estudio s WHERE m.idEstudio = s.idEstudio AND s.idEmpresa = @e)",
            "DELETE FROM AreaCategoria WHERE idEstudioArea IN (SELECT ea.idEstudioArea FROM EstudioArea ea, Estudio s WHERE ea.idEstudio = s.idEstudio AND s.idEmpresa = @e)",
            "DELETE FROM Monitoreo WHERE idEstudio IN (SELECT idEstudio FROM Estudio WHERE idEmpresa = @e)",
            "DELETE FROM RiesgoAmenazaEstudio WHERE idEstudioCategoria IN (SELECT ec.idEstudioCategoria FROM EstudioCategoria ec, Estudio s WHERE ec.idEstudio = s.idEstudio AND s.idEmpresa = @e)",
            "DELETE FROM EstudioCategoria WHERE idEstudio IN (SELECT idEstudio FROM Estudio WHERE idEmpresa = @e)",
            "DELETE FROM RiesgoAmenaza WHERE idAmenaza IN (SELECT idAmenaza FROM Amenaza WHERE idEmpresa = @e)",
            "DELETE FROM EstudioAmenazaArea WHERE idEstudioAmenaza IN (SELECT idEstudioAmenaza FROM EstudioAmenaza WHERE idEmpresa = @e)",
            "DELETE FROM EstudioAmenaza WHERE idEmpresa = @e",
            "DELETE FROM EstudioArea WHERE idEstudio IN (SELECT idEstudio FROM Estudio WHERE idEmpresa = @e)",
            "DELETE FROM RiesgoInherenteEmpresa WHERE idEmpresa = @e",
            "DELETE FROM ProtExistenteRiesgoResidualEmpresa WHERE idEmpresa = @e",
            "DELETE FROM CategoriaRiesgo WHERE idEmpresa = @e",
            "DELETE FROM Amenaza WHERE idEmpresa = @e",
            "DELETE FROM Estudio WHERE idEmpresa = @e",
            "DELETE FROM AreaOrganizacional WHERE idEmpresa = @e",
            "DELETE FROM Empresa WHERE idEmpresa = @e"}
            ' A statement that matches no row deletes nothing, so the same list also serves a
            ' company that was never monitored or whose test stopped halfway.
            Escalar(sql, e)
        Next
    End Sub

End Class
