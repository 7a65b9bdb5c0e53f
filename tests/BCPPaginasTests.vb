Imports System.Text.RegularExpressions
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.Core.MaquinaDeEstados

''' <summary>
''' The business-continuity (BCP) pages of the running site, as the administrator uses them. Each test that writes works
''' on a company of its own, so the rows it makes and the monitoring it opens touch no other test's data.
''' </summary>
<Collection("BaseDeDatos")>
Public Class BCPPaginasTests

    ''' <summary>
    ''' Prefix that ASP.NET gives every server control inside the content area. Boton adds it to
    ''' short field names, and the tests add it by hand when they build __EVENTTARGET values or post
    ''' fields directly. For example, "btnGuardar" is posted as P &amp; "btnGuardar". If the master
    ''' page or the content placeholder were renamed, every posted name in this class would stop
    ''' reaching its control.
    ''' </summary>
    Private Const P As String = "ctl00$ContenidoPrincipal$"
    ''' <summary>
    ''' Required-field message the pages render. Tests check for it with Assert.Contains on the
    ''' returned HTML, so the text must match the page's wording character for character.
    ''' </summary>
    Private Const Obligatorio As String = "Este campo es obligatorio."
    ''' <summary>
    ''' Success message shown after a save. Most write steps assert it before they read the
    ''' database, so a failed save is reported as a missing message rather than as a later cast
    ''' error on an absent row.
    ''' </summary>
    Private Const Exito As String = "La información se guardó correctamente."

    ''' <summary>Clicks a LinkButton (or grid command) as __doPostBack does.</summary>

    ''' <summary>Posts the form with the given fields (names without the content prefix) and the button pressed.</summary>
    Private Shared Function Boton(ByVal navegador As SitioTests.Navegador, ByVal pagina As String, ByVal boton_ As String, ByVal ParamArray campos() As String) As String
        ' Seeds the post data with the pressed button under its full name. The value is the
        ' button's own short id, which only needs to be non-empty so that the posted form names
        ' the button. For example, Boton(n, p, "btnAceptar") starts the data as {P & "btnAceptar":
        ' "btnAceptar"}.
        Dim valores As New Dictionary(Of String, String) From {{P & boton_, boton_}}
        ' campos holds name/value pairs, so the loop steps by two. An odd count makes campos(i +
        ' 1) run past the end and throw. With no fields, only the button is posted. For example,
        ' ("txtCodigo", "A1") adds one entry.
        For i As Integer = 0 To campos.Length - 1 Step 2
            ' Names that already start with "ctl00$" are used whole; these are the grid-row names
            ' EnFila returns, which carry their own row segment. Short names get P added in front.
            ' Writing through the dictionary indexer means a repeated name keeps its last value,
            ' and a field named like the button would replace the button's entry.
            valores(If(campos(i).StartsWith("ctl00$"), campos(i), P & campos(i))) = campos(i + 1)
        Next
        ' pagina is passed as the page whose form is being submitted, and the posted values go to
        ' the address Actual gives for the navigator. The HTML that comes back is returned so
        ' callers can chain presses, as in Boton(navegador, Boton(...), "btnVolver").
        Return navegador.Enviar(Actual(navegador), pagina, valores)
    End Function

    ''' <summary>The name of the control <paramref name="id"/> in the grid row that shows <paramref name="texto"/>.</summary>
    Private Shared Function EnFila(ByVal pagina As String, ByVal texto As String, ByVal id As String) As String
        ' Splits the page into rows. The tempered token (?:(?!</tr>).)* lets a match end at the
        ' first </tr> after its <tr>, and Singleline lets "." cross line breaks. A row holding a
        ' nested table is therefore cut at the inner table's first </tr>.
        For Each fila As Match In Regex.Matches(pagina, "<tr[^>]*>(?:(?!</tr>).)*</tr>", RegexOptions.Singleline)
            ' Plain substring test. The first row containing texto is the one searched, so texto
            ' "Actividad" also matches a row showing any longer text that contains that word.
            ' Callers depend on their text appearing in the intended row before any other row that
            ' has the control.
            If fila.Value.Contains(texto) Then
                ' Looks for the control in the two ways the grid renders it. A LinkButton appears
                ' as __doPostBack(&#39;name&#39;...) with HTML-encoded quotes, and an input
                ' appears as name="...". The captured name runs up to "$" & id. For example, a row
                ' holding name="ctl00$ContenidoPrincipal$grd$ctl02$chkCategoria" with id
                ' "chkCategoria" yields that whole name. id is placed in the pattern unescaped, so
                ' it must be plain letters.
                Dim objetivo As Match = Regex.Match(fila.Value, "(?:__doPostBack\(&#39;|name="")([^&""]*\$" & id & ")(?:&#39;|"")")
                ' A row that shows the text but has no such control, such as a header, is skipped
                ' and the search moves on to later rows.
                If objetivo.Success Then Return objetivo.Groups(1).Value
            End If
        Next
        ' Failing here with the searched text tells the test run which row was missing. Otherwise
        ' the test would post an empty control name and fail somewhere less clear.
        Throw New Xunit.Sdk.XunitException("No row shows " & texto)
    End Function

    ''' <summary>A company of the test's own, with the sector, type and method of company 1.</summary>
    Private Shared Function NuevaEmpresa() As Integer
        ' Copies sector, type and method from company 1 through INSERT … SELECT, using a unique
        ' name and code. SCOPE_IDENTITY returns the new key as a numeric, hence CInt. If company 1
        ' is absent, the SELECT inserts nothing and there is no id to convert, so every test that
        ' needs a company fails at its first line.
        Return CInt(Escalar("INSERT INTO Empresa (nombreEmpresa, codigo, idSector, idTipoEmpresa, idMetodo) " &
                            "SELECT @nombre, @codigo, idSector, idTipoEmpresa, idMetodo FROM Empresa WHERE idEmpresa = 1; SELECT SCOPE_IDENTITY()",
                            New CmdParameter("@nombre", Unico("Empresa BCP")), New CmdParameter("@codigo", Unico("B"))))
    End Function

    ''' <summary>Removes the company and every BCP row the screens made for it.</summary>
    Private Shared Sub BorrarEmpresa(ByVal idEmpresa As Integer)
        ' The one company-id parameter that every delete below filters on, directly or through a
        ' subquery.
        Dim e As New CmdParameter("@e", idEmpresa)
        ' Exposure tables that hold only a monitoring id. They are cleared first, while the
        ' company's MonitoreoBcp rows still exist for the subquery to find them. The same holds
        ' for the list below: MonitoreoBcp is deleted only near its end.
        For Each tabla As String In {"ExpoRiesgoActividadCategoria", "ExpoRiesgoAreaCategoria", "ExpoRiesgoCategoriaEnActividad", "ExpoRiesgoCategoriaEnArea",
                                      "ExpoRiesgoCategoriaEnTipoArea", "ExpoRiesgoReqActividad", "ExpoRiesgoReqArea", "ExpoRiesgoReqCategoriaActividad",
                                      "ExpoRiesgoReqCategoriaArea", "ExpoRiesgoReqCategoriaEnActividad", "ExpoRiesgoReqCategoriaEnArea", "ExpoRiesgoReqCategoriaEnTipoArea",
                                      "ExpoRiesgoReqTipoArea", "ExpoRiesgoRequerimientoEnTipoArea", "ExpoRiesgoTipoArea", "ExpoRiesgoTipoAreaCategoria"}
            ' Each table name comes from the fixed list above; only the company id is a parameter.
            Escalar("DELETE FROM " & tabla & " WHERE idMonitoreoBcp IN (SELECT idMonitoreoBcp FROM MonitoreoBcp WHERE idEmpresa = @e)", e)
        Next
        ' Order is load-bearing. Child rows are found through their parent's company column, so
        ' each child delete comes before its parent's delete. Examples are RequerimientoCategoria
        ' before RequerimientoBcp, and RecordatorioBcpFuncionario before RecordatorioBcp, before
        ' AccionMejoramientoBcp, before PlanMejoramientoBcp. Deleting a parent earlier would leave
        ' the child's subquery matching nothing, and those rows would stay behind. The
        ' state-history rows are keyed by the company id as idInstancia together with a process
        ' number.
        For Each sql As String In {
                "DELETE FROM RequerimientoCategoria WHERE idRequerimientoBcp IN (SELECT idRequerimientoBcp FROM RequerimientoBcp WHERE idEmpresa = @e)",
                "DELETE FROM ActividadRequerimiento WHERE idActividadCritica IN (SELECT idActividadCritica FROM ActividadCritica WHERE idEmpresa = @e)",
                "DELETE FROM ActividadArea WHERE idActividadCritica IN (SELECT idActividadCritica FROM ActividadCritica WHERE idEmpresa = @e)",
                "DELETE FROM Oficina WHERE idArea IN (SELECT idArea FROM AreaOrganizacional WHERE idEmpresa = @e)",
                "DELETE FROM RequerimientoBcp WHERE idEmpresa = @e",
                "DELETE FROM ActividadCritica WHERE idEmpresa = @e",
                "DELETE FROM AreaOrganizacional WHERE idEmpresa = @e",
                "DELETE FROM TipoArea WHERE idEmpresa = @e",
                "DELETE FROM CategoriaBcp WHERE idEmpresa = @e",
                "DELETE FROM CategoriaRiesgo WHERE idEmpresa = @e",
                "DELETE FROM ModRiesgo WHERE idEmpresa = @e",
                "DELETE FROM RecordatorioBcpFuncionario WHERE idAlertaBcp IN (SELECT r.idAlertaBcp FROM RecordatorioBcp r JOIN AccionMejoramientoBcp a ON a.idAccionMejoramientoBcp = r.idAccionMejoramientoBcp JOIN PlanMejoramientoBcp p ON p.idPlanMejoramientoBcp = a.idPlanMejoramientoBcp WHERE p.idEmpresa = @e)",
                "DELETE FROM RecordatorioBcp WHERE idAccionMejoramientoBcp IN (SELECT a.idAccionMejoramientoBcp FROM AccionMejoramientoBcp a JOIN PlanMejoramientoBcp p ON p.idPlanMejoramientoBcp = a.idPlanMejoramientoBcp WHERE p.idEmpresa = @e)",
                "DELETE FROM MotivoEstadoAccionBcp WHERE idAccionMejoramientoBcp IN (SELECT a.idAccionMejoramientoBcp FROM AccionMejoramientoBcp a JOIN PlanMejoramientoBcp p ON p.idPlanMejoramientoBcp = a.idPlanMejoramientoBcp WHERE p.idEmpresa = @e)",
                "DELETE FROM AccionMejoramientoBcp WHERE idPlanMejoramientoBcp IN (SELECT idPlanMejoramientoBcp FROM PlanMejoramientoBcp WHERE idEmpresa = @e)",
                "DELETE FROM PlanMejoramientoBcp WHERE idEmpresa = @e",
                "DELETE FROM OficinaMotivoIncumplimientoBcp WHERE idMonitoreoBcp IN (SELECT idMonitoreoBcp FROM MonitoreoBcp WHERE idEmpresa = @e)",
                "DELETE FROM MotivoIncumplimientoBcp WHERE idMonitoreoBcp IN (SELECT idMonitoreoBcp FROM MonitoreoBcp WHERE idEmpresa = @e)",
                "DELETE FROM GuiaCumplimientoRequerimiento WHERE idMonitoreoBcp IN (SELECT idMonitoreoBcp FROM MonitoreoBcp WHERE idEmpresa = @e)",
                "DELETE FROM OficinaCategoriaBcp WHERE idOficinaMonitoreoBcp IN (SELECT om.idOficinaMonitoreoBcp FROM OficinaMonitoreoBcp om JOIN MonitoreoBcp m ON m.idMonitoreoBcp = om.idMonitoreoBcp WHERE m.idEmpresa = @e)",
                "DELETE FROM OficinaMonitoreoBcp WHERE idMonitoreoBcp IN (SELECT idMonitoreoBcp FROM MonitoreoBcp WHERE idEmpresa = @e)",
                "DELETE FROM AreaMonitoreoBcp WHERE idMonitoreoBcp IN (SELECT idMonitoreoBcp FROM MonitoreoBcp WHERE idEmpresa = @e)",
                "DELETE FROM ActividadMonitoreoBcp WHERE idMonitoreoBcp IN (SELECT idMonitoreoBcp FROM MonitoreoBcp WHERE idEmpresa = @e)",
                "DELETE FROM TipoAreaMonitoreoBcp WHERE idMonitoreoBcp IN (SELECT idMonitoreoBcp FROM MonitoreoBcp WHERE idEmpresa = @e)",
                "DELETE FROM CategoriaMonitoreoBcp WHERE idMonitoreoBcp IN (SELECT idMonitoreoBcp FROM MonitoreoBcp WHERE idEmpresa = @e)",
                "DELETE FROM ActividadOficina WHERE idActividadCritica IN (SELECT idActividadCritica FROM ActividadCritica WHERE idEmpresa = @e)",
                "DELETE FROM MonitoreoBcp WHERE idEmpresa = @e",
                "DELETE FROM RespuestaEmpresa WHERE idEmpresa = @e",
                "DELETE FROM PrioridadAccionTratamiento WHERE idEmpresa = @e",
                "DELETE FROM EstadoRecomendacion WHERE idEmpresa = @e",
                "DELETE FROM AlternativaTratamiento WHERE idEmpresa = @e",
                "DELETE FROM DescripcionModificada WHERE idEmpresa = @e",
                "DELETE FROM ProtExistenteRiesgoResidualEmpresa WHERE idEmpresa = @e",
                "DELETE FROM ZonaGeografica WHERE idEmpresa = @e",
                "DELETE FROM ME_InstanciaHistorico WHERE idInstancia = @e AND idProceso = 2",
                "DELETE FROM EfectividadTratamiento WHERE idEmpresa = @e",
                "DELETE FROM Funcionario WHERE idEmpresa = @e",
                "DELETE FROM Cargo WHERE idEmpresa = @e",
                "DELETE FROM Empresa WHERE idEmpresa = @e"}
            ' Runs every statement in list order, whether or not the test wrote to that table.
            ' Deletes that find no rows are harmless, so one cleanup serves every test, including
            ' a test that failed partway through.
            Escalar(sql, e)
        Next
    End Sub

    ''' <summary>A risk category made on the BCP category page and chosen for BCP; returns its id.</summary>
    Private Shared Function CategoriaElegida(ByVal navegador As SitioTests.Navegador, ByVal idEmpresa As Integer, ByVal nombre As String) As Integer
        ' Starts on the company's category page, so the category is created through the screen and
        ' its validation rather than inserted directly.
        Dim pagina As String = navegador.Obtener("BCP/EditarCategoriaBcp.aspx?IdEmpresa=" & idEmpresa)
        ' The code is made unique so repeated runs and parallel companies never share a category
        ' code. The name is the caller's, so the caller can find the row again.
        pagina = Boton(navegador, pagina, "btnAgregarCategoria", "txtDescripcionCategoria", nombre, "txtDetalleCategoria", "detalle", "txtCodigo", Unico("C"))
        Assert.Contains(Exito, pagina)
        ' The page does not show the new id, so it is read back by company and description. This
        ' relies on the name being unique within the company.
        Dim idCategoria As Integer = CInt(Escalar("SELECT idCategoriaRiesgo FROM CategoriaRiesgo WHERE idEmpresa = @e AND descripcionCategoria = @d",
                                                 New CmdParameter("@e", idEmpresa), New CmdParameter("@d", nombre)))
        pagina = navegador.Obtener("BCP/SeleccionarCategoriasPropiasParaBCP.aspx?IdEmpresa=" & idEmpresa)
        ' Ticks the checkbox in the row that shows the name. "on" is what a browser posts for a
        ' checked box that has no value attribute. Boxes left unticked are simply absent from the
        ' post, which CategoriaSeCreaYSeEligeParaBcp uses to untick.
        pagina = Boton(navegador, pagina, "btnAceptar", EnFila(pagina, nombre, "chkCategoria"), "on")
        Assert.Contains(Exito, pagina)
        ' Returns the CategoriaRiesgo id, not the CategoriaBcp id that the ticking creates.
        Return idCategoria
    End Function

    ''' <summary>Opens today's compliance monitoring of the company on its page; returns the monitoring's id.</summary>
    Private Shared Function AbrirMonitoreo(ByVal navegador As SitioTests.Navegador, ByVal idEmpresa As Integer) As Integer
        Dim pagina As String = navegador.Obtener("BCP/MonitoreoCumplimientoBcp.aspx?IdEmpresa=" & idEmpresa)
        ' Takes the first option with a non-empty value. The pattern's [^"]+ skips the list's
        ' blank entry (value=""), so the first dated entry is used as today's date.
        Dim hoy As String = Regex.Match(pagina, "<option value=""([^""]+)""").Groups(1).Value
        ' The returned page is not needed; the result is read from the database instead.
        Boton(navegador, pagina, "btnGuardar", "drpFechaMonitoreo", hoy)
        ' Looks up the company's open monitoring (estado = 1).
        ' PlaneacionDelSeguimientoGuardaEncargadosYFechas calls this method a second time after
        ' the round is complete and ignores its result.
        Return CInt(Escalar("SELECT idMonitoreoBcp FROM MonitoreoBcp WHERE idEmpresa = @e AND estado = 1", New CmdParameter("@e", idEmpresa)))
    End Function

    ''' <summary>
    ''' A company ready for a compliance monitoring: its answer, protection, priority and action-state scales and logo copied from company 1, two treatment
    ''' alternatives with their own wording, and one area of one
    ''' type, in a zone, with its own office, one key activity and one requirement weighed 100 on one BCP category. Returns the area's name.
    ''' </summary>
    Private Shared Function ConfiguracionBcp(ByVal idEmpresa As Integer) As String
        ' One parameter holds the company id for every statement in this setup.
        Dim e As New CmdParameter("@e", idEmpresa)
        ' Unique so this company's area name can be searched in pages and in SQL (for example
        ' WHERE nombreArea = @n) without matching other tests' rows.
        Dim area As String = Unico("Area")
        ' The logo is copied from company 1; the report pages render it as part of the company
        ' header.
        Escalar("UPDATE Empresa SET logo = (SELECT logo FROM Empresa WHERE idEmpresa = 1) WHERE idEmpresa = @e", e)
        ' Answer scale copied from company 1. Its texts ("Se cumple siempre", "Se cumple
        ' parcialmente", "No se cumple") are what the guide tests look up in the answer dropdown.
        Escalar("INSERT INTO RespuestaEmpresa (idDescripcion, idDescripcionA, idEmpresa, idRespuesta) SELECT idDescripcion, idDescripcionA, @e, idRespuesta FROM RespuestaEmpresa WHERE idEmpresa = 1", e)
        ' Protection and residual-risk scale copied, so the results pages can value the answers
        ' for this company.
        Escalar("INSERT INTO ProtExistenteRiesgoResidualEmpresa (idEmpresa, idProteccion, idDescripcionPE, idDescripcionRR) SELECT @e, idProteccion, idDescripcionPE, idDescripcionRR FROM ProtExistenteRiesgoResidualEmpresa WHERE idEmpresa = 1", e)
        ' Priority scale copied. Improvement actions pick "Alta" from it by text.
        Escalar("INSERT INTO PrioridadAccionTratamiento (idEmpresa, idDescripcion) SELECT @e, idDescripcion FROM PrioridadAccionTratamiento WHERE idEmpresa = 1", e)
        ' Action-state scale and its values copied.
        ' SeguimientoGuardaEfectividadYEstadoDeLaAccionConSuMotivo reads "Pendiente" and "En
        ' ejecuci…" from it.
        Escalar("INSERT INTO EstadoRecomendacion (idEmpresa, idDescripcion, valorRecomendacion) SELECT @e, idDescripcion, valorRecomendacion FROM EstadoRecomendacion WHERE idEmpresa = 1", e)
        ' Each alternative first needs its own DescripcionModificada text row; that row's new id
        ' becomes the alternative's description. "Reducir" is the option NuevaAccion and
        ' ActividadPocoProtegida choose by its visible text.
        For Each texto As String In {"Evitar", "Reducir"}
            Dim idDescripcion As Integer = CInt(Escalar("INSERT INTO DescripcionModificada (texto, idEmpresa) VALUES (@t, @e); SELECT SCOPE_IDENTITY()", e, New CmdParameter("@t", texto)))
            Escalar("INSERT INTO AlternativaTratamiento (idEmpresa, idDescripcion) VALUES (@e, @d)", e, New CmdParameter("@d", idDescripcion))
        Next
        ' One zone is enough; both the area and its office point at it.
        Dim idZona As Integer = CInt(Escalar("INSERT INTO ZonaGeografica (nombreZona, idEmpresa, codigo) VALUES ('Zona', @e, 'Z'); SELECT SCOPE_IDENTITY()", e))
        ' Unique type name. Tests later read it back through the area's idTipoArea to look for it
        ' in reports.
        Dim idTipo As Integer = CInt(Escalar("INSERT INTO TipoArea (descripcionTipoArea, idEmpresa, detalleTipoArea) VALUES (@t, @e, 'd'); SELECT SCOPE_IDENTITY()", e, New CmdParameter("@t", Unico("Tipo"))))
        ' The area is internal, has tieneOficinas false, and is linked to the zone and the type.
        ' Its name is what the method returns.
        Dim idArea As Integer = CInt(Escalar("INSERT INTO AreaOrganizacional (idEmpresa, nombreArea, descripcionArea, interna, codigo, tieneOficinas, idZona, idTipoArea) " &
                                             "VALUES (@e, @n, 'd', true, 'A', false, @z, @t); SELECT SCOPE_IDENTITY()", e, New CmdParameter("@n", area), New CmdParameter("@z", idZona), New CmdParameter("@t", idTipo)))
        ' The office takes the area's own name. EnFila(pagina, area, "lnkResponder") on the guide
        ' list therefore finds the office's row by the area's name. OficinaEnMonitoreo finds the
        ' office by idArea.
        Escalar("INSERT INTO Oficina (nombreOficina, idArea, idZona, codigo, descripcionOficina, creadaPorUsuario) VALUES (@n, @a, @z, 'A', 'd', false)",
                New CmdParameter("@n", area), New CmdParameter("@a", idArea), New CmdParameter("@z", idZona))
        ' The activity's unique text is used here, while tests search its row with the substring
        ' "Actividad". With one activity per company, only one row in the guide can match.
        Dim idActividad As Integer = CInt(Escalar("INSERT INTO ActividadCritica (descripcionActividad, idEmpresa, detalleActividad) VALUES (@d, @e, 'd'); SELECT SCOPE_IDENTITY()", e, New CmdParameter("@d", Unico("Actividad"))))
        Dim idRequerimiento As Integer = CInt(Escalar("INSERT INTO RequerimientoBcp (descripcionRequerimiento, idEmpresa, detalleRequerimiento, codigo) VALUES (@d, @e, 'd', 'R'); SELECT SCOPE_IDENTITY()", e, New CmdParameter("@d", Unico("Requerimiento"))))
        ' seleccionBcp = true marks this model as the one BCP uses.
        ' GuiaRespondidaDaProteccionYExposicionPorTipoDeArea switches the flag off and back on
        ' around a service call.
        Dim idModelo As Integer = CInt(Escalar("INSERT INTO ModRiesgo (nombreModalidad, idEmpresa, descripcionModalidad, codigo, seleccionBcp) VALUES ('Modelo', @e, 'd', 'M', true); SELECT SCOPE_IDENTITY()", e))
        ' Category in that model, with a unique description that tests read back to look for it in
        ' pages.
        Dim idCategoria As Integer = CInt(Escalar("INSERT INTO CategoriaRiesgo (idEmpresa, idModRiesgo, descripcionCategoria, detalleCategoria, codigo) VALUES (@e, @m, @d, 'd', 'C'); SELECT SCOPE_IDENTITY()", e, New CmdParameter("@m", idModelo), New CmdParameter("@d", Unico("Categoria"))))
        ' Makes the category active for BCP; requirement weights hang off this CategoriaBcp id,
        ' not off the CategoriaRiesgo id.
        Dim idCategoriaBcp As Integer = CInt(Escalar("INSERT INTO CategoriaBcp (idCategoriaRiesgo, idEmpresa, activo, codigoCategoria) VALUES (@c, @e, true, 'C'); SELECT SCOPE_IDENTITY()", e, New CmdParameter("@c", idCategoria)))
        ' Weight 100 on the single category. A later test lowers it to 50 to check the halving of
        ' exposure.
        Escalar("INSERT INTO RequerimientoCategoria (idCategoriaBcp, idRequerimientoBcp, pesoCategoria) VALUES (@c, @r, 100)", New CmdParameter("@c", idCategoriaBcp), New CmdParameter("@r", idRequerimiento))
        ' Activity placed in the area, so the area's office gets a guide question for it.
        Escalar("INSERT INTO ActividadArea (idArea, idActividadCritica) VALUES (@a, @c)", New CmdParameter("@a", idArea), New CmdParameter("@c", idActividad))
        ' Activity tied to the requirement. Together with the two links above, the office's guide
        ' has exactly one question.
        Escalar("INSERT INTO ActividadRequerimiento (idRequerimientoBcp, idActividadCritica) VALUES (@r, @c)", New CmdParameter("@r", idRequerimiento), New CmdParameter("@c", idActividad))
        Return area
    End Function

    ''' <summary>Adds the company's one office to today's monitoring on the guide page; returns the office's id.</summary>
    Private Shared Function OficinaEnMonitoreo(ByVal navegador As SitioTests.Navegador, ByVal idEmpresa As Integer) As Integer
        ' Guide-generation page, where offices are added to the open monitoring area by area.
        Dim pagina As String = navegador.Obtener("BCP/GenerarGuiasCumplimiento.aspx?IdEmpresa=" & idEmpresa)
        ' First numeric option of the page, taken as the area to add. With one area in the company
        ' there is no other choice. In GuiasRespondidasEnParteDejanElPasoAbiertoHastaLaUltima, the
        ' id returned is whichever area the list offers first.
        Dim idArea As String = Regex.Match(pagina, "<option value=""(\d+)""").Groups(1).Value
        ' Posts the area dropdown as the event target, as the browser's auto-postback would. The
        ' page can then load that area's offices before the add button is pressed.
        pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", P & "drpAreas"}, {"__EVENTARGUMENT", ""}, {P & "drpAreas", idArea}})
        ' Posts the add button with the same area still selected, so the add applies to the area
        ' just loaded.
        Boton(navegador, pagina, "btnAgregar", "drpAreas", idArea)
        ' Finds the office through its area. ConfiguracionBcp gives each area a single office, so
        ' the lookup has one row.
        Return CInt(Escalar("SELECT idOficina FROM Oficina WHERE idArea = @a", New CmdParameter("@a", CInt(idArea))))
    End Function

    ''' <summary>Answers the office's one requirement with <paramref name="respuesta"/> and gives a new reason for falling short.</summary>
    Private Shared Sub ResponderConMotivo(ByVal navegador As SitioTests.Navegador, ByVal idOficina As Integer, ByVal idMonitoreo As Integer, ByVal respuesta As String)
        ' Opens the guide of this office for this monitoring directly by its query string.
        Dim pagina As String = navegador.Obtener("BCP/ResponderGuiaBcp.aspx?IdOficina=" & idOficina & "&IdMonitoreoBcp=" & idMonitoreo)
        ' Opens the answer row of the single question, found by the substring "Actividad".
        pagina = Pulsar(navegador, pagina, EnFila(pagina, "Actividad", "lnkResponder"))
        ' Full name of the answer dropdown inside the grid, used both as the event target and as
        ' the posted field.
        Dim lista As String = Regex.Match(pagina, "name=""([^""]*\$drpRespuestasMonitoreo)""").Groups(1).Value
        ' Option value for the visible answer text. The text goes into the regex unescaped, so it
        ' must contain no pattern characters; the answer texts used here are plain words.
        Dim valor As String = Regex.Match(pagina, "<option value=""(\d+)"">" & respuesta & "</option>").Groups(1).Value
        ' Choosing an unmet answer posts back and moves to the reason page, as
        ' GuiaDeCumplimientoSeGeneraRespondeYAnaliza asserts.
        pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", lista}, {"__EVENTARGUMENT", ""}, {lista, valor}})
        ' The inner press opens the reason form, and the outer one saves a reason with the text
        ' "Motivo".
        pagina = Boton(navegador, Boton(navegador, pagina, "btnAgregar"), "btnAgregarMotivo", "txtDescripcionMotivo", "Motivo")
        ' Back from the reason form to the reason list, where the new reason can be ticked.
        pagina = Boton(navegador, pagina, "btnVolver")
        ' Leaves the reason page with the reason ticked. Without a ticked reason the page refuses
        ' with "Debe seleccionar al menos un motivo.". The row is found by the substring "Motivo",
        ' and rows without a chkMotivo box are skipped.
        Boton(navegador, pagina, "btnVolver", EnFila(pagina, "Motivo", "chkMotivo"), "on")
        ' Returns to the guide list for the company. The company id is read from the monitoring
        ' because the method only receives office and monitoring ids.
        ' GuiasRespondidasEnParteDejanElPasoAbiertoHastaLaUltima checks the step's state after
        ' this same visit.
        navegador.Obtener("BCP/ListarGuiasBcpParaResponder.aspx?IdEmpresa=" & CInt(Escalar("SELECT idEmpresa FROM MonitoreoBcp WHERE idMonitoreoBcp = @m", New CmdParameter("@m", idMonitoreo))))
    End Sub

    <Fact>
    Public Sub MenuBcpLlevaAlMantenimientoYASusListas()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim inicio As String = navegador.Obtener("Configuracion/ListarEmpresas.aspx")
        ' The module link on the company list is posted by its full control name, without a grid
        ' row.
        Dim bcp As String = Pulsar(navegador, inicio, P & "lnkUrlModuloBCP")
        Assert.Equal("/BCP/PaginaPrincipalBCP.aspx", navegador.Direccion.AbsolutePath)
        ' The check stops before the accented letter, so it passes however the page encodes "ó".
        ' "En ejecuci" and "Recordar la revisi" below cut their texts short the same way.
        Assert.Contains("Empresa de demostraci", bcp)

        Dim mantenimiento As String = Pulsar(navegador, bcp, P & "lnkMantenimientoBCP")
        Assert.Equal("/BCP/MantenimientoBCP.aspx", navegador.Direccion.AbsolutePath)
        Dim areas As String = Pulsar(navegador, mantenimiento, P & "lnkUrlArea")
        Assert.Equal("/BCP/ListarAreasBCP.aspx", navegador.Direccion.AbsolutePath)
        ' Company 1 is carried to the list page in the query string.
        Assert.Equal("?IdEmpresa=1", navegador.Direccion.Query)
        ' btnVolver on the area list leads back to the maintenance menu, where the next link is
        ' followed.
        mantenimiento = Boton(navegador, areas, "btnVolver")
        Assert.Equal("/BCP/MantenimientoBCP.aspx", navegador.Direccion.AbsolutePath)
        Pulsar(navegador, mantenimiento, P & "lnkRequerimientos")
        Assert.Equal("/BCP/ListarRequerimientosBcp.aspx", navegador.Direccion.AbsolutePath)

        ' A direct GET with the company id reopens the BCP home page, so the monitoring link can
        ' be followed from a fresh form.
        bcp = navegador.Obtener("BCP/PaginaPrincipalBCP.aspx?IdEmpresa=1")
        Pulsar(navegador, bcp, P & "lnkMonitoreoBCP")
        Assert.Equal("/BCP/MonitoreoCumplimientoBcp.aspx", navegador.Direccion.AbsolutePath)
    End Sub

    <Fact>
    Public Sub AreaYTipoDeAreaSeCreanRelacionanEditanYEliminan()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim area As String = Unico("Area")
            Dim tipo As String = Unico("Tipo")
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim pagina As String = navegador.Obtener("BCP/EditarAreaBCP.aspx?IdEmpresa=" & idEmpresa)
            ' Same post as the next one, but with an empty name. Only the required-field message
            ' is expected; the test does not check that no row was written at this point.
            pagina = Boton(navegador, pagina, "btnAgregarArea", "rblTipoArea", "True", "txtNombreArea", "", "txtDescripcionArea", "d", "txtCodigo", "A1", "rblTieneOficinas", "True")
            Assert.Contains(Obligatorio, pagina)
            pagina = Boton(navegador, pagina, "btnAgregarArea", "rblTipoArea", "True", "txtNombreArea", area, "txtDescripcionArea", "d", "txtCodigo", "A1", "rblTieneOficinas", "True")
            Assert.Contains(Exito, pagina)
            ' The area's id is read back by company and name; later steps compare its idTipoArea.
            Dim idArea As Integer = CInt(Escalar("SELECT idArea FROM AreaOrganizacional WHERE idEmpresa = @e AND nombreArea = @n",
                                                New CmdParameter("@e", idEmpresa), New CmdParameter("@n", area)))

            pagina = navegador.Obtener("BCP/EditarTipoDeArea.aspx?IdEmpresa=" & idEmpresa)
            pagina = Boton(navegador, pagina, "btnAceptar", "txtTipoArea", tipo, "txtDetalleTipoArea", "detalle")
            Assert.Contains(Exito, pagina)
            Dim idTipo As Integer = CInt(Escalar("SELECT idTipoArea FROM TipoArea WHERE idEmpresa = @e AND descripcionTipoArea = @n",
                                                New CmdParameter("@e", idEmpresa), New CmdParameter("@n", tipo)))

            pagina = navegador.Obtener("BCP/ListarTiposDeArea.aspx?IdEmpresa=" & idEmpresa)
            ' Opens the relations of the new type from its own row on the type list.
            pagina = Pulsar(navegador, pagina, EnFila(pagina, tipo, "lnkVerrelacion"))
            Assert.Equal("/BCP/ListarRelacionesTipoAreaArea.aspx", navegador.Direccion.AbsolutePath)
            ' Switches the relation page to the list of areas that can be linked.
            pagina = Boton(navegador, pagina, "btnEstablecerRelacion")
            ' Linking from the area's row writes the type onto the area itself, which the next
            ' assertion reads.
            pagina = Pulsar(navegador, pagina, EnFila(pagina, area, "lnkEstablecerrelacion"))
            Assert.Equal(idTipo, CInt(Escalar("SELECT idTipoArea FROM AreaOrganizacional WHERE idArea = @a", New CmdParameter("@a", idArea))))
            pagina = Boton(navegador, pagina, "btnVolver")
            Assert.Equal("/BCP/ListarRelacionesTipoAreaArea.aspx", navegador.Direccion.AbsolutePath)
            ' Deleting the relation clears the area's type to NULL and keeps the area, as the
            ' DBNull check shows.
            pagina = Pulsar(navegador, pagina, EnFila(pagina, area, "lnkEliminar"))
            Assert.Equal(DBNull.Value, Escalar("SELECT idTipoArea FROM AreaOrganizacional WHERE idArea = @a", New CmdParameter("@a", idArea)))

            ' An edit keeps the area internal: the page reads the type back from the row it shows.
            pagina = navegador.Obtener("BCP/ListarAreasBCP.aspx?IdEmpresa=" & idEmpresa)
            pagina = Pulsar(navegador, pagina, EnFila(pagina, area, "lnkEditar"))
            Assert.Contains("Interna", pagina)
            ' Only name and description are posted, with no rblTipoArea field. The area staying
            ' internal (checked below by "AND interna") shows that the page kept that value from
            ' the row it loaded.
            pagina = Boton(navegador, pagina, "btnAgregarArea", "txtNombreArea", area & " editada", "txtDescripcionArea", "d2")
            Assert.Contains(Exito, pagina)
            Assert.Equal(1L, CLng(Escalar("SELECT COUNT(*) FROM AreaOrganizacional WHERE idArea = @a AND nombreArea = @n AND interna",
                                         New CmdParameter("@a", idArea), New CmdParameter("@n", area & " editada"))))

            pagina = navegador.Obtener("BCP/ListarAreasBCP.aspx?IdEmpresa=" & idEmpresa)
            ' Deleting from the area list removes the row itself, not just a relation.
            Pulsar(navegador, pagina, EnFila(pagina, area & " editada", "lnkEliminar"))
            Assert.Equal(0L, CLng(Escalar("SELECT COUNT(*) FROM AreaOrganizacional WHERE idArea = @a", New CmdParameter("@a", idArea))))
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    <Fact>
    Public Sub ActividadYRequerimientoConPesosSeCreanYRelacionan()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim navegador As SitioTests.Navegador = Ingresar()
            ' A category chosen for BCP must exist first; the weight page offers one weight field
            ' per category, and this test fills one.
            Dim idCategoria As Integer = CategoriaElegida(navegador, idEmpresa, Unico("Categoria"))
            Dim requerimiento As String = Unico("Requerimiento")
            Dim actividad As String = Unico("Actividad")
            Dim codigo As String = Unico("R")

            Dim pagina As String = navegador.Obtener("BCP/EditarRequerimientoBcp.aspx?IdEmpresa=" & idEmpresa)
            ' Adding a requirement moves straight to the weight page, as the next assertion shows.
            pagina = Boton(navegador, pagina, "btnAgregar", "txtDescripcionRequerimiento", requerimiento, "txtDetalleRequerimiento", "detalle", "txtCodigo", codigo)
            Assert.Equal("/BCP/AsignarPesosDeCategoriasARequerimiento.aspx", navegador.Direccion.AbsolutePath)
            Dim idRequerimiento As Integer = CInt(Escalar("SELECT idRequerimientoBcp FROM RequerimientoBcp WHERE idEmpresa = @e AND descripcionRequerimiento = @d",
                                                         New CmdParameter("@e", idEmpresa), New CmdParameter("@d", requerimiento)))
            ' Name of the first weight field. There is a single category here, so it is the only
            ' one.
            Dim peso As String = Regex.Match(pagina, "name=""(ctl00\$[^""]*\$txtValor)""").Groups(1).Value
            ' An empty weight saves nothing: no RequerimientoCategoria row appears.
            pagina = Boton(navegador, pagina, "btnAceptar", peso, "")
            Assert.Equal(0L, CLng(Escalar("SELECT COUNT(*) FROM RequerimientoCategoria WHERE idRequerimientoBcp = @r", New CmdParameter("@r", idRequerimiento))))
            ' A weight of 100 is stored for the category, found through CategoriaBcp because the
            ' weight row holds the CategoriaBcp id.
            pagina = Boton(navegador, pagina, "btnAceptar", peso, "100")
            Assert.Contains(Exito, pagina)
            Assert.Equal(100, CInt(Escalar("SELECT rc.pesoCategoria FROM RequerimientoCategoria rc JOIN CategoriaBcp cb ON cb.idCategoriaBcp = rc.idCategoriaBcp " &
                                           "WHERE rc.idRequerimientoBcp = @r AND cb.idCategoriaRiesgo = @c", New CmdParameter("@r", idRequerimiento), New CmdParameter("@c", idCategoria))))
            ' Another requirement with the same code is refused with the requirement-code message.
            pagina = navegador.Obtener("BCP/EditarRequerimientoBcp.aspx?IdEmpresa=" & idEmpresa)
            ' Unique description but the same code as the first requirement, so only the code can
            ' cause the refusal. The count check confirms nothing was stored.
            pagina = Boton(navegador, pagina, "btnAgregar", "txtDescripcionRequerimiento", Unico("Requerimiento"), "txtDetalleRequerimiento", "detalle", "txtCodigo", codigo)
            Assert.Contains("Ya existe codigo requerimiento con esos datos.", pagina)
            Assert.Equal(1L, CLng(Escalar("SELECT COUNT(*) FROM RequerimientoBcp WHERE idEmpresa = @e", New CmdParameter("@e", idEmpresa))))

            pagina = navegador.Obtener("BCP/EditarActividadCritica.aspx?IdEmpresa=" & idEmpresa)
            pagina = Boton(navegador, pagina, "btnAceptar", "txtActividad", "", "txtDetalleActividad", "detalle")
            Assert.Contains(Obligatorio, pagina)
            pagina = Boton(navegador, pagina, "btnAceptar", "txtActividad", actividad, "txtDetalleActividad", "detalle")
            Assert.Contains(Exito, pagina)
            Dim idActividad As Integer = CInt(Escalar("SELECT idActividadCritica FROM ActividadCritica WHERE idEmpresa = @e AND descripcionActividad = @d",
                                                     New CmdParameter("@e", idEmpresa), New CmdParameter("@d", actividad)))
            ' The same activity a second time is refused with the service's message.
            pagina = navegador.Obtener("BCP/EditarActividadCritica.aspx?IdEmpresa=" & idEmpresa)
            ' Same activity text with a different detail; the refusal quotes the text, and the
            ' count stays at one.
            pagina = Boton(navegador, pagina, "btnAceptar", "txtActividad", actividad, "txtDetalleActividad", "otra")
            Assert.Contains("Ya existe actividad con el valor " & actividad & ".", pagina)
            Assert.Equal(1L, CLng(Escalar("SELECT COUNT(*) FROM ActividadCritica WHERE idEmpresa = @e", New CmdParameter("@e", idEmpresa))))

            pagina = navegador.Obtener("BCP/ListarActividadesCriticas.aspx?IdEmpresa=" & idEmpresa)
            ' Opens the requirement relations from the activity's row.
            pagina = Pulsar(navegador, pagina, EnFila(pagina, actividad, "lnkVerRelacionReq"))
            Assert.Equal("/BCP/ListarRelacionesRequerimientosEscenarios.aspx", navegador.Direccion.AbsolutePath)
            pagina = Boton(navegador, pagina, "btnEstablecerRelacion")
            ' Links the requirement from its row; exactly one ActividadRequerimiento row must
            ' follow.
            pagina = Pulsar(navegador, pagina, EnFila(pagina, requerimiento, "lnkEstablecer"))
            Dim relacion As New CmdParameter("@a", idActividad)
            Assert.Equal(1L, CLng(Escalar("SELECT COUNT(*) FROM ActividadRequerimiento WHERE idActividadCritica = @a", relacion)))
            pagina = Boton(navegador, pagina, "btnVolver")
            ' Deleting from the requirement's row removes the link, leaving zero rows for the
            ' activity.
            Pulsar(navegador, pagina, EnFila(pagina, requerimiento, "lnkEliminar"))
            Assert.Equal(0L, CLng(Escalar("SELECT COUNT(*) FROM ActividadRequerimiento WHERE idActividadCritica = @a", New CmdParameter("@a", idActividad))))
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    <Fact>
    Public Sub CategoriaSeCreaYSeEligeParaBcp()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim pagina As String = navegador.Obtener("BCP/EditarCategoriaBcp.aspx?IdEmpresa=" & idEmpresa)
            ' Empty description with a code: refused, and no CategoriaRiesgo row is created, as
            ' the count shows.
            pagina = Boton(navegador, pagina, "btnAgregarCategoria", "txtDescripcionCategoria", "", "txtDetalleCategoria", "detalle", "txtCodigo", "C1")
            Assert.Contains(Obligatorio, pagina)
            Assert.Equal(0L, CLng(Escalar("SELECT COUNT(*) FROM CategoriaRiesgo WHERE idEmpresa = @e", New CmdParameter("@e", idEmpresa))))

            Dim nombre As String = Unico("Categoria")
            Dim idCategoria As Integer = CategoriaElegida(navegador, idEmpresa, nombre)
            ' activo is compared as a boxed Boolean, so the column must come back as a bit value
            ' true, not as 1.
            Assert.Equal(True, Escalar("SELECT activo FROM CategoriaBcp WHERE idCategoriaRiesgo = @c AND idEmpresa = @e",
                                       New CmdParameter("@c", idCategoria), New CmdParameter("@e", idEmpresa)))

            ' Unticking the category takes it out of BCP again.
            pagina = navegador.Obtener("BCP/SeleccionarCategoriasPropiasParaBCP.aspx?IdEmpresa=" & idEmpresa)
            ' After CategoriaElegida the page renders the category ticked.
            Assert.Matches("checked=""checked""", pagina)
            ' Posting with no checkbox field is how an unticked box reaches the server. The
            ' CategoriaBcp row is removed, not just deactivated, as the zero count shows.
            Boton(navegador, pagina, "btnAceptar")
            Assert.Equal(0L, CLng(Escalar("SELECT COUNT(*) FROM CategoriaBcp WHERE idCategoriaRiesgo = @c", New CmdParameter("@c", idCategoria))))
            ' Ticked and saved again, then unticked on the page the save returns: the second save takes it out too.
            pagina = navegador.Obtener("BCP/SeleccionarCategoriasPropiasParaBCP.aspx?IdEmpresa=" & idEmpresa)
            ' Ticks it again; the page this save returns is used for the next post.
            pagina = Boton(navegador, pagina, "btnAceptar", EnFila(pagina, nombre, "chkCategoria"), "on")
            ' Unticking on the returned page must also remove the row, so the page's state after a
            ' save has to match the database.
            Boton(navegador, pagina, "btnAceptar")
            Assert.Equal(0L, CLng(Escalar("SELECT COUNT(*) FROM CategoriaBcp WHERE idCategoriaRiesgo = @c", New CmdParameter("@c", idCategoria))))

            pagina = navegador.Obtener("BCP/SeleccionModeloRiesgo.aspx?IdEmpresa=" & idEmpresa)
            ' The model-selection page links on to category selection through this button.
            Boton(navegador, pagina, "btnSelCategorias")
            Assert.Equal("/BCP/SeleccionarCategoriasPropiasParaBCP.aspx", navegador.Direccion.AbsolutePath)
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    <Fact>
    Public Sub MonitoreoDeCumplimientoSeAbreYLlevaALasGuias()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim pagina As String = navegador.Obtener("BCP/MonitoreoCumplimientoBcp.aspx?IdEmpresa=" & idEmpresa)
            ' Today's value is taken before any error, so it can be posted again after the
            ' refusals.
            Dim hoy As String = Regex.Match(pagina, "<option value=""([^""]+)""").Groups(1).Value
            ' Saving with the list's blank entry still chosen asks for a valid date.
            pagina = Boton(navegador, pagina, "btnGuardar", "drpFechaMonitoreo", "")
            Assert.Contains("La fecha del monitoreo no puede ser anterior a hoy.", pagina)
            ' A date before today, picked on the calendar (days since 1 January 2000), is refused.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", P & "drpFechaMonitoreo"}, {"__EVENTARGUMENT", ""}, {P & "drpFechaMonitoreo", hoy}})
            ' The calendar posts its own control as the event target with the day as the argument,
            ' the way its rendered links do.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", P & "cdFechaAperMonitoreo"}, {"__EVENTARGUMENT", "7305"}, {P & "drpFechaMonitoreo", hoy}})
            ' The past date is read from the option the page now marks as selected.
            Dim pasada As String = Regex.Match(pagina, "<option selected=""selected"" value=""([^""]+)""").Groups(1).Value
            pagina = Boton(navegador, pagina, "btnGuardar", "drpFechaMonitoreo", pasada)
            Assert.Contains("La fecha del monitoreo no puede ser anterior a hoy.", pagina)
            ' Neither refusal stores a monitoring.
            Assert.Equal(0L, CLng(Escalar("SELECT COUNT(*) FROM MonitoreoBcp WHERE idEmpresa = @e", New CmdParameter("@e", idEmpresa))))

            pagina = navegador.Obtener("BCP/MonitoreoCumplimientoBcp.aspx?IdEmpresa=" & idEmpresa)
            pagina = Boton(navegador, pagina, "btnGuardar", "drpFechaMonitoreo", hoy)
            Assert.Contains("Fecha de apertura del monitoreo:", pagina)
            ' The stored date must equal the database server's own date, so the site and the
            ' database must agree on what today is.
            Assert.Equal(1L, CLng(Escalar("SELECT COUNT(*) FROM MonitoreoBcp WHERE idEmpresa = @e AND estado = 1 AND fechaMonitoreo = CAST(GETDATE() AS date)",
                                         New CmdParameter("@e", idEmpresa))))
            ' The opened page links on to the guide menu for this company.
            Assert.Contains("MenuGuiaCumplimientoRequerimientos.aspx?IdEmpresa=" & idEmpresa, pagina)

            pagina = navegador.Obtener("BCP/MenuGuiaCumplimientoRequerimientos.aspx?IdEmpresa=" & idEmpresa)
            Assert.Contains("GenerarGuiasCumplimiento.aspx?IdEmpresa=" & idEmpresa, pagina)
            Boton(navegador, pagina, "btnVolver")
            Assert.Equal("/BCP/MonitoreoCumplimientoBcp.aspx", navegador.Direccion.AbsolutePath)
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    <Fact>
    Public Sub GuiaDeCumplimientoSeGeneraRespondeYAnaliza()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim area As String = ConfiguracionBcp(idEmpresa)
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim idMonitoreo As Integer = AbrirMonitoreo(navegador, idEmpresa)
            Dim idOficina As Integer = OficinaEnMonitoreo(navegador, idEmpresa)
            Dim monitoreo As New CmdParameter("@m", idMonitoreo)
            ' Adding the office creates exactly one guide row for this monitoring and office.
            Assert.Equal(1L, CLng(Escalar("SELECT COUNT(*) FROM GuiaCumplimientoRequerimiento WHERE idMonitoreoBcp = @m AND idOficina = @o", monitoreo, New CmdParameter("@o", idOficina))))

            ' The office ticked for printing gives the blank guide: one question per requirement.
            Dim pagina As String = navegador.Obtener("BCP/GenerarGuiasCumplimiento.aspx?IdEmpresa=" & idEmpresa)
            ' First selection box on the page; there is one office in the list.
            Dim marca As String = Regex.Match(pagina, "name=""([^""]*\$chkSeleccion)""").Groups(1).Value
            pagina = Boton(navegador, pagina, "btnGenerarGuia", marca, "on")
            ' Printing redirects to the report page, which shows the area because the office bears
            ' the area's name.
            Assert.Equal("/Reportes/BCP/ReporteGuiaDeCumplimientoDeReqPorArea.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(area, pagina)

            pagina = navegador.Obtener("BCP/ListarGuiasBcpParaResponder.aspx?IdEmpresa=" & idEmpresa)
            ' The guide list shows the office by the area's name.
            pagina = Pulsar(navegador, pagina, EnFila(pagina, area, "lnkResponder"))
            Assert.Equal("/BCP/ResponderGuiaBcp.aspx", navegador.Direccion.AbsolutePath)
            ' Opens the single question's answer row.
            pagina = Pulsar(navegador, pagina, EnFila(pagina, "Actividad", "lnkResponder"))
            Dim respuesta As String = Regex.Match(pagina, "name=""([^""]*\$drpRespuestasMonitoreo)""").Groups(1).Value
            Dim noSeCumple As String = Regex.Match(pagina, "<option value=""(\d+)"">No se cumple</option>").Groups(1).Value
            ' An unmet answer takes the user straight to the reason page instead of saving
            ' silently.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", respuesta}, {"__EVENTARGUMENT", ""}, {respuesta, noSeCumple}})
            Assert.Equal("/BCP/SeleccionarMotIncumplimientoBcp.aspx", navegador.Direccion.AbsolutePath)

            ' An unmet requirement needs a reason: leaving without one is refused.
            pagina = Boton(navegador, pagina, "btnVolver")
            Assert.Contains("Debe seleccionar al menos un motivo.", pagina)
            ' Opens the reason form. An empty text is refused, then a unique text is stored.
            pagina = Boton(navegador, pagina, "btnAgregar")
            pagina = Boton(navegador, pagina, "btnAgregarMotivo", "txtDescripcionMotivo", "")
            Assert.Contains(Obligatorio, pagina)
            Dim motivo As String = Unico("Sin presupuesto")
            pagina = Boton(navegador, pagina, "btnAgregarMotivo", "txtDescripcionMotivo", motivo)
            Assert.Contains(Exito, pagina)
            ' The same text twice in the round is refused with the service's message.
            pagina = Boton(navegador, pagina, "btnAdicionarOtroMotivo")
            Assert.Contains("Ya existe motivo incumplimiento con el valor " & motivo, Boton(navegador, pagina, "btnAgregarMotivo", "txtDescripcionMotivo", motivo))
            ' The duplicate did not add a second row for the monitoring.
            Assert.Equal(1L, CLng(Escalar("SELECT COUNT(*) FROM MotivoIncumplimientoBcp WHERE idMonitoreoBcp = @m AND motivo = @t", monitoreo, New CmdParameter("@t", motivo))))
            pagina = Boton(navegador, pagina, "btnAgregarMotivo", "txtDescripcionMotivo", Unico("Sin personal"))
            Assert.Contains(Exito, pagina)
            ' Back to the list of reasons; both stored reasons are listed, and only the first is
            ' ticked.
            pagina = Boton(navegador, pagina, "btnVolver")
            Assert.Contains(motivo, pagina)
            pagina = Boton(navegador, pagina, "btnVolver", EnFila(pagina, motivo, "chkMotivo"), "on")
            Assert.Equal("/BCP/ResponderGuiaBcp.aspx", navegador.Direccion.AbsolutePath)
            ' The guide row now holds the unmet answer's id, equal to the option value that was
            ' posted.
            Assert.Equal(CInt(noSeCumple), CInt(Escalar("SELECT idRespuestaEmpresa FROM GuiaCumplimientoRequerimiento WHERE idMonitoreoBcp = @m", monitoreo)))
            ' Only the ticked reason is linked to the office: one row.
            Assert.Equal(1L, CLng(Escalar("SELECT COUNT(*) FROM OficinaMotivoIncumplimientoBcp WHERE idMonitoreoBcp = @m AND idOficina = @o", monitoreo, New CmdParameter("@o", idOficina))))

            ' A comment typed with another unmet answer is kept when a reason is deleted, added (and another after it) or edited before leaving.
            Dim parcial As String = Regex.Match(pagina, "<option value=""(\d+)"">Se cumple parcialmente</option>").Groups(1).Value
            Dim comentario As String = Regex.Match(pagina, "name=""([^""]*\$txtComentario)""").Groups(1).Value
            ' Answer change and comment go in one postback; the comment field is posted beside the
            ' dropdown so its typed value reaches the server.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", respuesta}, {"__EVENTARGUMENT", ""}, {respuesta, parcial}, {comentario, "Revisar"}})
            ' Deletes the second reason from its row on the reason page.
            pagina = Pulsar(navegador, pagina, EnFila(pagina, "Sin personal", "lnkEliminar"))
            ' Adds a reason, then opens another form in one chain. The next line stores a second
            ' new reason and returns to the list.
            pagina = Boton(navegador, Boton(navegador, Boton(navegador, pagina, "btnAgregar"), "btnAgregarMotivo", "txtDescripcionMotivo", Unico("Sin equipo")), "btnAdicionarOtroMotivo")
            pagina = Boton(navegador, Boton(navegador, pagina, "btnAgregarMotivo", "txtDescripcionMotivo", Unico("Sin sede")), "btnVolver")
            ' Edits the "Sin sede" reason from its row and saves a fresh unique text. The row is
            ' found by the plain text "Sin sede", which that reason's row must contain.
            pagina = Boton(navegador, Boton(navegador, Pulsar(navegador, pagina, EnFila(pagina, "Sin sede", "lnkEditar")), "btnAgregarMotivo", "txtDescripcionMotivo", Unico("Sin sede")), "btnVolver")
            ' Leaving with the first reason ticked is what saves the guide row with the earlier
            ' comment.
            Boton(navegador, pagina, "btnVolver", EnFila(pagina, motivo, "chkMotivo"), "on")
            Assert.Equal("Revisar", CStr(Escalar("SELECT comentario FROM GuiaCumplimientoRequerimiento WHERE idMonitoreoBcp = @m", monitoreo)))

            ' The analysis page and the summary report both list the reason given.
            Assert.Contains(motivo, navegador.Obtener("BCP/AnalisisIncumplimientosBcp.aspx?IdEmpresa=" & idEmpresa))
            pagina = navegador.Obtener("Reportes/BCP/ReporteResumenReqPoIncAndArea.aspx?IdEmpresa=" & idEmpresa)
            Assert.Contains(motivo, pagina)
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    <Fact>
    Public Sub GuiaRespondidaDaProteccionYExposicionPorTipoDeArea()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim area As String = ConfiguracionBcp(idEmpresa)
            ' The type name is read through the area, because ConfiguracionBcp returns only the
            ' area's name.
            Dim tipo As String = CStr(Escalar("SELECT t.descripcionTipoArea FROM TipoArea t JOIN AreaOrganizacional a ON a.idTipoArea = t.idTipoArea WHERE a.nombreArea = @n", New CmdParameter("@n", area)))
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim idMonitoreo As Integer = AbrirMonitoreo(navegador, idEmpresa)
            Dim idOficina As Integer = OficinaEnMonitoreo(navegador, idEmpresa)

            ' The requirement is met always: the answer is kept in place and the activity is fully protected.
            Dim pagina As String = navegador.Obtener("BCP/ResponderGuiaBcp.aspx?IdOficina=" & idOficina & "&IdMonitoreoBcp=" & idMonitoreo)
            pagina = Pulsar(navegador, pagina, EnFila(pagina, "Actividad", "lnkResponder"))
            Dim respuesta As String = Regex.Match(pagina, "name=""([^""]*\$drpRespuestasMonitoreo)""").Groups(1).Value
            Dim siempre As String = Regex.Match(pagina, "<option value=""(\d+)"">Se cumple siempre</option>").Groups(1).Value
            ' The dropdown's postback with "Se cumple siempre" stores the answer without leaving
            ' the page.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", respuesta}, {"__EVENTARGUMENT", ""}, {respuesta, siempre}})
            ' The list's blank entry chosen again changes nothing: the answer stays as it was.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", respuesta}, {"__EVENTARGUMENT", ""}, {respuesta, ""}})
            ' The stored answer is still the first one after the blank postback, so the blank
            ' entry does not overwrite a saved answer.
            Assert.Equal(CInt(siempre), CInt(Escalar("SELECT idRespuestaEmpresa FROM GuiaCumplimientoRequerimiento WHERE idOficina = @o", New CmdParameter("@o", idOficina))))
            ' The return button is posted with the answer still selected, as the browser would
            ' send it.
            pagina = Boton(navegador, pagina, "btnVolverDos", respuesta, siempre)
            Assert.Equal("/BCP/ResponderGuiaBcp.aspx", navegador.Direccion.AbsolutePath)
            ' A fully met single requirement gives the activity's office a protection of 100.
            Assert.Equal(100D, CDec(Escalar("SELECT proteccionExistenteMonitoreo FROM ActividadOficina WHERE idOficina = @o", New CmdParameter("@o", idOficina))))
            ' Visiting the guide list after answering is part of the same flow the other tests
            ' follow.
            navegador.Obtener("BCP/ListarGuiasBcpParaResponder.aspx?IdEmpresa=" & idEmpresa)

            ' The step's menu averages the protection of the monitored area types; the drill-down then shows it.
            Assert.Contains("VerPEyRRPorTipoArea.aspx", navegador.Obtener("BCP/VerPEyRRDeMonitoreoActual.aspx?IdEmpresa=" & idEmpresa))
            pagina = navegador.Obtener("BCP/VerPEyRRPorTipoArea.aspx?IdEmpresa=" & idEmpresa)
            ' The type's cell must be followed at once by a cell holding 100 with two decimals.
            ' The separator may be "." or ",", so the check does not depend on the site's culture.
            Assert.Matches(tipo & "</td><td>\s*100[.,]00\s*</td>", pagina)
            Assert.Contains(tipo, navegador.Obtener("Reportes/BCP/ReportePEPorTipoAreaBcp.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & idMonitoreo))

            pagina = navegador.Obtener("BCP/VerExpoRiesgoTipoArea.aspx?IdEmpresa=" & idEmpresa)
            Assert.Contains(tipo, pagina)
            ' Exposure shown as a percentage with two decimals, either separator.
            Assert.Matches("100[.,]00%", pagina)
            Assert.Contains(tipo, navegador.Obtener("Reportes/BCP/ReporteExpoRiesgoPorTipoArea.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & idMonitoreo))
            ' Once the risk model has changed, the ranking by category still sums the exposure per type of area.
            Escalar("UPDATE ModRiesgo SET seleccionBcpAnterior = true, seleccionBcp = NULL WHERE idEmpresa = @e", New CmdParameter("@e", idEmpresa))
            ' The monitoring service is called directly because this case has no page path. The
            ' model flags are swapped just before the call and put back just after it.
            Dim servicio As Com.Alvozo.LogicaNegocio.BCP.IMonitoreoBcp = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.MonitoreoBcp), Com.Alvozo.LogicaNegocio.BCP.IMonitoreoBcp)
            ' One category in the ranking, even with seleccionBcp cleared and seleccionBcpAnterior
            ' set.
            Assert.Equal(1, servicio.ConsultarRankingExpoRiesgoPorCategoria(idEmpresa, idMonitoreo).TblCategoriaMonitoreoBcp.Count)
            ' Puts the flags back before the pages below are visited. If the assertion above
            ' fails, the company's rows are removed by BorrarEmpresa anyway.
            Escalar("UPDATE ModRiesgo SET seleccionBcpAnterior = NULL, seleccionBcp = true WHERE idEmpresa = @e", New CmdParameter("@e", idEmpresa))
            ' The report by area closes with the one category's total, weighting and ranking.
            pagina = Boton(navegador, navegador.Obtener("BCP/VerExpoRiesgoArea.aspx?IdEmpresa=" & idEmpresa), "btnReporte")
            Assert.Equal("/Reportes/BCP/ReporteExpoRiesgoPorArea.aspx", navegador.Direccion.AbsolutePath)
            ' Counts rows whose first two cells are empty and whose third has text; the closing
            ' rows of the report have that shape.
            Assert.Equal(3, Regex.Matches(pagina, "<tr><td></td><td></td><td>[^<]+</td>").Count)
            ' Weighed 50, the requirement's exposure per type of area is half the answer's value 5, fraction kept.
            Dim e As New CmdParameter("@e", idEmpresa)
            ' Weight changed straight in the table, for every requirement of this company.
            Escalar("UPDATE RequerimientoCategoria SET pesoCategoria = 50 WHERE idRequerimientoBcp IN (SELECT idRequerimientoBcp FROM RequerimientoBcp WHERE idEmpresa = @e)", e)
            ' Visiting the requirement-by-type page is what computes and stores the figure read
            ' next; the type id comes from the company's single type.
            navegador.Obtener("BCP/VerExpoRiesgoReqTipoArea.aspx?IdEmpresa=" & idEmpresa & "&IdTipoArea=" & CInt(Escalar("SELECT idTipoArea FROM TipoArea WHERE idEmpresa = @e", e)))
            Assert.Equal(2.5D, CDec(Escalar("SELECT sumatoriaExpoRiesgo FROM ExpoRiesgoRequerimientoEnTipoArea WHERE idMonitoreoBcp = @m", New CmdParameter("@m", idMonitoreo))))
            ' So is the activity's total exposure, which ranks the activities.
            navegador.Obtener("BCP/VerExpoRiesgoActividad.aspx?IdEmpresa=" & idEmpresa)
            ' The activity's figure is only stored once its page is visited.
            Assert.Equal(2.5D, CDec(Escalar("SELECT valorExpoRiesgo FROM ActividadMonitoreoBcp WHERE idMonitoreoBcp = @m", New CmdParameter("@m", idMonitoreo))))
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    <Fact>
    Public Sub GuiasRespondidasEnParteDejanElPasoAbiertoHastaLaUltima()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            ConfiguracionBcp(idEmpresa)
            Dim e As New CmdParameter("@e", idEmpresa)
            Dim otra As String = Unico("Area")
            ' Second area copying zone and type from the existing one through INSERT … SELECT. At
            ' this point the company has a single area, so exactly one row is copied.
            Dim idOtra As Integer = CInt(Escalar("INSERT INTO AreaOrganizacional (idEmpresa, nombreArea, descripcionArea, interna, codigo, tieneOficinas, idZona, idTipoArea) " &
                                                 "SELECT @e, @n, 'd', true, 'B', false, idZona, idTipoArea FROM AreaOrganizacional WHERE idEmpresa = @e; SELECT SCOPE_IDENTITY()", e, New CmdParameter("@n", otra)))
            ' Its office, with the new area's name, zone and id taken from the area row.
            Escalar("INSERT INTO Oficina (nombreOficina, idArea, idZona, codigo, descripcionOficina, creadaPorUsuario) SELECT @n, idArea, idZona, 'B', 'd', false FROM AreaOrganizacional WHERE idArea = @a",
                    New CmdParameter("@n", otra), New CmdParameter("@a", idOtra))
            ' The same activity is placed in the second area too, so both offices get a question.
            Escalar("INSERT INTO ActividadArea (idArea, idActividadCritica) SELECT @a, idActividadCritica FROM ActividadCritica WHERE idEmpresa = @e", e, New CmdParameter("@a", idOtra))
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim idMonitoreo As Integer = AbrirMonitoreo(navegador, idEmpresa)
            Dim pagina As String = navegador.Obtener("BCP/GenerarGuiasCumplimiento.aspx?IdEmpresa=" & idEmpresa)
            ' The second area is added to the monitoring first, by the same dropdown postback and
            ' add button that OficinaEnMonitoreo uses.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", P & "drpAreas"}, {"__EVENTARGUMENT", ""}, {P & "drpAreas", CStr(idOtra)}})
            Boton(navegador, pagina, "btnAgregar", "drpAreas", CStr(idOtra))
            ' Then OficinaEnMonitoreo adds the first area the list offers and returns that
            ' office's id.
            Dim idOficina As Integer = OficinaEnMonitoreo(navegador, idEmpresa)
            ' The step's state is read from the company's state history; idInstancia is the
            ' company id.
            Dim estado As String = "SELECT codigoEstado FROM ME_InstanciaHistorico WHERE idInstancia = @e AND idEstadoActual = 115"

            ' One office of two answered: the step stays in study; the last one finishes it.
            For Each oficina As Integer() In {({idOficina, CInt(EstadoPosible.EnEstudio)}), ({CInt(Escalar("SELECT idOficina FROM Oficina WHERE idArea = @a", New CmdParameter("@a", idOtra))), CInt(EstadoPosible.Terminado)})}
                pagina = navegador.Obtener("BCP/ResponderGuiaBcp.aspx?IdOficina=" & oficina(0) & "&IdMonitoreoBcp=" & idMonitoreo)
                pagina = Pulsar(navegador, pagina, EnFila(pagina, "Actividad", "lnkResponder"))
                Dim respuesta As String = Regex.Match(pagina, "name=""([^""]*\$drpRespuestasMonitoreo)""").Groups(1).Value
                Dim siempre As String = Regex.Match(pagina, "<option value=""(\d+)"">Se cumple siempre</option>").Groups(1).Value
                pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", respuesta}, {"__EVENTARGUMENT", ""}, {respuesta, siempre}})
                Boton(navegador, pagina, "btnVolverDos", respuesta, siempre)
                navegador.Obtener("BCP/ListarGuiasBcpParaResponder.aspx?IdEmpresa=" & idEmpresa)
                ' The state is checked after the guide list has been visited again.
                Assert.Equal(oficina(1), CInt(Escalar(estado, e)))
            Next
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    <Fact>
    Public Sub ReportesDeConfiguracionBcpMuestranLaEmpresa()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim area As String = ConfiguracionBcp(idEmpresa)
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim tipo As String = CStr(Escalar("SELECT t.descripcionTipoArea FROM TipoArea t JOIN AreaOrganizacional a ON a.idTipoArea = t.idTipoArea WHERE a.nombreArea = @n", New CmdParameter("@n", area)))
            ' Each configuration report is opened with the company id and must show this company's
            ' elements.
            Assert.Contains(tipo, navegador.Obtener("Reportes/BCP/ReporteTiposDeArea.aspx?IdEmpresa=" & idEmpresa))
            For Each reporte As String In {"ReporteRelacionTipoAreaArea", "ReporteRelacionActividadArea"}
                Assert.Contains(area, navegador.Obtener("Reportes/BCP/" & reporte & ".aspx?IdEmpresa=" & idEmpresa))
            Next
            Dim requerimiento As String = CStr(Escalar("SELECT descripcionRequerimiento FROM RequerimientoBcp WHERE idEmpresa = @e", New CmdParameter("@e", idEmpresa)))
            For Each reporte As String In {"ReporteRequerimientosAVerificar", "ReporteRelacionActividadRequerimiento", "ReporteRelacionCategoriaRequerimiento"}
                Assert.Contains(requerimiento, navegador.Obtener("Reportes/BCP/" & reporte & ".aspx?IdEmpresa=" & idEmpresa))
            Next
            ' The same report for company 1 must not show this company's type, so the report
            ' filters by company.
            Assert.DoesNotContain(tipo, navegador.Obtener("Reportes/BCP/ReporteTiposDeArea.aspx?IdEmpresa=1"))
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    <Fact>
    Public Sub ActividadPocoProtegidaRecibeAccionesDeMejoramiento()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            ConfiguracionBcp(idEmpresa)
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim idMonitoreo As Integer = AbrirMonitoreo(navegador, idEmpresa)
            ' A partly met answer with a reason leaves the activity's protection below full.
            ResponderConMotivo(navegador, OficinaEnMonitoreo(navegador, idEmpresa), idMonitoreo, "Se cumple parcialmente")

            ' Partly met, the activity's protection is medium: valued on the results page, the plan's page takes it in.
            navegador.Obtener("BCP/VerPEyRRDeMonitoreoActual.aspx?IdEmpresa=" & idEmpresa)
            navegador.Obtener("BCP/PlanMejoramientoBcp.aspx?IdEmpresa=" & idEmpresa)
            Dim lista As String = "BCP/ListarActividadesQueRequierenPlanMejoramiento1.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & idMonitoreo
            Dim pagina As String = navegador.Obtener(lista)
            Assert.Contains("Media", pagina)
            ' Opens the action list of the activity; there are none yet.
            pagina = Pulsar(navegador, pagina, EnFila(pagina, "Actividad", "lnkVerAcciones"))
            Assert.Contains("No existen acciones de mejoramiento", pagina)
            pagina = Boton(navegador, pagina, "btnAdicionarAT")
            Assert.Equal("/BCP/EditarAccionMejoramiento.aspx", navegador.Direccion.AbsolutePath)
            ' Option values are found by their visible text; the scales were copied from company 1
            ' by ConfiguracionBcp.
            Dim alternativa As String = Regex.Match(pagina, "<option value=""(\d+)"">Reducir</option>").Groups(1).Value
            Dim prioridad As String = Regex.Match(pagina, "<option value=""(\d+)"">Alta</option>").Groups(1).Value
            ' Empty description with alternative and priority chosen: refused as required.
            pagina = Boton(navegador, pagina, "btnAceptar", "txtDescAccion", "", "txtDetalleAccion", "d", "drpAlternativaTratamiento", alternativa, "drpPrioridad", prioridad)
            Assert.Contains(Obligatorio, pagina)
            Dim accion As String = Unico("Planta de respaldo")
            pagina = Boton(navegador, pagina, "btnAceptar", "txtDescAccion", accion, "txtDetalleAccion", "d", "drpAlternativaTratamiento", alternativa, "drpPrioridad", prioridad)
            Assert.Contains(Exito, pagina)
            ' The stored priority equals the chosen option's value; the action is found through
            ' its plan and the company.
            Assert.Equal(CInt(prioridad), CInt(Escalar("SELECT a.idPrioridad FROM AccionMejoramientoBcp a JOIN PlanMejoramientoBcp p ON p.idPlanMejoramientoBcp = a.idPlanMejoramientoBcp " &
                                                      "WHERE p.idEmpresa = @e AND a.descripcionAccion = @d", New CmdParameter("@e", idEmpresa), New CmdParameter("@d", accion))))

            pagina = navegador.Obtener(lista)
            pagina = Pulsar(navegador, pagina, EnFila(pagina, "Actividad", "lnkVerAcciones"))
            Assert.Contains(accion, pagina)
            ' The actions report for this monitoring lists the new action.
            Assert.Contains(accion, navegador.Obtener("Reportes/BCP/ReporteAccionesMejoramientoBcp.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & idMonitoreo))

            ' Planning its follow-up asks for the people in charge before anything is kept.
            pagina = navegador.Obtener("BCP/ListarActividadesParaPlaneacionSeguimiento.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & idMonitoreo)
            pagina = Pulsar(navegador, pagina, EnFila(pagina, "Actividad", "lnkVerAcciones"))
            ' Opens follow-up planning from the action's own row.
            pagina = Pulsar(navegador, pagina, EnFila(pagina, accion, "lnkPlanear"))
            Assert.Equal("/BCP/IngresarPlaneacionSeguimiento.aspx", navegador.Direccion.AbsolutePath)
            ' Saving with nothing chosen is refused, and the action still has no executor.
            Assert.Contains(Obligatorio, Boton(navegador, pagina, "btnGuardar"))
            Assert.Equal(DBNull.Value, Escalar("SELECT idFuncionarioEjecutor FROM AccionMejoramientoBcp WHERE descripcionAccion = @d", New CmdParameter("@d", accion)))
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    <Fact>
    Public Sub PlanDeMejoramientoMuestraSusPasosYLasActividadesQueLoRequieren()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim navegador As SitioTests.Navegador = Ingresar()
            ' Before the company's first monitoring, the plan's page and the action's page open on no monitoring.
            For Each paso As String In {"PlanMejoramientoBcp", "EditarAccionMejoramiento"}
                navegador.Obtener("BCP/" & paso & ".aspx?IdEmpresa=" & idEmpresa)
                Assert.Equal("/BCP/" & paso & ".aspx", navegador.Direccion.AbsolutePath)
            Next
            ' Opened without ConfiguracionBcp, so the company has no areas, activities or guides.
            Dim idMonitoreo As Integer = AbrirMonitoreo(navegador, idEmpresa)
            Dim pagina As String = navegador.Obtener("BCP/PlanMejoramientoBcp.aspx?IdEmpresa=" & idEmpresa)
            ' The plan page links to each of its four steps, each with the company id.
            For Each paso As String In {"VerAccionesMejMonitoreoAnterior", "ListarActividadesQueRequierenPlanMejoramiento1", "ListarActividadesParaPlaneacionSeguimiento", "EjecutarSeguimientoBcp"}
                Assert.Contains(paso & ".aspx?IdEmpresa=" & idEmpresa, pagina)
            Next
            ' With no guide answered, no activity falls short of its protection and the page says so.
            pagina = navegador.Obtener("BCP/ListarActividadesQueRequierenPlanMejoramiento1.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & idMonitoreo)
            ' The message for the case where no activity falls short; with nothing answered, there
            ' is nothing to list.
            Assert.Contains("Todas las actividades tienen una protección existente apropiada.", pagina)
            ' Back from the plan goes to the monitoring page.
            Boton(navegador, navegador.Obtener("BCP/PlanMejoramientoBcp.aspx?IdEmpresa=" & idEmpresa), "btnVolver")
            Assert.Equal("/BCP/MonitoreoCumplimientoBcp.aspx", navegador.Direccion.AbsolutePath)
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    <Fact>
    Public Sub ResultadosDelMonitoreoLlevanALaExposicionYAlPEyRR()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim navegador As SitioTests.Navegador = Ingresar()
            ' The monitoring is opened without any configuration; the result pages still open.
            AbrirMonitoreo(navegador, idEmpresa)
            Dim pagina As String = navegador.Obtener("BCP/ResultadosMonitoreoBcp.aspx?IdEmpresa=" & idEmpresa)
            For Each paso As String In {"VerPEyRRDeMonitoreoActual", "VerExposicionARiesgo", "VerHistoricoMonitoreoBcp"}
                Assert.Contains(paso & ".aspx?IdEmpresa=" & idEmpresa, pagina)
            Next

            pagina = navegador.Obtener("BCP/VerExposicionARiesgo.aspx?IdEmpresa=" & idEmpresa)
            ' Before the drill-down page has been visited, the step is not shown as finished.
            Assert.DoesNotContain("Terminada", pagina)
            Assert.Contains("VerExpoRiesgoTipoArea.aspx?IdEmpresa=" & idEmpresa, pagina)
            pagina = navegador.Obtener("BCP/VerExpoRiesgoTipoArea.aspx?IdEmpresa=" & idEmpresa)
            Assert.Contains("Porcentaje de exposición al riesgo por tipo de área", pagina)
            ' Seeing the exposure by area type finishes that step of the monitoring.
            pagina = navegador.Obtener("BCP/VerExposicionARiesgo.aspx?IdEmpresa=" & idEmpresa)
            Assert.Contains("Terminada", pagina)

            ' The protection step starts unfinished and is marked finished after its by-type page
            ' has been visited.
            pagina = navegador.Obtener("BCP/VerPEyRRDeMonitoreoActual.aspx?IdEmpresa=" & idEmpresa)
            Assert.DoesNotContain("Terminada", pagina)
            navegador.Obtener("BCP/VerPEyRRPorTipoArea.aspx?IdEmpresa=" & idEmpresa)
            Assert.Equal("/BCP/VerPEyRRPorTipoArea.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains("Terminada", navegador.Obtener("BCP/VerPEyRRDeMonitoreoActual.aspx?IdEmpresa=" & idEmpresa))
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    ''' <summary>Adds an improvement action to the company's one activity on its page; returns the action's text.</summary>
    Private Shared Function NuevaAccion(ByVal navegador As SitioTests.Navegador, ByVal idEmpresa As Integer, ByVal idMonitoreo As Integer) As String
        ' Visits the results and plan pages first, in the same order as
        ' ActividadPocoProtegidaRecibeAccionesDeMejoramiento, before reaching the activity list.
        navegador.Obtener("BCP/VerPEyRRDeMonitoreoActual.aspx?IdEmpresa=" & idEmpresa)
        navegador.Obtener("BCP/PlanMejoramientoBcp.aspx?IdEmpresa=" & idEmpresa)
        Dim pagina As String = navegador.Obtener("BCP/ListarActividadesQueRequierenPlanMejoramiento1.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & idMonitoreo)
        ' Opens the activity's actions and then the form for a new action, in one chain.
        pagina = Boton(navegador, Pulsar(navegador, pagina, EnFila(pagina, "Actividad", "lnkVerAcciones")), "btnAdicionarAT")
        ' A unique text per call, so several calls on one company give distinct actions that SQL
        ' can find by description.
        Dim accion As String = Unico("Planta de respaldo")
        ' The "Reducir" alternative and the "Alta" priority are found by their visible text on the
        ' form just opened.
        pagina = Boton(navegador, pagina, "btnAceptar", "txtDescAccion", accion, "txtDetalleAccion", "d",
                       "drpAlternativaTratamiento", Regex.Match(pagina, "<option value=""(\d+)"">Reducir</option>").Groups(1).Value,
                       "drpPrioridad", Regex.Match(pagina, "<option value=""(\d+)"">Alta</option>").Groups(1).Value)
        Assert.Contains(Exito, pagina)
        Return accion
    End Function

    ''' <summary>Whether a browser runs the page's validators before the control posts (its rendered click asks for them).</summary>
    Private Shared Function ValidaEnElNavegador(ByVal pagina As String, ByVal id As String) As Boolean
        ' The control is found by an id ending in "_" plus the short id, which is how ASP.NET
        ' joins naming containers in client ids. Both input buttons and anchors count.
        Dim control As Match = Regex.Match(pagina, "<(?:input|a)\b[^>]*id=""[^""]*_" & id & "[""][^>]*>")
        ' Fails the test if the control is not rendered at all, instead of returning false.
        Assert.True(control.Success, "No control " & id)
        ' Treats the control as validating when its markup has a postback call whose fifth
        ' argument is true (after four commas), or any Page_ClientValidate call. The match ignores
        ' case.
        Return Regex.IsMatch(control.Value, "WebForm_DoPostback\((?:[^,]*,){4}true|Page_ClientValidate", RegexOptions.IgnoreCase)
    End Function

    <Fact>
    Public Sub AccionNuevaPideSuAlternativaYListaLasAccionesSinLlenarSuFormulario()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            ConfiguracionBcp(idEmpresa)
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim idMonitoreo As Integer = AbrirMonitoreo(navegador, idEmpresa)
            ResponderConMotivo(navegador, OficinaEnMonitoreo(navegador, idEmpresa), idMonitoreo, "Se cumple parcialmente")
            Dim accion As String = NuevaAccion(navegador, idEmpresa, idMonitoreo)

            ' Another action is not kept without its alternative.
            Dim pagina As String = navegador.Obtener("BCP/ListarActividadesQueRequierenPlanMejoramiento1.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & idMonitoreo)
            pagina = Boton(navegador, Pulsar(navegador, pagina, EnFila(pagina, "Actividad", "lnkVerAcciones")), "btnAdicionarAT")
            Dim prioridad As String = Regex.Match(pagina, "<option value=""(\d+)"">Alta</option>").Groups(1).Value
            ' The post leaves out drpAlternativaTratamiento entirely, so the required-field
            ' message comes from the server.
            Assert.Contains(Obligatorio, Boton(navegador, pagina, "btnAceptar", "txtDescAccion", "Sin alternativa", "txtDetalleAccion", "d", "drpPrioridad", prioridad))
            ' On its empty form, a click that ran the browser's checks would stop; listing the actions needs none.
            Assert.False(ValidaEnElNavegador(pagina, "btnRelacionarAcciones"))
            ' Posting the button from the empty form lists the existing action.
            Assert.Contains(accion, Boton(navegador, pagina, "btnRelacionarAcciones"))
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    <Fact>
    Public Sub PlaneacionDelSeguimientoGuardaEncargadosYFechas()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim area As String = ConfiguracionBcp(idEmpresa)
            Dim e As New CmdParameter("@e", idEmpresa)
            ' Kept as a string because it is posted as a dropdown value; it is converted to a
            ' number only for SQL.
            Dim idArea As String = CStr(Escalar("SELECT idArea FROM AreaOrganizacional WHERE nombreArea = @n", New CmdParameter("@n", area)))
            ' A position in the area is required for people to be listed under it.
            Dim idCargo As String = CStr(Escalar("INSERT INTO Cargo (idEmpresa, idArea, nombreCargo, descripcionCargo, codigo) VALUES (@e, @a, 'Jefe', 'd', 'J'); SELECT SCOPE_IDENTITY()", e, New CmdParameter("@a", CInt(idArea))))
            Dim funcionarios As New List(Of String)
            For Each nombre As String In {"Ana", "Luis"}
                ' Each person's code is set to their name. The ids are kept as strings, in
                ' creation order, for posting.
                funcionarios.Add(CStr(Escalar("INSERT INTO Funcionario (idCargo, nombreFuncionario, idEmpresa, codigo) VALUES (@c, @n, @e, @n); SELECT SCOPE_IDENTITY()", e, New CmdParameter("@c", CInt(idCargo)), New CmdParameter("@n", nombre))))
            Next
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim idMonitoreo As Integer = AbrirMonitoreo(navegador, idEmpresa)
            ResponderConMotivo(navegador, OficinaEnMonitoreo(navegador, idEmpresa), idMonitoreo, "Se cumple parcialmente")
            Dim accion As String = NuevaAccion(navegador, idEmpresa, idMonitoreo)

            Dim pagina As String = navegador.Obtener("BCP/ListarActividadesParaPlaneacionSeguimiento.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & idMonitoreo)
            pagina = Pulsar(navegador, pagina, EnFila(pagina, "Actividad", "lnkVerAcciones"))
            pagina = Pulsar(navegador, pagina, EnFila(pagina, accion, "lnkPlanear"))
            ' Each area and position chosen fills the next list, as the lists post back in the browser.
            Dim campos As New Dictionary(Of String, String) From {{"__EVENTARGUMENT", ""}}
            ' Order follows the dependency between lists: the executor's area fills its positions,
            ' then the position fills its people, and the same for the supervisor.
            For Each paso As String() In {({"drpAreaOrgEjecutora", idArea}), ({"drpCargoEjecutor", idCargo}), ({"drpAreaOrgSupervisora", idArea}), ({"drpCargoSupervisor", idCargo})}
                campos(P & paso(0)) = paso(1)
                campos("__EVENTTARGET") = P & paso(0)
                pagina = navegador.Enviar(Actual(navegador), pagina, campos)
            Next
            ' After the last postback, the second person appears as an option.
            Assert.Contains(">Luis</option>", pagina)
            ' An empty event target turns the next post into a button click instead of a dropdown
            ' change.
            campos("__EVENTTARGET") = ""
            campos(P & "btnGuardar") = "Guardar"
            ' Dates are posted in day/month/year form: commitment 30 days from today and follow-up
            ' 20 days from today. The check below reads back the follow-up date.
            campos(P & "txtFechaCompromiso") = Date.Today.AddDays(30).ToString("dd/MM/yyyy")
            campos(P & "txtFechaDeSeguimiento") = Date.Today.AddDays(20).ToString("dd/MM/yyyy")
            campos(P & "drpFuncionarioEjecutor") = funcionarios(0)
            ' The same person as both executor and supervisor is refused, and the executor stays
            ' NULL in the table.
            campos(P & "drpFuncionarioSupervisor") = funcionarios(0)
            Assert.Contains("El funcionario ejecutor y el funcionario supervisor no pueden ser el mismo.", navegador.Enviar(Actual(navegador), pagina, campos))
            Assert.Equal(DBNull.Value, Escalar("SELECT idFuncionarioEjecutor FROM AccionMejoramientoBcp WHERE descripcionAccion = @d", New CmdParameter("@d", accion)))

            ' Only the supervisor changes; all other fields are posted as before.
            campos(P & "drpFuncionarioSupervisor") = funcionarios(1)
            pagina = navegador.Enviar(Actual(navegador), pagina, campos)
            Assert.Contains(Exito, pagina)
            Assert.Equal(CInt(funcionarios(0)), CInt(Escalar("SELECT idFuncionarioEjecutor FROM AccionMejoramientoBcp WHERE descripcionAccion = @d", New CmdParameter("@d", accion))))
            Assert.Equal(CInt(funcionarios(1)), CInt(Escalar("SELECT idFuncionarioSupervisor FROM AccionMejoramientoBcp WHERE descripcionAccion = @d", New CmdParameter("@d", accion))))
            Assert.Equal(Date.Today.AddDays(20), CDate(Escalar("SELECT fechaSeguimiento FROM AccionMejoramientoBcp WHERE descripcionAccion = @d", New CmdParameter("@d", accion))))
            ' The planning page's address is kept because the reminder post below starts from it.
            Dim planeacion As String = Actual(navegador)
            Assert.Contains(accion, navegador.Obtener("Reportes/BCP/ReportePlaneacionSeguimientoAccionesBcp.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & idMonitoreo))

            ' A reminder for the action needs its subject; with it and one person alerted it is kept and listed.
            campos.Remove(P & "btnGuardar")
            campos(P & "btnAlertas") = "Alertas"
            ' Posts from the kept planning address with the current form.
            pagina = navegador.Enviar(planeacion, pagina, campos)
            Assert.Equal("/BCP/EditarRecordatorioBcp.aspx", navegador.Direccion.AbsolutePath)
            ' The area dropdown posts back first to load the people; date and message are already
            ' in the dictionary.
            Dim recordatorio As New Dictionary(Of String, String) From {{"__EVENTTARGET", P & "drpArea"}, {"__EVENTARGUMENT", ""}, {P & "drpArea", idArea},
                {P & "txtFechaAlerta", Date.Today.AddDays(10).ToString("dd/MM/yyyy")}, {P & "txtMensajeAlerta", "Revisar la planta"}}
            pagina = navegador.Enviar(Actual(navegador), pagina, recordatorio)
            recordatorio("__EVENTTARGET") = ""
            ' Ticks the first person's box in her row; the name comes from EnFila.
            recordatorio(EnFila(pagina, "Ana", "chkFuncionario")) = "on"
            recordatorio(P & "btnGuardar") = "Guardar"
            ' Without a subject the save is refused with the subject message.
            Assert.Contains("El asunto es obligatorio", navegador.Enviar(Actual(navegador), pagina, recordatorio))
            recordatorio(P & "txtAsunto") = "Recordar la revisión"
            pagina = navegador.Enviar(Actual(navegador), pagina, recordatorio)
            Assert.Contains(Exito, pagina)
            ' MAX over the reminder's people equals the first person's id. Only her box was
            ' ticked, so she is the only one linked.
            Assert.Equal(CInt(funcionarios(0)), CInt(Escalar("SELECT MAX(f.idFuncionario) FROM RecordatorioBcpFuncionario f JOIN RecordatorioBcp r ON r.idAlertaBcp = f.idAlertaBcp " &
                                                            "JOIN AccionMejoramientoBcp a ON a.idAccionMejoramientoBcp = r.idAccionMejoramientoBcp WHERE a.descripcionAccion = @d AND r.asuntoAlerta = 'Recordar la revisión'", New CmdParameter("@d", accion))))
            ' Returning from the reminder page lists the reminder by its subject.
            Assert.Contains("Recordar la revisi", Boton(navegador, pagina, "btnVolver"))

            ' With every action planned the round can close: a new one leaves this round's actions as the previous ones.
            navegador.Obtener("BCP/ListarActividadesParaPlaneacionSeguimiento.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & idMonitoreo)
            AbrirMonitoreo(navegador, idEmpresa)
            ' The second monitoring's previous-round page lists the action planned in the first
            ' round.
            Assert.Contains(accion, navegador.Obtener("BCP/VerAccionesMejMonitoreoAnterior.aspx?IdEmpresa=" & idEmpresa))
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    <Fact>
    Public Sub SeguimientoGuardaEfectividadYEstadoDeLaAccionConSuMotivo()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            ConfiguracionBcp(idEmpresa)
            ' The effectiveness scale is copied from company 1; without it the execution page has
            ' no options to choose from.
            Escalar("INSERT INTO EfectividadTratamiento (idDescripcion, idEmpresa) SELECT idDescripcion, @e FROM EfectividadTratamiento WHERE idEmpresa = 1", New CmdParameter("@e", idEmpresa))
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim idMonitoreo As Integer = AbrirMonitoreo(navegador, idEmpresa)
            ResponderConMotivo(navegador, OficinaEnMonitoreo(navegador, idEmpresa), idMonitoreo, "Se cumple parcialmente")
            Dim accion As String = NuevaAccion(navegador, idEmpresa, idMonitoreo)
            Dim d As New CmdParameter("@d", accion)
            ' A new action starts pending (state value 3), and the statistics count it so.
            Assert.Contains(">Id 3 - Pendiente - 100%<", Boton(navegador, navegador.Obtener("BCP/EjecutarSeguimientoBcp.aspx?IdEmpresa=" & idEmpresa), "btnEstadisticasAT"))

            ' The activity's effectiveness is kept on the execution page.
            Dim pagina As String = navegador.Obtener("BCP/EjecutarSeguimientoBcp.aspx?IdEmpresa=" & idEmpresa)
            ' Option value for "Parcialmente efectivo", chosen in the activity's row.
            Dim efectivo As String = Regex.Match(pagina, "<option value=""(\d+)"">Parcialmente efectivo</option>").Groups(1).Value
            pagina = Boton(navegador, pagina, "btnGuardar", EnFila(pagina, "Actividad", "drpEfectividad"), efectivo)
            Assert.Contains(Exito, pagina)
            ' The effectiveness is stored on the monitoring's plan, not on the action.
            Assert.Equal(CInt(efectivo), CInt(Escalar("SELECT idEfectividad FROM PlanMejoramientoBcp WHERE idMonitoreoBcp = @m", New CmdParameter("@m", idMonitoreo))))

            ' Choosing a state for the action keeps it and asks for its reasons; none chosen is refused.
            pagina = Pulsar(navegador, pagina, EnFila(pagina, "Actividad", "lnkVerAcciones"))
            Assert.Equal("/BCP/SeleccionarEstadoAccionMejBcp.aspx", navegador.Direccion.AbsolutePath)
            ' The action's state dropdown, found by the action's unique text.
            Dim lista As String = EnFila(pagina, accion, "drpEstadoAccion")
            Assert.Matches("<option selected=""selected"" value=""\d+"">Pendiente<", pagina)
            Dim enEjecucion As String = Regex.Match(pagina, "<option value=""(\d+)"">En ejecuci").Groups(1).Value
            ' Changing the state posts back, saves the state at once (checked below) and moves to
            ' the reason page.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", lista}, {"__EVENTARGUMENT", ""}, {lista, enEjecucion}})
            Assert.Equal("/BCP/SeleccionarMotivosEstadoAccion.aspx", navegador.Direccion.AbsolutePath)
            Assert.Equal(CInt(enEjecucion), CInt(Escalar("SELECT idEstadoAccion FROM AccionMejoramientoBcp WHERE descripcionAccion = @d", d)))
            ' Leaving the reason page with no reason ticked is refused.
            Assert.Contains("Debe seleccionar al menos un motivo.", Boton(navegador, pagina, "btnVolver"))

            ' The current address is loaded again for a fresh form after the refusal, then the
            ' reason form is opened.
            pagina = Boton(navegador, navegador.Obtener(Actual(navegador)), "btnAgregar")
            pagina = Boton(navegador, pagina, "btnAgregarMotivo", "txtDescripcionMotivo", "Proveedor demorado")
            Assert.Contains(Exito, pagina)
            pagina = Boton(navegador, pagina, "btnVolver")
            ' Leaving with the new reason ticked stores it as selected and returns to the state
            ' page.
            Boton(navegador, pagina, "btnVolver", EnFila(pagina, "Proveedor demorado", "chkMotivo"), "on")
            Assert.Equal("/BCP/SeleccionarEstadoAccionMejBcp.aspx", navegador.Direccion.AbsolutePath)
            Assert.Equal(True, CBool(Escalar("SELECT m.seleccionado FROM MotivoEstadoAccionBcp m JOIN AccionMejoramientoBcp a ON a.idAccionMejoramientoBcp = m.idAccionMejoramientoBcp " &
                                             "WHERE a.descripcionAccion = @d AND m.motivo = 'Proveedor demorado'", d)))

            ' The statistics count the action under its state and lead to the follow-up reports.
            pagina = Boton(navegador, navegador.Obtener("BCP/EjecutarSeguimientoBcp.aspx?IdEmpresa=" & idEmpresa), "btnEstadisticasAT")
            Assert.Equal("/BCP/VerEstadisticasEstAccBcp.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains("En ejecuci", pagina)
            ' Report option "1" lists the actions by state; option "2" gives the counts per state.
            Assert.Contains(accion, Boton(navegador, pagina, "btnReporte", "drpReportes", "1"))
            Assert.Equal("/Reportes/BCP/ReporteSegAccionesMejBcpPorEstado.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains("En ejecuci", Boton(navegador, navegador.Obtener("BCP/VerEstadisticasEstAccBcp.aspx?IdEmpresa=" & idEmpresa), "btnReporte", "drpReportes", "2"))
            Assert.Equal("/Reportes/BCP/ReporteEstPorEstadoAccionesMejBcp.aspx", navegador.Direccion.AbsolutePath)
            ' With two more actions pending, the one in progress is a third of them, kept to two decimals.
            NuevaAccion(navegador, idEmpresa, idMonitoreo)
            NuevaAccion(navegador, idEmpresa, idMonitoreo)
            ' One of three is 1 ÷ 3 = 0.3333…, shown as 33.33 with either separator.
            Assert.Matches("<td>33[.,]33</td>", Boton(navegador, navegador.Obtener("BCP/VerEstadisticasEstAccBcp.aspx?IdEmpresa=" & idEmpresa), "btnReporte", "drpReportes", "2"))
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    <Fact>
    Public Sub PEyRRDeUnAreaSeAbrePorSusCategorias()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            ' An activity outside the area first, so that the area's activity and its category differ in id.
            Escalar("INSERT INTO ActividadCritica (descripcionActividad, idEmpresa, detalleActividad) VALUES ('Otra', @e, 'd')", New CmdParameter("@e", idEmpresa))
            Dim area As String = ConfiguracionBcp(idEmpresa)
            Dim e As New CmdParameter("@e", idEmpresa)
            Dim idArea As Integer = CInt(Escalar("SELECT idArea FROM AreaOrganizacional WHERE idEmpresa = @e", e))
            Dim categoria As String = CStr(Escalar("SELECT descripcionCategoria FROM CategoriaRiesgo WHERE idEmpresa = @e", e))
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim idMonitoreo As Integer = AbrirMonitoreo(navegador, idEmpresa)
            ResponderConMotivo(navegador, OficinaEnMonitoreo(navegador, idEmpresa), idMonitoreo, "Se cumple parcialmente")
            navegador.Obtener("BCP/VerPEyRRDeMonitoreoActual.aspx?IdEmpresa=" & idEmpresa)
            ' The protection-by-area page shows the area once the results page has been visited.
            Assert.Contains(area, navegador.Obtener("BCP/VerPEyRRPorArea.aspx?IdEmpresa=" & idEmpresa))

            ' The second level lists the area's categories with their requirement count, then the category's requirements.
            Dim pagina As String = navegador.Obtener("BCP/VerPEyRRPorArea2doNivel.aspx?IdEmpresa=" & idEmpresa & "&IdArea=" & idArea & "&Pagina=2")
            Assert.Contains(categoria, pagina)
            ' The category appears once on the page.
            Assert.Equal(1, Regex.Matches(pagina, Regex.Escape(categoria)).Count)
            Dim requerimiento As String = CStr(Escalar("SELECT descripcionRequerimiento FROM RequerimientoBcp WHERE idEmpresa = @e", e))
            ' The category's link leads to its requirements.
            Assert.Contains(requerimiento, Pulsar(navegador, pagina, EnFila(pagina, categoria, "lnkVer")))
            ' The report is pressed from the category view page, not from the requirements list.
            pagina = Boton(navegador, pagina, "btnReporte")
            Assert.Equal("/Reportes/BCP/ReportePEPorAreaAndCategoria.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(categoria, pagina)
            pagina = navegador.Obtener("BCP/VerPEyRRPorArea2doNivel.aspx?IdEmpresa=" & idEmpresa & "&IdArea=" & idArea & "&Pagina=1")
            Assert.Contains("Actividad", Boton(navegador, pagina, "btnReporte"))
            Assert.Equal("/Reportes/BCP/ReportePEPorAreaAndActividad.aspx", navegador.Direccion.AbsolutePath)
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    <Fact>
    Public Sub ReportesDelMonitoreoBcpMuestranRequerimientosYProteccion()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim area As String = ConfiguracionBcp(idEmpresa)
            Dim e As New CmdParameter("@e", idEmpresa)
            Dim idArea As Integer = CInt(Escalar("SELECT idArea FROM AreaOrganizacional WHERE idEmpresa = @e", e))
            Dim idTipo As Integer = CInt(Escalar("SELECT idTipoArea FROM TipoArea WHERE idEmpresa = @e", e))
            Dim idActividad As Integer = CInt(Escalar("SELECT idActividadCritica FROM ActividadCritica WHERE idEmpresa = @e", e))
            Dim idCategoriaBcp As Integer = CInt(Escalar("SELECT idCategoriaBcp FROM CategoriaBcp WHERE idEmpresa = @e", e))
            Dim requerimiento As String = CStr(Escalar("SELECT descripcionRequerimiento FROM RequerimientoBcp WHERE idEmpresa = @e", e))
            Dim categoria As String = CStr(Escalar("SELECT descripcionCategoria FROM CategoriaRiesgo WHERE idEmpresa = @e", e))
            Dim actividad As String = CStr(Escalar("SELECT descripcionActividad FROM ActividadCritica WHERE idEmpresa = @e", e))
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim idMonitoreo As Integer = AbrirMonitoreo(navegador, idEmpresa)
            Dim idOficina As Integer = OficinaEnMonitoreo(navegador, idEmpresa)
            ResponderConMotivo(navegador, idOficina, idMonitoreo, "Se cumple parcialmente")
            navegador.Obtener("BCP/VerPEyRRDeMonitoreoActual.aspx?IdEmpresa=" & idEmpresa)
            ' Query string shared by every report below: company and monitoring.
            Dim m As String = "?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & idMonitoreo

            ' Each per-requirement exposure page computes its figures and leads to its report.
            For Each nivel As String() In {({"Actividad", "Actividad", "IdActividadCritica=" & idActividad}), ({"Area", "Area", "IdArea=" & idArea}), ({"TipoArea", "TipoArea", "IdTipoArea=" & idTipo})}
                ' The level's exposure page is visited first, then the per-requirement page.
                navegador.Obtener("BCP/VerExpoRiesgo" & nivel(0) & ".aspx?IdEmpresa=" & idEmpresa)
                Dim pagina As String = navegador.Obtener("BCP/VerExpoRiesgoReq" & nivel(0) & ".aspx?IdEmpresa=" & idEmpresa & "&" & nivel(2))
                Assert.Contains(requerimiento, pagina)
                pagina = Boton(navegador, pagina, "btnReporte")
                Assert.Equal("/Reportes/BCP/ReporteExpoRiesgoReqPor" & nivel(1) & ".aspx", navegador.Direccion.AbsolutePath)
                Assert.Contains(requerimiento, pagina)
            Next

            ' The protection reports of the second-level pages, by each pair of views.
            For Each reporte As String() In {({"ActividadAndArea", "IdActividadCritica=" & idActividad, area}), ({"ActividadAndCategoria", "IdActividadCritica=" & idActividad, categoria}),
                                              ({"AreaAndActividad", "IdArea=" & idArea, actividad}), ({"CategoriaAndActividad", "IdCategoriaBcp=" & idCategoriaBcp, actividad}),
                                              ({"CategoriaAndArea", "IdCategoriaBcp=" & idCategoriaBcp, area}), ({"OficinaAndActividad", "IdOficina=" & idOficina, actividad}),
                                              ({"OficinaAndCategoria", "IdOficina=" & idOficina, categoria}), ({"TipoAreaAndActividad", "IdTipoArea=" & idTipo, actividad}),
                                              ({"TipoAreaAndCategoria", "IdTipoArea=" & idTipo, categoria})}
                ' Each report opened with its id must show the named element of the monitoring.
                Assert.Contains(reporte(2), navegador.Obtener("Reportes/BCP/ReportePEPor" & reporte(0) & ".aspx" & m & "&" & reporte(1)))
            Next

            ' The analysis page leads to the report of reasons by area.
            Dim analisis As String = navegador.Obtener("BCP/AnalisisIncumplimientosBcp.aspx?IdEmpresa=" & idEmpresa)
            ' Report option "1" on the analysis page leads to the reasons by area.
            Assert.Contains(area, Boton(navegador, analisis, "btnReporte", "drpReportes", "1"))
            Assert.Equal("/Reportes/BCP/ReporteIncumplimientosBcpPorArea.aspx", navegador.Direccion.AbsolutePath)
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    ''' <summary>Follows an enabled step button: its link posts the page's form to the step's own page.</summary>
    Private Shared Function Seguir(ByVal navegador As SitioTests.Navegador, ByVal pagina As String, ByVal paso As String) As String
        ' The step must be enabled on the current page before its link is followed.
        Assert.True(Habilitada(pagina, paso), paso)
        ' Captures the third argument of the link's postback call, the step page's address, with
        ' quotes encoded as &quot;. The pattern is case-sensitive and needs the anchor's id to end
        ' with the step name followed by "_lnkUrlDestino".
        Dim destino As Match = Regex.Match(pagina, "<a id=""[^""]*" & paso & "_lnkUrlDestino""[^>]*WebForm_DoPostback\(&quot;[^&]*&quot;,&quot;&quot;,&quot;([^&]*)&quot;")
        Assert.True(destino.Success, paso)
        ' The address is resolved against the current page and made site-relative, so a relative
        ' link like "X.aspx?IdEmpresa=5" becomes "BCP/X.aspx?IdEmpresa=5". Enviar then posts the
        ' current form there with empty event fields.
        Return navegador.Enviar(New Uri(navegador.Direccion, destino.Groups(1).Value).PathAndQuery.TrimStart("/"c), pagina,
                                New Dictionary(Of String, String) From {{"__EVENTTARGET", ""}, {"__EVENTARGUMENT", ""}})
    End Function

    <Fact>
    Public Sub MonitoreoSeSigueDesdeSuAperturaHastaElSeguimientoPorSusPasos()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim area As String = ConfiguracionBcp(idEmpresa)
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim idMonitoreo As Integer = AbrirMonitoreo(navegador, idEmpresa)

            ' A new monitoring opens its guides at the choice of offices; the results wait for the guides.
            Dim pagina As String = navegador.Obtener("BCP/MonitoreoCumplimientoBcp.aspx?IdEmpresa=" & idEmpresa)
            ' Before any guide is answered, the results step is disabled.
            Assert.False(Habilitada(pagina, "bapVerResultados"), "bapVerResultados")
            ' Enters the guides from the monitoring's steps. Answering stays disabled until
            ' offices are chosen.
            pagina = Seguir(navegador, pagina, "bapGuiasMonitoreo")
            Assert.False(Habilitada(pagina, "bapResponderGuiaCumplimiento"), "bapResponderGuiaCumplimiento")
            pagina = Seguir(navegador, pagina, "bapSeleccionarOficinas")
            Dim idArea As String = Regex.Match(pagina, "<option value=""(\d+)""").Groups(1).Value
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", P & "drpAreas"}, {"__EVENTARGUMENT", ""}, {P & "drpAreas", idArea}})
            ' Adds the office's area, then returns to the guide steps.
            pagina = Boton(navegador, Boton(navegador, pagina, "btnAgregar", "drpAreas", idArea), "btnVolver")

            ' The office's guide is answered in full; then the printed guide and the analysis close the guides.
            Assert.False(Habilitada(pagina, "bapImprimirGuiaDiligenciada"), "bapImprimirGuiaDiligenciada")
            pagina = Seguir(navegador, pagina, "bapResponderGuiaCumplimiento")
            pagina = Pulsar(navegador, pagina, EnFila(pagina, area, "lnkResponder"))
            pagina = Pulsar(navegador, pagina, EnFila(pagina, "Actividad", "lnkResponder"))
            Dim respuesta As String = Regex.Match(pagina, "name=""([^""]*\$drpRespuestasMonitoreo)""").Groups(1).Value
            Dim siempre As String = Regex.Match(pagina, "<option value=""(\d+)"">Se cumple siempre</option>").Groups(1).Value
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", respuesta}, {"__EVENTARGUMENT", ""}, {respuesta, siempre}})
            ' Saves the answer, then goes back to the guide list. The next presses climb back to
            ' the guide steps.
            pagina = Boton(navegador, Boton(navegador, pagina, "btnVolverDos", respuesta, siempre), "btnVolver")
            pagina = Boton(navegador, pagina, "btnVolver")
            pagina = Boton(navegador, Seguir(navegador, pagina, "bapImprimirGuiaDiligenciada"), "btnVolver")
            ' Printing and the analysis close the guide steps; each is followed and then left by
            ' its own return buttons.
            pagina = Boton(navegador, Boton(navegador, Seguir(navegador, pagina, "bapAnalisisIncumplimientos"), "btnVolver"), "btnVolver")

            ' The results value the protection step by step, then the exposure, then the history.
            Assert.False(Habilitada(pagina, "bapPlanMejoramiento"), "bapPlanMejoramiento")
            pagina = Seguir(navegador, Seguir(navegador, pagina, "bapVerResultados"), "bapPEyRR")
            ' Each protection drill-down is visited in this order and left with btnVolver.
            For Each paso As String In {"bapPEyRRPorTipoArea", "bapPEyRRPorArea", "bapPEyRRPorEscenario", "bapPEyRRPorCategoria"}
                pagina = Boton(navegador, Seguir(navegador, pagina, paso), "btnVolver")
            Next
            ' Back to the results menu, then the exposure steps.
            pagina = Seguir(navegador, Boton(navegador, pagina, "btnVolver"), "bapExpoRiesgo")
            For Each paso As String In {"bapExpoRiesgoTipoArea", "bapExpoRiesgoArea", "bapExpoRiesgoActividad"}
                pagina = Boton(navegador, Seguir(navegador, pagina, paso), "btnVolver")
            Next
            pagina = Seguir(navegador, Boton(navegador, pagina, "btnVolver"), "bapHistoricos")
            ' After the history step, the exposure step button is no longer enabled on the history
            ' page.
            Assert.False(Habilitada(pagina, "bapExpoRiesgo"), "bapExpoRiesgo")
            ' Protection and exposure are visited from the history page and each left by
            ' btnVolver.
            pagina = Boton(navegador, Seguir(navegador, pagina, "bapPEyRR"), "btnVolver")
            pagina = Boton(navegador, Seguir(navegador, pagina, "bapExpoRiesgo"), "btnVolver")
            ' Two presses of btnVolver climb back to the monitoring page, where the plan step is
            ' followed.
            pagina = Boton(navegador, Boton(navegador, pagina, "btnVolver"), "btnVolver")

            ' The plan follows the results: the previous round's actions, the plan, its follow-up planned and carried out.
            pagina = Seguir(navegador, pagina, "bapPlanMejoramiento")
            ' The plan's four steps are visited in order.
            For Each paso As String In {"bapAccionesMonitAnterior", "bapDefinicionPlan", "bapPlanearSeguimiento", "bapEjecutarSeguimiento"}
                pagina = Boton(navegador, Seguir(navegador, pagina, paso), "btnVolver")
            Next
            ' The history row for this state id must show the finished state.
            Assert.Equal(CInt(EstadoPosible.Terminado), CInt(Escalar("SELECT codigoEstado FROM ME_InstanciaHistorico WHERE idInstancia = @e AND idEstadoActual = 111", New CmdParameter("@e", idEmpresa))))
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    <Fact>
    Public Sub ProteccionDelMonitoreoSeVeEnSusReportesYEnElHistorico()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim area As String = ConfiguracionBcp(idEmpresa)
            Dim e As New CmdParameter("@e", idEmpresa)
            Dim actividad As String = CStr(Escalar("SELECT descripcionActividad FROM ActividadCritica WHERE idEmpresa = @e", e))
            Dim categoria As String = CStr(Escalar("SELECT descripcionCategoria FROM CategoriaRiesgo WHERE idEmpresa = @e", e))
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim idMonitoreo As Integer = AbrirMonitoreo(navegador, idEmpresa)
            ' Answers the single question "Se cumple siempre" without any reason, so protection is
            ' full.
            Dim pagina As String = navegador.Obtener("BCP/ResponderGuiaBcp.aspx?IdOficina=" & OficinaEnMonitoreo(navegador, idEmpresa) & "&IdMonitoreoBcp=" & idMonitoreo)
            pagina = Pulsar(navegador, pagina, EnFila(pagina, "Actividad", "lnkResponder"))
            Dim respuesta As String = Regex.Match(pagina, "name=""([^""]*\$drpRespuestasMonitoreo)""").Groups(1).Value
            Dim siempre As String = Regex.Match(pagina, "<option value=""(\d+)"">Se cumple siempre</option>").Groups(1).Value
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", respuesta}, {"__EVENTARGUMENT", ""}, {respuesta, siempre}})
            Boton(navegador, pagina, "btnVolverDos", respuesta, siempre)
            navegador.Obtener("BCP/ListarGuiasBcpParaResponder.aspx?IdEmpresa=" & idEmpresa)
            ' Results are valued first, so the by-type page has figures to show.
            navegador.Obtener("BCP/VerPEyRRDeMonitoreoActual.aspx?IdEmpresa=" & idEmpresa)

            ' Full protection falls in the strongest band, painted with the acceptable level's colour.
            pagina = navegador.Obtener("BCP/VerPEyRRPorTipoArea.aspx?IdEmpresa=" & idEmpresa)
            ' The 100.00 cell must be followed, within the same row, by a cell reading "verde".
            Assert.Matches("100[.,]00\s*</td>(?:(?!</tr>).)*>verde<", pagina)

            ' Each view's report shows the monitoring's element and its figure.
            For Each vista As String() In {({"VerPEyRRPorArea", "ReportePEPorArea", area}), ({"VerPEyRRPorActividadClave", "ReportePEPorActividad", actividad}),
                                            ({"VerPEyRRPorCategoria", "ReportePEPorCategoria", categoria})}
                ' Each view's report button leads to the named report, which shows the element and
                ' 100.00.
                pagina = Boton(navegador, navegador.Obtener("BCP/" & vista(0) & ".aspx?IdEmpresa=" & idEmpresa), "btnReporte")
                Assert.Equal("/Reportes/BCP/" & vista(1) & ".aspx", navegador.Direccion.AbsolutePath)
                Assert.Contains(vista(2), pagina)
                Assert.Matches("100[.,]00", pagina)
            Next

            ' The history: an element is chosen and ticked, its monitorings listed, and its report shows them.
            navegador.Obtener("BCP/VerExpoRiesgoTipoArea.aspx?IdEmpresa=" & idEmpresa)
            navegador.Obtener("BCP/VerExpoRiesgoArea.aspx?IdEmpresa=" & idEmpresa)
            Dim tipo As String = CStr(Escalar("SELECT descripcionTipoArea FROM TipoArea WHERE idEmpresa = @e", e))
            ' Today in day/month/year form; both histories must list today's monitoring.
            Dim hoy As String = Date.Today.ToString("dd/MM/yyyy")
            ' Per history: page, radio index, radio value, element text, checkbox id and report.
            ' The radio index forms the event target, and the value is the posted choice.
            For Each historico As String() In {({"VerHistoricoMonitoreoPERR", "0", "TipoAreas", tipo, "chkTipoArea", "ReporteHistoricoMonitoreosBcpPorTipoAreas"}),
                                                ({"VerHistoricoMonitoreoExpoRiesgo", "1", "areas", area, "chkArea", "ReporteHistMonitBcpExpoRiesgoPorArea"})}
                pagina = navegador.Obtener("BCP/" & historico(0) & ".aspx?IdEmpresa=" & idEmpresa)
                ' A radio list item posts back with its own indexed name as the event target,
                ' while the list is posted under its plain name.
                pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", P & "rblElemento$" & historico(1)}, {"__EVENTARGUMENT", ""}, {P & "rblElemento", historico(2)}})
                Dim marca As String = EnFila(pagina, historico(3), historico(4))
                ' Ticking the element's box also posts back, with the radio choice posted again so
                ' the page keeps the same element kind.
                pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", marca}, {"__EVENTARGUMENT", ""}, {P & "rblElemento", historico(2)}, {marca, "on"}})
                Assert.Contains(hoy, pagina)
                ' The report is pressed with the radio choice and the ticked box both posted.
                pagina = Boton(navegador, pagina, "btnReporte", "rblElemento", historico(2), marca, "on")
                Assert.Equal("/Reportes/BCP/" & historico(5) & ".aspx", navegador.Direccion.AbsolutePath)
                Assert.Contains(hoy, pagina)
            Next
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    <Fact>
    Public Sub ModeloDeRiesgoUnicoDeLaEmpresaSeEligeParaBcp()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim navegador As SitioTests.Navegador = Ingresar()
            ' The list page's add button opens the new-model form.
            Dim pagina As String = Boton(navegador, navegador.Obtener("Configuracion/ListarModelosRiesgo.aspx?IdEmpresa=" & idEmpresa), "btnAgregarModelo")
            Assert.Contains(Exito, Boton(navegador, pagina, "btnAgregarModelo", "txtNombreModelo", "Modelo BCP", "txtDescripcionModelo", "d", "txtCodigo", "MB"))
            Dim idModelo As Integer = CInt(Escalar("SELECT idModRiesgo FROM ModRiesgo WHERE idEmpresa = @e", New CmdParameter("@e", idEmpresa)))
            pagina = navegador.Obtener("Configuracion/EditarCategoria.aspx?IdEmpresa=" & idEmpresa)
            ' The code is the unique text with spaces removed. The category is created in the new
            ' model by posting its id in the model dropdown.
            Assert.Contains(Exito, Boton(navegador, pagina, "btnAgregarCategoria", "txtDescripcionCategoria", "Continuidad", "txtDetalleCategoria", "d",
                                         "txtCodigo", Unico("K").Replace(" ", ""), "drpModRiesgo", CStr(idModelo)))

            pagina = navegador.Obtener("BCP/SeleccionModeloRiesgo.aspx?IdEmpresa=" & idEmpresa)
            ' Before selection, the radio for the company's single model renders unchecked.
            Assert.DoesNotContain("checked", Regex.Match(pagina, "<input type=""radio"" name=""rbtSeleccionModelo""[^>]*>").Value)
            ' The radio is posted by its bare name without the content prefix, matching the name
            ' the page renders. There is no event target, so the post counts as a click on
            ' Aceptar.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{P & "btnAceptar", "Aceptar"}, {"rbtSeleccionModelo", CStr(idModelo)}})
            Assert.Contains(Exito, pagina)
            ' The model's seleccionBcp flag is set to true.
            Assert.Equal(True, Escalar("SELECT seleccionBcp FROM ModRiesgo WHERE idModRiesgo = @m", New CmdParameter("@m", idModelo)))
            ' The page returned by the save shows the radio checked.
            Assert.Contains("checked", Regex.Match(pagina, "<input type=""radio"" name=""rbtSeleccionModelo""[^>]*>").Value)
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

End Class
