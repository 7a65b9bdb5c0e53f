Imports System.Text.RegularExpressions
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.Core.MaquinaDeEstados

''' <summary>
''' The risk-study pages of the running site (list, edit and report of studies, the methodology dashboard), as the
''' administrator uses them on company 1. Every row a test makes carries a unique name and is removed at its end.
''' </summary>
<Collection("BaseDeDatos")>
Public Class EstudiosRiesgoPaginasTests

    Private Const P As String = "ctl00$ContenidoPrincipal$"
    Private Const Exito As String = "La información se guardó correctamente."
    Private Const Empresa As Integer = 1

    ''' <summary>
    ''' Runs a study's whole life cycle in the site. It is created from the list's add button and
    ''' refused without a user, then saved with the administrator. A second study with the same name
    ''' is refused. The study is then edited, shown in the report and deleted, and the database is
    ''' checked after each step.
    ''' </summary>
    <Fact>
    Public Sub EstudioSeCreaEditaListaYElimina()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim estudio As String = Unico("Estudio")
        Dim idProceso As Integer = CrearProceso(Unico("Proceso"))
        ' Starts at 0 so that the UsuarioEstudio delete in Finally matches no row if the test
        ' fails before the study's id is read back.
        Dim idEstudio As Integer = 0
        Try
            Dim lista As String = navegador.Obtener("Configuracion/ListarEstudios.aspx?IdEmpresa=" & Empresa)
            ' Posting only the add button sends the browser on to the edit page, so the landing
            ' page is checked through navegador.Direccion rather than through the returned HTML.
            Dim edicion As String = Boton(navegador, lista, "btnAgregarEstudio")
            Assert.EndsWith("/Configuracion/EditarEstudio.aspx", navegador.Direccion.AbsolutePath)

            ' No user check box is posted here, so the study has no user. The page shows
            ' lblFaltaUsuario inline, shows no success message and writes no Estudio row, which
            ' the zero count confirms.
            Dim sinUsuario As String = Boton(navegador, edicion, "btnGuardar", "rbtnTipoEstudio", "1", "txtEstudio", estudio, "drpTipoProceso", CStr(idProceso))
            Assert.Matches("id=""ctl00_ContenidoPrincipal_lblFaltaUsuario""[^>]*display:inline", sinUsuario)
            Assert.DoesNotContain(Exito, sinUsuario)
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM Estudio WHERE nombreEstudio = @n", New CmdParameter("@n", estudio)))

            ' The same fields as the refused save, plus the administrator's check box set to "on".
            ' Its name is read from this very page by Administrador because the grid's row prefix
            ' (ctlNN) comes from the rendered page.
            Dim guardado As String = Boton(navegador, edicion, "btnGuardar", "rbtnTipoEstudio", "1", "txtEstudio", estudio,
                                           "drpTipoProceso", CStr(idProceso), Administrador(edicion), "on")
            Assert.Contains(Exito, guardado)
            ' The name is unique, so the lookup by company and name finds exactly the row just
            ' written.
            idEstudio = IdDe(estudio)
            ' The ticked administrator row becomes one UsuarioEstudio link for user 1.
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM UsuarioEstudio WHERE idEstudio = @e AND idUsuario = 1", New CmdParameter("@e", idEstudio)))

            ' A fresh edit page without IdEstudio is opened so that the save below is an insert. A
            ' second study of type 2 under the same name must be refused by the duplicate check,
            ' and the count of rows with that name stays at 1.
            Dim otra As String = navegador.Obtener("Configuracion/EditarEstudio.aspx?IdEmpresa=" & Empresa)
            Dim repetido As String = Boton(navegador, otra, "btnGuardar", "rbtnTipoEstudio", "2", "txtEstudio", estudio,
                                           "drpTipoProceso", CStr(idProceso), Administrador(otra), "on")
            Assert.Contains("Ya existe estudio con el valor " & estudio, repetido)
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM Estudio WHERE nombreEstudio = @n", New CmdParameter("@n", estudio)))

            lista = navegador.Obtener("Configuracion/ListarEstudios.aspx?IdEmpresa=" & Empresa)
            ' EnFila picks the edit link in the row showing the study's name, and Pulsar follows
            ' it. The edit page then carries the stored name as the text box value.
            edicion = Pulsar(navegador, lista, EnFila(lista, estudio, "lnkEditar"))
            Assert.Contains("value=""" & estudio & """", edicion)
            ' The study is renamed by appending " b" and its type is changed from 1 to 2. The type
            ' is checked in the database and the new name on the list.
            Dim editado As String = Boton(navegador, edicion, "btnGuardar", "rbtnTipoEstudio", "2", "txtEstudio", estudio & " b",
                                          "drpTipoProceso", CStr(idProceso), Administrador(edicion), "on")
            Assert.Contains(Exito, editado)
            ' idTipoEstudio takes the posted radio value, so 2 here.
            Assert.Equal(2, CInt(Escalar("SELECT idTipoEstudio FROM Estudio WHERE idEstudio = @e", New CmdParameter("@e", idEstudio))))

            lista = navegador.Obtener("Configuracion/ListarEstudios.aspx?IdEmpresa=" & Empresa)
            Assert.Contains(estudio & " b", lista)
            ' The report button leaves the list for the study report, which must show the renamed
            ' study.
            Dim reporte As String = Boton(navegador, lista, "btnReporte")
            Assert.EndsWith("/Reportes/ConfiguracionEmpresa/ReporteEstudios.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(estudio & " b", reporte)

            ' The list is fetched again because the report page replaced it in the browser. The
            ' delete link is looked up under the new name.
            lista = navegador.Obtener("Configuracion/ListarEstudios.aspx?IdEmpresa=" & Empresa)
            Dim sinEstudio As String = Pulsar(navegador, lista, EnFila(lista, estudio & " b", "lnkEliminar"))
            ' Checking for the bare name also covers "<name> b", since that contains it.
            Assert.DoesNotContain(estudio, sinEstudio)
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM Estudio WHERE idEstudio = @e", New CmdParameter("@e", idEstudio)))
        Finally
            ' Cleanup runs whether or not the asserts passed. It removes user links by id, then
            ' every study whose name starts with the unique name (BorrarEstudios matches by
            ' prefix, so the renamed row goes too), then the process.
            Ejecutar("DELETE FROM UsuarioEstudio WHERE idEstudio = @e", New CmdParameter("@e", idEstudio))
            BorrarEstudios(estudio)
            BorrarProceso(idProceso)
        End Try
    End Sub

    ''' <summary>
    ''' Opens a new study's methodology dashboard from the list. Stage 2 starts disabled; once stage
    ''' 1 is recorded as finished, the dashboard shows stage 1 done and stage 2 enabled, and its
    ''' back button leads to the list.
    ''' </summary>
    <Fact>
    Public Sub TableroMuestraLasEtapasYLaTerminada()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim estudio As String = Unico("Estudio T")
        Dim idProceso As Integer = CrearProceso(Unico("Proceso T"))
        Try
            Dim edicion As String = navegador.Obtener("Configuracion/EditarEstudio.aspx?IdEmpresa=" & Empresa)
            Assert.Contains(Exito, Boton(navegador, edicion, "btnGuardar", "rbtnTipoEstudio", "1", "txtEstudio", estudio,
                                         "drpTipoProceso", CStr(idProceso), Administrador(edicion), "on"))
            Dim idEstudio As Integer = IdDe(estudio)

            Dim lista As String = navegador.Obtener("Configuracion/ListarEstudios.aspx?IdEmpresa=" & Empresa)
            Dim tablero As String = Pulsar(navegador, lista, EnFila(lista, estudio, "lnkAbrir"))
            ' lnkAbrir leads to PaginaSGR, the dashboard, with no redirect to any other page.
            Assert.Equal("/SistemaGestionRiesgos/PaginaSGR.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(estudio, tablero)
            ' The stage 1 link carries company 1 in its query string.
            Assert.Contains("EstablecerMarcoReferencia.aspx?IdEmpresa=1", tablero)
            Assert.Contains("ElaborarMapaDeRiesgos.aspx", tablero)
            ' Stage 2 stays disabled while stage 1 is unfinished.
            Assert.False(Habilitada(tablero, "bapValorarRiesgosPotenciales"))

            ' Stage 1 finished as its own page records it: the dashboard shows it finished and opens stage 2.
            Terminar(idEstudio, "EstablecerMarcoReferencia")
            ' A plain GET of the current address reloads the dashboard, so it reads the state
            ' written by Terminar instead of replaying the last form.
            tablero = navegador.Obtener(Actual(navegador))
            ' The regex allows any attributes between the label's id and its closing bracket, but
            ' the text must be exactly Terminada.
            Assert.Matches("bapEstablecerMarcoReferencia_lblEstadoActividad""[^>]*>Terminada<", tablero)
            Assert.True(Habilitada(tablero, "bapValorarRiesgosPotenciales"))
            Assert.Matches("bapValorarRiesgosPotenciales_lblEstadoActividad""[^>]*>Pendiente<", tablero)

            ' btnVolver returns to the study list, which must still show the study.
            Dim vuelta As String = Boton(navegador, tablero, "btnVolver")
            Assert.Equal("/Configuracion/ListarEstudios.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(estudio, vuelta)
        Finally
            ' History rows for state-machine process 1, whose instance id is the study's id, are
            ' removed before the study rows they refer to.
            Ejecutar("DELETE FROM ME_InstanciaHistorico WHERE idProceso = 1 AND idInstancia IN (SELECT idEstudio FROM Estudio WHERE nombreEstudio = @n)", New CmdParameter("@n", estudio))
            BorrarEstudios(estudio)
            BorrarProceso(idProceso)
        End Try
    End Sub

    ''' <summary>
    ''' A process study (type 2) runs stage 1 through characterisation parts A and B. Part A refuses
    ''' an empty process name. Saving both parts leaves stage 1 finished and stage 2 enabled without
    ''' any call to Terminar.
    ''' </summary>
    <Fact>
    Public Sub EtapaUnoCaracterizaElProcesoYQuedaTerminada()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim estudio As String = Unico("Estudio C")
        Dim escenario As String = Unico("Escenario C")
        Dim area As String = Unico("Area C")
        Dim idProceso As Integer = CrearProceso(Unico("Proceso C"))
        ' The scenario (type 2) and the area are seeded before the study so that parts A and B
        ' list them. Their names are unique, so Casilla can find their rows.
        Ejecutar("INSERT INTO Escenario (idEmpresa, descripcionEscenario, idTipoEscenario) VALUES (@e, @n, 2)", New CmdParameter("@e", Empresa), New CmdParameter("@n", escenario))
        Ejecutar("INSERT INTO AreaOrganizacional (idEmpresa, nombreArea) VALUES (@e, @n)", New CmdParameter("@e", Empresa), New CmdParameter("@n", area))
        Try
            ' Type "2" is the radio value that, as the later path asserts show, leads to the
            ' process characterisation pages.
            Dim idEstudio As Integer = CrearEstudio(navegador, estudio, idProceso, "2")
            Dim tablero As String = navegador.Obtener("SistemaGestionRiesgos/PaginaSGR.aspx?IdEmpresa=" & Empresa & "&IdEstudio=" & idEstudio)
            ' A study that has just been created shows stage 1 as "En estudio".
            Assert.Matches("bapEstablecerMarcoReferencia_lblEstadoActividad""[^>]*>En estudio<", tablero)
            Dim marco As String = Etapa(navegador, tablero, "bapEstablecerMarcoReferencia")
            Assert.Equal("/SistemaGestionRiesgos/EstablecerMarcoReferencia.aspx", navegador.Direccion.AbsolutePath)
            Assert.True(Habilitada(marco, "bapCaracterizacionEstudio"))

            Dim parteA As String = Etapa(navegador, marco, "bapCaracterizacionEstudio")
            Assert.Equal("/SistemaGestionRiesgos/CaracterizacionProcesoA.aspx", navegador.Direccion.AbsolutePath)
            ' The scenario's check box name is read from part A itself and reused for both posts
            ' below.
            Dim chkEscenario As String = Casilla(parteA, "gvListaEscenario", "chkEscenario", escenario)
            ' An empty process name trips the required-field validator. Its red message shows and
            ' no Proceso row exists for the study.
            Dim sinNombre As String = Boton(navegador, parteA, "btnGuardar", "txtNombreProceso", "", "txtObjetivo", "Objetivo", chkEscenario, "on")
            Assert.Matches("id=""ctl00_ContenidoPrincipal_rfvNombreProceso""[^>]*style=""color:Red;"">Campo obligatorio<", sinNombre)
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM Proceso WHERE idEstudio = @e", New CmdParameter("@e", idEstudio)))

            ' With a name, part A inserts one Proceso row for the study and one EstudioEscenario
            ' link for the ticked scenario.
            Assert.Contains(Exito, Boton(navegador, parteA, "btnGuardar", "txtNombreProceso", "Proceso del estudio", "txtObjetivo", "Objetivo", chkEscenario, "on"))
            Assert.Equal("Proceso del estudio", CStr(Escalar("SELECT nombreProceso FROM Proceso WHERE idEstudio = @e", New CmdParameter("@e", idEstudio))))
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM EstudioEscenario WHERE idEstudio = @e", New CmdParameter("@e", idEstudio)))

            ' Part A is reloaded by GET before lnkSiguiente is followed, so the postback carries
            ' the saved page's form and not the refused one.
            parteA = navegador.Obtener(Actual(navegador))
            Dim parteB As String = Pulsar(navegador, parteA, P & "lnkSiguiente")
            Assert.Equal("/SistemaGestionRiesgos/CaracterizacionProcesoB.aspx", navegador.Direccion.AbsolutePath)
            ' Part B writes the legal requirement onto the same Proceso row and links the ticked
            ' area.
            Assert.Contains(Exito, Boton(navegador, parteB, "btnGuardar", "txtRequisitoLegal", "Ley 1", Casilla(parteB, "gvListaArea", "chkArea", area), "on"))
            Assert.Equal("Ley 1", CStr(Escalar("SELECT requerimientoLegal FROM Proceso WHERE idEstudio = @e", New CmdParameter("@e", idEstudio))))

            ' The dashboard is read again by address. The two saves alone must have finished stage
            ' 1 and enabled stage 2.
            tablero = navegador.Obtener("SistemaGestionRiesgos/PaginaSGR.aspx?IdEmpresa=" & Empresa & "&IdEstudio=" & idEstudio)
            Assert.Matches("bapEstablecerMarcoReferencia_lblEstadoActividad""[^>]*>Terminada<", tablero)
            Assert.True(Habilitada(tablero, "bapValorarRiesgosPotenciales"))
        Finally
            ' Link rows are deleted before the scenario and area they point to, and studies before
            ' their process.
            Ejecutar("DELETE FROM EstudioEscenario WHERE idEscenario IN (SELECT idEscenario FROM Escenario WHERE descripcionEscenario = @n)", New CmdParameter("@n", escenario))
            Ejecutar("DELETE FROM EstudioArea WHERE idArea IN (SELECT idArea FROM AreaOrganizacional WHERE nombreArea = @n)", New CmdParameter("@n", area))
            Ejecutar("DELETE FROM Escenario WHERE descripcionEscenario = @n", New CmdParameter("@n", escenario))
            Ejecutar("DELETE FROM AreaOrganizacional WHERE nombreArea = @n", New CmdParameter("@n", area))
            BorrarEstudios(estudio)
            BorrarProceso(idProceso)
        End Try
    End Sub

    ''' <summary>A process study lists its own process scenarios, marked only by its own links: one linked by another study alone is unmarked.</summary>
    <Fact>
    Public Sub EtapaUnoDeUnProcesoNoMarcaElEscenarioQueSoloOtroEstudioEnlaza()
        ' Two process studies (type 4) share one process. A scenario owned by the first study is
        ' linked only to the second, and the first study's part A must show it unticked.
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim estudio As String = Unico("Estudio PR")
        Dim escenario As String = Unico("Escenario PR")
        Dim idProceso As Integer = CrearProceso(Unico("Proceso PR"))
        Try
            Dim idEstudio As Integer = CrearEstudio(navegador, estudio, idProceso, "4")
            ' The second study's name starts with the first one's, so the prefix delete in
            ' BorrarEstudios removes both.
            Dim idOtro As Integer = CrearEstudio(navegador, estudio & " otro", idProceso, "4")
            ' The scenario's idEstudio column ties it to the first study as its own process
            ' scenario, and it gets no EstudioEscenario row for that study.
            Ejecutar("INSERT INTO Escenario (idEmpresa, descripcionEscenario, idTipoEscenario, idEstudio) VALUES (@e, @n, 4, @s)", New CmdParameter("@e", Empresa), New CmdParameter("@n", escenario), New CmdParameter("@s", idEstudio))
            ' The only link goes to the other study, copied in by selecting the scenario's id
            ' under its unique name.
            Ejecutar("INSERT INTO EstudioEscenario (idEscenario, idEstudio) SELECT idEscenario, @o FROM Escenario WHERE descripcionEscenario = @n", New CmdParameter("@o", idOtro), New CmdParameter("@n", escenario))

            Dim parteA As String = navegador.Obtener("SistemaGestionRiesgos/CaracterizacionProcesoA.aspx?IdEmpresa=" & Empresa & "&IdEstudio=" & idEstudio)
            ' Captures the table row from its opening tr up to the cell that ends with the
            ' scenario's name. The negative lookahead keeps the match from crossing a closing tr,
            ' and Singleline lets the dot span line breaks.
            Dim fila As String = Regex.Match(parteA, "<tr[^>]*>(?:(?!</tr>).)*" & Regex.Escape(escenario) & "</td>", RegexOptions.Singleline).Value
            ' The row must hold the scenario's check box without the checked attribute. An empty
            ' match would fail the first assert.
            Assert.Contains("chkEscenario", fila)
            Assert.DoesNotContain("checked", fila)
        Finally
            Ejecutar("DELETE FROM EstudioEscenario WHERE idEscenario IN (SELECT idEscenario FROM Escenario WHERE descripcionEscenario = @n)", New CmdParameter("@n", escenario))
            Ejecutar("DELETE FROM Escenario WHERE descripcionEscenario = @n", New CmdParameter("@n", escenario))
            BorrarEstudios(estudio)
            BorrarProceso(idProceso)
        End Try
    End Sub

    <Fact>
    Public Sub FichaTecnicaSeAbreTrasCaracterizarLaAplicacionYMuestraLoGuardado()
        ' An application study (type 1) characterises its application in parts A and B, which
        ' unlocks the technical sheet. The sheet's saved check box choices are read back after
        ' each save and checked in the database.
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim estudio As String = Unico("Estudio F")
        Dim escenario As String = Unico("Escenario F")
        Dim area As String = Unico("Area F")
        Dim idProceso As Integer = CrearProceso(Unico("Proceso F"))
        Ejecutar("INSERT INTO Escenario (idEmpresa, descripcionEscenario, idTipoEscenario) VALUES (@e, @n, 1)", New CmdParameter("@e", Empresa), New CmdParameter("@n", escenario))
        Ejecutar("INSERT INTO AreaOrganizacional (idEmpresa, nombreArea) VALUES (@e, @n)", New CmdParameter("@e", Empresa), New CmdParameter("@n", area))
        Try
            ' Type "1" leads to the application characterisation pages, as the path assert below
            ' shows.
            Dim idEstudio As Integer = CrearEstudio(navegador, estudio, idProceso, "1")
            Dim tablero As String = navegador.Obtener("SistemaGestionRiesgos/PaginaSGR.aspx?IdEmpresa=" & Empresa & "&IdEstudio=" & idEstudio)
            Dim marco As String = Etapa(navegador, tablero, "bapEstablecerMarcoReferencia")
            ' The technical sheet stays disabled until the characterisation is finished.
            Assert.False(Habilitada(marco, "bapIngresarDatosFicha"))

            Dim parteA As String = Etapa(navegador, marco, "bapCaracterizacionEstudio")
            Assert.Equal("/SistemaGestionRiesgos/CaracterizacionAplicacionA.aspx", navegador.Direccion.AbsolutePath)
            ' Part A saves the application name and the ticked scenario.
            Assert.Contains(Exito, Boton(navegador, parteA, "btnGuardar", "txtNombreAplicacion", "Cartera", Casilla(parteA, "gvListaEscenario", "chkEscenario", escenario), "on"))
            ' Part A is reloaded by GET before lnkSiguiente is posted, as in the process test.
            Dim parteB As String = Pulsar(navegador, navegador.Obtener(Actual(navegador)), P & "lnkSiguiente")
            ' Part B needs only the ticked area to save.
            Assert.Contains(Exito, Boton(navegador, parteB, "btnGuardar", Casilla(parteB, "gvListaArea", "chkArea", area), "on"))
            ' btnVolver from the reloaded part B lands on the framework page. That page must show
            ' characterisation finished and the sheet enabled.
            marco = Boton(navegador, navegador.Obtener(Actual(navegador)), "btnVolver")
            Assert.Matches("bapCaracterizacionEstudio_lblEstadoActividad""[^>]*>Terminada<", marco)
            Assert.True(Habilitada(marco, "bapIngresarDatosFicha"))

            ' A check box list item posts its own value: "En línea" is 0 and "Internos" is 1.
            Dim ficha As String = Etapa(navegador, marco, "bapIngresarDatosFicha")
            Assert.Equal("/SistemaGestionRiesgos/FichaTecnicaEGRA.aspx", navegador.Direccion.AbsolutePath)
            ' Each list item is posted under its own name (list$index) with its own value. So item
            ' 0 of the processing list posts "0" and item 0 of the users list posts "1".
            Assert.Contains(Exito, Boton(navegador, ficha, "btnGuardar", "chkTipoProcesamiento$0", "0", "chkUsuarios$0", "1", "rbnlOrigenSistema", "1"))
            ' The sheet is reopened through the framework page so that the ticked boxes come from
            ' the stored row and not from the last form.
            ficha = Etapa(navegador, Boton(navegador, navegador.Obtener(Actual(navegador)), "btnVolver"), "bapIngresarDatosFicha")
            ' Collects the label text of each ticked check box in page order. The backreference
            ' ties each label to the input with the same id.
            Dim marcadas As List(Of String) = (From m As Match In Regex.Matches(ficha, "<input id=""([^""]*)"" type=""checkbox""[^>]*checked=""checked""[^>]*/><label for=""\1"">([^<]*)<")
                                               Select m.Groups(2).Value).ToList()
            ' Processing items come before user items on the page, so the first save reads back as
            ' En línea then Internos.
            Assert.Equal({"En línea", "Internos"}, marcadas)
            ' Both processing types and only external users: each ticked box is stored under its own flag.
            Assert.Contains(Exito, Boton(navegador, ficha, "btnGuardar", "chkTipoProcesamiento$0", "0", "chkTipoProcesamiento$1", "1",
                                         "chkUsuarios$1", "0", "rbnlOrigenSistema", "1"))
            ' One parameter object serves for the study's id in the flag query.
            Dim aplicacion As New CmdParameter("@e", idEstudio)
            ' The second save posted processing items 0 and 1 and users item 1 with value "0". The
            ' row must have batch processing and external users set, and internal users cleared.
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM Aplicacion WHERE idEstudio = @e AND procesamientoPorLotes AND usuarioExterno AND NOT usuarioInterno", aplicacion))
            ficha = Etapa(navegador, Boton(navegador, navegador.Obtener(Actual(navegador)), "btnVolver"), "bapIngresarDatosFicha")
            marcadas = (From m As Match In Regex.Matches(ficha, "<input id=""([^""]*)"" type=""checkbox""[^>]*checked=""checked""[^>]*/><label for=""\1"">([^<]*)<")
                        Select m.Groups(2).Value).ToList()
            ' Read back in page order, the new choices give three labels, and Internos is gone.
            Assert.Equal({"En línea", "Por lotes", "Externos"}, marcadas)
        Finally
            ' Aplicacion rows are found through the study's name because the study's id is out of
            ' scope in Finally.
            Ejecutar("DELETE FROM Aplicacion WHERE idEstudio IN (SELECT idEstudio FROM Estudio WHERE nombreEstudio = @n)", New CmdParameter("@n", estudio))
            Ejecutar("DELETE FROM EstudioEscenario WHERE idEscenario IN (SELECT idEscenario FROM Escenario WHERE descripcionEscenario = @n)", New CmdParameter("@n", escenario))
            Ejecutar("DELETE FROM EstudioArea WHERE idArea IN (SELECT idArea FROM AreaOrganizacional WHERE nombreArea = @n)", New CmdParameter("@n", area))
            Ejecutar("DELETE FROM Escenario WHERE descripcionEscenario = @n", New CmdParameter("@n", escenario))
            Ejecutar("DELETE FROM AreaOrganizacional WHERE nombreArea = @n", New CmdParameter("@n", area))
            BorrarEstudios(estudio)
            BorrarProceso(idProceso)
        End Try
    End Sub

    <Fact>
    Public Sub CategoriasSePriorizanPorChurchmanAckoff()
        ' Two categories are seeded as selected for a process study and prioritised by
        ' Churchman-Ackoff with 3 participants. An even participant count and a short row are
        ' refused. The saved votes rank the first category first and finish PriorizarClasesRiesgo.
        ' A later Delphi save sends AsignarAmenzasARiesgos back to Pendiente.
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim estudio As String = Unico("Estudio P")
        Dim mayor As String = Unico("Categoria P1")
        Dim menor As String = Unico("Categoria P2")
        Dim idProceso As Integer = CrearProceso(Unico("Proceso P"))
        Try
            Dim idEstudio As Integer = CrearEstudio(navegador, estudio, idProceso, "2")
            ' Each category is added to the company catalogue and linked to the study with
            ' seleccionCategoria true, so the prioritisation pages have two selected categories to
            ' rank.
            For Each categoria As String In {mayor, menor}
                Ejecutar("INSERT INTO CategoriaRiesgo (descripcionCategoria, idEmpresa) VALUES (@n, @e)", New CmdParameter("@n", categoria), New CmdParameter("@e", Empresa))
                Ejecutar("INSERT INTO EstudioCategoria (idCategoriaRiesgo, idEstudio, seleccionCategoria) SELECT idCategoriaRiesgo, @s, true FROM CategoriaRiesgo WHERE descripcionCategoria = @n",
                         New CmdParameter("@s", idEstudio), New CmdParameter("@n", categoria))
            Next
            Dim seleccion As String = navegador.Obtener("SistemaGestionRiesgos/SeleccionarMetPriorizacionCRiesgos.aspx?IdEmpresa=" & Empresa & "&IdEstudio=" & idEstudio)
            ' Method value 2 opens the Churchman-Ackoff page.
            Dim metodo As String = Boton(navegador, seleccion, "btnAceptar", "rblMetodoPriorizacion", "2")
            Assert.Equal("/SistemaGestionRiesgos/MetodoChurmanAckoff.aspx", navegador.Direccion.AbsolutePath)

            ' A participant count of 4 is refused as even.
            Dim par As String = Boton(navegador, metodo, "btnAceptar", "txtNumeroParticipantes", "4")
            Assert.Contains("El número de participantes debe ser impar.", par)
            Dim votacion As String = Boton(navegador, par, "btnAceptar", "txtNumeroParticipantes", "3")
            ' Collects the names of the vote boxes in the grid, without the content prefix, in
            ' page order.
            Dim casillas As List(Of String) = (From m As Match In Regex.Matches(votacion, "name=""ctl00\$ContenidoPrincipal\$(gvCategoriaSeleccionada\$ctl\d+\$ctl\d+)""") Select m.Groups(1).Value).ToList()
            ' Two categories give ten vote boxes on this page.
            Assert.Equal(10, casillas.Count)
            Dim votos As New List(Of String)
            ' votos alternates box name and value, so box i's value sits at index 2i+1. Boxes 3
            ' and 6 get 3 votes each and the rest get 0.
            For i As Integer = 0 To 9
                votos.Add(casillas(i))
                votos.Add(If(i = 3 OrElse i = 6, "3", "0"))
            Next
            Dim incompleta As List(Of String) = New List(Of String)(votos)
            ' Index 13 is box 6's value. Only that box drops from 3 to 2, and the page blames row
            ' 2, so box 6 belongs to row 2, whose sum falls short of the 3 participants.
            incompleta(13) = "2"
            Assert.Contains("Fila 2: la suma de los votos es menor que el número de participantes.", Boton(navegador, votacion, "btnGuardar", incompleta.ToArray()))
            ' A refused vote writes no Calificacion row.
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM Calificacion WHERE idEstudio = @e", New CmdParameter("@e", idEstudio)))

            ' A vote box left blank counts as 0.
            votos(1) = ""
            ' The full set of votes is posted again from the original voting page. The blank box
            ' counts as 0, so every row still sums to 3.
            Dim guardada As String = Boton(navegador, votacion, "btnGuardar", votos.ToArray())
            Assert.Contains(Exito, guardada)
            ' The saved totals for the study add up to 18.
            Assert.Equal(18L, Contar("SELECT SUM(total) FROM Calificacion WHERE idEstudio = @e", New CmdParameter("@e", idEstudio)))
            ' The category inserted first, under the unique name mayor, ends at position 1.
            Assert.Equal(1, CInt(Escalar("SELECT ec.posicionCategoria FROM EstudioCategoria ec, CategoriaRiesgo c WHERE ec.idEstudio = @e AND c.idCategoriaRiesgo = ec.idCategoriaRiesgo AND c.descripcionCategoria = @n",
                                         New CmdParameter("@e", idEstudio), New CmdParameter("@n", mayor))))
            ' EstadoDe returns the stored state as an integer, so the enum value is cast for the
            ' comparison.
            Assert.Equal(CInt(EstadoPosible.Terminado), EstadoDe(idEstudio, "PriorizarClasesRiesgo"))

            ' A Delphi evaluation saved later reopens a later finished step, as a Churchman save does.
            Terminar(idEstudio, "AsignarAmenzasARiesgos")
            seleccion = navegador.Obtener("SistemaGestionRiesgos/SeleccionarMetPriorizacionCRiesgos.aspx?IdEmpresa=" & Empresa & "&IdEstudio=" & idEstudio)
            ' Method value 1 with 3 participants opens the Delphi page by way of btnEvaluar.
            Dim delphy As String = Boton(navegador, Boton(navegador, seleccion, "btnAceptar", "rblMetodoPriorizacion", "1"), "btnEvaluar", "txtNumeroParticipantes", "3")
            Assert.Equal("/SistemaGestionRiesgos/MetodoDelphy.aspx", navegador.Direccion.AbsolutePath)
            ' The Delphi grid has one text box for each of the two categories in this study.
            Dim cajas As List(Of String) = (From m As Match In Regex.Matches(delphy, "name=""ctl00\$ContenidoPrincipal\$(gvDelphy\$ctl\d+\$ctl\d+)""") Select m.Groups(1).Value).ToList()
            Assert.Equal(2, cajas.Count)
            ' btnCalcularDatos saves the evaluation with values 2 and 1.
            Assert.Contains(Exito, Boton(navegador, delphy, "btnCalcularDatos", "txtNumeroParticipantes", "3", cajas(0), "2", cajas(1), "1"))
            Assert.Equal(CInt(EstadoPosible.Pendiente), EstadoDe(idEstudio, "AsignarAmenzasARiesgos"))
        Finally
            ' Every row the pages may write for the study is removed before the study, and the
            ' seeded categories are removed by their unique names.
            Ejecutar("DELETE FROM Delphy WHERE idEstudio IN (SELECT idEstudio FROM Estudio WHERE nombreEstudio = @n)", New CmdParameter("@n", estudio))
            Ejecutar("DELETE FROM Calificacion WHERE idEstudio IN (SELECT idEstudio FROM Estudio WHERE nombreEstudio = @n)", New CmdParameter("@n", estudio))
            Ejecutar("DELETE FROM EstudioCategoria WHERE idEstudio IN (SELECT idEstudio FROM Estudio WHERE nombreEstudio = @n)", New CmdParameter("@n", estudio))
            Ejecutar("DELETE FROM RangoImpacto WHERE idEstudio IN (SELECT idEstudio FROM Estudio WHERE nombreEstudio = @n)", New CmdParameter("@n", estudio))
            Ejecutar("DELETE FROM CategoriaRiesgo WHERE descripcionCategoria IN (@a, @b)", New CmdParameter("@a", mayor), New CmdParameter("@b", menor))
            BorrarEstudios(estudio)
            BorrarProceso(idProceso)
        End Try
    End Sub

    <Fact>
    Public Sub EtapaDosSeleccionaLasCategoriasAplicables()
        ' Stage 2 begins by choosing the applicable categories. Saving one ticked category links
        ' it to the study, finishes that step and enables both prioritisation and the
        ' critical-risk step.
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim estudio As String = Unico("Estudio V")
        Dim categoria As String = Unico("Categoria V")
        Dim idProceso As Integer = CrearProceso(Unico("Proceso V"))
        ' The category sits in company 1's catalogue before the study exists, so the selection
        ' page lists it.
        Ejecutar("INSERT INTO CategoriaRiesgo (descripcionCategoria, idEmpresa) VALUES (@n, @e)", New CmdParameter("@n", categoria), New CmdParameter("@e", Empresa))
        Try
            Dim idEstudio As Integer = CrearEstudio(navegador, estudio, idProceso, "2")
            ' Stage 1 is marked finished directly, which skips the characterisation pages.
            Terminar(idEstudio, "EstablecerMarcoReferencia")
            Dim menu As String = navegador.Obtener("SistemaGestionRiesgos/ValorarRiesgosPotenciales.aspx?IdEmpresa=" & Empresa & "&IdEstudio=" & idEstudio)
            ' The critical-risk step stays disabled until applicable categories are saved.
            Assert.False(Habilitada(menu, "bapIdentificarRiesgosCriticos"))
            Dim seleccion As String = Etapa(navegador, menu, "bapClasesDeRiesgosAplicables")
            Assert.Equal("/SistemaGestionRiesgos/SeleccionRiesgosAplicables.aspx", navegador.Direccion.AbsolutePath)
            ' The ticked category becomes one EstudioCategoria row for the study.
            Assert.Contains(Exito, Boton(navegador, seleccion, "btnGuardar", Casilla(seleccion, "gvListaCategoria", "chkCategoria", categoria), "on"))
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM EstudioCategoria ec, CategoriaRiesgo c WHERE ec.idEstudio = @e AND c.idCategoriaRiesgo = ec.idCategoriaRiesgo AND c.descripcionCategoria = @n",
                                    New CmdParameter("@e", idEstudio), New CmdParameter("@n", categoria)))

            menu = navegador.Obtener("SistemaGestionRiesgos/ValorarRiesgosPotenciales.aspx?IdEmpresa=" & Empresa & "&IdEstudio=" & idEstudio)
            Assert.Matches("bapClasesDeRiesgosAplicables_lblEstadoActividad""[^>]*>Terminada<", menu)
            ' Both the prioritisation and the critical-risk steps open once the applicable
            ' categories are saved.
            Assert.True(Habilitada(menu, "bapPriorizarClasesRiesgo"))
            Assert.True(Habilitada(menu, "bapIdentificarRiesgosCriticos"))
        Finally
            Ejecutar("DELETE FROM EstudioCategoria WHERE idEstudio IN (SELECT idEstudio FROM Estudio WHERE nombreEstudio = @n)", New CmdParameter("@n", estudio))
            Ejecutar("DELETE FROM CategoriaRiesgo WHERE descripcionCategoria = @n", New CmdParameter("@n", categoria))
            BorrarEstudios(estudio)
            BorrarProceso(idProceso)
        End Try
    End Sub

    <Fact>
    Public Sub CategoriasCriticasSeEligenAntesDePriorizar()
        ' Two categories are saved as applicable. The critical-risk page keeps both in the study
        ' and, once saved with one ticked, selects only that one.
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim estudio As String = Unico("Estudio C")
        Dim critica As String = Unico("Categoria C1")
        Dim otra As String = Unico("Categoria C2")
        Dim idProceso As Integer = CrearProceso(Unico("Proceso C"))
        For Each categoria As String In {critica, otra}
            Ejecutar("INSERT INTO CategoriaRiesgo (descripcionCategoria, idEmpresa) VALUES (@n, @e)", New CmdParameter("@n", categoria), New CmdParameter("@e", Empresa))
        Next
        Try
            Dim idEstudio As Integer = CrearEstudio(navegador, estudio, idProceso, "2")
            ' One parameter object is shared by every query on the study below.
            Dim s As New CmdParameter("@s", idEstudio)
            Terminar(idEstudio, "EstablecerMarcoReferencia")
            Dim aplicables As String = navegador.Obtener("SistemaGestionRiesgos/SeleccionRiesgosAplicables.aspx?IdEmpresa=" & Empresa & "&IdEstudio=" & idEstudio)
            ' Both categories are ticked in a single save, which gives the study two
            ' EstudioCategoria rows.
            Assert.Contains(Exito, Boton(navegador, aplicables, "btnGuardar", Casilla(aplicables, "gvListaCategoria", "chkCategoria", critica), "on",
                                         Casilla(aplicables, "gvListaCategoria", "chkCategoria", otra), "on"))

            ' Opened before any prioritisation, the page marks nothing and keeps both categories of the study.
            Dim menu As String = navegador.Obtener("SistemaGestionRiesgos/ValorarRiesgosPotenciales.aspx?IdEmpresa=" & Empresa & "&IdEstudio=" & idEstudio)
            Dim criticas As String = Etapa(navegador, menu, "bapIdentificarRiesgosCriticos")
            Assert.Equal("/SistemaGestionRiesgos/SeleccionRiesgosCriticos.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(otra, criticas)
            Assert.Equal(2L, Contar("SELECT COUNT(*) FROM EstudioCategoria WHERE idEstudio = @s", s))

            ' Saved with one category marked critical: that one is selected, the other stays in the study unselected.
            Assert.Contains(Exito, Boton(navegador, criticas, "btnGuardar", Casilla(criticas, "gvListaCategoriaCricica", "chkCategoriaCritica", critica), "on"))
            ' With only one row selected, the scalar query returns that row's description.
            Assert.Equal(critica, CStr(Escalar("SELECT c.descripcionCategoria FROM EstudioCategoria ec, CategoriaRiesgo c WHERE ec.idEstudio = @s AND c.idCategoriaRiesgo = ec.idCategoriaRiesgo AND ec.seleccionCategoria = true", s)))
            ' The unticked category is still linked to the study; it is only unselected.
            Assert.Equal(2L, Contar("SELECT COUNT(*) FROM EstudioCategoria WHERE idEstudio = @s", s))
        Finally
            Ejecutar("DELETE FROM EstudioCategoria WHERE idEstudio IN (SELECT idEstudio FROM Estudio WHERE nombreEstudio = @n)", New CmdParameter("@n", estudio))
            Ejecutar("DELETE FROM CategoriaRiesgo WHERE descripcionCategoria IN (@a, @b)", New CmdParameter("@a", critica), New CmdParameter("@b", otra))
            BorrarEstudios(estudio)
            BorrarProceso(idProceso)
        End Try
    End Sub

    <Fact>
    Public Sub AmenazasSeAsignanYSeDocumentan()
        ' Walks a threat from its assignment to a ranked category through its documentation, an
        ' incident, a segment and a treatment alternative. Each stage writes rows that the
        ' database queries confirm.
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim estudio As String = Unico("Estudio A")
        Dim categoria As String = Unico("Categoria A")
        Dim amenaza As String = Unico("Amenaza A")
        Dim idProceso As Integer = CrearProceso(Unico("Proceso A"))
        Ejecutar("INSERT INTO CategoriaRiesgo (descripcionCategoria, idEmpresa) VALUES (@n, @e)", New CmdParameter("@n", categoria), New CmdParameter("@e", Empresa))
        ' The threat's description and detail take the same unique name.
        Ejecutar("INSERT INTO Amenaza (idEmpresa, descripcionAmenaza, detalleAmenaza) VALUES (@e, @n, @n)", New CmdParameter("@e", Empresa), New CmdParameter("@n", amenaza))
        ' Catalogue link between the threat and the category. The relation page offers only
        ' threats linked this way.
        Ejecutar("INSERT INTO RiesgoAmenaza (idAmenaza, idCategoriaRiesgo) SELECT a.idAmenaza, c.idCategoriaRiesgo FROM Amenaza a, CategoriaRiesgo c WHERE a.descripcionAmenaza = @a AND c.descripcionCategoria = @c",
                 New CmdParameter("@a", amenaza), New CmdParameter("@c", categoria))
        ' What a threat is documented with: the company's agent, asset and vulnerability, and the study's area and scenario.
        Dim elemento As String = Unico("Elemento A")
        ' A single unique name, elemento, is given to the agent, segment, asset, vulnerability,
        ' area and scenario. The same text therefore finds each row in every grid, and the e and n
        ' parameters are reused across these inserts.
        Dim e As New CmdParameter("@e", Empresa), n As New CmdParameter("@n", elemento)
        Ejecutar("INSERT INTO AgenteGenerador (idEmpresa, nombreAgente) VALUES (@e, @n)", e, n)
        ' The segment hangs off the agent found by that shared name.
        Ejecutar("INSERT INTO Segmento (idAgente, nombreSegmento) SELECT idAgente, @n FROM AgenteGenerador WHERE nombreAgente = @n", n)
        Ejecutar("INSERT INTO ActivoImpactado (idEmpresa, descripcionActivo, valorActivo) VALUES (@e, @n, 20000000)", e, n)
        Ejecutar("INSERT INTO Vulnerabilidad (idEmpresa, descripcionVulnerabilidad) VALUES (@e, @n)", e, n)
        Ejecutar("INSERT INTO AreaOrganizacional (idEmpresa, nombreArea) VALUES (@e, @n)", e, n)
        Ejecutar("INSERT INTO Escenario (idEmpresa, descripcionEscenario, idTipoEscenario) VALUES (@e, @n, 2)", e, n)
        Try
            Dim idEstudio As Integer = CrearEstudio(navegador, estudio, idProceso, "2")
            Dim s As New CmdParameter("@s", idEstudio)
            ' The area and scenario are linked to the study in the database instead of through
            ' characterisation, and stage 1 is then finished directly.
            Ejecutar("INSERT INTO EstudioArea (idArea, idEstudio) SELECT idArea, @s FROM AreaOrganizacional WHERE nombreArea = @n", s, n)
            Ejecutar("INSERT INTO EstudioEscenario (idEscenario, idEstudio) SELECT idEscenario, @s FROM Escenario WHERE descripcionEscenario = @n", s, n)
            Terminar(idEstudio, "EstablecerMarcoReferencia")
            Dim aplicables As String = navegador.Obtener("SistemaGestionRiesgos/SeleccionRiesgosAplicables.aspx?IdEmpresa=" & Empresa & "&IdEstudio=" & idEstudio)
            Assert.Contains(Exito, Boton(navegador, aplicables, "btnGuardar", Casilla(aplicables, "gvListaCategoria", "chkCategoria", categoria), "on"))
            ' The category ranked first, as the Churchman-Ackoff prioritisation records it.
            Ejecutar("UPDATE EstudioCategoria SET posicionCategoria = 1 WHERE idEstudio = @e", New CmdParameter("@e", idEstudio))
            ' Clearing evaluacionDelphy goes with the position set above, as a study ranked by
            ' Churchman-Ackoff rather than Delphi.
            Ejecutar("UPDATE Estudio SET evaluacionDelphy = false WHERE idEstudio = @e", New CmdParameter("@e", idEstudio))
            ' The critical-category page marks the top three positions as critical when it opens.
            Assert.Contains(categoria, navegador.Obtener("SistemaGestionRiesgos/SeleccionRiesgosCriticos.aspx?IdEmpresa=" & Empresa & "&IdEstudio=" & idEstudio))

            Dim menu As String = navegador.Obtener("SistemaGestionRiesgos/ValorarRiesgosPotenciales.aspx?IdEmpresa=" & Empresa & "&IdEstudio=" & idEstudio)
            Dim riesgos As String = Etapa(navegador, menu, "bapAsignarAmenzasARiesgos")
            Assert.Equal("/SistemaGestionRiesgos/ListarRiesgosEstudio.aspx", navegador.Direccion.AbsolutePath)
            Dim relacion As String = Pulsar(navegador, riesgos, EnFila(riesgos, categoria, "lnkEditar"))
            Assert.Equal("/SistemaGestionRiesgos/RelacionAmenazasRiesgosEstudio.aspx", navegador.Direccion.AbsolutePath)
            ' Assigning with nothing ticked is refused with a message, and nothing is written.
            Assert.Contains("No hay elementos seleccionados.", Boton(navegador, relacion, "btnAsignarAmenaza"))
            ' Ticking the seeded threat writes one RiesgoAmenazaEstudio row under the study's
            ' EstudioCategoria.
            Assert.Contains("La relación se guardó correctamente.", Boton(navegador, relacion, "btnAsignarAmenaza", Casilla(relacion, "gvListaAmenazasRiesgo", "chkSeleccionarAmenaza", amenaza), "on"))
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM RiesgoAmenazaEstudio rae, EstudioCategoria ec WHERE rae.idEstudioCategoria = ec.idEstudioCategoria AND ec.idEstudio = @e", New CmdParameter("@e", idEstudio)))

            riesgos = navegador.Obtener("SistemaGestionRiesgos/ListarRiesgosEstudio.aspx?IdEmpresa=" & Empresa & "&IdEstudio=" & idEstudio)
            ' Risk list rows carry a numeric suffix in their label ids, and one of them must read
            ' Terminado.
            Assert.Matches("lblTerminado_\d+""[^>]*>Terminado<", riesgos)
            menu = navegador.Obtener("SistemaGestionRiesgos/ValorarRiesgosPotenciales.aspx?IdEmpresa=" & Empresa & "&IdEstudio=" & idEstudio)
            Assert.Matches("bapIdentificarRiesgosCriticos_lblEstadoActividad""[^>]*>Terminada<", menu)
            Assert.Matches("bapAsignarAmenzasARiesgos_lblEstadoActividad""[^>]*>Terminada<", menu)
            ' The documentation step opens once the threats are assigned.
            Assert.True(Habilitada(menu, "bapDocumentacionAmenazas"))

            Dim amenazas As String = Etapa(navegador, menu, "bapDocumentacionAmenazas")
            Assert.Equal("/SistemaGestionRiesgos/ListarAmenazasEstudio.aspx", navegador.Direccion.AbsolutePath)
            Dim documentacion As String = Pulsar(navegador, amenazas, EnFila(amenazas, amenaza, "lnkDocumentar"))
            Assert.Equal("/SistemaGestionRiesgos/DocumentarAmenaza.aspx", navegador.Direccion.AbsolutePath)
            ' The seeded economic loss range 2 runs from 10 to 50 million; the asset is worth 20 million.
            Dim criterio As Match = Regex.Match(documentacion, "name=""ctl00\$ContenidoPrincipal\$(gvTipoImpacto\$ctl\d+\$drpCriterio)""(?:(?!</select>).)*?<option value=""2""", RegexOptions.Singleline)
            Assert.True(criterio.Success, "No loss range to choose")
            ' Consequence, frequency 2 and criterion 2 go in as name/value pairs, and the check
            ' boxes are appended below.
            Dim campos As New List(Of String) From {"txtConsecuencia", "Pérdida de datos", "drpFrecuencia", "2", criterio.Groups(1).Value, "2"}
            ' Without any ticked list the page refuses to save and names the missing agent.
            Assert.Contains("Documentacion sin agente.", Boton(navegador, documentacion, "btnGuardar", campos.ToArray()))
            ' Each pair names a grid and its check box id. The row that shows elemento is found in
            ' each grid and ticked.
            For Each casilla_ As String() In {New String() {"gvListaAgentes", "chkAgente"}, New String() {"gvListaActivos", "chkActivo"}, New String() {"gvListaVulnerabilidades", "chkVulnerabilidad"},
                                              New String() {"gvListaAreas", "chkArea"}, New String() {"gvListaEscenarios", "chkEscenario"}}
                campos.Add(Casilla(documentacion, casilla_(0), casilla_(1), elemento))
                campos.Add("on")
            Next
            Assert.Contains(Exito, Boton(navegador, documentacion, "btnGuardar", campos.ToArray()))
            ' The saved EstudioAmenaza row holds the posted consequence and frequency.
            Assert.Equal("Pérdida de datos", CStr(Escalar("SELECT ea.consecuenciaOrganizacion FROM EstudioAmenaza ea WHERE ea.idEstudio = @s", s)))
            Assert.Equal(2, CInt(Escalar("SELECT ea.idFrecuencia FROM EstudioAmenaza ea WHERE ea.idEstudio = @s", s)))

            ' The documentation page is reloaded so that btnIncidente posts the saved state.
            documentacion = navegador.Obtener(Actual(navegador))
            Dim incidente As String = Boton(navegador, documentacion, "btnIncidente")
            Assert.Equal("/SistemaGestionRiesgos/EditarIncidente.aspx", navegador.Direccion.AbsolutePath)
            ' An empty incident description trips the required-field validator.
            Assert.Matches("id=""ctl00_ContenidoPrincipal_rfvDescripcionIncidente""[^>]*style=""color:Red;"">Campo obligatorio<", Boton(navegador, incidente, "btnAgregarIncidente", "txtDescripcionIncidente", ""))
            Assert.Contains(Exito, Boton(navegador, incidente, "btnAgregarIncidente", "txtDescripcionIncidente", "Servidor caido"))
            ' btnVolver from the reloaded incident page returns to the documentation page, which
            ' now lists the incident.
            documentacion = Boton(navegador, navegador.Obtener(Actual(navegador)), "btnVolver")
            Assert.Contains("Servidor caido", documentacion)

            ' The segment link is taken from the row showing the shared element name.
            Dim segmentos As String = Pulsar(navegador, documentacion, EnFila(documentacion, elemento, "lnkSegmento"))
            Assert.Equal("/SistemaGestionRiesgos/AsociarSegmentoAmenaza.aspx", navegador.Direccion.AbsolutePath)
            ' The segment named elemento is ticked, which writes one EstudioAmenazaSegmento row
            ' for the study's threat.
            Assert.Contains(Exito, Boton(navegador, segmentos, "btnGuardar", Casilla(segmentos, "gvListaSegmentos", "chkSegmento", elemento), "on"))
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM EstudioAmenazaSegmento eas, EstudioAmenaza ea WHERE eas.idEstudioAmenaza = ea.idEstudioAmenaza AND ea.idEstudio = @s", s))

            ' The stage 2 treatment page is opened by address, and the threat's row is edited.
            Dim tratamiento As String = navegador.Obtener("SistemaGestionRiesgos/SeleccionarAlternativaTratamientoEtapa2.aspx?IdEmpresa=" & Empresa & "&IdEstudio=" & idEstudio)
            Dim alternativas As String = Pulsar(navegador, tratamiento, EnFila(tratamiento, amenaza, "lnkEditar"))
            ' A check box list item posts its own value.
            Dim primera As Match = Regex.Match(alternativas, "name=""ctl00\$ContenidoPrincipal\$chkAlternativa\$0"" value=""([^""]*)""")
            ' Fails with a message if the alternatives list has no item 0.
            Assert.True(primera.Success, "No treatment alternative")
            ' Item 0 is posted with the value read from the page, which writes one alternative
            ' link for the threat.
            Assert.Contains(Exito, Boton(navegador, alternativas, "btnGuardarAlternativa", "chkAlternativa$0", primera.Groups(1).Value))
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM EstudioAmenazaAlternativa eaa, EstudioAmenaza ea WHERE eaa.idEstudioAmenaza = ea.idEstudioAmenaza AND ea.idEstudio = @s", s))
        Finally
            ' Deletion runs from dependants to the rows they point to. Incident, criterion and
            ' link rows of the study's threat go first, then the study's area and scenario links.
            ' The segment goes before its agent, and RiesgoAmenazaEstudio before EstudioCategoria.
            ' The threat's catalogue link, the threat and the category are removed last.
            Ejecutar("DELETE FROM IncidenteSeguridad WHERE idEstudioAmenaza IN (SELECT ea.idEstudioAmenaza FROM EstudioAmenaza ea, Estudio e WHERE ea.idEstudio = e.idEstudio AND e.nombreEstudio = @n)", New CmdParameter("@n", estudio))
            Ejecutar("DELETE FROM CriterioImpactoEstudioAmenaza WHERE idEstudioAmenaza IN (SELECT ea.idEstudioAmenaza FROM EstudioAmenaza ea, Estudio e WHERE ea.idEstudio = e.idEstudio AND e.nombreEstudio = @n)", New CmdParameter("@n", estudio))
            For Each tabla As String In {"EstudioAmenazaAlternativa", "EstudioAmenazaSegmento", "EstudioAmenazaAgente", "EstudioAmenazaActivo", "EstudioAmenazaVulnerabilidad", "EstudioAmenazaArea", "EstudioAmenazaEscenario", "EstudioAmenazaControl"}
                Ejecutar("DELETE FROM " & tabla & " WHERE idEstudioAmenaza IN (SELECT ea.idEstudioAmenaza FROM EstudioAmenaza ea, Estudio e WHERE ea.idEstudio = e.idEstudio AND e.nombreEstudio = @n)", New CmdParameter("@n", estudio))
            Next
            Ejecutar("DELETE FROM EstudioArea WHERE idEstudio IN (SELECT idEstudio FROM Estudio WHERE nombreEstudio = @n)", New CmdParameter("@n", estudio))
            Ejecutar("DELETE FROM EstudioEscenario WHERE idEstudio IN (SELECT idEstudio FROM Estudio WHERE nombreEstudio = @n)", New CmdParameter("@n", estudio))
            For Each tabla As String() In {New String() {"Segmento", "nombreSegmento"}, New String() {"AgenteGenerador", "nombreAgente"}, New String() {"ActivoImpactado", "descripcionActivo"}, New String() {"Vulnerabilidad", "descripcionVulnerabilidad"},
                                           New String() {"AreaOrganizacional", "nombreArea"}, New String() {"Escenario", "descripcionEscenario"}}
                Ejecutar("DELETE FROM " & tabla(0) & " WHERE " & tabla(1) & " = @n", New CmdParameter("@n", elemento))
            Next
            Ejecutar("DELETE FROM RiesgoAmenazaEstudio WHERE idEstudioCategoria IN (SELECT ec.idEstudioCategoria FROM EstudioCategoria ec, Estudio e WHERE ec.idEstudio = e.idEstudio AND e.nombreEstudio = @n)", New CmdParameter("@n", estudio))
            Ejecutar("DELETE FROM EstudioAmenaza WHERE idEstudio IN (SELECT idEstudio FROM Estudio WHERE nombreEstudio = @n)", New CmdParameter("@n", estudio))
            Ejecutar("DELETE FROM EstudioCategoria WHERE idEstudio IN (SELECT idEstudio FROM Estudio WHERE nombreEstudio = @n)", New CmdParameter("@n", estudio))
            Ejecutar("DELETE FROM RiesgoAmenaza WHERE idAmenaza IN (SELECT idAmenaza FROM Amenaza WHERE descripcionAmenaza = @n)", New CmdParameter("@n", amenaza))
            Ejecutar("DELETE FROM Amenaza WHERE descripcionAmenaza = @n", New CmdParameter("@n", amenaza))
            Ejecutar("DELETE FROM CategoriaRiesgo WHERE descripcionCategoria = @n", New CmdParameter("@n", categoria))
            BorrarEstudios(estudio)
            BorrarProceso(idProceso)
        End Try
    End Sub

    ''' <summary>The check box of the administrator (user 1) in the study's user grid.</summary>
    Private Shared Function Administrador(ByVal pagina As String) As String
        ' Matches the user check box whose cell is followed at once by a cell holding 1. Group 1
        ' gives its name without the content prefix, the form that save posts take.
        Dim fila As Match = Regex.Match(pagina, "name=""ctl00\$ContenidoPrincipal\$(gvUsuario\$ctl\d+\$chkUsuario)""[^<]*</td><td>1</td>")
        Assert.True(fila.Success, "No administrator row")
        Return fila.Groups(1).Value
    End Function

    ''' <summary>Creates a study of company 1 through its edit page, with the administrator as its user.</summary>
    Private Shared Function CrearEstudio(ByVal navegador As SitioTests.Navegador, ByVal estudio As String, ByVal idProceso As Integer, ByVal tipo As String) As Integer
        ' Saves a study of the given type through a fresh edit page, so the save is an insert. It
        ' fails the test unless the success message shows, then reads the new id back by name.
        Dim edicion As String = navegador.Obtener("Configuracion/EditarEstudio.aspx?IdEmpresa=" & Empresa)
        Assert.Contains(Exito, Boton(navegador, edicion, "btnGuardar", "rbtnTipoEstudio", tipo, "txtEstudio", estudio,
                                     "drpTipoProceso", CStr(idProceso), Administrador(edicion), "on"))
        Return IdDe(estudio)
    End Function

    ''' <summary>Follows a stage button as the browser does: its link posts the page to the stage's own page.</summary>
    Private Shared Function Etapa(ByVal navegador As SitioTests.Navegador, ByVal pagina As String, ByVal boton_ As String) As String
        ' A stage button renders its link with a postback whose HTML-encoded options carry the
        ' target page as a quoted string. The lazy capture takes the first such string after the
        ' link's name.
        Dim destino As Match = Regex.Match(pagina, "\$" & boton_ & "\$lnkUrlDestino&quot;,&quot;&quot;,&quot;(.*?)&quot;")
        Assert.True(destino.Success, "No stage " & boton_)
        ' HtmlDecode restores characters such as the ampersand in the query. Resolving against the
        ' current address turns a relative target into a full one.
        Dim url As New Uri(navegador.Direccion, System.Net.WebUtility.HtmlDecode(destino.Groups(1).Value))
        ' Posts the current page's form to the stage page with the link as __EVENTTARGET. Paths
        ' here carry no leading slash, as every Obtener call in this class does.
        Return navegador.Enviar(url.PathAndQuery.TrimStart("/"c), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", P & boton_ & "$lnkUrlDestino"}, {"__EVENTARGUMENT", ""}})
    End Function

    ''' <summary>The name of the check box in the grid row that shows <paramref name="texto"/>.</summary>
    Private Shared Function Casilla(ByVal pagina As String, ByVal grilla As String, ByVal casilla_ As String, ByVal texto As String) As String
        ' Each match is one table row from its opening tr to its closing tr, kept within that row
        ' by the lookahead. Singleline lets rows span line breaks.
        For Each fila As Match In Regex.Matches(pagina, "<tr[^>]*>(?:(?!</tr>).)*</tr>", RegexOptions.Singleline)
            Dim nombre As Match = Regex.Match(fila.Value, "name=""ctl00\$ContenidoPrincipal\$(" & grilla & "\$ctl\d+\$" & casilla_ & ")""")
            ' The first row with the grid's check box that contains the text wins. The unique
            ' names seeded by the tests keep that row the intended one.
            If nombre.Success AndAlso fila.Value.Contains(texto) Then Return nombre.Groups(1).Value
        Next
        ' Throws an xUnit failure naming the missing text, so the test stops at a clear message.
        Throw New Xunit.Sdk.XunitException("No row shows " & texto)
    End Function

    Private Shared Function IdDe(ByVal estudio As String) As Integer
        ' Company and unique name together identify the study, and CInt converts the database
        ' scalar to the id.
        Return CInt(Escalar("SELECT idEstudio FROM Estudio WHERE idEmpresa = @e AND nombreEstudio = @n", New CmdParameter("@e", Empresa), New CmdParameter("@n", estudio)))
    End Function

    ''' <summary>A process of company 1 (with its macroprocess type), which a study is tied to.</summary>
    Private Shared Function CrearProceso(ByVal nombre As String) As Integer
        ' Adds a macroprocess type under the same unique name, then a process tied to it. The
        ' type's id is taken by selecting on that name, and the process id is read back by
        ' description.
        Ejecutar("INSERT INTO TipoMacroproceso (nombreTipo, idEmpresa) VALUES (@n, @e)", New CmdParameter("@n", nombre), New CmdParameter("@e", Empresa))
        Ejecutar("INSERT INTO ProcesoEmpresa (idEmpresa, descripcionProceso, idTipoMacroproceso) SELECT @e, @n, idTipoMacro FROM TipoMacroproceso WHERE nombreTipo = @n",
                 New CmdParameter("@e", Empresa), New CmdParameter("@n", nombre))
        Return CInt(Escalar("SELECT idProcesoEmpresa FROM ProcesoEmpresa WHERE descripcionProceso = @n", New CmdParameter("@n", nombre)))
    End Function

    Private Shared Sub BorrarProceso(ByVal idProceso As Integer)
        ' The type is deleted first because its id is found through the process row, which must
        ' still exist at that point.
        Ejecutar("DELETE FROM TipoMacroproceso WHERE idTipoMacro IN (SELECT idTipoMacroproceso FROM ProcesoEmpresa WHERE idProcesoEmpresa = @p)", New CmdParameter("@p", idProceso))
        Ejecutar("DELETE FROM ProcesoEmpresa WHERE idProcesoEmpresa = @p", New CmdParameter("@p", idProceso))
    End Sub

    Private Shared Sub BorrarEstudios(ByVal nombre As String)
        ' Every query matches names starting with the given one, which also removes derived
        ' studies such as "<name> b" or "<name> otro". History, Proceso and user rows are deleted
        ' before Estudio because their subqueries find the ids through the Estudio rows.
        Ejecutar("DELETE FROM ME_InstanciaHistorico WHERE idProceso = 1 AND idInstancia IN (SELECT idEstudio FROM Estudio WHERE nombreEstudio LIKE @n)", New CmdParameter("@n", nombre & "%"))
        Ejecutar("DELETE FROM Proceso WHERE idEstudio IN (SELECT idEstudio FROM Estudio WHERE nombreEstudio LIKE @n)", New CmdParameter("@n", nombre & "%"))
        Ejecutar("DELETE FROM UsuarioEstudio WHERE idEstudio IN (SELECT idEstudio FROM Estudio WHERE nombreEstudio LIKE @n)", New CmdParameter("@n", nombre & "%"))
        Ejecutar("DELETE FROM Estudio WHERE nombreEstudio LIKE @n", New CmdParameter("@n", nombre & "%"))
    End Sub

    ''' <summary>Clicks a LinkButton (or grid command) as __doPostBack does.</summary>

    ''' <summary>Posts the form with the given fields (names without the content prefix) and the button pressed.</summary>

    ''' <summary>The name of the control <paramref name="id"/> in the grid row that shows <paramref name="texto"/>.</summary>

End Class
