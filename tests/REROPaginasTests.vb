Imports System.Net
Imports System.Text.RegularExpressions
Imports Com.Alvozo.AccesoDatos

''' <summary>The operational-risk (RERO) pages of the running site, as the administrator of company 1 uses them.</summary>
<Collection("BaseDeDatos")>
Public Class REROPaginasTests

    ''' <summary>
    ''' Same value as Paginas.P; this class's tests build posted field names and event targets from
    ''' this copy.
    ''' </summary>
    Private Const P As String = "ctl00$ContenidoPrincipal$"

    ''' <summary>The page of the browser's current address, relative to the site.</summary>

    ''' <summary>Clicks a LinkButton (or grid command) as __doPostBack does.</summary>

    ''' <summary>The postback target of the control named <paramref name="id"/> in the grid row that shows <paramref name="texto"/>.</summary>

    <Fact>
    Public Sub MenuREROLlevaAlMantenimientoYASusListas()
        Dim navegador As SitioTests.Navegador = Ingresar()
        ' Fetches the company list so that Pulsar has that page's fields to post back with the
        ' module link as event target.
        Dim inicio As String = navegador.Obtener("Configuracion/ListarEmpresas.aspx")
        Dim rero As String = Pulsar(navegador, inicio, P & "lnkUrlModuloRERO")
        ' The RERO home page is reached by a postback, so the address is checked after the
        ' redirect. The seeded company's name must appear on it.
        Assert.Equal("/RERO/PaginaRERO.aspx", navegador.Direccion.AbsolutePath)
        Assert.Contains("Empresa de demostración", rero)

        Dim mantenimiento As String = Pulsar(navegador, rero, P & "lnkMantenimientoRERO")
        Assert.Equal("/RERO/MantenimientoRERO.aspx", navegador.Direccion.AbsolutePath)
        ' The currency list is reached from the maintenance page, and the query assertion shows
        ' the company id is carried along in the address.
        Pulsar(navegador, mantenimiento, P & "lnkDivisas")
        Assert.Equal("/RERO/ListarDivisas.aspx", navegador.Direccion.AbsolutePath)
        Assert.Equal("?IdEmpresa=1", navegador.Direccion.Query)

        ' Pulsar posts to the browser's current address, so the RERO home page is loaded again
        ' first. Posting its HTML while still on the currency list would send the fields to the
        ' wrong page.
        Dim codigos As String = Pulsar(navegador, navegador.Obtener("RERO/PaginaRERO.aspx?IdEmpresa=1"), P & "lnkCodCargaMasiva")
        Assert.Equal("/RERO/ReferenciaCodigosCargaMasiva.aspx", navegador.Direccion.AbsolutePath)
        ' btnVolver is posted as an event target, the way a LinkButton posts, and leads back to
        ' the RERO home page.
        Pulsar(navegador, codigos, P & "btnVolver")
        Assert.Equal("/RERO/PaginaRERO.aspx", navegador.Direccion.AbsolutePath)
    End Sub

    <Fact>
    Public Sub LineaOperativaSeCreaEditaYElimina()
        ' Unique names let the test find its own rows by name. They also let the cleanup remove
        ' them without touching seeded rows or rows from other runs.
        Dim nombre As String = Unico("Linea")
        Dim grupo As String = Unico("Grupo")
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim lista As String = navegador.Obtener("RERO/ListarLineasOperativas.aspx?IdEmpresa=1")
        ' Agregar on the list opens the edit form for a new line.
        Dim nueva As String = navegador.Enviar(Actual(navegador), lista, New Dictionary(Of String, String) From {{P & "btnAgregar", "Agregar"}})
        Assert.Equal("/RERO/EditarLineaOperativa.aspx", navegador.Direccion.AbsolutePath)

        ' An empty name must bring the validation message and no success message, so nothing is
        ' saved.
        Dim sinNombre As String = navegador.Enviar(Actual(navegador), nueva, New Dictionary(Of String, String) From {
            {P & "txtNombre", ""}, {P & "txtDescripcion", "Banca"}, {P & "btnAgregar", "Guardar"}})
        Assert.Contains("Escriba el nombre de la línea operativa.", sinNombre)
        Assert.DoesNotContain("La información se guardó correctamente.", sinNombre)

        ' Posted from the page the rejected attempt returned, so the view state the server sent
        ' last is the one posted back.
        Dim guardada As String = navegador.Enviar(Actual(navegador), sinNombre, New Dictionary(Of String, String) From {
            {P & "txtNombre", nombre}, {P & "txtDescripcion", "Banca"}, {P & "txtCodigo", "L1"}, {P & "btnAgregar", "Guardar"}})
        Assert.Contains("La información se guardó correctamente.", guardada)
        ' The new line's id is read by its unique name in company 1. The Try opens only after
        ' this, so the Finally has a real id to delete.
        Dim id As Integer = CInt(Escalar("SELECT idLineaOperativa FROM LineaOperativa WHERE nombreLinea = @n AND idEmpresa = 1", New CmdParameter("@n", nombre)))
        Try
            lista = navegador.Obtener("RERO/ListarLineasOperativas.aspx?IdEmpresa=1")
            Assert.Contains(nombre, lista)
            ' EnFila finds the edit link in the row showing the name, and the form must come back
            ' filled with that name.
            Dim edicion As String = Pulsar(navegador, lista, EnFila(lista, nombre, "lnkEditar"))
            Assert.Equal("/RERO/EditarLineaOperativa.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains("value=""" & nombre & """", edicion)
            ' Renames the line to nombre plus " b" and changes its description; the database is
            ' then checked directly for the new description.
            navegador.Enviar(Actual(navegador), edicion, New Dictionary(Of String, String) From {
                {P & "txtNombre", nombre & " b"}, {P & "txtDescripcion", "Banca personal"}, {P & "txtCodigo", "L1"}, {P & "btnAgregar", "Guardar"}})
            Assert.Equal("Banca personal", CStr(Escalar("SELECT descripcionLinea FROM LineaOperativa WHERE idLineaOperativa = @id", New CmdParameter("@id", id))))

            lista = navegador.Obtener("RERO/ListarLineasOperativas.aspx?IdEmpresa=1")
            ' Deletes through the delete link of the renamed row; the postback returns the list.
            ' Since the renamed text contains nombre, the DoesNotContain below covers it.
            lista = Pulsar(navegador, lista, EnFila(lista, nombre & " b", "lnkEliminar"))
            Assert.DoesNotContain(nombre, lista)
            ' A count of 0 shows the row is gone from the table, not just hidden from the grid.
            Assert.Equal(0, CInt(Escalar("SELECT COUNT(*) FROM LineaOperativa WHERE idLineaOperativa = @id", New CmdParameter("@id", id))))

            ' Page 2 of a search by name keeps the search: 11 lines match, one does not.
            For i As Integer = 0 To 11
                ' Indexes 0 to 10 give names ending in " a0" to " a10", and index 11 gives " b";
                ' all twelve share the grupo prefix.
                Ejecutar("INSERT INTO LineaOperativa (nombreLinea, descripcionLinea, idEmpresa) VALUES (@n, 'Banca', 1)", New CmdParameter("@n", grupo & If(i < 11, " a" & i, " b")))
            Next
            ' Searches with the criterion posted as descripcion and the text grupo plus " a".
            ' Boton sends btnBuscar together with both fields.
            lista = Boton(navegador, navegador.Obtener("RERO/ListarLineasOperativas.aspx?IdEmpresa=1"), "btnBuscar", "rblCriterio", "descripcion", "txtCriterio", grupo & " a")
            ' Emulates the GridView pager: the grid's UniqueID is the event target and Page$2 the
            ' argument. It is posted from the search result page, so the search comes back with
            ' it.
            Dim segunda As String = navegador.Enviar(Actual(navegador), lista, New Dictionary(Of String, String) From {{"__EVENTTARGET", P & "gvListaLineasOperativas"}, {"__EVENTARGUMENT", "Page$2"}})
            ' Each grid row carries one edit link, so counting $lnkEditar targets counts rows.
            ' Page 2 must hold exactly one row.
            Assert.Equal(1, Regex.Matches(segunda, "\$lnkEditar&#39;").Count)
            Assert.DoesNotContain(grupo & " b", segunda)
        Finally
            ' On success this row was already deleted, so the statement removes nothing. It
            ' matters when the test fails between creating and deleting the line.
            Escalar("DELETE FROM LineaOperativa WHERE idLineaOperativa = @id", New CmdParameter("@id", id))
            ' LIKE with grupo plus % removes all twelve search rows in one statement.
            Ejecutar("DELETE FROM LineaOperativa WHERE nombreLinea LIKE @g", New CmdParameter("@g", grupo & "%"))
        End Try
    End Sub

    <Fact>
    Public Sub CodigosDeAgentesSeListanYSeBuscanPorIdentificador()
        Dim nombre As String = Unico("Agente")
        ' A random code for the codigo column. Next excludes its upper bound, so the value stays
        ' between 100000 and 999998.
        Dim codigo As String = CStr(New Random().Next(100000, 999999))
        ' The agent is inserted directly and marked interno, and its id is read back with
        ' SCOPE_IDENTITY() in the same batch.
        Dim id As Integer = CInt(Escalar("INSERT INTO AgenteGenerador (idEmpresa, nombreAgente, codigo, descripcionAgente, interno) VALUES (1, @n, @c, 'Proveedor', @i); SELECT SCOPE_IDENTITY()",
                                         New CmdParameter("@n", nombre), New CmdParameter("@c", codigo), New CmdParameter("@i", True)))
        Try
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim codigos As String = navegador.Obtener("RERO/ReferenciaCodigosCargaMasiva.aspx?IdEmpresa=1")
            ' The reference codes page links to the agent list, which must already show the new
            ' agent.
            Dim lista As String = Pulsar(navegador, codigos, P & "lnkUrlAgente")
            Assert.Equal("/RERO/ListarAgentesRERO.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(nombre, lista)

            ' A non-numeric text under the codigo criterion is rejected with a message, and the
            ' result shows no agents.
            Dim errado As String = navegador.Enviar(Actual(navegador), lista, New Dictionary(Of String, String) From {
                {P & "rblCriterio", "codigo"}, {P & "txtCriterio", "abc"}, {P & "btnBuscar", "Buscar"}})
            Assert.Contains("El código no es válido.", errado)
            Assert.DoesNotContain(nombre, errado)

            ' The codigo criterion is given the row's identity id, not the random codigo value,
            ' and that search finds the agent. Its interno flag shows as Interno.
            Dim hallado As String = navegador.Enviar(Actual(navegador), errado, New Dictionary(Of String, String) From {
                {P & "rblCriterio", "codigo"}, {P & "txtCriterio", CStr(id)}, {P & "btnBuscar", "Buscar"}})
            Assert.Contains(nombre, hallado)
            Assert.Contains("Interno", hallado)
        Finally
            Escalar("DELETE FROM AgenteGenerador WHERE idAgente = @id", New CmdParameter("@id", id))
        End Try
    End Sub

    <Fact>
    Public Sub EventoSeRegistraYSeInactiva()
        Dim nombre As String = Unico("Evento")
        Dim divisa As String = Unico("Divisa")
        Dim categoria As String = Unico("Categoria")
        Dim navegador As SitioTests.Navegador = Ingresar()
        ' The currency and category are created through their own pages, so those saves run too.
        ' Their ids are then read back by the unique names.
        Dim pagina As String = navegador.Obtener("RERO/EditarDivisa.aspx?IdEmpresa=1")
        navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{P & "txtNombreDivisa", divisa}, {P & "btnAgregar", "Guardar"}})
        pagina = navegador.Obtener("Configuracion/EditarCategoria.aspx?IdEmpresa=1")
        navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {
            {P & "txtDescripcionCategoria", categoria}, {P & "txtDetalleCategoria", "Fraude"}, {P & "btnAgregarCategoria", "Guardar"}})
        Dim idDivisa As Integer = CInt(Escalar("SELECT idDivisa FROM Divisa WHERE nombreDivisa = @n", New CmdParameter("@n", divisa)))
        Dim idCategoria As Integer = CInt(Escalar("SELECT idCategoriaRiesgo FROM CategoriaRiesgo WHERE descripcionCategoria = @n", New CmdParameter("@n", categoria)))
        ' Gives the category a provision balance of 1000, so the 100 the event uses can be
        ' measured afterwards.
        Ejecutar("UPDATE CategoriaRiesgo SET saldoProvision = 1000 WHERE idCategoriaRiesgo = @id", New CmdParameter("@id", idCategoria))
        Try
            Dim lista As String = navegador.Obtener("RERO/ListarEventosRiesgoOperativo.aspx?IdEmpresa=1")
            ' Registrar evento leads to the registration page. Its lnkInformacionGeneral link
            ' opens the form holding the event's fields.
            Dim registro As String = navegador.Enviar(Actual(navegador), lista, New Dictionary(Of String, String) From {{P & "btnAgregarEvento", "Registrar evento"}})
            Assert.Equal("/RERO/RegistroEventoOperativo.aspx", navegador.Direccion.AbsolutePath)
            Dim informacion As String = Pulsar(navegador, registro, P & "lnkInformacionGeneral")
            Assert.Equal("/RERO/InformacionGeneral.aspx", navegador.Direccion.AbsolutePath)

            ' One dictionary serves both attempts, first with an empty name and then with the name
            ' filled in. The dropdowns get the ids of the new currency and category.
            Dim campos As New Dictionary(Of String, String) From {
                {P & "txtDescripcionEvento", ""}, {P & "txtDescripcionDetallada", "Retiro con tarjeta clonada"}, {P & "txtCuantiaMonedaLegal", "1500"}, {P & "txtCuantiaRecuperada", "300"}, {P & "txtCuantiaRecuperadaPorSeguro", "200"},
                {P & "txtProvisionUtilizar", "100"}, {P & "drpDivisa", CStr(idDivisa)}, {P & "drpCategoriaRiesgo", CStr(idCategoria)}, {P & "btnGuardar", "Guardar"}}
            Dim sinNombre As String = navegador.Enviar(Actual(navegador), informacion, campos)
            Assert.Contains("Escriba el nombre del evento.", sinNombre)
            Assert.DoesNotContain("La información se guardó correctamente.", sinNombre)

            ' Only the name changes; the other fields are posted as before, from the page of the
            ' rejected attempt.
            campos(P & "txtDescripcionEvento") = nombre
            Dim guardado As String = navegador.Enviar(Actual(navegador), sinNombre, campos)
            Assert.Contains("La información se guardó correctamente.", guardado)
            ' The expected 1000 equals 1500 less the 300 recovered and the 200 recovered by
            ' insurance. The pattern accepts either decimal mark.
            Assert.Matches("lblValorPerdidaNeta"">1000(\.|,)00<", guardado)
            ' Saved a second time from the same page: the event is updated and its provision is not taken from the category again.
            Assert.Contains("La información se guardó correctamente.", navegador.Enviar(Actual(navegador), guardado, campos))
            ' The event is found by name, company and category. The inner Try deletes it before
            ' the outer Finally removes the category and currency it points to.
            Dim id As Integer = CInt(Escalar("SELECT idEventoOperativo FROM EventoOperativo WHERE descripcionEvento = @n AND idEmpresa = 1 AND idCategoriaRiesgo = @c",
                                             New CmdParameter("@n", nombre), New CmdParameter("@c", idCategoria)))
            Try
                ' The balance goes from 1000 to 900, so the 100 is used once; a second deduction
                ' from the repeated save would leave 800.
                Assert.Equal(900D, CDec(Escalar("SELECT saldoProvision FROM CategoriaRiesgo WHERE idCategoriaRiesgo = @id", New CmdParameter("@id", idCategoria))))
                Assert.Equal(1500D, CDec(Escalar("SELECT cuantiaMonedaLegal FROM EventoOperativo WHERE idEventoOperativo = @id", New CmdParameter("@id", id))))
                ' Net loss is stored as 1000 while the legal-currency amount keeps the 1500 typed
                ' in.
                Assert.Equal(1000D, CDec(Escalar("SELECT perdidaNeta FROM EventoOperativo WHERE idEventoOperativo = @id", New CmdParameter("@id", id))))
                lista = navegador.Obtener("RERO/ListarEventosRiesgoOperativo.aspx?IdEmpresa=1")
                ' The list row shows id, name, one unchecked cell, the category id and the net
                ' loss, adjacent and in that order.
                Assert.Matches("<td>" & id & "</td><td>" & nombre & "</td><td>[^<]*</td><td>" & idCategoria & "</td><td>1000(\.|,)00</td>", lista)

                ' On the list, btnGuardarInactividad opens the inactivation page rather than
                ' saving anything.
                Dim inactivar As String = navegador.Enviar(Actual(navegador), lista, New Dictionary(Of String, String) From {{P & "btnGuardarInactividad", "Inactivar eventos"}})
                Assert.Equal("/RERO/InactivarEventosRiesgoOperativo.aspx", navegador.Direccion.AbsolutePath)
                ' Captures the name and value of the first input after the event's id cell in its
                ' row. Posting that pair back marks it, as a browser does for a checked box.
                Dim fila As Match = Regex.Match(inactivar, "<tr[^>]*>\s*<td>" & id & "</td>(?:(?!</tr>).)*name=""([^""]+)"" value=""([^""]+)""", RegexOptions.Singleline)
                Assert.True(fila.Success)
                navegador.Enviar(Actual(navegador), inactivar, New Dictionary(Of String, String) From {
                    {fila.Groups(1).Value, fila.Groups(2).Value}, {P & "btnGuardarInactividad", "Guardar"}})
                Assert.True(CBool(Escalar("SELECT inactivo FROM EventoOperativo WHERE idEventoOperativo = @id", New CmdParameter("@id", id))))
            Finally
                Escalar("DELETE FROM EventoOperativo WHERE idEventoOperativo = @id", New CmdParameter("@id", id))
            End Try
        Finally
            ' The category and currency are removed after the event that refers to them.
            Escalar("DELETE FROM CategoriaRiesgo WHERE idCategoriaRiesgo = @id", New CmdParameter("@id", idCategoria))
            Escalar("DELETE FROM Divisa WHERE idDivisa = @id", New CmdParameter("@id", idDivisa))
        End Try
    End Sub

    <Fact>
    Public Sub MatricesDeCategoriasSumanLosEventosYSusReportesLosMuestran()
        Dim categoria As String = Unico("Categoria")
        Dim linea As String = Unico("Linea")
        Dim area As String = Unico("Area")
        Dim agente As String = Unico("Agente")
        ' Category, line, area and agent are inserted directly. The area and agent go through
        ' Insertar, which appends SCOPE_IDENTITY() itself.
        Dim idCategoria As Integer = CInt(Escalar("INSERT INTO CategoriaRiesgo (idEmpresa, descripcionCategoria, detalleCategoria) VALUES (1, @n, 'Fraude'); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", categoria)))
        Dim idLinea As Integer = CInt(Escalar("INSERT INTO LineaOperativa (idEmpresa, nombreLinea, descripcionLinea) VALUES (1, @n, 'Banca'); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", linea)))
        Dim idArea As Integer = Insertar("INSERT INTO AreaOrganizacional (idEmpresa, nombreArea) VALUES (1, @n)", New CmdParameter("@n", area))
        Dim idAgente As Integer = Insertar("INSERT INTO AgenteGenerador (idEmpresa, nombreAgente, interno) VALUES (1, @n, @i)", New CmdParameter("@n", agente), New CmdParameter("@i", False))
        ' Ids are collected as each event is inserted, so the Finally removes whatever was created
        ' even if the loop stops part way.
        Dim eventos As New List(Of Integer)
        Try
            ' Two events of 1000 and 1500 share category, line and area, so each matrix must total
            ' 2500 for them.
            For Each cuantia As Decimal In {1000D, 1500D}
                eventos.Add(CInt(Escalar("INSERT INTO EventoOperativo (idEmpresa, descripcionEvento, idCategoriaRiesgo, idLineaOperativa, idArea, cuantiaMonedaLegal, fechaDescubrimiento) VALUES (1, @n, @c, @l, @a, @v, GETDATE()); SELECT SCOPE_IDENTITY()",
                                         New CmdParameter("@n", Unico("Evento")), New CmdParameter("@c", idCategoria), New CmdParameter("@l", idLinea), New CmdParameter("@a", idArea), New CmdParameter("@v", cuantia))))
                ' eventos.Last() is the event inserted on this pass. Linking both events to the
                ' agent makes the agents matrix total 2500 as well.
                Insertar("INSERT INTO EventoAgente (idAgente, idEventoOperativo) VALUES (@a, @e)", New CmdParameter("@a", idAgente), New CmdParameter("@e", eventos.Last()))
            Next
            Dim navegador As SitioTests.Navegador = Ingresar()
            ' Each entry holds the dropdown value, the matrix page, its report page, the column
            ' entity's id and its name. The loop runs the same checks on all three matrices.
            For Each matriz As String() In {New String() {"1", "MatrizCategoriasVsAgentes", "ReporteMatrizCategoriasVsAgentes", CStr(idAgente), agente},
                                            New String() {"2", "MatrizCategoriasVsAreas", "ReporteMatrizCategoriasVsAreas", CStr(idArea), area},
                                            New String() {"3", "MatrizCategoriasVsLineasOperativas", "ReporteMatrizCategoriasVsLineas", CStr(idLinea), linea}}
                ' The report menu is loaded again on every pass, because the previous pass left
                ' the browser on a report page.
                Dim reportes As String = navegador.Obtener("RERO/ReportesRERO.aspx?IdEmpresa=1")
                ' Emulates the dropdown's automatic postback: the dropdown is both the event
                ' target and a posted field holding the chosen value.
                Dim pagina As String = navegador.Enviar(Actual(navegador), reportes, New Dictionary(Of String, String) From {
                    {"__EVENTTARGET", P & "drpMatricesPerdidasXRiesgoOperativo"}, {"__EVENTARGUMENT", ""}, {P & "drpMatricesPerdidasXRiesgoOperativo", matriz(0)}})
                Assert.Equal("/RERO/" & matriz(1) & ".aspx", navegador.Direccion.AbsolutePath)
                ' The category appears as its id, a space and its name.
                Assert.Contains(idCategoria & " " & categoria, pagina)
                ' The row is found by a first cell holding the entity id, and the lookahead keeps
                ' the match inside that row.
                Dim fila As Match = Regex.Match(pagina, "<tr[^>]*>\s*<td[^>]*>" & matriz(3) & "</td>(?:(?!</tr>).)*</tr>", RegexOptions.Singleline)
                Assert.True(fila.Success)
                Assert.Contains(matriz(4), fila.Value)
                ' The row's total is an input value of 2500, the sum of 1000 and 1500.
                Assert.Matches("value=""2500(\.|,)00""", fila.Value)

                ' btnReporte on the matrix page opens the matching printable report.
                Dim reporte As String = Boton(navegador, pagina, "btnReporte")
                Assert.Equal("/Reportes/RERO/" & matriz(2) & ".aspx", navegador.Direccion.AbsolutePath)
                ' In the report the same row starts with the id and name, has any number of cells
                ' after them, and must end on the 2500 total.
                Assert.Matches("<tr><td>" & matriz(3) & "</td><td>" & matriz(4) & "</td>(<td>[^<]*</td>)*<td>2500(\.|,)00</td>", reporte)
            Next
        Finally
            ' Links are removed before the events, and the events before the agent, area, line and
            ' category they refer to.
            For Each id As Integer In eventos
                Escalar("DELETE FROM EventoAgente WHERE idEventoOperativo = @id", New CmdParameter("@id", id))
                Escalar("DELETE FROM EventoOperativo WHERE idEventoOperativo = @id", New CmdParameter("@id", id))
            Next
            Borrar("DELETE FROM AgenteGenerador WHERE idAgente = @id", idAgente)
            Borrar("DELETE FROM AreaOrganizacional WHERE idArea = @id", idArea)
            Escalar("DELETE FROM LineaOperativa WHERE idLineaOperativa = @id", New CmdParameter("@id", idLinea))
            Escalar("DELETE FROM CategoriaRiesgo WHERE idCategoriaRiesgo = @id", New CmdParameter("@id", idCategoria))
        End Try
    End Sub

    <Fact>
    Public Sub AnalisisDeEventoPideElProcesoYGuardaAgentesYRecomendaciones()
        Dim nombre As String = Unico("Evento")
        ' Category, event and agent are inserted directly; the event has no process, so the
        ' analysis page starts without one.
        Dim idCategoria As Integer = CInt(Escalar("INSERT INTO CategoriaRiesgo (idEmpresa, descripcionCategoria, detalleCategoria) VALUES (1, @n, 'Fraude'); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", Unico("Categoria"))))
        Dim id As Integer = CInt(Escalar("INSERT INTO EventoOperativo (idEmpresa, descripcionEvento, idCategoriaRiesgo, cuantiaMonedaLegal) VALUES (1, @n, @c, 100); SELECT SCOPE_IDENTITY()",
                                         New CmdParameter("@n", nombre), New CmdParameter("@c", idCategoria)))
        Dim idAgente As Integer = CInt(Escalar("INSERT INTO AgenteGenerador (idEmpresa, nombreAgente, interno) VALUES (1, @n, @i); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", Unico("Agente")), New CmdParameter("@i", False)))
        Try
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim lista As String = navegador.Obtener("RERO/ListarEventosRiesgoOperativo.aspx?IdEmpresa=1")
            ' The Analizar link in the event's row opens the parts page of the analysis.
            Dim partes As String = Pulsar(navegador, lista, EnFila(lista, nombre, "lnkAnalizar"))
            Assert.Equal("/RERO/PartesAnalisisEventoOperativo.aspx", navegador.Direccion.AbsolutePath)
            ' From the parts page, the process link opens the editable analysis page, which names
            ' the event as id, hyphen, name.
            Dim analisis As String = Pulsar(navegador, partes, P & "lnkSeleccionProceso")
            Assert.Equal("/RERO/AnalisisEventoOperativo.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(id & "-" & nombre, analisis)

            ' Saving with no process selected gives the message and leaves idProcesoEmpresa NULL,
            ' which ISNULL reads as 0.
            Dim sinProceso As String = navegador.Enviar(Actual(navegador), analisis, New Dictionary(Of String, String) From {{P & "drpProceso", ""}, {P & "btnGuardar", "Guardar"}})
            Assert.Contains("Debe seleccionar un proceso.", sinProceso)
            Assert.Equal(0, CInt(Escalar("SELECT ISNULL(idProcesoEmpresa, 0) FROM EventoOperativo WHERE idEventoOperativo = @id", New CmdParameter("@id", id))))

            ' Volver returns to the parts page, from which the recommendations part is then
            ' opened.
            partes = navegador.Enviar(Actual(navegador), sinProceso, New Dictionary(Of String, String) From {{P & "btnVolver", "Volver"}})
            Assert.Equal("/RERO/PartesAnalisisEventoOperativo.aspx", navegador.Direccion.AbsolutePath)
            Dim recomendaciones As String = Pulsar(navegador, partes, P & "lnkRecomendaciones")
            Assert.Equal("/RERO/RecomendacionesAnalisisRERO.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains("La información se guardó correctamente.", navegador.Enviar(Actual(navegador), recomendaciones, New Dictionary(Of String, String) From {
                {P & "txtRecomendaciones", "Revisar los controles de tarjetas"}, {P & "btnAceptar", "Guardar"}}))
            ' The recommendation text is checked in the event row itself.
            Assert.Equal("Revisar los controles de tarjetas", CStr(Escalar("SELECT recomendaciones FROM EventoOperativo WHERE idEventoOperativo = @id", New CmdParameter("@id", id))))

            ' Part two is opened directly by address with the event id, without going through the
            ' parts page.
            Dim parteDos As String = navegador.Obtener("RERO/AnalisisEventoOperativoParteDos.aspx?IdEmpresa=1&IdEventoOperativo=" & id)
            Dim agentes As String = navegador.Enviar(Actual(navegador), parteDos, New Dictionary(Of String, String) From {{P & "btnSeleccionAgentes", "Seleccionar agentes"}})
            Assert.Equal("/RERO/SeleccionAgentesAsociadosAEvento.aspx", navegador.Direccion.AbsolutePath)
            ' Finds the checkbox whose name ends in chkAgente in the same row as, and before, a
            ' cell holding the agent's id. The lookahead keeps the match inside that row.
            Dim casilla As Match = Regex.Match(agentes, "name=""([^""]*chkAgente)""(?:(?!</tr>).)*<td>" & idAgente & "</td>", RegexOptions.Singleline)
            Assert.True(casilla.Success)
            ' "on" is what a browser posts for a checked box that has no value attribute.
            Assert.Contains("La información se guardó correctamente.", navegador.Enviar(Actual(navegador), agentes, New Dictionary(Of String, String) From {
                {casilla.Groups(1).Value, "on"}, {P & "btnAceptar", "Guardar"}}))
            ' Exactly one EventoAgente row must link the event to the agent.
            Assert.Equal(1, CInt(Escalar("SELECT COUNT(*) FROM EventoAgente WHERE idEventoOperativo = @id AND idAgente = @a", New CmdParameter("@id", id), New CmdParameter("@a", idAgente))))
        Finally
            ' Link rows go first, then the event, the agent and the category.
            Escalar("DELETE FROM EventoAgente WHERE idEventoOperativo = @id", New CmdParameter("@id", id))
            Escalar("DELETE FROM EventoOperativo WHERE idEventoOperativo = @id", New CmdParameter("@id", id))
            Escalar("DELETE FROM AgenteGenerador WHERE idAgente = @id", New CmdParameter("@id", idAgente))
            Escalar("DELETE FROM CategoriaRiesgo WHERE idCategoriaRiesgo = @id", New CmdParameter("@id", idCategoria))
        End Try
    End Sub

    <Fact>
    Public Sub AnalisisDeEventoSinAmenazaNoOfreceSeleccionarControles()
        Dim nombre As String = Unico("Evento")
        Dim idCategoria As Integer = CInt(Escalar("INSERT INTO CategoriaRiesgo (idEmpresa, descripcionCategoria, detalleCategoria) VALUES (1, @n, 'Fraude'); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", Unico("Categoria"))))
        ' The event is inserted with no idAmenaza.
        Dim id As Integer = CInt(Escalar("INSERT INTO EventoOperativo (idEmpresa, descripcionEvento, idCategoriaRiesgo, cuantiaMonedaLegal) VALUES (1, @n, @c, 100); SELECT SCOPE_IDENTITY()",
                                         New CmdParameter("@n", nombre), New CmdParameter("@c", idCategoria)))
        Try
            Dim navegador As SitioTests.Navegador = Ingresar()
            ' Opened directly by address with the event id rather than through the list.
            Dim analisis As String = navegador.Obtener("RERO/AnalisisEventoOperativo.aspx?IdEmpresa=1&IdEventoOperativo=" & id)
            Assert.Contains(id & "-" & nombre, analisis)
            ' Controls are chosen against the event's threat: without one the page does not offer that step.
            Assert.DoesNotContain(P & "btnSeleccionControl", analisis)
        Finally
            Escalar("DELETE FROM EventoOperativo WHERE idEventoOperativo = @id", New CmdParameter("@id", id))
            Escalar("DELETE FROM CategoriaRiesgo WHERE idCategoriaRiesgo = @id", New CmdParameter("@id", idCategoria))
        End Try
    End Sub

    <Fact>
    Public Sub EventosConLaMismaAmenazaSeListanYSeAbren()
        ' anterior is inserted second, so it is eventos(1), while the list pages are opened from
        ' eventos(0).
        Dim anterior As String = Unico("Evento")
        Dim idCategoria As Integer = CInt(Escalar("INSERT INTO CategoriaRiesgo (idEmpresa, descripcionCategoria, detalleCategoria) VALUES (1, @n, 'Fraude'); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", Unico("Categoria"))))
        Dim idAmenaza As Integer = CInt(Escalar("INSERT INTO Amenaza (idEmpresa, descripcionAmenaza) VALUES (1, @n); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", Unico("Amenaza"))))
        Dim eventos As New List(Of Integer)
        Try
            ' Both events share the category and the threat.
            For Each nombre As String In {Unico("Evento"), anterior}
                eventos.Add(CInt(Escalar("INSERT INTO EventoOperativo (idEmpresa, descripcionEvento, idCategoriaRiesgo, idAmenaza, cuantiaMonedaLegal) VALUES (1, @n, @c, @a, 100); SELECT SCOPE_IDENTITY()",
                                         New CmdParameter("@n", nombre), New CmdParameter("@c", idCategoria), New CmdParameter("@a", idAmenaza))))
            Next
            Dim navegador As SitioTests.Navegador = Ingresar()
            ' With IdAmenaza=0 the page finds no events and shows its empty message instead of the
            ' other event.
            Dim vacia As String = navegador.Obtener("RERO/ListarEventosOcurridosPorAmenaza.aspx?IdEventoOperativo=" & eventos(0) & "&IdAmenaza=0")
            Assert.DoesNotContain(anterior, vacia)
            Assert.Contains("La amenaza no tiene eventos analizados.", vacia)

            ' With the shared threat, the list opened from the first event shows the second.
            Dim lista As String = navegador.Obtener("RERO/ListarEventosOcurridosPorAmenaza.aspx?IdEventoOperativo=" & eventos(0) & "&IdAmenaza=" & idAmenaza)
            Assert.Contains(anterior, lista)
            ' Ver in that row opens the consultation parts page, with the chosen event as
            ' IdEventoOperativoConsulta in the address.
            Pulsar(navegador, lista, EnFila(lista, anterior, "lnkVer"))
            Assert.Equal("/RERO/PartesAnalisisREROPorBusqueda.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains("IdEventoOperativoConsulta=" & eventos(1), navegador.Direccion.Query)
        Finally
            For Each id As Integer In eventos
                Escalar("DELETE FROM EventoOperativo WHERE idEventoOperativo = @id", New CmdParameter("@id", id))
            Next
            Escalar("DELETE FROM Amenaza WHERE idAmenaza = @id", New CmdParameter("@id", idAmenaza))
            Escalar("DELETE FROM CategoriaRiesgo WHERE idCategoriaRiesgo = @id", New CmdParameter("@id", idCategoria))
        End Try
    End Sub
    <Fact>
    Public Sub AnalisisDeEventoRelacionaAmenazaYControlesYCreaUnControl()
        ' control is linked to the first threat beforehand; nuevo is created through the page
        ' during the test.
        Dim control As String = Unico("Control")
        Dim nuevo As String = Unico("Control")
        Dim idCategoria As Integer = CInt(Escalar("INSERT INTO CategoriaRiesgo (idEmpresa, descripcionCategoria, detalleCategoria) VALUES (1, @n, 'Fraude'); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", Unico("Categoria"))))
        Dim idProceso As Integer = CInt(Escalar("INSERT INTO ProcesoEmpresa (idEmpresa, descripcionProceso) VALUES (1, @n); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", Unico("Proceso"))))
        Dim idAmenaza As Integer = CInt(Escalar("INSERT INTO Amenaza (idEmpresa, descripcionAmenaza) VALUES (1, @n); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", Unico("Amenaza"))))
        ' A second threat, also tied to the category, later replaces the first on the event.
        Dim idOtra As Integer = CInt(Escalar("INSERT INTO Amenaza (idEmpresa, descripcionAmenaza) VALUES (1, @n); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", Unico("T3 Amenaza"))))
        ' One INSERT with two value rows relates both threats to the event's category.
        Ejecutar("INSERT INTO RiesgoAmenaza (idAmenaza, idCategoriaRiesgo) VALUES (@a, @c), (@o, @c)", New CmdParameter("@a", idAmenaza), New CmdParameter("@o", idOtra), New CmdParameter("@c", idCategoria))
        Dim idControl As Integer = CInt(Escalar("INSERT INTO Control (idEmpresa, descripcionControl) VALUES (1, @n); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", control)))
        ' Ties the existing control to the first threat.
        Ejecutar("INSERT INTO AmenazaControl (idAmenaza, idControl) VALUES (@a, @c)", New CmdParameter("@a", idAmenaza), New CmdParameter("@c", idControl))
        ' The event has a process but no threat yet.
        Dim id As Integer = CInt(Escalar("INSERT INTO EventoOperativo (idEmpresa, descripcionEvento, idCategoriaRiesgo, idProcesoEmpresa, cuantiaMonedaLegal) VALUES (1, @n, @c, @p, 100); SELECT SCOPE_IDENTITY()",
                                         New CmdParameter("@n", Unico("Evento")), New CmdParameter("@c", idCategoria), New CmdParameter("@p", idProceso)))
        Try
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim analisis As String = navegador.Obtener("RERO/AnalisisEventoOperativo.aspx?IdEmpresa=1&IdEventoOperativo=" & id)
            ' The threat selection page must offer the first threat, which is tied to the event's
            ' category, as an option value.
            Dim amenazas As String = Boton(navegador, analisis, "btnSeleccionarAmenaza")
            Assert.Equal("/RERO/SeleccionAmenazaAsociadaEvento.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains("value=""" & idAmenaza & """", amenazas)

            ' Aceptar with no threat chosen shows a message and leaves idAmenaza NULL, read as 0.
            Dim sinAmenaza As String = Boton(navegador, amenazas, "btnAceptar")
            Assert.Contains("Debe seleccionar un proceso.", sinAmenaza)
            Assert.Equal(0, CInt(Escalar("SELECT ISNULL(idAmenaza, 0) FROM EventoOperativo WHERE idEventoOperativo = @id", New CmdParameter("@id", id))))
            ' The radio group is posted under its plain name, without the content prefix, with the
            ' first threat's id as value.
            Dim guardada As String = navegador.Enviar(Actual(navegador), sinAmenaza, New Dictionary(Of String, String) From {
                {"rbtSeleccionAmenaza", CStr(idAmenaza)}, {P & "btnAceptar", "Guardar"}})
            Assert.Contains("La información se guardó correctamente.", guardada)
            Assert.Equal(idAmenaza, CInt(Escalar("SELECT idAmenaza FROM EventoOperativo WHERE idEventoOperativo = @id", New CmdParameter("@id", id))))

            ' Volver returns to the analysis page, which now offers btnSeleccionControl because
            ' the event has a threat.
            analisis = Boton(navegador, guardada, "btnVolver")
            Assert.Equal("/RERO/AnalisisEventoOperativo.aspx", navegador.Direccion.AbsolutePath)
            Dim controles As String = Boton(navegador, analisis, "btnSeleccionControl")
            Assert.Equal("/RERO/SeleccionControlesAsociadosAEvento.aspx", navegador.Direccion.AbsolutePath)
            ' The control tied to the threat is listed; its checkbox name is captured from the
            ' same row as its id cell.
            Dim casilla As Match = Regex.Match(controles, "name=""([^""]*chkControl)""(?:(?!</tr>).)*<td>" & idControl & "</td>", RegexOptions.Singleline)
            Assert.True(casilla.Success)
            ' Aceptar with no control ticked and none related before stores nothing.
            Assert.Contains("La información se guardó correctamente.", Boton(navegador, controles, "btnAceptar"))
            Assert.Equal(0, Contar("SELECT COUNT(*) FROM EventoControl WHERE idEventoOperativo = @id", New CmdParameter("@id", id)))
            ' Posts the selection page's fields with that box checked, and exactly one
            ' EventoControl row must result.
            controles = navegador.Enviar(Actual(navegador), controles, New Dictionary(Of String, String) From {{casilla.Groups(1).Value, "on"}, {P & "btnAceptar", "Guardar"}})
            Assert.Contains("La información se guardó correctamente.", controles)
            Assert.Equal(1, Contar("SELECT COUNT(*) FROM EventoControl WHERE idEventoOperativo = @id AND idControl = @c", New CmdParameter("@id", id), New CmdParameter("@c", idControl)))

            ' btnMantenimientoControl opens the control editor from the selection page.
            Dim edicion As String = Boton(navegador, controles, "btnMantenimientoControl")
            Assert.Equal("/RERO/EditarControlRERO.aspx", navegador.Direccion.AbsolutePath)
            ' The three dropdowns get value 1 in both attempts, and only the name changes between
            ' them.
            Dim campos As New Dictionary(Of String, String) From {
                {P & "txtControl", ""}, {P & "txtDetalleControl", "Doble firma"}, {P & "drpTipoControl", "1"}, {P & "drpClaseControl", "1"},
                {P & "drpEfectividadControl", "1"}, {P & "btnAceptar", "Guardar"}}
            Dim sinNombre As String = navegador.Enviar(Actual(navegador), edicion, campos)
            ' An empty control name is rejected with its message before anything is stored.
            Assert.Contains("Escriba el nombre del control.", sinNombre)
            campos(P & "txtControl") = nuevo
            Dim creado As String = navegador.Enviar(Actual(navegador), sinNombre, campos)
            Assert.Contains("La información se guardó correctamente.", creado)
            ' The join checks that the new control exists for company 1 and is already linked to
            ' the event.
            Assert.Equal(1, Contar("SELECT COUNT(*) FROM Control c JOIN EventoControl ec ON ec.idControl = c.idControl WHERE c.descripcionControl = @n AND ec.idEventoOperativo = @id AND c.idEmpresa = 1",
                                   New CmdParameter("@n", nuevo), New CmdParameter("@id", id)))

            ' Replacing the event's threat marks the new one as occurred and clears the replaced one, which no other event holds.
            Assert.True(CBool(Escalar("SELECT eventoOperativo FROM Amenaza WHERE idAmenaza = @a", New CmdParameter("@a", idAmenaza))))
            ' The innermost call runs first: two Volver postbacks lead back from the control
            ' editor to the analysis page. btnSeleccionarAmenaza then opens the threat selection.
            amenazas = Boton(navegador, Boton(navegador, Boton(navegador, creado, "btnVolver"), "btnVolver"), "btnSeleccionarAmenaza")
            Assert.Contains("La información se guardó correctamente.", navegador.Enviar(Actual(navegador), amenazas, New Dictionary(Of String, String) From {
                {"rbtSeleccionAmenaza", CStr(idOtra)}, {P & "btnAceptar", "Guardar"}}))
            ' The event now holds the second threat, and its eventoOperativo flag is set.
            Assert.Equal(idOtra, CInt(Escalar("SELECT idAmenaza FROM EventoOperativo WHERE idEventoOperativo = @id", New CmdParameter("@id", id))))
            Assert.True(CBool(Escalar("SELECT eventoOperativo FROM Amenaza WHERE idAmenaza = @a", New CmdParameter("@a", idOtra))))
            Assert.False(CBool(Escalar("SELECT eventoOperativo FROM Amenaza WHERE idAmenaza = @a", New CmdParameter("@a", idAmenaza))))
        Finally
            ' Link rows go first. The created control is deleted by its name, since its id was
            ' never read.
            Ejecutar("DELETE FROM AmenazaControl WHERE idAmenaza = @a", New CmdParameter("@a", idAmenaza))
            Ejecutar("DELETE FROM EventoControl WHERE idEventoOperativo = @id", New CmdParameter("@id", id))
            Ejecutar("DELETE FROM Control WHERE descripcionControl IN (@c, @n)", New CmdParameter("@c", control), New CmdParameter("@n", nuevo))
            Ejecutar("DELETE FROM EventoOperativo WHERE idEventoOperativo = @id", New CmdParameter("@id", id))
            Ejecutar("DELETE FROM RiesgoAmenaza WHERE idAmenaza IN (@a, @o)", New CmdParameter("@a", idAmenaza), New CmdParameter("@o", idOtra))
            Ejecutar("DELETE FROM Amenaza WHERE idAmenaza IN (@a, @o)", New CmdParameter("@a", idAmenaza), New CmdParameter("@o", idOtra))
            Ejecutar("DELETE FROM ProcesoEmpresa WHERE idProcesoEmpresa = @p", New CmdParameter("@p", idProceso))
            Ejecutar("DELETE FROM CategoriaRiesgo WHERE idCategoriaRiesgo = @c", New CmdParameter("@c", idCategoria))
        End Try
    End Sub

    <Fact>
    Public Sub AnalisisConsultadoPorAmenazaMuestraSusTresPartes()
        Dim proceso As String = Unico("Proceso")
        Dim control As String = Unico("Control")
        Dim agente As String = Unico("Agente")
        Dim idCategoria As Integer = CInt(Escalar("INSERT INTO CategoriaRiesgo (idEmpresa, descripcionCategoria, detalleCategoria) VALUES (1, @n, 'Fraude'); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", Unico("Categoria"))))
        Dim idProceso As Integer = CInt(Escalar("INSERT INTO ProcesoEmpresa (idEmpresa, descripcionProceso) VALUES (1, @n); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", proceso)))
        Dim idAmenaza As Integer = CInt(Escalar("INSERT INTO Amenaza (idEmpresa, descripcionAmenaza) VALUES (1, @n); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", Unico("Amenaza"))))
        Dim idControl As Integer = CInt(Escalar("INSERT INTO Control (idEmpresa, descripcionControl) VALUES (1, @n); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", control)))
        Dim idAgente As Integer = CInt(Escalar("INSERT INTO AgenteGenerador (idEmpresa, nombreAgente, interno) VALUES (1, @n, @i); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", agente), New CmdParameter("@i", True)))
        Dim eventos As New List(Of Integer)
        Try
            ' consultado is inserted second, so it is eventos(1); the list is opened from
            ' eventos(0).
            Dim consultado As String = Unico("Evento")
            For Each nombre As String In {Unico("Evento"), consultado}
                ' Both events carry the same process, threat, third-party flag and description,
                ' and recommendations.
                eventos.Add(CInt(Escalar("INSERT INTO EventoOperativo (idEmpresa, descripcionEvento, idCategoriaRiesgo, idProcesoEmpresa, idAmenaza, cuantiaMonedaLegal, intervencionTerceros, descripcionIntervencion, recomendaciones) " &
                                         "VALUES (1, @n, @c, @p, @a, 100, @t, 'Un proveedor', 'Revisar las firmas'); SELECT SCOPE_IDENTITY()",
                                         New CmdParameter("@n", nombre), New CmdParameter("@c", idCategoria), New CmdParameter("@p", idProceso), New CmdParameter("@a", idAmenaza), New CmdParameter("@t", True))))
            Next
            ' Only the consulted event gets the control and agent, so finding their names shows
            ' the pages display that event.
            Ejecutar("INSERT INTO EventoControl (idControl, idEventoOperativo) VALUES (@c, @e)", New CmdParameter("@c", idControl), New CmdParameter("@e", eventos(1)))
            Ejecutar("INSERT INTO EventoAgente (idAgente, idEventoOperativo) VALUES (@a, @e)", New CmdParameter("@a", idAgente), New CmdParameter("@e", eventos(1)))

            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim lista As String = navegador.Obtener("RERO/ListarEventosOcurridosPorAmenaza.aspx?IdEventoOperativo=" & eventos(0) & "&IdAmenaza=" & idAmenaza)
            Dim partes As String = Pulsar(navegador, lista, EnFila(lista, consultado, "lnkVer"))
            ' From the consultation parts, the process link opens the read-only view page rather
            ' than the editable analysis.
            Dim primera As String = Pulsar(navegador, partes, P & "lnkSeleccionProceso")
            Assert.Equal("/RERO/VerAnalisisEventoOperativoPorBusqueda.aspx", navegador.Direccion.AbsolutePath)
            ' The process dropdown has the event's process selected.
            Assert.Matches("<option selected=""selected"" value=""" & idProceso & """>" & proceso, primera)
            Assert.Contains(control, primera)

            partes = Boton(navegador, primera, "btnVolver")
            ' Part two shows the third-party description and the linked agent.
            Dim segunda As String = Pulsar(navegador, partes, P & "lnkIntervencionTerceros")
            Assert.Equal("/RERO/VerAnalisisEventoOperativoParteDosPorBusqueda.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains("Un proveedor", segunda)
            Assert.Contains(agente, segunda)

            partes = Boton(navegador, segunda, "btnVolver")
            ' Part three shows the recommendations and again the control.
            Dim tercera As String = Pulsar(navegador, partes, P & "lnkRecomendaciones")
            Assert.Equal("/RERO/VerAnalisisEventoOperativoParteTresPorBusqueda.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains("Revisar las firmas", tercera)
            Assert.Contains(control, tercera)
        Finally
            ' For each event, its control and agent links are removed before the event itself.
            For Each id As Integer In eventos
                Ejecutar("DELETE FROM EventoControl WHERE idEventoOperativo = @id", New CmdParameter("@id", id))
                Ejecutar("DELETE FROM EventoAgente WHERE idEventoOperativo = @id", New CmdParameter("@id", id))
                Ejecutar("DELETE FROM EventoOperativo WHERE idEventoOperativo = @id", New CmdParameter("@id", id))
            Next
            Ejecutar("DELETE FROM AgenteGenerador WHERE idAgente = @id", New CmdParameter("@id", idAgente))
            Ejecutar("DELETE FROM Control WHERE idControl = @id", New CmdParameter("@id", idControl))
            Ejecutar("DELETE FROM Amenaza WHERE idAmenaza = @id", New CmdParameter("@id", idAmenaza))
            Ejecutar("DELETE FROM ProcesoEmpresa WHERE idProcesoEmpresa = @id", New CmdParameter("@id", idProceso))
            Ejecutar("DELETE FROM CategoriaRiesgo WHERE idCategoriaRiesgo = @id", New CmdParameter("@id", idCategoria))
        End Try
    End Sub

    <Fact>
    Public Sub MenuDeReportesListaLasAreasYValidaElPeriodo()
        Dim area As String = Unico("Area")
        Dim nombre As String = Unico("Evento")
        Dim idCategoria As Integer = CInt(Escalar("INSERT INTO CategoriaRiesgo (idEmpresa, descripcionCategoria, detalleCategoria) VALUES (1, @n, 'Fraude'); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", Unico("Categoria"))))
        Dim idArea As Integer = CInt(Escalar("INSERT INTO AreaOrganizacional (idEmpresa, nombreArea) VALUES (1, @n); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", area)))
        Dim idControl As Integer = CInt(Escalar("INSERT INTO Control (idEmpresa, descripcionControl) VALUES (1, @n); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", Unico("Control"))))
        ' The event has the new area, an amount of 100 and the current moment as discovery date; a
        ' control is linked to it as well.
        Dim id As Integer = CInt(Escalar("INSERT INTO EventoOperativo (idEmpresa, descripcionEvento, idCategoriaRiesgo, idArea, cuantiaMonedaLegal, fechaDescubrimiento) VALUES (1, @n, @c, @a, 100, GETDATE()); SELECT SCOPE_IDENTITY()",
                                         New CmdParameter("@n", nombre), New CmdParameter("@c", idCategoria), New CmdParameter("@a", idArea)))
        Ejecutar("INSERT INTO EventoControl (idControl, idEventoOperativo) VALUES (@c, @e)", New CmdParameter("@c", idControl), New CmdParameter("@e", id))
        Try
            Dim navegador As SitioTests.Navegador = Ingresar()
            ' Posts the freshly loaded menu back to its own address with the detail dropdown set
            ' to 8, which the assertion ties to the area summary report.
            Dim resumen As String = navegador.Enviar("RERO/ReportesRERO.aspx?IdEmpresa=1", navegador.Obtener("RERO/ReportesRERO.aspx?IdEmpresa=1"), New Dictionary(Of String, String) From {
                {"__EVENTTARGET", P & "drpDetalleEPRO"}, {"__EVENTARGUMENT", ""}, {P & "drpDetalleEPRO", "8"}})
            Assert.Equal("/Reportes/RERO/ReporteCantidadCuantiaPerdidasAreaOrganizacional_Resumen.aspx", navegador.Direccion.AbsolutePath)
            ' The summary row holds the area id, its name, a count of 1, one unchecked cell and
            ' the amount 100.
            Assert.Matches("<tr><td>" & idArea & "</td><td>" & area & "</td><td>1</td><td>[^<]*</td><td>100(\.|,)00</td>", resumen)

            Dim reportes As String = navegador.Obtener("RERO/ReportesRERO.aspx?IdEmpresa=1")
            ' Choosing 8 in the by-period dropdown shows the date fields on the same page.
            Dim periodo As String = navegador.Enviar(Actual(navegador), reportes, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", P & "drpDetalleEPROPorPeriodo"}, {"__EVENTARGUMENT", ""}, {P & "drpDetalleEPROPorPeriodo", "8"}})
            Assert.Contains("name=""" & P & "txtDe""", periodo)
            ' Sends a start date later than the end date; the message appears and the browser
            ' stays on the menu.
            Dim alReves As String = Boton(navegador, periodo, "btnAceptar", "drpDetalleEPROPorPeriodo", "8", "txtDe", "31/12/2026", "txtHasta", "01/01/2026")
            Assert.Contains("La fecha inicial no puede ser posterior a la fecha final.", alReves)
            Assert.Equal("/RERO/ReportesRERO.aspx", navegador.Direccion.AbsolutePath)

            ' Emulates a click on the first item of the report type radio list: the item's
            ' UniqueID ends in $0, and value 1 is posted for the list.
            Dim porArea As String = navegador.Enviar(Actual(navegador), alReves, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", P & "rblSelTipoReporte$0"}, {"__EVENTARGUMENT", ""}, {P & "rblSelTipoReporte", "1"}})
            Assert.Contains("<option value=""" & idArea & """>" & area & "</option>", porArea)
            ' Selecting the area posts back through drpElemento and opens the per-area analysis
            ' report, whose row shows the event's id and name.
            Dim reporte As String = navegador.Enviar(Actual(navegador), porArea, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", P & "drpElemento"}, {"__EVENTARGUMENT", ""}, {P & "rblSelTipoReporte", "1"}, {P & "drpElemento", CStr(idArea)}})
            Assert.Equal("/Reportes/RERO/ReporteAnalisisEventoPorArea.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains("<td>" & id & "</td><td>" & nombre & "</td>", reporte)
        Finally
            Ejecutar("DELETE FROM EventoControl WHERE idEventoOperativo = @id", New CmdParameter("@id", id))
            Ejecutar("DELETE FROM EventoOperativo WHERE idEventoOperativo = @id", New CmdParameter("@id", id))
            Ejecutar("DELETE FROM Control WHERE idControl = @id", New CmdParameter("@id", idControl))
            Ejecutar("DELETE FROM AreaOrganizacional WHERE idArea = @id", New CmdParameter("@id", idArea))
            Ejecutar("DELETE FROM CategoriaRiesgo WHERE idCategoriaRiesgo = @id", New CmdParameter("@id", idCategoria))
        End Try
    End Sub

    <Fact>
    Public Sub ReportePorRangoDeCuantiaCuentaSoloLosEventosActivosDelArea()
        Dim area As String = Unico("Area")
        Dim idCategoria As Integer = CInt(Escalar("INSERT INTO CategoriaRiesgo (idEmpresa, descripcionCategoria, detalleCategoria) VALUES (1, @n, 'Fraude'); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", Unico("Categoria"))))
        Dim idArea As Integer = CInt(Escalar("INSERT INTO AreaOrganizacional (idEmpresa, nombreArea) VALUES (1, @n); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", area)))
        ' An active event of 1500 with a discovery date and an inactive one of 1200 share the
        ' area. Both amounts lie inside the 1000 to 2000 range used below.
        Dim activo As Integer = CInt(Escalar("INSERT INTO EventoOperativo (idEmpresa, descripcionEvento, idCategoriaRiesgo, idArea, cuantiaMonedaLegal, fechaDescubrimiento) VALUES (1, @n, @c, @a, 1500, GETDATE()); SELECT SCOPE_IDENTITY()",
                                             New CmdParameter("@n", Unico("Evento")), New CmdParameter("@c", idCategoria), New CmdParameter("@a", idArea)))
        Dim inactivo As Integer = CInt(Escalar("INSERT INTO EventoOperativo (idEmpresa, descripcionEvento, idCategoriaRiesgo, idArea, cuantiaMonedaLegal, inactivo) VALUES (1, @n, @c, @a, 1200, @i); SELECT SCOPE_IDENTITY()",
                                               New CmdParameter("@n", Unico("Evento")), New CmdParameter("@c", idCategoria), New CmdParameter("@a", idArea), New CmdParameter("@i", True)))
        Try
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim reportes As String = navegador.Obtener("RERO/ReportesRERO.aspx?IdEmpresa=1")
            Dim cuantias As String = navegador.Enviar(Actual(navegador), reportes, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", P & "drpDetalleEPROPorRangosCuantias"}, {"__EVENTARGUMENT", ""}, {P & "drpDetalleEPROPorRangosCuantias", "7"}})
            ' A non-numeric lower bound is rejected with a message.
            Dim errado As String = Boton(navegador, cuantias, "btnAceptar", "drpDetalleEPROPorRangosCuantias", "7", "txtDe", "mil", "txtHasta", "2000")
            Assert.Contains("Escriba valores numéricos válidos.", errado)

            Dim reporte As String = Boton(navegador, errado, "btnAceptar", "drpDetalleEPROPorRangosCuantias", "7", "txtDe", "1000", "txtHasta", "2000")
            Assert.Equal("/Reportes/RERO/ReporteCantCuantiaPerdidasAreaPorRango_Resumen.aspx", navegador.Direccion.AbsolutePath)
            ' The row shows a count of 1 and a total of 1500; the inactive 1200 event is left out
            ' although its amount is in range.
            Assert.Matches("<tr><td>" & idArea & "</td><td>" & area & "</td><td>1</td><td>[^<]*</td><td>1500(\.|,)00</td>", reporte)
        Finally
            Ejecutar("DELETE FROM EventoOperativo WHERE idEventoOperativo IN (@a, @b)", New CmdParameter("@a", activo), New CmdParameter("@b", inactivo))
            Ejecutar("DELETE FROM AreaOrganizacional WHERE idArea = @id", New CmdParameter("@id", idArea))
            Ejecutar("DELETE FROM CategoriaRiesgo WHERE idCategoriaRiesgo = @id", New CmdParameter("@id", idCategoria))
        End Try
    End Sub

    <Fact>
    Public Sub DetallesPorLineaYPorTipoDePerdidaListanElEventoActivo()
        Dim nombre As String = Unico("Evento")
        Dim linea As String = Unico("Linea")
        Dim tipo As String = Unico("Tipo")
        Dim idCategoria As Integer = CInt(Escalar("INSERT INTO CategoriaRiesgo (idEmpresa, descripcionCategoria, detalleCategoria) VALUES (1, @n, 'Fraude'); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", Unico("Categoria"))))
        Dim idDivisa As Integer = CInt(Escalar("INSERT INTO Divisa (idEmpresa, nombreDivisa) VALUES (1, @n); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", Unico("Divisa"))))
        Dim idTipo As Integer = CInt(Escalar("INSERT INTO TipoPerdida (idEmpresa, descripcionTipo) VALUES (1, @n); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", tipo)))
        Dim idLinea As Integer = CInt(Escalar("INSERT INTO LineaOperativa (idEmpresa, nombreLinea, descripcionLinea) VALUES (1, @n, 'Banca'); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", linea)))
        Dim idArea As Integer = CInt(Escalar("INSERT INTO AreaOrganizacional (idEmpresa, nombreArea) VALUES (1, @n); SELECT SCOPE_IDENTITY()", New CmdParameter("@n", Unico("Area"))))
        ' The event is tied to its own currency, loss type, line and area, so each detail report
        ' can be checked against those unique names.
        Dim id As Integer = CInt(Escalar("INSERT INTO EventoOperativo (idEmpresa, descripcionEvento, idCategoriaRiesgo, idDivisa, idTipoPerdida, idLineaOperativa, idArea, cuantiaMonedaLegal, fechaDescubrimiento) VALUES (1, @n, @c, @d, @t, @l, @a, 1500, GETDATE()); SELECT SCOPE_IDENTITY()",
                                         New CmdParameter("@n", nombre), New CmdParameter("@c", idCategoria), New CmdParameter("@d", idDivisa), New CmdParameter("@t", idTipo), New CmdParameter("@l", idLinea), New CmdParameter("@a", idArea)))
        Try
            Dim navegador As SitioTests.Navegador = Ingresar()
            ' Detail option 5 opens the per-line detail report, as the next assertion shows.
            Dim porLinea As String = navegador.Enviar("RERO/ReportesRERO.aspx?IdEmpresa=1", navegador.Obtener("RERO/ReportesRERO.aspx?IdEmpresa=1"), New Dictionary(Of String, String) From {
                {"__EVENTTARGET", P & "drpDetalleEPRO"}, {"__EVENTARGUMENT", ""}, {P & "drpDetalleEPRO", "5"}})
            Assert.Equal("/Reportes/RERO/ReporteCantidadCuantiaPerdidasPorLineaOperativa_Detalle.aspx", navegador.Direccion.AbsolutePath)
            ' The event's row is found by id and name, then checked for the line and loss type
            ' cells.
            Dim fila As Match = Regex.Match(porLinea, "<tr><td>" & id & "</td><td>" & nombre & "</td>(?:(?!</tr>).)*</tr>", RegexOptions.Singleline)
            Assert.True(fila.Success)
            Assert.Contains("<td>" & linea & "</td>", fila.Value)
            Assert.Contains("<td>" & tipo & "</td>", fila.Value)

            ' Option 7 of the same dropdown opens the per-loss-type detail report.
            Dim porTipo As String = navegador.Enviar("RERO/ReportesRERO.aspx?IdEmpresa=1", navegador.Obtener("RERO/ReportesRERO.aspx?IdEmpresa=1"), New Dictionary(Of String, String) From {
                {"__EVENTTARGET", P & "drpDetalleEPRO"}, {"__EVENTARGUMENT", ""}, {P & "drpDetalleEPRO", "7"}})
            Assert.Equal("/Reportes/RERO/ReporteCantidadCuantiaPerdidasTipoPerdida_Detalle.aspx", navegador.Direccion.AbsolutePath)
            fila = Regex.Match(porTipo, "<tr><td>" & id & "</td><td>" & nombre & "</td>(?:(?!</tr>).)*</tr>", RegexOptions.Singleline)
            Assert.True(fila.Success)
            ' The type's id cell comes before its name cell in the row.
            Assert.Matches("<td>" & idTipo & "</td>.*<td>" & tipo & "</td>", fila.Value)
        Finally
            Ejecutar("DELETE FROM EventoOperativo WHERE idEventoOperativo = @id", New CmdParameter("@id", id))
            Ejecutar("DELETE FROM AreaOrganizacional WHERE idArea = @id", New CmdParameter("@id", idArea))
            Ejecutar("DELETE FROM LineaOperativa WHERE idLineaOperativa = @id", New CmdParameter("@id", idLinea))
            Ejecutar("DELETE FROM TipoPerdida WHERE idTipoPerdida = @id", New CmdParameter("@id", idTipo))
            Ejecutar("DELETE FROM Divisa WHERE idDivisa = @id", New CmdParameter("@id", idDivisa))
            Ejecutar("DELETE FROM CategoriaRiesgo WHERE idCategoriaRiesgo = @id", New CmdParameter("@id", idCategoria))
        End Try
    End Sub

    <Fact>
    Public Sub ImportacionRERODescribeLosCamposYPideLaHoja()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim rero As String = navegador.Obtener("RERO/PaginaRERO.aspx?IdEmpresa=1")
        ' The import link on the RERO home page opens the import page, which describes the
        ' expected columns, among them codigoEvento.
        Dim importar As String = Pulsar(navegador, rero, P & "lnkImportacionDatosRERO")
        Assert.Equal("/RERO/ImportarRERO.aspx", navegador.Direccion.AbsolutePath)
        Assert.Contains("<td>codigoEvento</td>", importar)
        ' Cargar with an empty sheet name and no file posted gives the sheet name message.
        Dim sinHoja As String = Boton(navegador, importar, "btnCargar", "txtNombreHoja", "")
        Assert.Contains("Debe indicar el nombre de la hoja del archivo de Excel.", sinHoja)
    End Sub

End Class
