Imports System.Text.RegularExpressions
Imports Com.Alvozo.AccesoDatos

''' <summary>
''' The risk-method catalogue pages of the running site (SGR catalogue menu, threats, controls, threat-control and
''' category-threat relations, risk categories, control costs, scenarios and their control objectives, control
''' objectives), as the administrator uses them on company 1. Every row a test makes carries a unique name and is
''' removed at its end.
''' </summary>
<Collection("BaseDeDatos")>
Public Class CatalogosSGRPaginasTests

    ''' <summary>
    ''' Prefix of the server-side names of controls inside the content area. Pulsar receives full
    ''' names built with it, while Boton takes names without it. The label regex in the menu test
    ''' uses the client-id form of the same prefix, with underscores.
    ''' </summary>
    Private Const P As String = "ctl00$ContenidoPrincipal$"
    ''' <summary>
    ''' Message the edit pages show after a save. Tests assert it is present to confirm a save, and
    ''' absent together with an element of class error to confirm a refusal.
    ''' </summary>
    Private Const Exito As String = "La información se guardó correctamente."
    ''' <summary>
    ''' Message the relation pages show once a pair is stored. A repeated pair must come back
    ''' without it.
    ''' </summary>
    Private Const RelacionExito As String = "La relación se guardó correctamente."
    ''' <summary>
    ''' Company that every page and query works on. The cost-control regexes also hard-code
    ''' IdEmpresa=1 in the link they look for, so changing this value means changing them as well.
    ''' </summary>
    Private Const Empresa As Integer = 1

    ''' <summary>
    ''' Walks the catalogue menu. The page must show the company's stored name, and the threats link
    ''' must open that company's threat list. Back must return to the menu, and the IT-scenario link
    ''' must open the scenario list filtered to type 2.
    ''' </summary>
    <Fact>
    Public Sub MenuDeElementosSGRLlevaALosCatalogos()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim menu As String = navegador.Obtener("Configuracion/ElementosSGR.aspx?IdEmpresa=" & Empresa)
        Dim nombre As String = CStr(Escalar("SELECT nombreEmpresa FROM Empresa WHERE idEmpresa = @e", New CmdParameter("@e", Empresa)))
        ' The page may write accented or special characters as HTML entities, so it is decoded
        ' before it is compared with the raw database value.
        Assert.Contains(nombre, System.Net.WebUtility.HtmlDecode(menu))

        Dim amenazas As String = Pulsar(navegador, menu, P & "lnkUrlAmenaza")
        Assert.Equal("/Configuracion/ListarAmenazas.aspx", navegador.Direccion.AbsolutePath)
        ' The threat list echoes the company id in a label. The regex captures the digits between
        ' the end of that label's opening tag and the next "<".
        Assert.Equal(Empresa.ToString(), Regex.Match(amenazas, "id=""ctl00_ContenidoPrincipal_lblIdEmpresa""[^>]*>(\d+)<").Groups(1).Value)
        ' The menu HTML is replaced with the page that the back button returns, because the next
        ' postback must carry that page's own hidden fields.
        menu = Boton(navegador, amenazas, "btnVolver")
        Assert.Equal("/Configuracion/ElementosSGR.aspx", navegador.Direccion.AbsolutePath)

        Pulsar(navegador, menu, P & "lnkUrlEscenarioTI")
        Assert.Equal("/Configuracion/ListarEscenarios.aspx", navegador.Direccion.AbsolutePath)
        Assert.Contains("IdTipoEscenario=2", navegador.Direccion.Query)
    End Sub

    ''' <summary>
    ''' Creates a threat through its form, checks the required-field and duplicate-description
    ''' refusals, then edits the threat and deletes it from the list. Each step is verified against
    ''' the Amenaza table.
    ''' </summary>
    <Fact>
    Public Sub AmenazaSeCreaEditaYElimina()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim amenaza As String = Unico("Amenaza")
        ' Codes are entered without spaces, so the unique text is stripped of them. The threat is
        ' later matched on this exact code.
        Dim codigo As String = Unico("A").Replace(" ", "")
        ' Cleanup in Finally matches by description prefix. That covers both the original name and
        ' the " editada" name, even when an assertion fails midway.
        Try
            Dim lista As String = navegador.Obtener("Configuracion/ListarAmenazas.aspx?IdEmpresa=" & Empresa)
            Dim pagina As String = Boton(navegador, lista, "btnAgregarAmenaza")
            Assert.Equal("/Configuracion/EditarAmenaza.aspx", navegador.Direccion.AbsolutePath)

            ' Only the event choice is posted, so the required description is missing and the page
            ' must refuse with its message instead of saving.
            Dim vacio As String = Boton(navegador, pagina, "btnAgregarAmenaza", "rblEvento", "0")
            Assert.Contains("amenaza es obligatoria", vacio)
            Assert.DoesNotContain(Exito, vacio)

            ' The post is made from the refused page so that its hidden fields are current.
            ' rblEvento "0" must be stored as eventoOperativo false, which the count below checks
            ' together with company, description and code.
            Assert.Contains(Exito, Boton(navegador, vacio, "btnAgregarAmenaza", "txtDescripcionAmenaza", amenaza,
                                         "txtDetalleAmenaza", "Amenaza de prueba", "txtCodigo", codigo, "rblEvento", "0"))
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM Amenaza WHERE idEmpresa = @e AND descripcionAmenaza = @d AND codigo = @c AND NOT eventoOperativo",
                                    New CmdParameter("@e", Empresa), New CmdParameter("@d", amenaza), New CmdParameter("@c", codigo)))

            ' A fresh form, with no threat id in the query, is posted with the same description
            ' and a different detail, and must be refused. Counting by description alone, without
            ' the company, shows no second row appeared anywhere.
            Dim repetida As String = Boton(navegador, navegador.Obtener("Configuracion/EditarAmenaza.aspx?IdEmpresa=" & Empresa & "&IdEstudio="),
                                           "btnAgregarAmenaza", "txtDescripcionAmenaza", amenaza, "txtDetalleAmenaza", "Otra", "rblEvento", "0")
            Assert.DoesNotContain(Exito, repetida)
            Assert.Contains("class=""error""", repetida)
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM Amenaza WHERE descripcionAmenaza = @d", New CmdParameter("@d", amenaza)))

            ' The list is fetched again so that the new row is present for EnFila to locate.
            lista = navegador.Obtener("Configuracion/ListarAmenazas.aspx?IdEmpresa=" & Empresa)
            Dim edicion As String = Pulsar(navegador, lista, EnFila(lista, amenaza, "lnkEditar"))
            Assert.Contains(amenaza, edicion)
            ' The edit keeps the code and switches the event choice to "1", which must make
            ' eventoOperativo true on the renamed row.
            Assert.Contains(Exito, Boton(navegador, edicion, "btnAgregarAmenaza", "txtDescripcionAmenaza", amenaza & " editada",
                                         "txtDetalleAmenaza", "Amenaza editada", "txtCodigo", codigo, "rblEvento", "1"))
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM Amenaza WHERE descripcionAmenaza = @d AND eventoOperativo", New CmdParameter("@d", amenaza & " editada")))

            lista = navegador.Obtener("Configuracion/ListarAmenazas.aspx?IdEmpresa=" & Empresa)
            ' Deleting from the list returns a page without the threat. The LIKE prefix count
            ' covers the edited name as well.
            Dim sinAmenaza As String = Pulsar(navegador, lista, EnFila(lista, amenaza, "lnkEliminar"))
            Assert.DoesNotContain(amenaza, sinAmenaza)
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM Amenaza WHERE descripcionAmenaza LIKE @d", New CmdParameter("@d", amenaza & "%")))
        Finally
            Ejecutar("DELETE FROM Amenaza WHERE descripcionAmenaza LIKE @d", New CmdParameter("@d", amenaza & "%"))
        End Try
    End Sub

    ''' <summary>
    ''' Links a threat to a control through the relation pages and checks that linking the same pair
    ''' twice is refused. It then checks that removing the link from the relation list deletes the
    ''' AmenazaControl row.
    ''' </summary>
    <Fact>
    Public Sub RelacionAmenazaControlSeEstableceYElimina()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim amenaza As String = Unico("Amenaza R")
        Dim control As String = Unico("Control R")
        ' Threat and control are inserted directly, so the test drives only the relation pages.
        ' Their ids let the counts and the cleanup target exactly these rows.
        Dim idAmenaza As Integer = CrearAmenaza(amenaza)
        Dim idControl As Integer = CrearControl(control)
        Try
            Dim lista As String = navegador.Obtener("Configuracion/ListarAmenazas.aspx?IdEmpresa=" & Empresa)
            ' The threat's row link opens the list of controls already related to it.
            Dim relaciones As String = Pulsar(navegador, lista, EnFila(lista, amenaza, "lnkVerRelacion"))
            Assert.Equal("/Configuracion/ListarRelacionesAmenazaControl.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(amenaza, relaciones)

            Dim controles As String = Boton(navegador, relaciones, "btnEstablecerRelacion")
            Assert.Equal("/Configuracion/EstablecerRelAmenazaControl.aspx", navegador.Direccion.AbsolutePath)
            ' After a click, the establish page stays where it is and shows the relation message
            ' on the page it returns.
            controles = Pulsar(navegador, controles, EnFila(controles, control, "lnkEstablecerRelacion"))
            Assert.Contains(RelacionExito, controles)
            Assert.Equal(1L, ContarRelacion("AmenazaControl", "idAmenaza", idAmenaza, "idControl", idControl))

            ' The second click uses the page returned by the first, so it posts that page's
            ' fields. The pair already exists, so the page must show an error and the count stays
            ' at 1.
            Dim repetida As String = Pulsar(navegador, controles, EnFila(controles, control, "lnkEstablecerRelacion"))
            Assert.DoesNotContain(RelacionExito, repetida)
            Assert.Contains("class=""error""", repetida)
            Assert.Equal(1L, ContarRelacion("AmenazaControl", "idAmenaza", idAmenaza, "idControl", idControl))

            ' Back from the establish page returns to the relation list, which now shows the
            ' control.
            relaciones = Boton(navegador, repetida, "btnVolver")
            Assert.Equal("/Configuracion/ListarRelacionesAmenazaControl.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(control, relaciones)
            Dim sinRelacion As String = Pulsar(navegador, relaciones, EnFila(relaciones, control, "lnkEliminarRelacion"))
            Assert.DoesNotContain(control, sinRelacion)
            Assert.Equal(0L, ContarRelacion("AmenazaControl", "idAmenaza", idAmenaza, "idControl", idControl))
        Finally
            ' Relation rows are removed before the threat and the control they refer to, so none
            ' is left naming a deleted row.
            Ejecutar("DELETE FROM AmenazaControl WHERE idAmenaza = @a", New CmdParameter("@a", idAmenaza))
            Ejecutar("DELETE FROM Amenaza WHERE idAmenaza = @a", New CmdParameter("@a", idAmenaza))
            Ejecutar("DELETE FROM Control WHERE idControl = @c", New CmdParameter("@c", idControl))
        End Try
    End Sub

    ''' <summary>
    ''' Creates a risk category through its form and checks that a second category reusing its code
    ''' is refused. It then edits the category, links and unlinks a threat through RiesgoAmenaza,
    ''' and finally deletes it.
    ''' </summary>
    <Fact>
    Public Sub CategoriaSeCreaSeRelacionaConAmenazaYSeElimina()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim categoria As String = Unico("Categoria")
        Dim amenaza As String = Unico("Amenaza K")
        Dim codigo As String = Unico("K").Replace(" ", "")
        ' The threat is inserted directly. Only its link to the category goes through the pages.
        Dim idAmenaza As Integer = CrearAmenaza(amenaza)
        Try
            Dim lista As String = navegador.Obtener("Configuracion/ListarCategorias.aspx?IdEmpresa=" & Empresa)
            Dim pagina As String = Boton(navegador, lista, "btnAgregarCategoria")
            Assert.Equal("/Configuracion/EditarCategoria.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(Exito, Boton(navegador, pagina, "btnAgregarCategoria", "txtDescripcionCategoria", categoria,
                                         "txtDetalleCategoria", "Categoría de prueba", "txtCodigo", codigo))
            ' The id is read once and used for the later checks, because the description changes
            ' on editing.
            Dim idCategoria As Integer = CInt(Escalar("SELECT idCategoriaRiesgo FROM CategoriaRiesgo WHERE idEmpresa = @e AND descripcionCategoria = @d",
                                                      New CmdParameter("@e", Empresa), New CmdParameter("@d", categoria)))

            ' The second category has a different description but the same code. The refusal, and
            ' a count of 1 by code, show that a code cannot be reused.
            Dim repetida As String = Boton(navegador, navegador.Obtener("Configuracion/EditarCategoria.aspx?IdEmpresa=" & Empresa), "btnAgregarCategoria",
                                           "txtDescripcionCategoria", categoria & " otra", "txtDetalleCategoria", "Otra", "txtCodigo", codigo)
            Assert.DoesNotContain(Exito, repetida)
            Assert.Contains("class=""error""", repetida)
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM CategoriaRiesgo WHERE codigo = @c", New CmdParameter("@c", codigo)))

            lista = navegador.Obtener("Configuracion/ListarCategorias.aspx?IdEmpresa=" & Empresa)
            Dim edicion As String = Pulsar(navegador, lista, EnFila(lista, categoria, "lnkEditar"))
            Assert.Contains(Exito, Boton(navegador, edicion, "btnAgregarCategoria", "txtDescripcionCategoria", categoria & " editada", "txtDetalleCategoria", "Editada", "txtCodigo", codigo))
            ' Looking up by id confirms the edit changed the existing row instead of adding a new
            ' one.
            Assert.Equal(categoria & " editada", CStr(Escalar("SELECT descripcionCategoria FROM CategoriaRiesgo WHERE idCategoriaRiesgo = @c", New CmdParameter("@c", idCategoria))))

            lista = navegador.Obtener("Configuracion/ListarCategorias.aspx?IdEmpresa=" & Empresa)
            Dim relaciones As String = Pulsar(navegador, lista, EnFila(lista, categoria, "lnkVerRelacion"))
            Assert.Equal("/Configuracion/ListarRelacionesCategoriaAmenaza.aspx", navegador.Direccion.AbsolutePath)
            Dim amenazas As String = Boton(navegador, relaciones, "btnEstablecerRelacion")
            ' Clicking the threat's row on the establish page stores the pair in RiesgoAmenaza,
            ' keyed by the category id and the threat id.
            Assert.Contains(RelacionExito, Pulsar(navegador, amenazas, EnFila(amenazas, amenaza, "lnkEstablecerRelacion")))
            Assert.Equal(1L, ContarRelacion("RiesgoAmenaza", "idCategoriaRiesgo", idCategoria, "idAmenaza", idAmenaza))

            ' The relation list is opened by address with the category id, because the test leaves
            ' the establish page without a back click.
            relaciones = navegador.Obtener("Configuracion/ListarRelacionesCategoriaAmenaza.aspx?IdCategoria=" & idCategoria & "&IdEmpresa=" & Empresa & "&IdEstudio=")
            Assert.Contains(amenaza, relaciones)
            Pulsar(navegador, relaciones, EnFila(relaciones, amenaza, "lnkEliminarRelacion"))
            Assert.Equal(0L, ContarRelacion("RiesgoAmenaza", "idCategoriaRiesgo", idCategoria, "idAmenaza", idAmenaza))

            lista = navegador.Obtener("Configuracion/ListarCategorias.aspx?IdEmpresa=" & Empresa)
            ' The category is deleted only after its relation was removed, and the list returned
            ' must no longer show it.
            Assert.DoesNotContain(categoria, Pulsar(navegador, lista, EnFila(lista, categoria, "lnkEliminar")))
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM CategoriaRiesgo WHERE idCategoriaRiesgo = @c", New CmdParameter("@c", idCategoria)))
        Finally
            ' Relation rows go first, then every category whose description starts with the unique
            ' name, then the threat.
            Ejecutar("DELETE FROM RiesgoAmenaza WHERE idAmenaza = @a", New CmdParameter("@a", idAmenaza))
            Ejecutar("DELETE FROM CategoriaRiesgo WHERE descripcionCategoria LIKE @d", New CmdParameter("@d", categoria & "%"))
            Ejecutar("DELETE FROM Amenaza WHERE idAmenaza = @a", New CmdParameter("@a", idAmenaza))
        End Try
    End Sub

    ''' <summary>
    ''' Creates a control through its form and checks the required-field refusal. It then edits and
    ''' deletes the control, verifying the stored type, class and effectiveness ids.
    ''' </summary>
    <Fact>
    Public Sub ControlSeCreaEditaYElimina()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim control As String = Unico("Control")
        Dim codigo As String = Unico("C").Replace(" ", "")
        Try
            Dim lista As String = navegador.Obtener("Configuracion/ListarControles.aspx?IdEmpresa=" & Empresa)
            Dim pagina As String = Boton(navegador, lista, "btnAgregarControl")
            Assert.Equal("/Configuracion/EditarControl.aspx", navegador.Direccion.AbsolutePath)

            ' Name and detail are posted without the dropdowns or the code. The page must report a
            ' required field, and the table must gain no row with this name.
            Dim vacio As String = Boton(navegador, pagina, "btnAceptar", "txtControl", control, "txtDetalleControl", "Control de prueba")
            Assert.Contains("Campo obligatorio", vacio)
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM Control WHERE descripcionControl = @d", New CmdParameter("@d", control)))

            ' The dropdown values 2, 1 and 3 must land in idTipo, idClase and
            ' idEfectividadControl, which the count below checks for this company.
            Assert.Contains(Exito, Boton(navegador, vacio, "btnAceptar", "txtControl", control, "txtDetalleControl", "Control de prueba",
                                         "drpTipoControl", "2", "drpClaseControl", "1", "drpEfectividadControl", "3", "txtCodigo", codigo))
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM Control WHERE idEmpresa = @e AND descripcionControl = @d AND idTipo = 2 AND idClase = 1 AND idEfectividadControl = 3",
                                    New CmdParameter("@e", Empresa), New CmdParameter("@d", control)))

            lista = navegador.Obtener("Configuracion/ListarControles.aspx?IdEmpresa=" & Empresa)
            Dim edicion As String = Pulsar(navegador, lista, EnFila(lista, control, "lnkEditar"))
            Assert.Contains(control, edicion)
            ' Only the type changes, from 2 to 3, and the count confirms it on the renamed row.
            Assert.Contains(Exito, Boton(navegador, edicion, "btnAceptar", "txtControl", control & " editado", "txtDetalleControl", "Editado",
                                         "drpTipoControl", "3", "drpClaseControl", "1", "drpEfectividadControl", "3", "txtCodigo", codigo))
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM Control WHERE descripcionControl = @d AND idTipo = 3", New CmdParameter("@d", control & " editado")))

            lista = navegador.Obtener("Configuracion/ListarControles.aspx?IdEmpresa=" & Empresa)
            Assert.DoesNotContain(control, Pulsar(navegador, lista, EnFila(lista, control, "lnkEliminar")))
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM Control WHERE descripcionControl LIKE @d", New CmdParameter("@d", control & "%")))
        Finally
            Ejecutar("DELETE FROM Control WHERE descripcionControl LIKE @d", New CmdParameter("@d", control & "%"))
        End Try
    End Sub

    ''' <summary>
    ''' Edits the cost ranges of levels 1 and 2 of FactorCostoControl. An inverted range must be
    ''' refused and valid ones saved; the original bounds are written back in Finally.
    ''' </summary>
    <Fact>
    Public Sub RangoDeCostoDeControlesSeEdita()
        Dim navegador As SitioTests.Navegador = Ingresar()
        ' Both rows' bounds are read before any change, so Finally can restore them whatever the
        ' test did.
        Dim rango As Object() = Fila("SELECT valorInicial, valorFinal FROM FactorCostoControl WHERE idFactorCostoControl = 1")
        Dim medio As Object() = Fila("SELECT valorInicial, valorFinal FROM FactorCostoControl WHERE idFactorCostoControl = 2")
        Try
            Dim menu As String = navegador.Obtener("Configuracion/ElementosSGR.aspx?IdEmpresa=" & Empresa)
            Dim lista As String = Pulsar(navegador, menu, P & "lnkUrlCostoControles")
            Assert.Equal("/Configuracion/ListarCostoControles.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains("Bajo", lista)
            ' The list writes the edit link with &amp; between query parameters. The regex matches
            ' that encoded form, and HtmlDecode turns it back into a plain query before it is
            ' requested.
            Dim enlace As Match = Regex.Match(lista, "href=""(EditarCostoControles\.aspx\?IdFactorCostoControl=1&amp;IdEmpresa=1)""")
            Assert.True(enlace.Success)
            Dim edicion As String = navegador.Obtener("Configuracion/" & System.Net.WebUtility.HtmlDecode(enlace.Groups(1).Value))

            ' A start of 5000 above an end of 100 is an inverted range, which must be refused with
            ' an error and without the success message.
            Dim invertido As String = Boton(navegador, edicion, "btnGuardar", "txtValorInicial", "5000", "txtValorFinal", "100")
            Assert.DoesNotContain(Exito, invertido)
            Assert.Contains("class=""error""", invertido)

            ' Posted from the refused page, level 1 becomes 0 to 900000.
            Dim guardado As String = Boton(navegador, invertido, "btnGuardar", "txtValorInicial", "0", "txtValorFinal", "900000")
            Assert.Contains(Exito, guardado)
            Assert.Equal(900000D, CDec(Escalar("SELECT valorFinal FROM FactorCostoControl WHERE idFactorCostoControl = 1")))

            ' The range of the next level, moved inside its own bounds, crosses no other and is saved.
            lista = Boton(navegador, guardado, "btnVolver")
            enlace = Regex.Match(lista, "href=""(EditarCostoControles\.aspx\?IdFactorCostoControl=2&amp;IdEmpresa=1)""")
            Assert.True(enlace.Success)
            edicion = navegador.Obtener("Configuracion/" & System.Net.WebUtility.HtmlDecode(enlace.Groups(1).Value))
            ' Level 2 becomes 2000000 to 9000000. It starts above level 1's new end of 900000, so
            ' the two ranges do not overlap.
            Assert.Contains(Exito, Boton(navegador, edicion, "btnGuardar", "txtValorInicial", "2000000", "txtValorFinal", "9000000"))
            Assert.Equal(9000000D, CDec(Escalar("SELECT valorFinal FROM FactorCostoControl WHERE idFactorCostoControl = 2")))
        Finally
            ' Restores both rows from the values read at the start.
            Ejecutar("UPDATE FactorCostoControl SET valorInicial = @i, valorFinal = @f WHERE idFactorCostoControl = 1",
                     New CmdParameter("@i", rango(0)), New CmdParameter("@f", rango(1)))
            Ejecutar("UPDATE FactorCostoControl SET valorInicial = @i, valorFinal = @f WHERE idFactorCostoControl = 2",
                     New CmdParameter("@i", medio(0)), New CmdParameter("@f", medio(1)))
        End Try
    End Sub

    ''' <summary>
    ''' Creates a scenario of type 1 and edits it. It then links a control objective to it and
    ''' removes the link, and finally deletes the scenario.
    ''' </summary>
    <Fact>
    Public Sub EscenarioSeCreaSeRelacionaConObjetivoYSeElimina()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim escenario As String = Unico("Escenario")
        Dim objetivo As String = Unico("Objetivo E")
        ' The objective is inserted directly with model 1, using its unique description as its
        ' code too. That lets it be found on the establish page and by id.
        Ejecutar("INSERT INTO ObjetivoControl (descripcionObjetivo, detalleObjetivo, idModelo, idEmpresa, codigo) VALUES (@d, 'Objetivo de prueba', 1, @e, @c)",
                 New CmdParameter("@d", objetivo), New CmdParameter("@e", Empresa), New CmdParameter("@c", objetivo))
        Dim idObjetivo As Integer = CInt(Escalar("SELECT idObjetivo FROM ObjetivoControl WHERE descripcionObjetivo = @d", New CmdParameter("@d", objetivo)))
        Try
            Dim lista As String = navegador.Obtener("Configuracion/ListarEscenarios.aspx?IdEmpresa=" & Empresa & "&IdTipoEscenario=1")
            Dim pagina As String = Boton(navegador, lista, "btnAgregarEscenario")
            Assert.Equal("/Configuracion/EditarEscenario.aspx", navegador.Direccion.AbsolutePath)
            ' Without a description the page must ask for a required field.
            Dim vacio As String = Boton(navegador, pagina, "btnAgregarEscenario", "txtDetalleEscenario", "Escenario de prueba")
            Assert.Contains("Campo obligatorio", vacio)
            ' Model 1 and a unique space-free code complete the form.
            Assert.Contains(Exito, Boton(navegador, vacio, "btnAgregarEscenario", "txtDescripcionEscenario", escenario,
                                         "txtDetalleEscenario", "Escenario de prueba", "drpModelo", "1", "txtCodigo", Unico("E").Replace(" ", "")))
            ' The lookup includes the scenario type, matching the IdTipoEscenario=1 the list was
            ' opened with.
            Dim idEscenario As Integer = CInt(Escalar("SELECT idEscenario FROM Escenario WHERE idEmpresa = @e AND idTipoEscenario = 1 AND descripcionEscenario = @d",
                                                      New CmdParameter("@e", Empresa), New CmdParameter("@d", escenario)))

            lista = navegador.Obtener("Configuracion/ListarEscenarios.aspx?IdEmpresa=" & Empresa & "&IdTipoEscenario=1")
            Dim edicion As String = Pulsar(navegador, lista, EnFila(lista, escenario, "lnkEditar"))
            Assert.Contains(Exito, Boton(navegador, edicion, "btnAgregarEscenario", "txtDescripcionEscenario", escenario & " editado",
                                         "txtDetalleEscenario", "Editado", "drpModelo", "1"))
            Assert.Equal(escenario & " editado", CStr(Escalar("SELECT descripcionEscenario FROM Escenario WHERE idEscenario = @s", New CmdParameter("@s", idEscenario))))

            lista = navegador.Obtener("Configuracion/ListarEscenarios.aspx?IdEmpresa=" & Empresa & "&IdTipoEscenario=1")
            Dim relaciones As String = Pulsar(navegador, lista, EnFila(lista, escenario, "lnkVerRelacion"))
            Assert.Equal("/Configuracion/ListarRelacionesEscenarioObjetivoControl.aspx", navegador.Direccion.AbsolutePath)
            Dim objetivos As String = Boton(navegador, relaciones, "btnEstablecerRelacion")
            Assert.Equal("/Configuracion/EstablecerRelEscenarioObjetivo.aspx", navegador.Direccion.AbsolutePath)
            ' Clicking the objective's row stores the pair in EscenarioObjetivo.
            objetivos = Pulsar(navegador, objetivos, EnFila(objetivos, objetivo, "lnkEstablecerRelacion"))
            Assert.Contains(RelacionExito, objetivos)
            Assert.Equal(1L, ContarRelacion("EscenarioObjetivo", "idEscenario", idEscenario, "idObjetivo", idObjetivo))

            ' Back from the establish page leads to the relation list, where the objective's row
            ' link removes the pair.
            relaciones = Boton(navegador, objetivos, "btnVolver")
            Assert.Contains(objetivo, relaciones)
            Pulsar(navegador, relaciones, EnFila(relaciones, objetivo, "lnkEliminarRelacion"))
            Assert.Equal(0L, ContarRelacion("EscenarioObjetivo", "idEscenario", idEscenario, "idObjetivo", idObjetivo))

            lista = navegador.Obtener("Configuracion/ListarEscenarios.aspx?IdEmpresa=" & Empresa & "&IdTipoEscenario=1")
            Assert.DoesNotContain(escenario, Pulsar(navegador, lista, EnFila(lista, escenario, "lnkEliminar")))
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM Escenario WHERE idEscenario = @s", New CmdParameter("@s", idEscenario)))
        Finally
            ' The objective's relation rows, every scenario whose description starts with the
            ' unique name, and the objective are removed in that order.
            Ejecutar("DELETE FROM EscenarioObjetivo WHERE idObjetivo = @o", New CmdParameter("@o", idObjetivo))
            Ejecutar("DELETE FROM Escenario WHERE descripcionEscenario LIKE @d", New CmdParameter("@d", escenario & "%"))
            Ejecutar("DELETE FROM ObjetivoControl WHERE idObjetivo = @o", New CmdParameter("@o", idObjetivo))
        End Try
    End Sub

    ''' <summary>
    ''' Creates a control objective by way of the menu and checks the required-field refusal. It
    ''' then edits it, opens the objectives report and deletes it.
    ''' </summary>
    <Fact>
    Public Sub ObjetivoDeControlSeCreaEditaYElimina()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim objetivo As String = Unico("Objetivo")
        Dim codigo As String = Unico("O").Replace(" ", "")
        Try
            Dim menu As String = navegador.Obtener("Configuracion/ElementosSGR.aspx?IdEmpresa=" & Empresa)
            Dim lista As String = Pulsar(navegador, menu, P & "lnkUrlObjControl")
            Assert.Equal("/Configuracion/ListarObjetivoControl.aspx", navegador.Direccion.AbsolutePath)
            Dim pagina As String = Boton(navegador, lista, "btnAgregarObjetivo")
            Assert.Equal("/Configuracion/EditarObjetivoControl.aspx", navegador.Direccion.AbsolutePath)

            ' The name field is left out, so the page must report a required field.
            Dim vacio As String = Boton(navegador, pagina, "btnAceptar", "txtDetalleObjetivo", "Objetivo de prueba")
            Assert.Contains("Campo obligatorio", vacio)
            Assert.Contains(Exito, Boton(navegador, vacio, "btnAceptar", "txtObjetivo", objetivo, "txtDetalleObjetivo", "Objetivo de prueba",
                                         "drpModelo", "1", "txtCodigo", codigo))
            ' The id is kept for the checks made after the description changes.
            Dim idObjetivo As Integer = CInt(Escalar("SELECT idObjetivo FROM ObjetivoControl WHERE idEmpresa = @e AND descripcionObjetivo = @d AND idModelo = 1",
                                                     New CmdParameter("@e", Empresa), New CmdParameter("@d", objetivo)))

            lista = navegador.Obtener("Configuracion/ListarObjetivoControl.aspx?IdEmpresa=" & Empresa & "&IdEstudio=")
            Dim edicion As String = Pulsar(navegador, lista, EnFila(lista, objetivo, "lnkEditar"))
            Assert.Contains(objetivo, edicion)
            Assert.Contains(Exito, Boton(navegador, edicion, "btnAceptar", "txtObjetivo", objetivo & " editado", "txtDetalleObjetivo", "Editado",
                                         "drpModelo", "1", "txtCodigo", codigo))
            Assert.Equal(objetivo & " editado", CStr(Escalar("SELECT descripcionObjetivo FROM ObjetivoControl WHERE idObjetivo = @o", New CmdParameter("@o", idObjetivo))))

            lista = navegador.Obtener("Configuracion/ListarObjetivoControl.aspx?IdEmpresa=" & Empresa & "&IdEstudio=")
            ' The report button leads to the objectives report, which must list the edited name.
            Assert.Contains(objetivo & " editado", Boton(navegador, lista, "btnReporte"))
            Assert.Equal("/Reportes/ConfiguracionEmpresa/ReporteObjetivosControl.aspx", navegador.Direccion.AbsolutePath)

            lista = navegador.Obtener("Configuracion/ListarObjetivoControl.aspx?IdEmpresa=" & Empresa & "&IdEstudio=")
            Assert.DoesNotContain(objetivo, Pulsar(navegador, lista, EnFila(lista, objetivo, "lnkEliminar")))
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM ObjetivoControl WHERE idObjetivo = @o", New CmdParameter("@o", idObjetivo)))
        Finally
            Ejecutar("DELETE FROM ObjetivoControl WHERE descripcionObjetivo LIKE @d", New CmdParameter("@d", objetivo & "%"))
        End Try
    End Sub

    ''' <summary>Clicks a LinkButton (or grid command) as __doPostBack does.</summary>

    ''' <summary>Posts the form with the given fields (names without the content prefix) and the button pressed.</summary>

    ''' <summary>The name of the control <paramref name="id"/> in the grid row that shows <paramref name="texto"/>.</summary>

    Private Shared Function CrearAmenaza(ByVal descripcion As String) As Integer
        ' Inserts a threat for the company with eventoOperativo false and the description reused
        ' as its code. It returns the id looked up by description, which relies on that
        ' description being unique.
        Ejecutar("INSERT INTO Amenaza (idEmpresa, descripcionAmenaza, detalleAmenaza, eventoOperativo, codigo) VALUES (@e, @d, 'Amenaza de prueba', false, @d)",
                 New CmdParameter("@e", Empresa), New CmdParameter("@d", descripcion))
        Return CInt(Escalar("SELECT idAmenaza FROM Amenaza WHERE descripcionAmenaza = @d", New CmdParameter("@d", descripcion)))
    End Function

    Private Shared Function CrearControl(ByVal descripcion As String) As Integer
        ' Inserts a control for the company with type, class and effectiveness 1 and the
        ' description as its code. It returns the id found by description.
        Ejecutar("INSERT INTO Control (idEmpresa, descripcionControl, detalleControl, idTipo, idClase, idEfectividadControl, codigo) VALUES (@e, @d, 'Control de prueba', 1, 1, 1, @d)",
                 New CmdParameter("@e", Empresa), New CmdParameter("@d", descripcion))
        Return CInt(Escalar("SELECT idControl FROM Control WHERE descripcionControl = @d", New CmdParameter("@d", descripcion)))
    End Function

    ''' <summary>
    ''' Counts the rows of a relation table that match both ids. Table and column names are
    ''' concatenated into the text, and callers pass literal names. The ids go in as parameters.
    ''' </summary>
    Private Shared Function ContarRelacion(ByVal tabla As String, ByVal columna1 As String, ByVal valor1 As Integer, ByVal columna2 As String, ByVal valor2 As Integer) As Long
        Return Contar("SELECT COUNT(*) FROM " & tabla & " WHERE " & columna1 & " = @a AND " & columna2 & " = @b", New CmdParameter("@a", valor1), New CmdParameter("@b", valor2))
    End Function

    ''' <summary>
    ''' Returns the first row of a query's result as an object array, used here to keep values for a
    ''' later restore. A query with no rows makes Rows(0) throw. The database obtained from the
    ''' locator is closed in Finally even on error.
    ''' </summary>
    Private Shared Function Fila(ByVal sql As String) As Object()
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Try
            Dim datos As New DataSet()
            db.ExecuteQuery(datos, sql, CommandType.Text)
            Return datos.Tables(0).Rows(0).ItemArray
        Finally
            db.Close()
        End Try
    End Function

End Class
