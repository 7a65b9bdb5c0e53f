Imports System.Text.RegularExpressions
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.Core.MaquinaDeEstados

''' <summary>
''' The study pages of stages 4 to 6 (SistemaGestionRiesgos) on the running site, as the administrator uses them on
''' company 1, on a study carried to stage 4: one scenario, one selected threat evaluated in it with protection Media,
''' one treatment alternative, and one area with a post and an employee. Every row a test makes is removed at its end.
''' </summary>
<Collection("BaseDeDatos")>
Public Class Etapas4a6PaginasTests

    ''' <summary>
    ''' Success text the site shows after a save. Tests assert it is present after a good submission
    ''' and, in a few places, absent after a refused one. A change to the site's wording has to be
    ''' matched here.
    ''' </summary>
    Private Const Exito As String = "La información se guardó correctamente."



    ''' <summary>The value of the option showing <paramref name="texto"/> in the select <paramref name="control"/>.</summary>
    Private Shared Function Opcion(ByVal pagina As String, ByVal control As String, ByVal texto As String) As String
        ' Captures the inner HTML of the select whose name attribute is the full posted name of
        ' the control. Singleline lets the lazy group span the option lines up to the first
        ' closing select tag. Regex.Escape matters because the full name holds dollar signs, which
        ' are regex anchors. For example, control "drpAreas" matches only the select named with
        ' that prefix plus "drpAreas".
        Dim lista As Match = Regex.Match(pagina, "<select[^>]*name=""" & Regex.Escape(P & control) & """[^>]*>(.*?)</select>", RegexOptions.Singleline)
        Assert.True(lista.Success, "No list " & control)
        ' The option text is HTML-encoded before it is escaped, so a name containing a character
        ' such as "&" matches the "&amp;" the page writes. The trailing "<" makes the match exact:
        ' "Area E4" will not match an option reading "Area E4 extra".
        Dim opcion_ As Match = Regex.Match(lista.Groups(1).Value, "<option[^>]*value=""([^""]*)""[^>]*>" & Regex.Escape(Net.WebUtility.HtmlEncode(texto)) & "<")
        ' A missing list or option fails the test here with a short message. This is better than
        ' returning an empty value that a later post would silently send.
        Assert.True(opcion_.Success, "No option " & texto)
        Return opcion_.Groups(1).Value
    End Function

    ''' <summary>
    ''' Posts a select's change as a WebForms postback. __EVENTTARGET names the select so the server
    ''' runs its change handler, and the select's own field carries the new value. Cascading lists
    ''' need this: the post and employee lists of later pages are only filled after the area list
    ''' posts back.
    ''' </summary>
    Private Shared Function Seleccionar(ByVal navegador As SitioTests.Navegador, ByVal pagina As String, ByVal control As String, ByVal valor As String) As String
        ' Returns the page the server answers with, which later calls must use in place of the
        ' page passed in, since it holds the refreshed lists.
        Return navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {
            {"__EVENTTARGET", P & control}, {"__EVENTARGUMENT", ""}, {P & control, valor}})
    End Function

    ''' <summary>
    ''' Fixture for a study at stage 4 of company 1. The constructor creates the study through its
    ''' editing page and then writes the earlier stages' rows directly. Dispose deletes everything
    ''' in dependency order. Tests wrap it in Using, so any Finally block inside runs first and must
    ''' remove the rows the test added that refer to the fixture's rows.
    ''' </summary>
    Private Class EstudioEtapa4
        Implements IDisposable
        ''' <summary>
        ''' Display names of the fixture's rows. Pages are searched for these exact texts, so each
        ''' has to appear in one row only for the row regexes and Opcion to pick the right one.
        ''' </summary>
        Public ReadOnly Amenaza As String = Unico("Amenaza E4")
        Public ReadOnly Area As String = Unico("Area E4")
        Public ReadOnly Cargo As String = Unico("Cargo E4")
        Public ReadOnly Funcionario As String = Unico("Funcionario E4")
        Public ReadOnly Control As String = Unico("Control E4")
        Public ReadOnly Escenario As String = Unico("Escenario E4")
        ''' <summary>
        ''' Ids the tests use in queries and posts. Being ReadOnly, they are set only in the
        ''' constructor.
        ''' </summary>
        Public ReadOnly IdEstudio, IdEstudioAmenaza, IdFuncionario, IdControl As Integer
        Public ReadOnly IdCargo As Integer
        ''' <summary>
        ''' Ids only Dispose needs, for rows the tests never address by id.
        ''' </summary>
        Private ReadOnly idEscenario, idAmenaza, idEstudioEscenario, idArea, idEstudioArea As Integer

        ''' <summary>
        ''' The company process chosen as the study's process type. Dispose reaches the process type
        ''' through it, so the process row must outlive that deletion.
        ''' </summary>
        Private ReadOnly idProceso As Integer
        ''' <summary>
        ''' Not ReadOnly because OtroControl creates that control after construction. A second call
        ''' would replace the kept id, so Dispose would remove only the latest extra control.
        ''' </summary>
        Private idOtroControl As Integer

        ''' <summary>The study is made on its own screen (with the administrator as its user); what stages 1 to 3 leave
        ''' is then written as their screens store it.</summary>
        Public Sub New(ByVal navegador As SitioTests.Navegador)
            ' A process type and a company process are created first because the study page's
            ' process list (drpTipoProceso) must offer a value for the new study.
            Dim proceso As String = Unico("Proceso E4")
            Ejecutar("INSERT INTO TipoMacroproceso (nombreTipo, idEmpresa) VALUES (@n, 1)", New CmdParameter("@n", proceso))
            ' The INSERT selects the type's id by its name, so that name must belong to this type
            ' alone or several process rows would be inserted.
            idProceso = Insertar("INSERT INTO ProcesoEmpresa (idEmpresa, descripcionProceso, idTipoMacroproceso) SELECT 1, @n, idTipoMacro FROM TipoMacroproceso WHERE nombreTipo = @n", New CmdParameter("@n", proceso))
            Dim nombre As String = Unico("Estudio E4")
            ' The study is created through its page rather than by SQL, so that whatever the page
            ' writes alongside the study row (for instance its user links) exists as the site
            ' expects.
            Dim edicion As String = navegador.Obtener("Configuracion/EditarEstudio.aspx?IdEmpresa=1")
            ' Finds the grid row whose checkbox is followed by a cell reading 1, and captures the
            ' checkbox's generated name (the ctl number is the grid row's index). That name is
            ' then posted as "on" to link this user to the study.
            Dim administrador As Match = Regex.Match(edicion, "name=""ctl00\$ContenidoPrincipal\$(gvUsuario\$ctl\d+\$chkUsuario)""[^<]*</td><td>1</td>")
            Assert.True(administrador.Success, "No administrator row")
            ' Boton takes the page, the button and then field names and values in alternating
            ' order. Here it sets the study type, name, process and the user's checkbox, and
            ' requires the success text.
            Assert.Contains(Exito, Boton(navegador, edicion, "btnGuardar", "rbtnTipoEstudio", "1", "txtEstudio", nombre, "drpTipoProceso", CStr(idProceso), administrador.Groups(1).Value, "on"))
            ' The page does not report the new id, so it is read back by company and name. This
            ' depends on the name being held by no other study of company 1.
            IdEstudio = CInt(Escalar("SELECT idEstudio FROM Estudio WHERE idEmpresa = 1 AND nombreEstudio = @n", New CmdParameter("@n", nombre)))
            ' From here the rows of stages 1 to 3 are inserted directly: scenario and threat, each
            ' linked to the study, then the threat's evaluation in the scenario. Each INSERT takes
            ' ids from the ones before it, so the order cannot change.
            idEscenario = Insertar("INSERT INTO Escenario (idEmpresa, descripcionEscenario, detalleEscenario) VALUES (1, @n, @n)", New CmdParameter("@n", Escenario))
            idAmenaza = Insertar("INSERT INTO Amenaza (idEmpresa, descripcionAmenaza, detalleAmenaza, eventoOperativo) VALUES (1, @n, 'Detalle', 0)", New CmdParameter("@n", Amenaza))
            idEstudioEscenario = Insertar("INSERT INTO EstudioEscenario (idEscenario, idEstudio) VALUES (@s, @e)", New CmdParameter("@s", idEscenario), New CmdParameter("@e", IdEstudio))
            ' The study-threat row ties the threat to the study as selected. The numeric columns
            ' are fixed values the pages of stages 4 to 6 read back.
            IdEstudioAmenaza = Insertar("INSERT INTO EstudioAmenaza (idAmenaza, idEmpresa, idEstudio, seleccion, idRiesgoInherente, idRiesgoDDControles, idProteccionEmpresa) VALUES (@a, 1, @e, 1, 4, 2, 3)",
                                        New CmdParameter("@a", idAmenaza), New CmdParameter("@e", IdEstudio))
            ' Protection 3 of company 1 (Media): the threat needs a risk-management plan.
            Insertar("INSERT INTO EstudioAmenazaEscenario (idEstudioEscenario, idEstudioAmenaza, idProteccionEmpresa) VALUES (@s, @a, 3)", New CmdParameter("@s", idEstudioEscenario), New CmdParameter("@a", IdEstudioAmenaza))
            ' The threat's treatment alternative with id 1. The plan pages read it when listing
            ' the threat.
            Insertar("INSERT INTO EstudioAmenazaAlternativa (idAlternativa, idEstudioAmenaza) VALUES (1, @a)", New CmdParameter("@a", IdEstudioAmenaza))
            ' Area, post and employee form a chain: the post points to the area and the employee
            ' to the post. The area is then placed in the study and linked to the threat, which
            ' the distribution, scope and guide pages read.
            idArea = Insertar("INSERT INTO AreaOrganizacional (idEmpresa, nombreArea, descripcionArea) VALUES (1, @n, @n)", New CmdParameter("@n", Area))
            IdCargo = Insertar("INSERT INTO Cargo (idEmpresa, idArea, nombreCargo) VALUES (1, @a, @n)", New CmdParameter("@a", idArea), New CmdParameter("@n", Cargo))
            IdFuncionario = Insertar("INSERT INTO Funcionario (idCargo, nombreFuncionario, idEmpresa) VALUES (@c, @n, 1)", New CmdParameter("@c", idCargo), New CmdParameter("@n", Funcionario))
            idEstudioArea = Insertar("INSERT INTO EstudioArea (idArea, idEstudio) VALUES (@a, @e)", New CmdParameter("@a", idArea), New CmdParameter("@e", IdEstudio))
            Insertar("INSERT INTO EstudioAmenazaArea (idEstudioAmenaza, idEstudioArea) VALUES (@m, @a)", New CmdParameter("@m", IdEstudioAmenaza), New CmdParameter("@a", idEstudioArea))
            ' The company's control the tests choose for the threat. Its only link to the study at
            ' this point is that it belongs to company 1, so stage 4's pages must list it for the
            ' tests to mark it.
            IdControl = Insertar("INSERT INTO Control (descripcionControl, detalleControl, idClase, idTipo, idEmpresa, idEfectividadControl) VALUES (@n, 'Revision mensual', 3, 1, 1, 2)", New CmdParameter("@n", Control))
        End Sub

        ''' <summary>A second control of the company (made after the fixture's, so listed after it); returns its name.</summary>
        Public Function OtroControl() As String
            ' Created after the constructor's control, so its id is higher; tests that need it
            ' listed after the first rely on that order.
            Dim nombre As String = Unico("Control E4")
            idOtroControl = Insertar("INSERT INTO Control (descripcionControl, detalleControl, idClase, idTipo, idEmpresa, idEfectividadControl) VALUES (@n, 'Revision semanal', 3, 1, 1, 2)", New CmdParameter("@n", nombre))
            Return nombre
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Subquery of the study threat's treatment actions, through their plans. It is spliced
            ' into several deletes, so those deletes must run while both AccionTratamiento and
            ' PlanMejoramientoAmenaza still hold the rows.
            Const Acciones As String = "SELECT idAccionTratamiento FROM AccionTratamiento WHERE idPlanMejoramientoAmenaza IN (SELECT idPlanMejoramientoAmenaza FROM PlanMejoramientoAmenaza WHERE idEstudioAmenaza = @id)"
            ' Alert recipients go first, since the next delete removes the alerts their subquery
            ' looks up.
            Borrar("DELETE FROM AlertaFuncionario WHERE idAlerta IN (SELECT idAlerta FROM Alerta WHERE idAccionTratamiento IN (" & Acciones & "))", IdEstudioAmenaza)
            Borrar("DELETE FROM Alerta WHERE idAccionTratamiento IN (" & Acciones & ")", IdEstudioAmenaza)
            Borrar("DELETE FROM MotivoEstadoRecomendacion WHERE idAccionTratamiento IN (" & Acciones & ")", IdEstudioAmenaza)
            ' The actions themselves go after every table found through them, and before their
            ' plan rows, which the Acciones subquery needs.
            Borrar("DELETE FROM AccionTratamiento WHERE idAccionTratamiento IN (" & Acciones & ")", IdEstudioAmenaza)
            Borrar("DELETE FROM PlanMejoramientoAmenaza WHERE idEstudioAmenaza = @id", IdEstudioAmenaza)
            Borrar("DELETE FROM EstudioAmenazaControl WHERE idEstudioAmenaza = @id", IdEstudioAmenaza)
            ' EstudioAreaControl and AreaImplantaControl are found through EstudioArea and
            ' EstudioControl, so they are deleted before those two tables.
            Borrar("DELETE FROM EstudioAreaControl WHERE idEstudioArea IN (SELECT idEstudioArea FROM EstudioArea WHERE idEstudio = @id)", IdEstudio)
            Borrar("DELETE FROM AreaImplantaControl WHERE idEstudioControl IN (SELECT idEstudioControl FROM EstudioControl WHERE idEstudio = @id)", IdEstudio)
            Borrar("DELETE FROM EstudioControl WHERE idEstudio = @id", IdEstudio)
            Borrar("DELETE FROM EstudioAmenazaArea WHERE idEstudioAmenaza = @id", IdEstudioAmenaza)
            Borrar("DELETE FROM EstudioArea WHERE idEstudio = @id", IdEstudio)
            ' AmenazaControl links to the fixture's control are written by the pages when the
            ' control is chosen. They are removed before the control they name.
            Borrar("DELETE FROM AmenazaControl WHERE idControl = @id", IdControl)
            Borrar("DELETE FROM Control WHERE idControl = @id", IdControl)
            Borrar("DELETE FROM AmenazaControl WHERE idControl = @id", idOtroControl)
            Borrar("DELETE FROM Control WHERE idControl = @id", idOtroControl)
            ' Plan rows of the study, and then the threat's alternative and scenario links. These
            ' come ahead of the study-threat row they point to.
            Borrar("DELETE FROM PlanMejoramientoGeneral WHERE idEstudio = @id", IdEstudio)
            Borrar("DELETE FROM EstudioAmenazaAlternativa WHERE idEstudioAmenaza = @id", IdEstudioAmenaza)
            Borrar("DELETE FROM EstudioAmenazaEscenario WHERE idEstudioAmenaza = @id", IdEstudioAmenaza)
            Borrar("DELETE FROM EstudioAmenaza WHERE idEstudio = @id", IdEstudio)
            Borrar("DELETE FROM EstudioEscenario WHERE idEstudio = @id", IdEstudio)
            Borrar("DELETE FROM Escenario WHERE idEscenario = @id", idEscenario)
            Borrar("DELETE FROM Amenaza WHERE idAmenaza = @id", idAmenaza)
            Borrar("DELETE FROM Funcionario WHERE idFuncionario = @id", IdFuncionario)
            Borrar("DELETE FROM Cargo WHERE idCargo = @id", idCargo)
            Borrar("DELETE FROM AreaOrganizacional WHERE idArea = @id", idArea)
            ' State-machine history of the study, kept under process 1 with the study's id as the
            ' instance. The stage pages and Terminar write there, so it must be emptied before the
            ' study row.
            Borrar("DELETE FROM ME_InstanciaHistorico WHERE idProceso = 1 AND idInstancia = @id", IdEstudio)
            Borrar("DELETE FROM UsuarioEstudio WHERE idEstudio = @id", IdEstudio)
            Borrar("DELETE FROM Estudio WHERE idEstudio = @id", IdEstudio)
            ' The process type is reached through the company process. This delete must run while
            ' the ProcesoEmpresa row still exists, or the subquery finds nothing and the type is
            ' left behind.
            Borrar("DELETE FROM TipoMacroproceso WHERE idTipoMacro IN (SELECT idTipoMacroproceso FROM ProcesoEmpresa WHERE idProcesoEmpresa = @id)", idProceso)
            Borrar("DELETE FROM ProcesoEmpresa WHERE idProcesoEmpresa = @id", idProceso)
        End Sub
    End Class

    ''' <summary>The needed controls of the threat in its scenario are chosen among the company's controls; a
    ''' search by a code that is no number is refused.</summary>
    <Fact>
    Public Sub ControlNecesarioSeIdentificaParaLaAmenazaDelEscenario()
        ' Each test opens its own session and fixture, so no test depends on another's rows.
        Dim navegador As SitioTests.Navegador = Ingresar()
        Using estudio As New EstudioEtapa4(navegador)
            Dim identificar As String = navegador.Obtener("SistemaGestionRiesgos/IdentificarControlesNecesarios.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
            Assert.Contains(estudio.Amenaza, identificar)
            Assert.Contains(estudio.Control, identificar)
            ' Before any control is saved for the threat, its scenario's entry carries the label
            ' "En estudio". The save at the next step turns it to "Terminado".
            Assert.Contains(" - En estudio<", identificar)

            ' A search by code with letters is refused with a message rather than run.
            Dim busqueda As String = Boton(navegador, identificar, "btnBuscarControles", "rblCriterio", "codigo", "txtCriterio", "abc")
            Assert.Contains("El código no es válido.", busqueda)

            ' MarcarControl ticks only the fixture's control in the page just loaded and posts the
            ' save.
            Dim guardado As String = MarcarControl(navegador, identificar, estudio)
            Assert.Contains(Exito, guardado)
            Assert.Contains(" - Terminado<", guardado)
            ' The save records the choice in two places. One is a study-threat link through the
            ' company's AmenazaControl row for that control, exactly one of them. The other, at
            ' the next assertion, is a study-level EstudioControl row.
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM EstudioAmenazaControl eac, AmenazaControl ac WHERE eac.idEstudioAmenaza = @a AND ac.idAmenazaControl = eac.idAmenazaControl AND ac.idControl = @c",
                                    New CmdParameter("@a", estudio.IdEstudioAmenaza), New CmdParameter("@c", estudio.IdControl)))
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM EstudioControl WHERE idEstudio = @e AND idControl = @c", New CmdParameter("@e", estudio.IdEstudio), New CmdParameter("@c", estudio.IdControl)))

            ' Step 4.2 lists the study's scenarios and, for the chosen one, its threats to evaluate.
            Dim escenarios As String = navegador.Obtener("SistemaGestionRiesgos/ListarAmenazasPorEscenario.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
            ' The scenario list's "lnkVer" link in the fixture scenario's row opens that
            ' scenario's threats. The threat's row must then offer lnkEvaluar.
            Dim amenazas As String = Pulsar(navegador, escenarios, EnFila(escenarios, estudio.Escenario, "lnkVer"))
            Assert.Contains("lnkEvaluar", EnFila(amenazas, estudio.Amenaza, "lnkEvaluar"))

            ' With a second control chosen for the threat, unticking the first takes it out of the study.
            Dim otro As String = estudio.OtroControl()
            ' The page is loaded again so the grid includes the second control just created; the
            ' page from before does not list it.
            Dim ambos As String = MarcarControles(navegador, navegador.Obtener("SistemaGestionRiesgos/IdentificarControlesNecesarios.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio), estudio.Control, otro)
            Assert.Contains(Exito, ambos)
            ' Only the second box is sent. A checkbox left out of a form post arrives unticked, so
            ' the save clears the first control, and its EstudioControl row is gone at the next
            ' check.
            Assert.Contains(Exito, MarcarControles(navegador, ambos, otro))
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM EstudioControl WHERE idEstudio = @e AND idControl = @c", New CmdParameter("@e", estudio.IdEstudio), New CmdParameter("@c", estudio.IdControl)))
        End Using
    End Sub

    ''' <summary>Step 4.2: the protection the company's existing control gives the threat in the scenario is
    ''' evaluated (the control is marked as existing, with its frequency, cost and benefit); a control marked without
    ''' its frequency is refused.</summary>
    <Fact>
    Public Sub ProteccionOfrecidaSeEvaluaConElControlExistente()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Using estudio As New EstudioEtapa4(navegador)
            ' A frequency of company 1 is created for the evaluation dropdown. The area parameter
            ' is built before Try so Finally can delete by that name even if the test fails before
            ' the area is inserted.
            Dim frecuencia As String = Unico("Mensual")
            Dim idFrecuencia As Integer = Insertar("INSERT INTO FrecuenciaAplicacionControl (idEmpresa, valorFrecuencia, nombreFrecuencia) VALUES (1, 3, @n)", New CmdParameter("@n", frecuencia))
            Dim areaSinAmenazas As New CmdParameter("@n", Unico("Area E4"))
            Try
                ' Step 4.1 has to be saved first. The evaluation page offers only controls chosen
                ' for the threat.
                Assert.Contains(Exito, MarcarControl(navegador, navegador.Obtener("SistemaGestionRiesgos/IdentificarControlesNecesarios.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio), estudio))
                ' The stage's button of step 4.2 opens the list of threats per scenario.
                Assert.Matches("ListarAmenazasPorEscenario\.aspx\?IdEmpresa=1(&amp;)+IdEstudio=" & estudio.IdEstudio & "&quot;", navegador.Obtener("SistemaGestionRiesgos/SeleccionControlesNecesarios.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio))
                Dim escenarios As String = navegador.Obtener("SistemaGestionRiesgos/ListarAmenazasPorEscenario.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
                Dim amenazas As String = Pulsar(navegador, escenarios, EnFila(escenarios, estudio.Escenario, "lnkVer"))
                Dim evaluar As String = Pulsar(navegador, amenazas, EnFila(amenazas, estudio.Amenaza, "lnkEvaluar"))
                ' The link's postback lands on the evaluation page, checked by the address the
                ' browser ended on.
                Assert.EndsWith("/SistemaGestionRiesgos/EvaluarProteccionOfrecida.aspx", navegador.Direccion.AbsolutePath)
                Assert.Contains(estudio.Control, evaluar)

                ' Captures the grid-row prefix of the first control checkbox, without the
                ' "$chkControl" suffix. The same prefix plus "$drpFrecuencia" then addresses that
                ' row's frequency list. Without RegexOptions.Singleline the capture still works,
                ' since it needs one attribute only.
                Dim fila As Match = Regex.Match(evaluar, "name=""([^""]*)\$chkControl""", RegexOptions.Singleline)
                Assert.True(fila.Success, "No row of the control")
                ' Cost 1 and benefit 3 are fixed choices; the frequency is left out on purpose for
                ' the first post.
                Dim campos As New Dictionary(Of String, String) From {{fila.Groups(1).Value & "$chkControl", "on"}, {P & "rblCosto", "1"}, {P & "rblBeneficio", "3"}, {P & "btnGuardar", "Guardar"}}
                Assert.Contains("Debe seleccionar una frecuencia.", navegador.Enviar(Actual(navegador), evaluar, campos))
                ' The refusal writes nothing: no scenario-threat-control row exists yet for the
                ' control.
                Assert.Equal(0L, Contar("SELECT COUNT(*) FROM EstudioEscenarioAmenazaControl WHERE idControl = @c", New CmdParameter("@c", estudio.IdControl)))

                ' The same dictionary is resent with the frequency added and posted against the
                ' same page, so the only difference from the refused post is that field.
                campos(fila.Groups(1).Value & "$drpFrecuencia") = CStr(idFrecuencia)
                Dim guardada As String = navegador.Enviar(Actual(navegador), evaluar, campos)
                Assert.Contains(Exito, guardada)
                Assert.Equal(1L, Contar("SELECT COUNT(*) FROM EstudioEscenarioAmenazaControl WHERE idControl = @c AND idFrecuenciaAplicacion = @f", New CmdParameter("@c", estudio.IdControl), New CmdParameter("@f", idFrecuencia)))
                ' Saving the evaluation also flags the study-threat-control link as selected. The
                ' step 4.2 shortcut in other tests copies exactly this with its UPDATE.
                Assert.Equal(1L, Contar("SELECT COUNT(*) FROM EstudioAmenazaControl WHERE idEstudioAmenaza = @a AND seleccion = @s", New CmdParameter("@a", estudio.IdEstudioAmenaza), New CmdParameter("@s", True)))

                ' With the area's protection in the scenario (stage 3), the distribution of controls shows the area and its control.
                Ejecutar("INSERT INTO EscenarioArea (idEstudioEscenario, idEstudioArea, idProteccionEmpresa) SELECT ee.idEstudioEscenario, ea.idEstudioArea, 3 FROM EstudioEscenario ee, EstudioArea ea WHERE ee.idEstudio = @e AND ea.idEstudio = @e", New CmdParameter("@e", estudio.IdEstudio))
                Dim distribucion As String = navegador.Obtener("SistemaGestionRiesgos/VerDistribucionDeControlesEnAreasOrganizacionales.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
                Assert.Contains("<td>" & estudio.Area & "</td>", distribucion)
                Assert.Contains("<td>" & estudio.Control & "</td>", distribucion)
                ' A second area placed in the scenario, where none of its threats lies, leaves the distribution as it was.
                Ejecutar("INSERT INTO AreaOrganizacional (idEmpresa, nombreArea, descripcionArea) VALUES (1, @n, @n)", areaSinAmenazas)
                ' The second area is linked to the study by its name, and then to the scenario.
                ' The area is not linked to the threat, so it has no threat there.
                Ejecutar("INSERT INTO EstudioArea (idArea, idEstudio) SELECT idArea, @e FROM AreaOrganizacional WHERE nombreArea = @n", areaSinAmenazas, New CmdParameter("@e", estudio.IdEstudio))
                Ejecutar("INSERT INTO EscenarioArea (idEstudioEscenario, idEstudioArea, idProteccionEmpresa) SELECT ee.idEstudioEscenario, ea.idEstudioArea, 3 FROM EstudioEscenario ee, EstudioArea ea, AreaOrganizacional a WHERE ee.idEstudio = @e AND ea.idEstudio = @e AND a.idArea = ea.idArea AND a.nombreArea = @n",
                         areaSinAmenazas, New CmdParameter("@e", estudio.IdEstudio))
                ' The first area's cell must survive the second area's presence.
                Assert.Contains("<td>" & estudio.Area & "</td>", navegador.Obtener("SistemaGestionRiesgos/VerDistribucionDeControlesEnAreasOrganizacionales.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio))

                ' Likewise for a control objective of the scenario that the threat touches.
                Dim objetivo As String = Unico("Objetivo E4")
                Ejecutar("INSERT INTO ObjetivoControl (descripcionObjetivo, detalleObjetivo, idEmpresa) VALUES (@n, @n, 1)", New CmdParameter("@n", objetivo))
                ' The objective's rows follow the same chain as stage 3: objective, objective in
                ' the scenario, that link in the study with protection 3, then the threat's link
                ' to it. Each INSERT finds the previous row by the objective's name or the study.
                Ejecutar("INSERT INTO EscenarioObjetivo (idEscenario, idObjetivo) SELECT ee.idEscenario, o.idObjetivo FROM EstudioEscenario ee, ObjetivoControl o WHERE ee.idEstudio = @e AND o.descripcionObjetivo = @n", New CmdParameter("@e", estudio.IdEstudio), New CmdParameter("@n", objetivo))
                Ejecutar("INSERT INTO EscenarioObjetivoEstudio (idEscenarioObjetivo, idEstudioEscenario, idProteccionEmpresa) SELECT eo.idEscenarioObjetivo, ee.idEstudioEscenario, 3 FROM EstudioEscenario ee, EscenarioObjetivo eo, ObjetivoControl o WHERE ee.idEstudio = @e AND eo.idObjetivo = o.idObjetivo AND o.descripcionObjetivo = @n", New CmdParameter("@e", estudio.IdEstudio), New CmdParameter("@n", objetivo))
                Ejecutar("INSERT INTO EstudioAmenazaObjetivo (idEstudioAmenazaEscenario, idEscenarioObjetivoEstudio) SELECT eae.idEstudioAmenazaEscenario, eoe.idEscenarioObjetivoEstudio FROM EstudioAmenazaEscenario eae, EscenarioObjetivoEstudio eoe WHERE eae.idEstudioAmenaza = @a AND eoe.idEstudioEscenario = eae.idEstudioEscenario", New CmdParameter("@a", estudio.IdEstudioAmenaza))
                Dim objetivos As String = navegador.Obtener("SistemaGestionRiesgos/DistribucionDeControlesEnObjetivos.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
                Assert.Contains("<td>" & objetivo & "</td>", objetivos)
                Assert.Contains("<td>" & estudio.Control & "</td>", objetivos)
                ' Two more objectives, the first touching no threat: the second still gets the protection of its threat.
                Dim e As New CmdParameter("@e", estudio.IdEstudio)
                Dim sinAmenaza As New CmdParameter("@a", Unico("Objetivo E4")), conAmenaza As New CmdParameter("@b", Unico("Objetivo E4"))
                Ejecutar("INSERT INTO ObjetivoControl (descripcionObjetivo, detalleObjetivo, idEmpresa) VALUES (@a, @a, 1), (@b, @b, 1)", sinAmenaza, conAmenaza)
                Ejecutar("INSERT INTO EscenarioObjetivo (idEscenario, idObjetivo) SELECT ee.idEscenario, o.idObjetivo FROM EstudioEscenario ee, ObjetivoControl o WHERE ee.idEstudio = @e AND o.descripcionObjetivo IN (@a, @b)", e, sinAmenaza, conAmenaza)
                ' No protection column is given here, so both new study links start without one.
                ' Only the page can fill it.
                Ejecutar("INSERT INTO EscenarioObjetivoEstudio (idEscenarioObjetivo, idEstudioEscenario) SELECT eo.idEscenarioObjetivo, ee.idEstudioEscenario FROM EstudioEscenario ee, EscenarioObjetivo eo, ObjetivoControl o WHERE ee.idEstudio = @e AND eo.idObjetivo = o.idObjetivo AND o.descripcionObjetivo IN (@a, @b)", e, sinAmenaza, conAmenaza)
                ' Shared tail of a FROM clause that reaches the study link of the objective named
                ' by @b. It is spliced into the INSERT and into the final count, which therefore
                ' look at the same row.
                Const Segundo As String = " EscenarioObjetivoEstudio eoe, EscenarioObjetivo eo, ObjetivoControl o WHERE eoe.idEscenarioObjetivo = eo.idEscenarioObjetivo AND eo.idObjetivo = o.idObjetivo AND o.descripcionObjetivo = @b"
                Ejecutar("INSERT INTO EstudioAmenazaObjetivo (idEstudioAmenazaEscenario, idEscenarioObjetivoEstudio) SELECT eae.idEstudioAmenazaEscenario, eoe.idEscenarioObjetivoEstudio FROM EstudioAmenazaEscenario eae," & Segundo & " AND eae.idEstudioAmenaza = @m",
                         conAmenaza, New CmdParameter("@m", estudio.IdEstudioAmenaza))
                ' The page's output is not checked. Opening it is what writes the protection,
                ' which the count then finds on the objective with a threat.
                navegador.Obtener("SistemaGestionRiesgos/DistribucionDeControlesEnObjetivos.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
                Assert.Equal(1L, Contar("SELECT COUNT(*) FROM" & Segundo & " AND eoe.idProteccionEmpresa IS NOT NULL", conAmenaza))
            Finally
                ' Finally runs before the fixture's Dispose, so the rows added here that point at
                ' the fixture's area, scenario and control are removed first. EscenarioArea goes
                ' before the fixture deletes EstudioArea.
                Borrar("DELETE FROM EscenarioArea WHERE idEstudioArea IN (SELECT idEstudioArea FROM EstudioArea WHERE idEstudio = @id)", estudio.IdEstudio)
                Ejecutar("DELETE FROM EstudioArea WHERE idArea IN (SELECT idArea FROM AreaOrganizacional WHERE nombreArea = @n)", areaSinAmenazas)
                Ejecutar("DELETE FROM AreaOrganizacional WHERE nombreArea = @n", areaSinAmenazas)
                ' Threat-objective links are removed before the study links they point to. The
                ' ObjectivoControl delete runs before EscenarioObjetivo, because its subquery
                ' finds the objectives through that table.
                Borrar("DELETE FROM EstudioAmenazaObjetivo WHERE idEscenarioObjetivoEstudio IN (SELECT idEscenarioObjetivoEstudio FROM EscenarioObjetivoEstudio WHERE idEstudioEscenario IN (SELECT idEstudioEscenario FROM EstudioEscenario WHERE idEstudio = @id))", estudio.IdEstudio)
                Borrar("DELETE FROM EscenarioObjetivoEstudio WHERE idEstudioEscenario IN (SELECT idEstudioEscenario FROM EstudioEscenario WHERE idEstudio = @id)", estudio.IdEstudio)
                Borrar("DELETE FROM ObjetivoControl WHERE idObjetivo IN (SELECT eo.idObjetivo FROM EscenarioObjetivo eo, EstudioEscenario ee WHERE eo.idEscenario = ee.idEscenario AND ee.idEstudio = @id)", estudio.IdEstudio)
                Borrar("DELETE FROM EscenarioObjetivo WHERE idEscenario IN (SELECT idEscenario FROM EstudioEscenario WHERE idEstudio = @id)", estudio.IdEstudio)
                ' Evaluation rows hold the frequency's id, so they are deleted before the
                ' frequency.
                Borrar("DELETE FROM EstudioEscenarioAmenazaControl WHERE idControl = @id", estudio.IdControl)
                Borrar("DELETE FROM FrecuenciaAplicacionControl WHERE idFrecuenciaAplicacion = @id", idFrecuencia)
            End Try
        End Using
    End Sub

    ''' <summary>The scope of the controls per scenario: the control the company has for the threat in the
    ''' scenario (evaluated in step 4.2) is listed with the threat it reaches.</summary>
    <Fact>
    Public Sub AlcanceDelControlSeVePorEscenario()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Using estudio As New EstudioEtapa4(navegador)
            ' Step 4.2 has to be saved here too; the scope pages only list controls evaluated in
            ' the scenario.
            Dim idFrecuencia As Integer = Insertar("INSERT INTO FrecuenciaAplicacionControl (idEmpresa, valorFrecuencia, nombreFrecuencia) VALUES (1, 3, @n)", New CmdParameter("@n", Unico("Mensual")))
            Try
                Assert.Contains(Exito, MarcarControl(navegador, navegador.Obtener("SistemaGestionRiesgos/IdentificarControlesNecesarios.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio), estudio))
                Dim escenarios As String = navegador.Obtener("SistemaGestionRiesgos/ListarAmenazasPorEscenario.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
                Dim amenazas As String = Pulsar(navegador, escenarios, EnFila(escenarios, estudio.Escenario, "lnkVer"))
                Dim evaluar As String = Pulsar(navegador, amenazas, EnFila(amenazas, estudio.Amenaza, "lnkEvaluar"))
                ' No success check on this match. A missing row gives an empty prefix, and the
                ' post then fails the success assertion below.
                Dim fila As String = Regex.Match(evaluar, "name=""([^""]*)\$chkControl""").Groups(1).Value
                Assert.Contains(Exito, navegador.Enviar(Actual(navegador), evaluar, New Dictionary(Of String, String) From {
                    {fila & "$chkControl", "on"}, {fila & "$drpFrecuencia", CStr(idFrecuencia)}, {P & "rblCosto", "1"}, {P & "rblBeneficio", "3"}, {P & "btnGuardar", "Guardar"}}))

                Dim alcance As String = navegador.Obtener("SistemaGestionRiesgos/AlcanceControlesPorEscenario.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
                ' The scenario is chosen through its select's postback; the control list is only
                ' filled after it.
                alcance = Seleccionar(navegador, alcance, "drpEscenarios", Opcion(alcance, "drpEscenarios", estudio.Escenario))
                ' The fixture control's "lnkVERAMENAZAS" link shows the threats it reaches in the
                ' chosen scenario.
                Dim alcanceAmenazas As String = Pulsar(navegador, alcance, EnFila(alcance, estudio.Control, "lnkVERAMENAZAS"))
                Assert.Contains("<td>" & estudio.Amenaza & "</td>", alcanceAmenazas)
                ' Per area: the study's area is offered; no scenario is placed in it, so it reaches no control.
                Dim porArea As String = navegador.Obtener("SistemaGestionRiesgos/AlcanceControlesPorAreas.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
                ' Only used as an assertion that the area is offered; the returned value is not
                ' needed.
                Opcion(porArea, "drpAreaOrganizacional", estudio.Area)
                Assert.Contains("El área no tiene controles.", porArea)
            Finally
                Borrar("DELETE FROM EstudioEscenarioAmenazaControl WHERE idControl = @id", estudio.IdControl)
                Borrar("DELETE FROM FrecuenciaAplicacionControl WHERE idFrecuenciaAplicacion = @id", idFrecuencia)
            End Try
        End Using
    End Sub

    ''' <summary>Cost/benefit analysis: the costs of the threat's control are entered and kept; back on the list
    ''' the threat's total is summed, and as the total passes 10% of the threat's asset value (none valued here) the
    ''' cost page warns.</summary>
    <Fact>
    Public Sub CostoDelControlSeRegistraYAdvierteSiExcedeElValorDeLosActivos()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Using estudio As New EstudioEtapa4(navegador)
            ' Step 4.1 makes the study-threat-control link that the UPDATE below flags as
            ' selected, which the cost pages list.
            Assert.Contains(Exito, MarcarControl(navegador, navegador.Obtener("SistemaGestionRiesgos/IdentificarControlesNecesarios.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio), estudio))
            ' Step 4.2 as it leaves the study: the company has the control identified for the threat.
            Ejecutar("UPDATE EstudioAmenazaControl SET seleccion = @s WHERE idEstudioAmenaza = @a", New CmdParameter("@s", True), New CmdParameter("@a", estudio.IdEstudioAmenaza))

            Dim amenazas As String = navegador.Obtener("SistemaGestionRiesgos/VerAmenazasAnalisisCostoBeneficio.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
            ' The threat's "lnkVerControles" link opens its control cost page. No costs are
            ' entered yet, so no warning shows.
            Dim costos As String = Pulsar(navegador, amenazas, EnFila(amenazas, estudio.Amenaza, "lnkVerControles"))
            Assert.EndsWith("/SistemaGestionRiesgos/AnalisisCostoControlPorAmenaza.aspx", navegador.Direccion.AbsolutePath)
            Assert.DoesNotContain("excede", costos)
            ' The same link name in the control's row opens that control's cost form.
            costos = Pulsar(navegador, costos, EnFila(costos, estudio.Control, "lnkVerControles"))
            ' The four costs add up to 100 + 50 + 30 + 20 = 200, stored as the control's total.
            Dim guardado As String = Boton(navegador, costos, "btnGuardar", "txtAdquisicion", "100", "txtInstalacion", "50", "txtOperacion", "30", "txtMantenimiento", "20")
            Assert.Contains(Exito, guardado)
            Assert.Equal(200D, CDec(Escalar("SELECT costoTotControl FROM EstudioAmenazaControl WHERE idEstudioAmenaza = @a", New CmdParameter("@a", estudio.IdEstudioAmenaza))))

            ' Returning through btnVolver is what sums the threat's total. Before that, only the
            ' control's own total is written.
            amenazas = Boton(navegador, guardado, "btnVolver")
            Assert.EndsWith("/SistemaGestionRiesgos/VerAmenazasAnalisisCostoBeneficio.aspx", navegador.Direccion.AbsolutePath)
            ' With one control, the threat's total equals the control's 200.
            Assert.Equal(200D, CDec(Escalar("SELECT costoTotalControl FROM EstudioAmenaza WHERE idEstudioAmenaza = @a", New CmdParameter("@a", estudio.IdEstudioAmenaza))))
            ' The warning shows once the total is stored, when the threat's cost page is opened
            ' again.
            Assert.Contains("excede el 10% del valor de los activos", Pulsar(navegador, amenazas, EnFila(amenazas, estudio.Amenaza, "lnkVerControles")))
        End Using
    End Sub

    ''' <summary>Cost-effectiveness: the threat's controls are shown with their reduction and cost once their
    ''' costs are entered (before that the page says the cost/benefit analysis is missing); the controls' cost factor
    ''' is then chosen, and only then the study's cost factors can be seen.</summary>
    <Fact>
    Public Sub CostoEfectividadMuestraLosControlesCosteadosDeLaAmenaza()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Using estudio As New EstudioEtapa4(navegador)
            Assert.Contains(Exito, MarcarControl(navegador, navegador.Obtener("SistemaGestionRiesgos/IdentificarControlesNecesarios.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio), estudio))
            ' Step 4.2 as it leaves the study: the company has the control identified for the threat.
            Ejecutar("UPDATE EstudioAmenazaControl SET seleccion = @s WHERE idEstudioAmenaza = @a", New CmdParameter("@s", True), New CmdParameter("@a", estudio.IdEstudioAmenaza))
            ' Shared query string, reused for every page of the study in this test.
            Dim consulta As String = "?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio

            Dim efectividad As String = navegador.Obtener("SistemaGestionRiesgos/CostoEfectividadDeControles.aspx" & consulta)
            ' The threat's controls have no costs yet, so this page refuses to show them.
            Assert.Contains("No se ha realizado el análisis costo beneficio", Pulsar(navegador, efectividad, EnFila(efectividad, estudio.Amenaza, "lnkVerControles")))

            Dim amenazas As String = navegador.Obtener("SistemaGestionRiesgos/VerAmenazasAnalisisCostoBeneficio.aspx" & consulta)
            Dim costos As String = Pulsar(navegador, amenazas, EnFila(amenazas, estudio.Amenaza, "lnkVerControles"))
            costos = Pulsar(navegador, costos, EnFila(costos, estudio.Control, "lnkVerControles"))
            Dim costeado As String = Boton(navegador, costos, "btnGuardar", "txtAdquisicion", "100", "txtInstalacion", "50", "txtOperacion", "30", "txtMantenimiento", "20")
            Assert.Contains(Exito, costeado)
            ' Back on the list of the cost/benefit analysis the threat's total is summed.
            Boton(navegador, costeado, "btnVolver")

            efectividad = navegador.Obtener("SistemaGestionRiesgos/CostoEfectividadDeControles.aspx" & consulta)
            Dim controles As String = Pulsar(navegador, efectividad, EnFila(efectividad, estudio.Amenaza, "lnkVerControles"))
            Assert.DoesNotContain("No se ha realizado el análisis costo beneficio", controles)
            ' The tempered group keeps the match inside the control's table row. A 200 belonging
            ' to another row cannot satisfy it.
            Assert.Matches(">" & Regex.Escape(estudio.Control) & "</td>(?:(?!</tr>).)*>200", controles)

            ' The cost factor: the analysis waits until every control of the study has its cost.
            Dim factor As String = Pulsar(navegador, controles, P & "lnkFactorCosto")
            Assert.EndsWith("/SistemaGestionRiesgos/CalcularFactorCostoDelControl.aspx", navegador.Direccion.AbsolutePath)
            ' Until a cost factor is saved, the submit that opens the study's analysis is rendered
            ' disabled.
            Assert.Matches("<input type=""submit"" name=""" & Regex.Escape(P & "btnVerAnalisis") & """[^>]*disabled", factor)
            ' The dropdown's name is generated per grid row, so it is captured from the page.
            ' Value 2 is then posted and read back from EstudioControl.idCosto.
            Dim costo As String = Regex.Match(factor, "name=""([^""]*\$drpCosto)""").Groups(1).Value
            Dim guardado As String = navegador.Enviar(Actual(navegador), factor, New Dictionary(Of String, String) From {{costo, "2"}, {P & "btnGuardar", "Guardar"}})
            Assert.Contains(Exito, guardado)
            Assert.Equal(2, CInt(Escalar("SELECT idCosto FROM EstudioControl WHERE idEstudio = @e AND idControl = @c", New CmdParameter("@e", estudio.IdEstudio), New CmdParameter("@c", estudio.IdControl))))
            Dim costosEstudio As String = Boton(navegador, guardado, "btnVerAnalisis")
            Assert.EndsWith("/SistemaGestionRiesgos/CostoControlesEnEstudio.aspx", navegador.Direccion.AbsolutePath)
            ' The study's cost page shows the stored factor as its value and label.
            Assert.Matches(">" & Regex.Escape(estudio.Control) & "</td><td>2-Medio</td>", costosEstudio)
        End Using
    End Sub

    ''' <summary>What stage 2 leaves for the fixture's threat: its risk category selected in the study, its frequency
    ''' and loss range (range 3 of company 1), and one impacted asset worth 100, the threat's asset value. Removed at its end.</summary>
    Private Class EtapaDosEvaluada
        Implements IDisposable
        ''' <summary>
        ''' Ids only Dispose uses, all set in the constructor.
        ''' </summary>
        Private ReadOnly idEstudioAmenaza, categoria, riesgoAmenaza, estudioCategoria, activo As Integer

        ''' <summary>
        ''' The study-threat id is copied because Dispose runs without the fixture. Nested Using
        ''' disposes this object before the fixture, while the study-threat row still exists.
        ''' </summary>
        Public Sub New(ByVal estudio As EstudioEtapa4)
            idEstudioAmenaza = estudio.IdEstudioAmenaza
            ' A category of company 1, linked to the threat as one of its risks and selected in
            ' the study. RiesgoAmenazaEstudio then ties the two, which the SAPE and category
            ' reports read.
            categoria = Insertar("INSERT INTO CategoriaRiesgo (idEmpresa, descripcionCategoria, detalleCategoria) VALUES (1, @n, @n)", New CmdParameter("@n", Unico("Categoria E4")))
            ' The threat's id is taken from the study-threat row, so the category link points at
            ' the fixture's own threat.
            riesgoAmenaza = Insertar("INSERT INTO RiesgoAmenaza (idAmenaza, idCategoriaRiesgo) SELECT idAmenaza, @c FROM EstudioAmenaza WHERE idEstudioAmenaza = @a", New CmdParameter("@c", categoria), New CmdParameter("@a", idEstudioAmenaza))
            estudioCategoria = Insertar("INSERT INTO EstudioCategoria (idCategoriaRiesgo, seleccionCategoria, idEstudio) VALUES (@c, @s, @e)", New CmdParameter("@c", categoria), New CmdParameter("@s", True), New CmdParameter("@e", estudio.IdEstudio))
            Insertar("INSERT INTO RiesgoAmenazaEstudio (idRiesgoAmenaza, idEstudioCategoria) VALUES (@r, @c)", New CmdParameter("@r", riesgoAmenaza), New CmdParameter("@c", estudioCategoria))
            ' Frequency 3 and loss range 3 before the controls. The asset value of 100 matches the
            ' single asset inserted below, and the loss and benefit checks of the tests are
            ' computed from it.
            Ejecutar("UPDATE EstudioAmenaza SET idFrecuencia = 3, idRango = 3, valorTotalActivo = 100 WHERE idEstudioAmenaza = @a", New CmdParameter("@a", idEstudioAmenaza))
            activo = Insertar("INSERT INTO ActivoImpactado (idEmpresa, valorActivo, descripcionActivo) VALUES (1, 100, @n)", New CmdParameter("@n", Unico("Activo E4")))
            Insertar("INSERT INTO EstudioAmenazaActivo (idActivo, idEstudioAmenaza) VALUES (@v, @a)", New CmdParameter("@v", activo), New CmdParameter("@a", idEstudioAmenaza))
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Economic-criterion rows written by the step 4.4 page for the threat are removed
            ' first. Rows pointing at activos and categories go before those rows.
            Borrar("DELETE FROM CriterioImpactoEstudioAmenaza WHERE idEstudioAmenaza = @id", idEstudioAmenaza)
            Borrar("DELETE FROM EstudioAmenazaActivo WHERE idActivo = @id", activo)
            Borrar("DELETE FROM ActivoImpactado WHERE idActivo = @id", activo)
            Borrar("DELETE FROM RiesgoAmenazaEstudio WHERE idEstudioCategoria = @id", estudioCategoria)
            Borrar("DELETE FROM EstudioCategoria WHERE idEstudioCategoria = @id", estudioCategoria)
            Borrar("DELETE FROM RiesgoAmenaza WHERE idRiesgoAmenaza = @id", riesgoAmenaza)
            Borrar("DELETE FROM CategoriaRiesgo WHERE idCategoriaRiesgo = @id", categoria)
        End Sub
    End Class

    ''' <summary>Step 4.4: the threat is evaluated again after the controls (frequency and economic impact); a
    ''' save without the economic criterion, and a loss range above the threat's impacted assets, are refused.</summary>
    <Fact>
    Public Sub AmenazaSeEvaluaDespuesDeLosControles()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Using estudio As New EstudioEtapa4(navegador)
            Using etapaDos As New EtapaDosEvaluada(estudio)
                ' The list's lnkEvaluar in the threat's row opens the re-evaluation form.
                Dim lista As String = navegador.Obtener("SistemaGestionRiesgos/EvaluarAmenazasDespuesDeControles.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
                Dim evaluar As String = Pulsar(navegador, lista, EnFila(lista, estudio.Amenaza, "lnkEvaluar"))
                ' The criterion list's name is generated, so it is captured. An empty capture
                ' means the form has no criterion list, and the test stops here.
                Dim criterio As String = Regex.Match(evaluar, "name=""([^""]*\$drpCriterio)""").Groups(1).Value
                Assert.NotEqual("", criterio)

                ' Frequency 2 without a criterion is refused.
                Dim sinImpacto As String = navegador.Enviar(Actual(navegador), evaluar, New Dictionary(Of String, String) From {{P & "drpFrecuencia", "2"}, {P & "btnGuardar", "Guardar"}})
                Assert.Contains("Debe seleccionar el criterio del impacto económico.", sinImpacto)
                ' Criterion 4 is refused because its loss range is above the 100 of the threat's
                ' impacted assets. The count after shows neither refusal stored the new frequency.
                Dim mayor As String = navegador.Enviar(Actual(navegador), evaluar, New Dictionary(Of String, String) From {{P & "drpFrecuencia", "2"}, {criterio, "4"}, {P & "btnGuardar", "Guardar"}})
                Assert.Contains("La suma de los activos impactados es menor que el rango de pérdida seleccionado", mayor)
                Assert.Equal(0L, Contar("SELECT COUNT(*) FROM EstudioAmenaza WHERE idEstudioAmenaza = @a AND idFrecuenciaDDControles = 2", New CmdParameter("@a", estudio.IdEstudioAmenaza)))

                ' Criterion 2 is accepted. The stored range equals the posted criterion value, and
                ' a risk after controls is computed at the same time.
                Dim guardada As String = navegador.Enviar(Actual(navegador), evaluar, New Dictionary(Of String, String) From {{P & "drpFrecuencia", "2"}, {criterio, "2"}, {P & "btnGuardar", "Guardar"}})
                Assert.Contains(Exito, guardada)
                Assert.Equal(1L, Contar("SELECT COUNT(*) FROM EstudioAmenaza WHERE idEstudioAmenaza = @a AND idFrecuenciaDDControles = 2 AND idRangoDDControles = 2 AND idRiesgoDDControles IS NOT NULL", New CmdParameter("@a", estudio.IdEstudioAmenaza)))
                ' After the save, btnVolver returns to the list, where the threat's row shows "Si"
                ' as evaluated.
                lista = Boton(navegador, guardada, "btnVolver")
                Assert.Matches("(?s)>" & Regex.Escape(estudio.Amenaza) & "</td><td>(?:(?!</tr>).)*>Si<", lista)

                ' The general report compares the risk before and after the controls, each cell in its level's colour.
                Dim general As String = navegador.Obtener("SistemaGestionRiesgos/VerReporteGeneralEvalAmenazasDDControles.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
                ' Two background colours in the threat's row: one for the risk before the controls
                ' and one for after.
                Assert.Matches("(?s)<td>" & Regex.Escape(estudio.Amenaza) & "</td>(?:(?!</tr>).)*background-color:(?:(?!</tr>).)*background-color:", general)
                Dim categorias As String = navegador.Obtener("SistemaGestionRiesgos/VerReporteEvalAmenazasDDControlesPorCategorias.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
                Assert.Matches("(?s)<td>" & Regex.Escape(estudio.Amenaza) & "</td>(?:(?!</tr>).)*background-color:", categorias)
            End Using
        End Using
    End Sub

    ''' <summary>Cost/benefit analysis of the threat: with the threat evaluated after the controls and its
    ''' controls' costs entered, the exposure factors give the losses and the security benefit; a factor whose loss
    ''' falls outside the threat's loss range is refused.</summary>
    <Fact>
    Public Sub AnalisisCostoBeneficioCalculaElBeneficioDeSeguridad()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Using estudio As New EstudioEtapa4(navegador)
            Using etapaDos As New EtapaDosEvaluada(estudio)
                Assert.Contains(Exito, MarcarControl(navegador, navegador.Obtener("SistemaGestionRiesgos/IdentificarControlesNecesarios.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio), estudio))
                ' A second control, listed after the first, is identified for the threat too.
                Dim otro As String = estudio.OtroControl()
                Assert.Contains(Exito, MarcarControles(navegador, navegador.Obtener("SistemaGestionRiesgos/IdentificarControlesNecesarios.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio), estudio.Control, otro))
                ' Step 4.2 as it leaves the study: the company has the control identified for the threat.
                Ejecutar("UPDATE EstudioAmenazaControl SET seleccion = @s WHERE idEstudioAmenaza = @a", New CmdParameter("@s", True), New CmdParameter("@a", estudio.IdEstudioAmenaza))
                Dim consulta As String = "?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio
                Dim lista As String = navegador.Obtener("SistemaGestionRiesgos/EvaluarAmenazasDespuesDeControles.aspx" & consulta)
                Dim evaluar As String = Pulsar(navegador, lista, EnFila(lista, estudio.Amenaza, "lnkEvaluar"))
                Dim criterio As String = Regex.Match(evaluar, "name=""([^""]*\$drpCriterio)""").Groups(1).Value
                ' The threat is evaluated after the controls, with frequency 2 and criterion 2,
                ' before the cost-benefit pages. The analysis uses those values.
                Assert.Contains(Exito, navegador.Enviar(Actual(navegador), evaluar, New Dictionary(Of String, String) From {{P & "drpFrecuencia", "2"}, {criterio, "2"}, {P & "btnGuardar", "Guardar"}}))

                Dim amenazas As String = navegador.Obtener("SistemaGestionRiesgos/VerAmenazasAnalisisCostoBeneficio.aspx" & consulta)
                ' With only the last control's cost entered, the threat is not finished yet.
                Dim costos As String = Pulsar(navegador, amenazas, EnFila(amenazas, estudio.Amenaza, "lnkVerControles"))
                ' The second control's cost form is opened first, and the threat is returned to
                ' with only that cost saved.
                costos = Pulsar(navegador, costos, EnFila(costos, otro, "lnkVerControles"))
                ' The inner Boton saves an acquisition cost of 1. The outer one presses btnVolver
                ' on the page that answered, which sums the threat's costs.
                amenazas = Boton(navegador, Boton(navegador, costos, "btnGuardar", "txtAdquisicion", "1"), "btnVolver")
                ' With the first control still without a cost, the threat's row keeps the status
                ' "En estudio".
                Assert.Matches("(?s)>" & Regex.Escape(estudio.Amenaza) & "</td>(?:(?!</tr>).)*>En estudio<", amenazas)
                costos = Pulsar(navegador, amenazas, EnFila(amenazas, estudio.Amenaza, "lnkVerControles"))
                costos = Pulsar(navegador, costos, EnFila(costos, estudio.Control, "lnkVerControles"))
                ' The first control's cost of 5 completes the threat's costs, and the analysis
                ' link is used next.
                amenazas = Boton(navegador, Boton(navegador, costos, "btnGuardar", "txtAdquisicion", "5"), "btnVolver")

                Dim analisis As String = Pulsar(navegador, amenazas, EnFila(amenazas, estudio.Amenaza, "lnkVerAnalisis"))
                Assert.EndsWith("/SistemaGestionRiesgos/CostoBeneficioDeControles.aspx", navegador.Direccion.AbsolutePath)
                ' Range 3 (50 to 200) before the controls: 30% of the assets' 100 is a loss of 30.
                Dim fuera As String = Boton(navegador, analisis, "btnCalcularAnalisis", "txtFactorAC", "30", "txtFactorDC", "20")
                Assert.Contains("El factor de exposición antes de controles no está dentro del rango permitido.", fuera)
                ' The refused calculation leaves both factors unsaved.
                Assert.Equal(0L, Contar("SELECT COUNT(*) FROM EstudioAmenaza WHERE idEstudioAmenaza = @a AND factorExposicionAntesControl IS NOT NULL", New CmdParameter("@a", estudio.IdEstudioAmenaza)))

                ' Factor 80 gives a single loss of 80 % of 100 = 80, inside range 3. The factor 20
                ' after the controls gives 20.
                Dim calculado As String = Boton(navegador, analisis, "btnCalcularAnalisis", "txtFactorAC", "80", "txtFactorDC", "20")
                Assert.Contains(Exito, calculado)
                Assert.Equal(1L, Contar("SELECT COUNT(*) FROM EstudioAmenaza WHERE idEstudioAmenaza = @a AND factorExposicionAntesControl = 80 AND factorExposicionDespuesControl = 20 AND perdidaSimpleAdCtrl = 80 AND perdidaSimpleDdCtrl = 20",
                                        New CmdParameter("@a", estudio.IdEstudioAmenaza)))
                ' The benefit weighs the annual losses (two events a year before the controls, one after); on this first
                ' calculation no factor was saved before, so the controls' cost counts as zero.
                Assert.Equal(1L, Contar("SELECT COUNT(*) FROM EstudioAmenaza WHERE idEstudioAmenaza = @a AND perdidaAnualAdCtrl = 160 AND perdidaAnualDdCtrl = 20" &
                                        " AND beneficioSeguridad = 140", New CmdParameter("@a", estudio.IdEstudioAmenaza)))
            End Using
        End Using
    End Sub

    ''' <summary>Checks the study's control in the grid of IdentificarControlesNecesarios and saves.</summary>
    Private Shared Function MarcarControl(ByVal navegador As SitioTests.Navegador, ByVal pagina As String, ByVal estudio As EstudioEtapa4) As String
        ' Shortcut for the common case of a single control.
        Return MarcarControles(navegador, pagina, estudio.Control)
    End Function

    ''' <summary>Checks the named controls (and no other) in the grid of IdentificarControlesNecesarios and saves.</summary>
    Private Shared Function MarcarControles(ByVal navegador As SitioTests.Navegador, ByVal pagina As String, ByVal ParamArray controles() As String) As String
        ' The save button is posted with its caption so the server raises its click handler.
        Dim campos As New Dictionary(Of String, String) From {{P & "btnGuardar", "Guardar"}}
        For Each control As String In controles
            ' Finds the checkbox whose table row holds a cell reading exactly the control's name.
            ' The tempered group stops at the row's end, so a checkbox from an earlier row is not
            ' paired with a later name.
            Dim fila As Match = Regex.Match(pagina, "name=""([^""]*\$chkControl)""(?:(?!</tr>).)*>" & Regex.Escape(control) & "<", RegexOptions.Singleline)
            Assert.True(fila.Success, "No row of the control")
            ' Assigning by key means a name given twice just ticks the same box. With no names at
            ' all, only the button is posted and no box is ticked.
            campos(fila.Groups(1).Value) = "on"
        Next
        ' Only the ticked boxes are sent; every other checkbox of the grid posts as unticked.
        Return navegador.Enviar(Actual(navegador), pagina, campos)
    End Function

    ''' <summary>The control identified for the study gets its specification (point, responsible post, date and
    ''' activation criteria); a date that does not exist is refused.</summary>
    <Fact>
    Public Sub EspecificacionDelControlSeDefineYSeConserva()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Using estudio As New EstudioEtapa4(navegador)
            Assert.Contains(Exito, MarcarControl(navegador, navegador.Obtener("SistemaGestionRiesgos/IdentificarControlesNecesarios.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio), estudio))
            ' Step 4.2 as it leaves the study: the company has the control identified for the threat.
            Ejecutar("UPDATE EstudioAmenazaControl SET seleccion = @s WHERE idEstudioAmenaza = @a", New CmdParameter("@s", True), New CmdParameter("@a", estudio.IdEstudioAmenaza))
            ' The study-control id is read after step 4.1 creates the row; the specification rows
            ' are counted by it.
            Dim idEstudioControl As Integer = CInt(Escalar("SELECT idEstudioControl FROM EstudioControl WHERE idEstudio = @e AND idControl = @c", New CmdParameter("@e", estudio.IdEstudio), New CmdParameter("@c", estudio.IdControl)))

            Dim tablero As String = "SistemaGestionRiesgos/PaginaSGR.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio
            ' The dashboard is opened before Terminar closes the step named "ReportesEtapaCuatro".
            ' The stage 5 page is then reached with stage 4's last step done.
            navegador.Obtener(tablero)
            Terminar(estudio.IdEstudio, "ReportesEtapaCuatro")
            Dim etapa As String = navegador.Obtener("SistemaGestionRiesgos/DefinirEspecificacionesControlesEtapa5.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
            Assert.Contains("ListarControlesDelEstudio.aspx?IdEmpresa=1&amp;IdEstudio=" & estudio.IdEstudio, etapa)
            ' Scope of the study's controls: the control reaches the study's one threat.
            Assert.Contains("AlcanceControles.aspx?IdEmpresa=1&amp;IdEstudio=" & estudio.IdEstudio, etapa)
            ' The scope page offers the per-study scope button.
            Assert.Contains("bapACPorEstudio", navegador.Obtener("SistemaGestionRiesgos/AlcanceControles.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio))
            Dim alcance As String = navegador.Obtener("SistemaGestionRiesgos/AlcanceControlesPorEstudio.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
            Dim amenazas As String = Pulsar(navegador, alcance, EnFila(alcance, estudio.Control, "lnkVERAMENAZAS"))
            Assert.Contains("<td>" & estudio.Amenaza & "</td>", amenazas)

            Dim lista As String = navegador.Obtener("SistemaGestionRiesgos/ListarControlesDelEstudio.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
            Dim especificacion As String = Pulsar(navegador, lista, EnFila(lista, estudio.Control, "lnkEspecificar"))
            Assert.EndsWith("/SistemaGestionRiesgos/EditarEspecificacionesDeControl.aspx", navegador.Direccion.AbsolutePath)
            ' The specification page's address is kept so the page can be reloaded after the save,
            ' with its stored values shown.
            Dim pagina As String = Actual(navegador)
            Assert.Contains(estudio.Control, especificacion)
            ' The area is chosen through a postback so the post list holds the fixture's post. The
            ' post's value is then read from that refreshed page.
            especificacion = Seleccionar(navegador, especificacion, "drpAreas", Opcion(especificacion, "drpAreas", estudio.Area))
            Dim idCargo As String = Opcion(especificacion, "drpCargo", estudio.Cargo)
            ' "31/31/2026" has no month 31, so it is refused with the format message. The count
            ' below shows no specification row was written.
            Dim errada As String = Boton(navegador, especificacion, "btnGuardar", "txtPuntoActivacion", "Servidor de respaldos", "drpCargo", idCargo, "txtFecha", "31/31/2026")
            Assert.Contains("El formato de la fecha es dd/mm/aaaa", errada)
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM AreaImplantaControl WHERE idEstudioControl = @c", New CmdParameter("@c", idEstudioControl)))

            ' The same page is posted again with a valid dd/mm/yyyy date and the activation
            ' criterion fields. The date is stored as 14 December 2026.
            Dim guardada As String = Boton(navegador, especificacion, "btnGuardar", "txtPuntoActivacion", "Servidor de respaldos", "drpCargo", idCargo, "txtFecha", "14/12/2026",
                                           "txtCriterioA", "Falla de la copia", "txtMensaje", "Copia fallida", "txtAccionesC", "Repetir la copia", "txtEvidencias", "Bitacora")
            Assert.Contains(Exito, guardada)
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM AreaImplantaControl WHERE idEstudioControl = @c AND idCargo = @g AND puntoInstalacion = 'Servidor de respaldos' AND criterioActivacion = 'Falla de la copia' AND fechaDefinicion = @f",
                                    New CmdParameter("@c", idEstudioControl), New CmdParameter("@g", CInt(idCargo)), New CmdParameter("@f", New Date(2026, 12, 14))))
            ' The reloaded page shows the stored activation point.
            Assert.Contains("Servidor de respaldos", navegador.Obtener(pagina))
            lista = Boton(navegador, navegador.Obtener(pagina), "btnVolver")
            Assert.EndsWith("/SistemaGestionRiesgos/ListarControlesDelEstudio.aspx", navegador.Direccion.AbsolutePath)
            ' In the controls list, the cell after the control's name begins with "S" once it is
            ' specified.
            Assert.Matches(">" & Regex.Escape(estudio.Control) & "</td><td>S", lista)
            ' Every control of the study specified finishes stage 5 on the dashboard, which opens stage 6.
            Dim etapas As String = navegador.Obtener(tablero)
            Assert.Matches("bapDefinirEspecificacionesParaImplantarControles_lblEstadoActividad""[^>]*>Terminada<", etapas)
            ' The stage 6 button is enabled from the dashboard just loaded.
            Assert.True(Habilitada(etapas, "bapElaborarGuiasAutocontrol"), "bapElaborarGuiasAutocontrol")
        End Using
    End Sub

    ''' <summary>The self-control guide of the area's automatic control names the post that supervises it; saving
    ''' with no control chosen is refused.</summary>
    <Fact>
    Public Sub GuiaDeAutocontrolAsignaElCargoQueSupervisaElControl()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Using estudio As New EstudioEtapa4(navegador)
            Assert.Contains(Exito, MarcarControl(navegador, navegador.Obtener("SistemaGestionRiesgos/IdentificarControlesNecesarios.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio), estudio))
            ' Step 4.2 as it leaves the study: the company has the control identified for the threat.
            Ejecutar("UPDATE EstudioAmenazaControl SET seleccion = @s WHERE idEstudioAmenaza = @a", New CmdParameter("@s", True), New CmdParameter("@a", estudio.IdEstudioAmenaza))

            Dim tablero As String = "SistemaGestionRiesgos/PaginaSGR.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio
            ' The dashboard is opened before the stage 6 page, whose link then leads to the guide
            ' page.
            navegador.Obtener(tablero)
            Dim etapa As String = navegador.Obtener("SistemaGestionRiesgos/EtapaSeis.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
            Dim guias As String = Pulsar(navegador, etapa, P & "lnkUrlGenerarGuias")
            Assert.EndsWith("/SistemaGestionRiesgos/GenerarGuiasAutocontrol.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(estudio.Control, guias)
            ' Pressing save with no control ticked is refused.
            Assert.Contains("Debe seleccionar un control.", Boton(navegador, guias, "btnGuardar"))

            Dim fila As Match = Regex.Match(guias, "name=""([^""]*\$chkControl)""(?:(?!</tr>).)*>" & Regex.Escape(estudio.Control) & "<", RegexOptions.Singleline)
            Assert.True(fila.Success, "No row of the control")
            ' Ticking the control's checkbox is sent as a postback targeting that checkbox, which
            ' makes the page offer the supervising area.
            guias = navegador.Enviar(Actual(navegador), guias, New Dictionary(Of String, String) From {{"__EVENTTARGET", fila.Groups(1).Value}, {"__EVENTARGUMENT", ""}, {fila.Groups(1).Value, "on"}})
            guias = Seleccionar(navegador, guias, "drpAreaSupervisora", Opcion(guias, "drpAreaSupervisora", estudio.Area))
            ' After the area is chosen, each of its posts appears as a radio button. It has a
            ' plain name and a single-quoted value, so the fixture's post must be offered by its
            ' id.
            Assert.Contains("name=""rbtCargoSupervisor"" value='" & estudio.IdCargo & "'", guias)
            ' The radio's name is posted without the prefix because the page renders it that way.
            Dim guardada As String = navegador.Enviar(Actual(navegador), guias, New Dictionary(Of String, String) From {{"rbtCargoSupervisor", CStr(estudio.IdCargo)}, {P & "btnGuardar", "Guardar"}})
            Assert.Contains(Exito, guardada)
            ' The guide stores the supervising post on the study's area-control row for the
            ' fixture's control.
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM EstudioAreaControl eac, EstudioControl ec WHERE eac.idEstudioControl = ec.idEstudioControl AND ec.idEstudio = @e AND ec.idControl = @c AND eac.idCargoSupervisor = @g",
                                    New CmdParameter("@e", estudio.IdEstudio), New CmdParameter("@c", estudio.IdControl), New CmdParameter("@g", estudio.IdCargo)))
            ' Back on the guides, every area's guide done finishes stage 6, which opens the monitoring of stage 7.
            Assert.Contains(estudio.Control, navegador.Obtener(Actual(navegador)))
            Dim etapas As String = navegador.Obtener(tablero)
            Assert.Matches("bapElaborarGuiasAutocontrol_lblEstadoActividad""[^>]*>Terminada<", etapas)
            Assert.True(Habilitada(etapas, "bapMonitoreoRiesgo"))

            ' The stage's reports: the area is chosen for printing and the responsibilities report opens.
            Dim reportes As String = Pulsar(navegador, navegador.Obtener("SistemaGestionRiesgos/EtapaSeis.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio), P & "lnkUrlReporteEtapaSeis")
            Assert.EndsWith("/SistemaGestionRiesgos/ReportesEtapaSeis.aspx", navegador.Direccion.AbsolutePath)
            ' The report list's checkbox is paired with the area's name in the same table row, and
            ' report 3 is posted with it. The reached address shows which report opened.
            Dim area As Match = Regex.Match(reportes, "name=""([^""]*\$chkSeleccion)""(?:(?!</tr>).)*" & Regex.Escape(estudio.Area) & "<", RegexOptions.Singleline)
            Assert.True(area.Success, "No row of the area")
            Dim reporte As String = navegador.Enviar(Actual(navegador), reportes, New Dictionary(Of String, String) From {{area.Groups(1).Value, "on"}, {P & "drpReportes", "3"}, {P & "btnReporte", "Ver reporte"}})
            Assert.EndsWith("/Reportes/Etapa6/ReporteAsignacionResponsabilidadesPorEjecucionYSupervisionControles.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(estudio.Control, reporte)
        End Using
    End Sub

    ''' <summary>The plan of stage 4 lists the threat; a treatment action is designed for it, its responsibles and
    ''' dates are planned, an alert for today is sent to the employee, which the mail job then mails, and its state is
    ''' changed with a reason.</summary>
    <Fact>
    Public Sub AccionDeTratamientoSeDisenaPlaneaYAlertaAlFuncionario()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Using estudio As New EstudioEtapa4(navegador)
            ' TipoPlan=4 is carried on every plan page of this test.
            Dim consulta As String = "?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio & "&TipoPlan=4"
            Assert.Contains("Plan de manejo del riesgo residual", navegador.Obtener("SistemaGestionRiesgos/PlanManejoRiesgoResidual.aspx" & consulta))
            ' The fixture creates no PlanMejoramientoAmenaza row, so the row read here is the one
            ' opening the plan page left for the threat. Without that visit, CInt of the empty
            ' result fails.
            Dim idPlanAmenaza As Integer = CInt(Escalar("SELECT idPlanMejoramientoAmenaza FROM PlanMejoramientoAmenaza WHERE idEstudioAmenaza = @a", New CmdParameter("@a", estudio.IdEstudioAmenaza)))

            ' Design: the threat's actions, none yet; a new action, first without its fields.
            Dim disenar As String = navegador.Obtener("SistemaGestionRiesgos/DiseñarAccionesTratamiento.aspx" & consulta)
            disenar = Pulsar(navegador, disenar, EnFila(disenar, estudio.Amenaza, "lnkVerAcciones"))
            Assert.Contains("No existen acciones de tratamiento.", disenar)
            Dim accion As String = Boton(navegador, disenar, "btnAdicionarAT")
            Assert.EndsWith("/SistemaGestionRiesgos/EditarAccionTratamiento.aspx", navegador.Direccion.AbsolutePath)
            ' Accepting the empty form shows the required-field marker and no success.
            Dim vacia As String = Boton(navegador, accion, "btnAceptar")
            Assert.Contains("Campo obligatorio", vacia)
            Assert.DoesNotContain(Exito, vacia)
            ' The area's value is kept because the final post sends it again with the post chosen
            ' from the refreshed list.
            Dim idArea As String = Opcion(accion, "drpAreaSupervisora", estudio.Area)
            accion = Seleccionar(navegador, accion, "drpAreaSupervisora", idArea)
            Dim guardada As String = Boton(navegador, accion, "btnAceptar", "txtDescAccionTratamiento", "Respaldar la base", "txtDetalleAccionTratamiento", "Copia diaria",
                                           "drpAlternativaTratamiento", Opcion(accion, "drpAlternativaTratamiento", "Evitar"), "drpPrioridad", "2",
                                           "drpAreaSupervisora", idArea, "drpCargoSupervisor", Opcion(accion, "drpCargoSupervisor", estudio.Cargo))
            Assert.Contains(Exito, guardada)
            ' The new action is found by its description within the threat's plan. Later checks
            ' address it by this id.
            Dim idAccion As Integer = CInt(Escalar("SELECT idAccionTratamiento FROM AccionTratamiento WHERE idPlanMejoramientoAmenaza = @p AND descripcionAccion = 'Respaldar la base'", New CmdParameter("@p", idPlanAmenaza)))
            disenar = navegador.Obtener("SistemaGestionRiesgos/DiseñarAccionesTratamiento.aspx" & consulta)
            Assert.Contains("Respaldar la base", Pulsar(navegador, disenar, EnFila(disenar, estudio.Amenaza, "lnkVerAcciones")))

            ' Follow-up: responsibles and dates, first without dates.
            Dim planear As String = navegador.Obtener("SistemaGestionRiesgos/PlanearSeguimientoAccionTratamiento.aspx" & consulta)
            planear = Pulsar(navegador, planear, EnFila(planear, estudio.Amenaza, "lnkVerPlanSeguimiento"))
            ' The action's row is found by its description. Its edit link opens the form for its
            ' responsibles.
            Dim configurar As String = Pulsar(navegador, planear, EnFila(planear, "Respaldar la base", "lnkEditarPlanSeguimiento"))
            Assert.EndsWith("/SistemaGestionRiesgos/ConfiguracionFuncionariosAT.aspx", navegador.Direccion.AbsolutePath)
            idArea = Opcion(configurar, "drpAreaOrgSupervisora", estudio.Area)
            configurar = Seleccionar(navegador, configurar, "drpAreaOrgSupervisora", idArea)
            ' Area then post, each by postback, because the employee lists depend on the post
            ' chosen.
            configurar = Seleccionar(navegador, configurar, "drpCargoSupervisor", Opcion(configurar, "drpCargoSupervisor", estudio.Cargo))
            Dim funcionario As String = CStr(estudio.IdFuncionario)
            ' The fixture employee is used as both executor and supervisor. Without dates, the
            ' save is refused for the commitment date.
            Dim sinFecha As String = Boton(navegador, configurar, "btnGuardar", "drpFuncionarioEjecutor", funcionario, "drpFuncionarioSupervisor", funcionario)
            Assert.Contains("La fecha de compromiso es obligatoria.", sinFecha)
            ' Follow-up in 10 days and commitment in 30, both written as dd/MM/yyyy. The stored
            ' follow-up date must equal the day posted.
            Dim seguimiento As Date = Date.Today.AddDays(10)
            Dim planeada As String = Boton(navegador, configurar, "btnGuardar", "drpFuncionarioEjecutor", funcionario, "drpFuncionarioSupervisor", funcionario,
                                           "txtFechaCompromiso", Date.Today.AddDays(30).ToString("dd/MM/yyyy"), "txtFechaDeSeguimiento", seguimiento.ToString("dd/MM/yyyy"))
            Assert.Contains(Exito, planeada)
            Assert.Equal(seguimiento, CDate(Escalar("SELECT fechaSeguimiento FROM AccionTratamiento WHERE idAccionTratamiento = @a", New CmdParameter("@a", idAccion))))
            Assert.Equal(estudio.IdFuncionario, CInt(Escalar("SELECT idFuncionarioEjecutor FROM AccionTratamiento WHERE idAccionTratamiento = @a", New CmdParameter("@a", idAccion))))

            ' Alert for today, first without the employee to alert.
            Dim alerta As String = Boton(navegador, planeada, "btnAlertas")
            Assert.EndsWith("/SistemaGestionRiesgos/EditarAlertas.aspx", navegador.Direccion.AbsolutePath)
            Dim asunto As String = Unico("Alerta E4")
            ' Alert type 1 for today without an employee is refused. The count below shows no
            ' alert with that subject was stored.
            Dim sinFuncionario As String = Boton(navegador, alerta, "btnGuardarAlerta", "drpTipoAlerta", "1", "txtFechaAlerta", Date.Today.ToString("dd/MM/yyyy"),
                                                 "txtAsunto", asunto, "txtMensajeAlerta", "Revise la copia")
            Assert.Contains("Debe seleccionar un funcionario.", sinFuncionario)
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM Alerta WHERE asuntoAlerta = @s", New CmdParameter("@s", asunto)))
            ' Area then post by postback, so the employee list offers the fixture employee.
            alerta = Seleccionar(navegador, alerta, "drpArea", Opcion(alerta, "drpArea", estudio.Area))
            alerta = Seleccionar(navegador, alerta, "drpCargo", Opcion(alerta, "drpCargo", estudio.Cargo))
            Dim alertada As String = Boton(navegador, alerta, "btnGuardarAlerta", "drpTipoAlerta", "1", "txtFechaAlerta", Date.Today.ToString("dd/MM/yyyy"),
                                           "txtAsunto", asunto, "txtMensajeAlerta", "Revise la copia", "drpFuncionario", funcionario)
            Assert.Contains(Exito, alertada)
            ' The saved alert page lists the employee's name.
            Assert.Contains(estudio.Funcionario, alertada)
            ' What the mail job sends: today's unsent alert of the action, addressed to the employee.
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM Alerta a, AlertaFuncionario af WHERE a.asuntoAlerta = @s AND a.idAccionTratamiento = @t AND a.fechaAlerta = @f AND a.enviada = @e AND af.idAlerta = a.idAlerta AND af.idFuncionario = @u",
                                    New CmdParameter("@s", asunto), New CmdParameter("@t", idAccion), New CmdParameter("@f", Date.Today), New CmdParameter("@e", False), New CmdParameter("@u", estudio.IdFuncionario)))
            ' "Adicionar alerta" starts a new alert: the first one stays and a second row is added; its type is asked for.
            Dim otra As String = Boton(navegador, alertada, "btnAdicionarAlerta")
            otra = Seleccionar(navegador, otra, "drpArea", Opcion(otra, "drpArea", estudio.Area))
            otra = Seleccionar(navegador, otra, "drpCargo", Opcion(otra, "drpCargo", estudio.Cargo))
            ' Alternating names and values. Index 1 holds the type, left empty to be refused
            ' first, and index 5 holds the second subject.
            Dim segunda As String() = {"drpTipoAlerta", "", "txtFechaAlerta", Date.Today.ToString("dd/MM/yyyy"), "txtAsunto", Unico("Alerta E4"),
                                       "txtMensajeAlerta", "Revise otra vez", "drpFuncionario", funcionario}
            Assert.Contains("Debe seleccionar el tipo de alerta.", Boton(navegador, otra, "btnGuardarAlerta", segunda))
            ' Setting only the type, then resubmitting the same page, isolates the type as the
            ' cause of the refusal.
            segunda(1) = "1"
            Assert.Contains(Exito, Boton(navegador, otra, "btnGuardarAlerta", segunda))
            ' The first subject still has exactly one row, so the second alert was added, not
            ' written over the first.
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM Alerta WHERE asuntoAlerta = @s", New CmdParameter("@s", asunto)))
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM Alerta WHERE asuntoAlerta = @s AND idAccionTratamiento = @t", New CmdParameter("@s", segunda(5)), New CmdParameter("@t", idAccion)))

            ' Action status: the reasons of the new state, first saved without any chosen.
            Dim idEstado As Integer = CInt(Escalar("SELECT idEstadoAccion FROM EstadoRecomendacion WHERE idEmpresa = 1 AND valorRecomendacion = 2"))
            Dim estado As String = navegador.Obtener("SistemaGestionRiesgos/SeleccionarEstadoAccionTratamiento.aspx?IdAccionTratamiento=" & idAccion & "&IdEstudio=" & estudio.IdEstudio)
            Assert.Contains("Respaldar la base", estado)
            ' The new action starts pending (state value 3), and the plan's statistics count it so.
            Assert.Matches("<option selected=""selected"" value=""\d+"">Pendiente<", estado)
            Dim idGeneral As Object = Escalar("SELECT idPlanMejoramientoGeneral FROM PlanMejoramientoAmenaza WHERE idPlanMejoramientoAmenaza = @p", New CmdParameter("@p", idPlanAmenaza))
            ' The plan's statistics list the one pending action as Id 3 at 100 %.
            Assert.Contains(">Id 3 - Pendiente - 100%<", navegador.Obtener("SistemaGestionRiesgos/VerEstadisticasAT.aspx?IdEstudio=" & estudio.IdEstudio & "&IdPlanMejoramientoGeneral=" & CStr(idGeneral)))
            estado = navegador.Obtener("SistemaGestionRiesgos/SeleccionarEstadoAccionTratamiento.aspx?IdAccionTratamiento=" & idAccion & "&IdEstudio=" & estudio.IdEstudio)
            ' Choosing a new state posts back and moves to the page of that state's reasons.
            Dim motivos As String = Seleccionar(navegador, estado, "drpEstadosAT", CStr(idEstado))
            Assert.EndsWith("/SistemaGestionRiesgos/SeleccionarMotivoEstadoAccion.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains("Respaldar la base", motivos)
            Dim motivo As String = Boton(navegador, motivos, "btnAgregar")
            Assert.EndsWith("/SistemaGestionRiesgos/EditarMotivoEstadoAccionTratamiento.aspx", navegador.Direccion.AbsolutePath)
            ' An empty reason is refused.
            Assert.Contains("Campo obligatorio", Boton(navegador, motivo, "btnAgregarMotivo"))
            Assert.Contains(Exito, Boton(navegador, motivo, "btnAgregarMotivo", "txtDescripcionMotivo", "Falta de presupuesto"))
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM MotivoEstadoRecomendacion WHERE idAccionTratamiento = @a AND motivo = 'Falta de presupuesto'", New CmdParameter("@a", idAccion)))
            ' The reason page is reloaded, and its btnVolver returns to the reasons list, where
            ' the new reason appears.
            motivos = Boton(navegador, navegador.Obtener(Actual(navegador)), "btnVolver")
            Assert.EndsWith("/SistemaGestionRiesgos/SeleccionarMotivoEstadoAccion.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains("Falta de presupuesto", motivos)
            ' Returning without a ticked reason is refused.
            Assert.Contains("Debe seleccionar al menos un motivo", Boton(navegador, motivos, "btnVolver"))
            ' With the reason chosen, the state is kept and the action's state page shows it.
            Dim chkMotivo As String = Regex.Match(motivos, "name=""([^""]*\$chkMotivo)""").Groups(1).Value
            ' With the reason's checkbox ticked, "Guardar y volver" stores the state and returns
            ' to the state page, where the new state is selected.
            estado = navegador.Enviar(Actual(navegador), motivos, New Dictionary(Of String, String) From {{chkMotivo, "on"}, {P & "btnVolver", "Guardar y volver"}})
            Assert.EndsWith("/SistemaGestionRiesgos/SeleccionarEstadoAccionTratamiento.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains("<option selected=""selected"" value=""" & idEstado & """>", estado)
            Assert.Equal(idEstado, CInt(Escalar("SELECT idEstadoAccion FROM AccionTratamiento WHERE idAccionTratamiento = @a", New CmdParameter("@a", idAccion))))

            ' Statistics of the plan: the action is marked under its state, and the state's total counts it.
            Dim idPlanGeneral As Integer = CInt(Escalar("SELECT idPlanMejoramientoGeneral FROM PlanMejoramientoAmenaza WHERE idPlanMejoramientoAmenaza = @p", New CmdParameter("@p", idPlanAmenaza)))
            Dim estadisticas As String = navegador.Obtener("SistemaGestionRiesgos/VerEstadisticasAT.aspx?IdEstudio=" & estudio.IdEstudio & "&IdPlanMejoramientoGeneral=" & idPlanGeneral)
            Assert.Contains("Estadísticas del estado de las acciones de tratamiento", estadisticas)
            ' The action's row in the statistics holds an X under its state.
            Assert.Matches("<td>" & idAccion & "</td><td>Respaldar la base</td>(?:(?!</tr>).)*<span[^>]*>X</span>", estadisticas)
        End Using
    End Sub

    ''' <summary>With the threat's protection adequate, the plan holds no threat: its follow-up planning has nothing
    ''' left to plan, so the step is done.</summary>
    <Fact>
    Public Sub PlaneacionDelSeguimientoDeUnPlanSinAmenazasQuedaTerminada()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Using estudio As New EstudioEtapa4(navegador)
            ' Protection 1 in the scenario, in place of the fixture's 3, leaves the threat without
            ' a need for a plan.
            Ejecutar("UPDATE EstudioAmenazaEscenario SET idProteccionEmpresa = 1 WHERE idEstudioAmenaza = @a", New CmdParameter("@a", estudio.IdEstudioAmenaza))
            Dim consulta As String = "?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio & "&TipoPlan=4"
            ' The plan page is opened before the planning page, as in the other tests. The
            ' planning step's state is then read straight from the state machine.
            navegador.Obtener("SistemaGestionRiesgos/PlanManejoRiesgoResidual.aspx" & consulta)
            navegador.Obtener("SistemaGestionRiesgos/PlanearSeguimientoAccionTratamiento.aspx" & consulta)
            Assert.Equal(CInt(EstadoPosible.Terminado), EstadoDe(estudio.IdEstudio, "PlaneacionSeguimiento"))
        End Using
    End Sub

    ''' <summary>From the dashboard, stages 4 to 6 are walked by their step buttons alone, each enabled once the
    ''' step before it is done (with input at each step), up to the monitoring of stage 7.</summary>
    <Fact>
    Public Sub EtapasCuatroASeisSeRecorrenPorSusBotones()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Using estudio As New EstudioEtapa4(navegador)
            Using etapaDos As New EtapaDosEvaluada(estudio)
                ' Frequency and objective are made before Try, so Finally can delete them by id
                ' and name whatever fails.
                Dim idFrecuencia As Integer = Insertar("INSERT INTO FrecuenciaAplicacionControl (idEmpresa, valorFrecuencia, nombreFrecuencia) VALUES (1, 3, @n)", New CmdParameter("@n", Unico("Mensual")))
                Dim objetivo As String = Unico("Objetivo E4")
                Try
                    ' What stage 3 leaves: the area's and the objective's protection in the scenario, and its last step done.
                    Ejecutar("INSERT INTO EscenarioArea (idEstudioEscenario, idEstudioArea, idProteccionEmpresa) SELECT ee.idEstudioEscenario, ea.idEstudioArea, 3 FROM EstudioEscenario ee, EstudioArea ea WHERE ee.idEstudio = @e AND ea.idEstudio = @e", New CmdParameter("@e", estudio.IdEstudio))
                    Ejecutar("INSERT INTO ObjetivoControl (descripcionObjetivo, detalleObjetivo, idEmpresa) VALUES (@n, @n, 1)", New CmdParameter("@n", objetivo))
                    Ejecutar("INSERT INTO EscenarioObjetivo (idEscenario, idObjetivo) SELECT ee.idEscenario, o.idObjetivo FROM EstudioEscenario ee, ObjetivoControl o WHERE ee.idEstudio = @e AND o.descripcionObjetivo = @n", New CmdParameter("@e", estudio.IdEstudio), New CmdParameter("@n", objetivo))
                    Ejecutar("INSERT INTO EscenarioObjetivoEstudio (idEscenarioObjetivo, idEstudioEscenario, idProteccionEmpresa) SELECT eo.idEscenarioObjetivo, ee.idEstudioEscenario, 3 FROM EstudioEscenario ee, EscenarioObjetivo eo, ObjetivoControl o WHERE ee.idEstudio = @e AND eo.idObjetivo = o.idObjetivo AND o.descripcionObjetivo = @n", New CmdParameter("@e", estudio.IdEstudio), New CmdParameter("@n", objetivo))
                    Ejecutar("INSERT INTO EstudioAmenazaObjetivo (idEstudioAmenazaEscenario, idEscenarioObjetivoEstudio) SELECT eae.idEstudioAmenazaEscenario, eoe.idEscenarioObjetivoEstudio FROM EstudioAmenazaEscenario eae, EscenarioObjetivoEstudio eoe WHERE eae.idEstudioAmenaza = @a AND eoe.idEstudioEscenario = eae.idEstudioEscenario", New CmdParameter("@a", estudio.IdEstudioAmenaza))
                    Dim dashboard As String = "SistemaGestionRiesgos/PaginaSGR.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio
                    navegador.Obtener(dashboard)
                    ' The dashboard is loaded first, then the named stage 3 step is closed, so
                    ' stage 4's first step can open.
                    Terminar(estudio.IdEstudio, "EstablecerRelacionObjetivosControlConAmenazas")

                    ' Stage 4: only its first step is open; each later one opens when the one before it is done.
                    Dim menu As String = Paso(navegador, navegador.Obtener(dashboard), "bapSeleccionControlesNecesarios")
                    ' The stage 4 menu's address is kept and reloaded after each step, so the
                    ' buttons' enabled state reflects what was just saved.
                    Dim etapa4 As String = Actual(navegador)
                    ' The step after 4.1 is disabled until 4.1 is saved.
                    Assert.False(Habilitada(menu, "bapEvaluarProteccion"), "bapEvaluarProteccion")
                    ' 4.1: the control is chosen for the threat.
                    Assert.Contains(Exito, MarcarControl(navegador, Paso(navegador, menu, "bapIdentificarControlesNecesarios"), estudio))
                    menu = navegador.Obtener(etapa4)
                    Assert.False(Habilitada(menu, "bapControlesDependencias"), "bapControlesDependencias")
                    ' 4.2: the threat's protection in the scenario is evaluated with the existing control.
                    Dim escenarios As String = Paso(navegador, menu, "bapEvaluarProteccion")
                    Dim amenazas As String = Pulsar(navegador, escenarios, EnFila(escenarios, estudio.Escenario, "lnkVer"))
                    Dim evaluar As String = Pulsar(navegador, amenazas, EnFila(amenazas, estudio.Amenaza, "lnkEvaluar"))
                    Dim fila As String = Regex.Match(evaluar, "name=""([^""]*)\$chkControl""").Groups(1).Value
                    Dim evaluada As String = navegador.Enviar(Actual(navegador), evaluar, New Dictionary(Of String, String) From {
                        {fila & "$chkControl", "on"}, {fila & "$drpFrecuencia", CStr(idFrecuencia)}, {P & "rblCosto", "1"}, {P & "rblBeneficio", "3"}, {P & "btnGuardar", "Guardar"}})
                    Assert.Contains(Exito, evaluada)
                    ' The return through btnVolver is pressed before the menu is reloaded, so the
                    ' evaluated step is closed in the reloaded menu.
                    Boton(navegador, evaluada, "btnVolver")
                    menu = navegador.Obtener(etapa4)
                    Assert.False(Habilitada(menu, "bapEvaluarSatisfaccion"), "bapEvaluarSatisfaccion")
                    ' 4.3 and 4.4: the distribution of the controls in the areas and in the control objectives.
                    Assert.Contains("<td>" & estudio.Area & "</td>", Paso(navegador, menu, "bapControlesDependencias"))
                    menu = navegador.Obtener(etapa4)
                    Assert.False(Habilitada(menu, "bapOpinionDiseñador"), "bapOpinionDiseñador")
                    Assert.Contains("<td>" & objetivo & "</td>", Paso(navegador, menu, "bapEvaluarSatisfaccion"))
                    menu = navegador.Obtener(etapa4)
                    Assert.False(Habilitada(menu, "bapSituacionActual"), "bapSituacionActual")
                    ' 4.5: the designer's opinion of the scenario.
                    Dim opinion As String = Paso(navegador, menu, "bapOpinionDiseñador")
                    Dim idEstudioEscenario As String = CStr(Escalar("SELECT idEstudioEscenario FROM EstudioEscenario WHERE idEstudio = @e", New CmdParameter("@e", estudio.IdEstudio)))
                    ' The opinion is saved for the study's only scenario, and btnVolver's answer
                    ' becomes the menu.
                    menu = Boton(navegador, Boton(navegador, opinion, "btnGuardar", "drpEscenarios", idEstudioEscenario, "txtOpinionDiseñador", "Proteccion suficiente"), "btnVolver")
                    ' The step is marked done when its page shows every scenario with its opinion.
                    Assert.Contains("Proteccion suficiente", Paso(navegador, menu, "bapOpinionDiseñador"))
                    menu = navegador.Obtener(etapa4)
                    Assert.False(Habilitada(menu, "bapPlanManejoRiesgo"), "bapPlanManejoRiesgo")
                    ' 4.6: the current state of the existing protection lists the threat.
                    Assert.Contains(estudio.Amenaza, Paso(navegador, menu, "bapSituacionActual"))
                    menu = navegador.Obtener(etapa4)
                    Assert.False(Habilitada(menu, "bapEvaluacionAmenazas"), "bapEvaluacionAmenazas")

                    ' 4.7: the residual-risk plan's three steps in order: an action and the threat's manageability, the
                    ' action's follow-up dates, then the threat's follow-up.
                    Dim plan As String = Paso(navegador, menu, "bapPlanManejoRiesgo")
                    ' The plan page's address is kept, because each plan step is entered from it
                    ' again.
                    Dim planPagina As String = Actual(navegador)
                    Assert.False(Habilitada(plan, "bapPlanearSeguimiento"), "bapPlanearSeguimiento")
                    Dim disenar As String = Paso(navegador, plan, "bapDefinicionPlan")
                    Dim acciones As String = Pulsar(navegador, disenar, EnFila(disenar, estudio.Amenaza, "lnkVerAcciones"))
                    Dim accion As String = Boton(navegador, acciones, "btnAdicionarAT")
                    Dim idArea As String = Opcion(accion, "drpAreaSupervisora", estudio.Area)
                    accion = Seleccionar(navegador, accion, "drpAreaSupervisora", idArea)
                    Assert.Contains(Exito, Boton(navegador, accion, "btnAceptar", "txtDescAccionTratamiento", "Respaldar la base", "txtDetalleAccionTratamiento", "Copia diaria",
                                                 "drpAlternativaTratamiento", Opcion(accion, "drpAlternativaTratamiento", "Evitar"), "drpPrioridad", "2",
                                                 "drpAreaSupervisora", idArea, "drpCargoSupervisor", Opcion(accion, "drpCargoSupervisor", estudio.Cargo)))
                    ' The design step is reopened after the action is added, so its page shows the
                    ' threat's manageability list.
                    disenar = Paso(navegador, navegador.Obtener(planPagina), "bapDefinicionPlan")
                    ' The manageability list's name is generated per row, so it is captured. Its
                    ' first non-empty option is then posted.
                    Dim manejabilidad As String = Regex.Match(disenar, "name=""([^""]*\$drpManejabilidadRiesgo)""").Groups(1).Value
                    Assert.Contains(Exito, navegador.Enviar(Actual(navegador), disenar, New Dictionary(Of String, String) From {{manejabilidad, PrimeraOpcion(disenar, manejabilidad)}, {P & "btnGuardar", "Guardar"}}))
                    plan = navegador.Obtener(planPagina)
                    Assert.False(Habilitada(plan, "bapEjecutarSeguimiento"), "bapEjecutarSeguimiento")
                    Dim planear As String = Paso(navegador, plan, "bapPlanearSeguimiento")
                    planear = Pulsar(navegador, planear, EnFila(planear, estudio.Amenaza, "lnkVerPlanSeguimiento"))
                    Dim configurar As String = Pulsar(navegador, planear, EnFila(planear, "Respaldar la base", "lnkEditarPlanSeguimiento"))
                    configurar = Seleccionar(navegador, configurar, "drpAreaOrgSupervisora", Opcion(configurar, "drpAreaOrgSupervisora", estudio.Area))
                    configurar = Seleccionar(navegador, configurar, "drpCargoSupervisor", Opcion(configurar, "drpCargoSupervisor", estudio.Cargo))
                    Dim funcionario As String = CStr(estudio.IdFuncionario)
                    Assert.Contains(Exito, Boton(navegador, configurar, "btnGuardar", "drpFuncionarioEjecutor", funcionario, "drpFuncionarioSupervisor", funcionario,
                                                 "txtFechaCompromiso", Date.Today.AddDays(30).ToString("dd/MM/yyyy"), "txtFechaDeSeguimiento", Date.Today.AddDays(10).ToString("dd/MM/yyyy")))
                    ' Planning is reopened once the action is planned, before the follow-up step's
                    ' button is used.
                    Paso(navegador, navegador.Obtener(planPagina), "bapPlanearSeguimiento")
                    ' The follow-up leads to the action's state (with its reason) and to the plan's statistics.
                    Dim seguimiento As String = Paso(navegador, navegador.Obtener(planPagina), "bapEjecutarSeguimiento")
                    Dim estadoAccion As String = Pulsar(navegador, seguimiento, EnFila(seguimiento, "Respaldar la base", "lnkSeleccionarEstado"))
                    ' State value 2 of company 1 again, chosen for the action. Its reason is then
                    ' added and ticked.
                    Dim idEstado As Integer = CInt(Escalar("SELECT idEstadoAccion FROM EstadoRecomendacion WHERE idEmpresa = 1 AND valorRecomendacion = 2"))
                    Dim motivo As String = Boton(navegador, Seleccionar(navegador, estadoAccion, "drpEstadosAT", CStr(idEstado)), "btnAgregar")
                    Assert.Contains(Exito, Boton(navegador, motivo, "btnAgregarMotivo", "txtDescripcionMotivo", "Copia al dia"))
                    Dim motivos As String = Boton(navegador, navegador.Obtener(Actual(navegador)), "btnVolver")
                    ' The reason's checkbox is found in the row holding "Copia al dia", in case
                    ' the list offers other reasons.
                    Dim chkMotivo As String = Regex.Match(motivos, "name=""([^""]*\$chkMotivo)""(?:(?!</tr>).)*Copia al dia", RegexOptions.Singleline).Groups(1).Value
                    navegador.Enviar(Actual(navegador), motivos, New Dictionary(Of String, String) From {{chkMotivo, "on"}, {P & "btnVolver", "Guardar y volver"}})
                    seguimiento = Paso(navegador, navegador.Obtener(planPagina), "bapEjecutarSeguimiento")
                    ' The first non-empty effectiveness and risk-state options are enough to save
                    ' the follow-up.
                    Dim seguida As String = Boton(navegador, seguimiento, "btnGuardar", "drpEfectividades", PrimeraOpcion(seguimiento, P & "drpEfectividades"), "drpEstadosRiesgo", PrimeraOpcion(seguimiento, P & "drpEstadosRiesgo"))
                    Assert.Contains(Exito, seguida)
                    Assert.Contains("Estadísticas del estado de las acciones de tratamiento", Boton(navegador, seguida, "btnEstadisticasAT"))
                    ' Follow-up is reopened after the save, before the stage 4 menu is reloaded.
                    Paso(navegador, navegador.Obtener(planPagina), "bapEjecutarSeguimiento")
                    menu = navegador.Obtener(etapa4)

                    ' 4.8: the threat is evaluated again after the controls; 4.9: the stage's reports, which close the stage.
                    Dim lista As String = Paso(navegador, menu, "bapEvaluacionAmenazas")
                    Dim reevaluar As String = Pulsar(navegador, lista, EnFila(lista, estudio.Amenaza, "lnkEvaluar"))
                    Dim criterio As String = Regex.Match(reevaluar, "name=""([^""]*\$drpCriterio)""").Groups(1).Value
                    Dim reevaluada As String = navegador.Enviar(Actual(navegador), reevaluar, New Dictionary(Of String, String) From {{P & "drpFrecuencia", "2"}, {criterio, "2"}, {P & "btnGuardar", "Guardar"}})
                    Assert.Contains(Exito, reevaluada)
                    Assert.Matches("(?s)>" & Regex.Escape(estudio.Amenaza) & "</td><td>(?:(?!</tr>).)*>Si<", Boton(navegador, reevaluada, "btnVolver"))
                    ' The step is marked done when its list opens with every threat evaluated.
                    Paso(navegador, navegador.Obtener(etapa4), "bapEvaluacionAmenazas")
                    Paso(navegador, navegador.Obtener(etapa4), "bapReportes")
                    Dim tablero As String = navegador.Obtener(dashboard)
                    Assert.Matches("bapSeleccionControlesNecesarios_lblEstadoActividad""[^>]*>Terminada<", tablero)

                    ' Stage 5: the scope of the controls per scenario, per area and in the study, each after the one before.
                    Dim etapa5 As String = Paso(navegador, tablero, "bapDefinirEspecificacionesParaImplantarControles")
                    Dim etapa5Pagina As String = Actual(navegador)
                    Dim alcance As String = Paso(navegador, etapa5, "bapAlcanceDeControles")
                    Dim alcancePagina As String = Actual(navegador)
                    ' Per-area scope is disabled until the per-scenario scope has been opened.
                    Assert.False(Habilitada(alcance, "bapACPorArea"), "bapACPorArea")
                    Dim porEscenario As String = Paso(navegador, alcance, "bapACPorEscenario")
                    porEscenario = Seleccionar(navegador, porEscenario, "drpEscenarios", Opcion(porEscenario, "drpEscenarios", estudio.Escenario))
                    Assert.Contains("<td>" & estudio.Amenaza & "</td>", Pulsar(navegador, porEscenario, EnFila(porEscenario, estudio.Control, "lnkVERAMENAZAS")))
                    alcance = navegador.Obtener(alcancePagina)
                    ' Per-study scope opens only after the per-area scope.
                    Assert.False(Habilitada(alcance, "bapACPorEstudio"), "bapACPorEstudio")
                    ' The per-area page is only opened and checked for the area's option.
                    Opcion(Paso(navegador, alcance, "bapACPorArea"), "drpAreaOrganizacional", estudio.Area)
                    Dim porEstudio As String = Paso(navegador, navegador.Obtener(alcancePagina), "bapACPorEstudio")
                    Assert.Contains("<td>" & estudio.Amenaza & "</td>", Pulsar(navegador, porEstudio, EnFila(porEstudio, estudio.Control, "lnkVERAMENAZAS")))
                    etapa5 = navegador.Obtener(etapa5Pagina)
                    Assert.Matches("bapAlcanceDeControles_lblEstadoActividad""[^>]*>Terminada<", etapa5)

                    ' The cost/benefit analysis: the control's costs and the threat's exposure factors.
                    Dim amenazasCosto As String = Paso(navegador, etapa5, "bapAnalisisCostoBeneficio")
                    Dim costos As String = Pulsar(navegador, amenazasCosto, EnFila(amenazasCosto, estudio.Amenaza, "lnkVerControles"))
                    costos = Pulsar(navegador, costos, EnFila(costos, estudio.Control, "lnkVerControles"))
                    ' A single acquisition cost of 5 for the control. btnVolver then sums the
                    ' threat's total before the analysis link is used.
                    amenazasCosto = Boton(navegador, Boton(navegador, costos, "btnGuardar", "txtAdquisicion", "5"), "btnVolver")
                    Dim analisis As String = Pulsar(navegador, amenazasCosto, EnFila(amenazasCosto, estudio.Amenaza, "lnkVerAnalisis"))
                    ' Factors 80 and 20 fall within range 3 against the assets of 100, as in the
                    ' cost-benefit test.
                    Assert.Contains(Exito, Boton(navegador, analisis, "btnCalcularAnalisis", "txtFactorAC", "80", "txtFactorDC", "20"))
                    Paso(navegador, navegador.Obtener(etapa5Pagina), "bapAnalisisCostoBeneficio")
                    ' The cost-effectiveness: the control's cost factor.
                    Dim efectividad As String = Paso(navegador, navegador.Obtener(etapa5Pagina), "bapAnalisisCostoEfectividad")
                    ' The threat's row opens its controls, and the cost-factor link is pressed on
                    ' the page that returns.
                    Dim factor As String = Pulsar(navegador, Pulsar(navegador, efectividad, EnFila(efectividad, estudio.Amenaza, "lnkVerControles")), P & "lnkFactorCosto")
                    Dim costo As String = Regex.Match(factor, "name=""([^""]*\$drpCosto)""").Groups(1).Value
                    Assert.Contains(Exito, navegador.Enviar(Actual(navegador), factor, New Dictionary(Of String, String) From {{costo, "2"}, {P & "btnGuardar", "Guardar"}}))
                    Paso(navegador, navegador.Obtener(etapa5Pagina), "bapAnalisisCostoEfectividad")
                    ' The control's specification closes the stage, which opens stage 6 on the dashboard.
                    Dim controles As String = Paso(navegador, navegador.Obtener(etapa5Pagina), "bapDefinirEspecificacionesDeControles")
                    Dim especificacion As String = Pulsar(navegador, controles, EnFila(controles, estudio.Control, "lnkEspecificar"))
                    especificacion = Seleccionar(navegador, especificacion, "drpAreas", Opcion(especificacion, "drpAreas", estudio.Area))
                    Assert.Contains(Exito, Boton(navegador, especificacion, "btnGuardar", "txtPuntoActivacion", "Servidor de respaldos", "drpCargo", Opcion(especificacion, "drpCargo", estudio.Cargo),
                                                 "txtFecha", Date.Today.ToString("dd/MM/yyyy"), "txtCriterioA", "Falla de la copia", "txtMensaje", "Copia fallida", "txtAccionesC", "Repetir la copia", "txtEvidencias", "Bitacora"))
                    ' The specification page is reloaded and its btnVolver pressed; the dashboard
                    ' then shows stage 5 finished.
                    Boton(navegador, navegador.Obtener(Actual(navegador)), "btnVolver")
                    tablero = navegador.Obtener(dashboard)
                    Assert.Matches("bapDefinirEspecificacionesParaImplantarControles_lblEstadoActividad""[^>]*>Terminada<", tablero)

                    ' Stage 6: the area's self-control guide names the post that supervises the control; then stage 7 opens.
                    Dim guias As String = Pulsar(navegador, Paso(navegador, tablero, "bapElaborarGuiasAutocontrol"), P & "lnkUrlGenerarGuias")
                    Dim marca As Match = Regex.Match(guias, "name=""([^""]*\$chkControl)""(?:(?!</tr>).)*>" & Regex.Escape(estudio.Control) & "<", RegexOptions.Singleline)
                    ' Ticking the control posts back with the checkbox as target, so the
                    ' supervising area list is offered.
                    guias = navegador.Enviar(Actual(navegador), guias, New Dictionary(Of String, String) From {{"__EVENTTARGET", marca.Groups(1).Value}, {"__EVENTARGUMENT", ""}, {marca.Groups(1).Value, "on"}})
                    guias = Seleccionar(navegador, guias, "drpAreaSupervisora", Opcion(guias, "drpAreaSupervisora", estudio.Area))
                    Assert.Contains(Exito, navegador.Enviar(Actual(navegador), guias, New Dictionary(Of String, String) From {{"rbtCargoSupervisor", CStr(estudio.IdCargo)}, {P & "btnGuardar", "Guardar"}}))
                    ' Reloading the guide page after the save; the dashboard is read next.
                    navegador.Obtener(Actual(navegador))
                    tablero = navegador.Obtener(dashboard)
                    Assert.Matches("bapElaborarGuiasAutocontrol_lblEstadoActividad""[^>]*>Terminada<", tablero)
                    ' The monitoring page offers its date list.
                    Assert.Contains("drpFechaMonitoreo", Paso(navegador, tablero, "bapMonitoreoRiesgo"))
                Finally
                    ' Finally runs before both disposes. It removes the area-in-scenario and
                    ' objective rows that point at the fixture's rows, and the evaluation rows
                    ' before the frequency they hold.
                    Borrar("DELETE FROM EscenarioArea WHERE idEstudioArea IN (SELECT idEstudioArea FROM EstudioArea WHERE idEstudio = @id)", estudio.IdEstudio)
                    Borrar("DELETE FROM EstudioAmenazaObjetivo WHERE idEscenarioObjetivoEstudio IN (SELECT idEscenarioObjetivoEstudio FROM EscenarioObjetivoEstudio WHERE idEstudioEscenario IN (SELECT idEstudioEscenario FROM EstudioEscenario WHERE idEstudio = @id))", estudio.IdEstudio)
                    Borrar("DELETE FROM EscenarioObjetivoEstudio WHERE idEstudioEscenario IN (SELECT idEstudioEscenario FROM EstudioEscenario WHERE idEstudio = @id)", estudio.IdEstudio)
                    ' EscenarioObjetivo is removed before ObjetivoControl, since its subquery
                    ' finds the objective by name.
                    Ejecutar("DELETE FROM EscenarioObjetivo WHERE idObjetivo IN (SELECT idObjetivo FROM ObjetivoControl WHERE descripcionObjetivo = @n)", New CmdParameter("@n", objetivo))
                    Ejecutar("DELETE FROM ObjetivoControl WHERE descripcionObjetivo = @n", New CmdParameter("@n", objetivo))
                    Borrar("DELETE FROM EstudioEscenarioAmenazaControl WHERE idControl = @id", estudio.IdControl)
                    Borrar("DELETE FROM FrecuenciaAplicacionControl WHERE idFrecuenciaAplicacion = @id", idFrecuencia)
                End Try
            End Using
        End Using
    End Sub

    ''' <summary>The value of the first non-empty option of the select named <paramref name="nombre"/>.</summary>
    Private Shared Function PrimeraOpcion(ByVal pagina As String, ByVal nombre As String) As String
        ' The name is matched on the select tag itself. The lazy, tempered group stops at the
        ' first option before "</select>", so a later list is never reached. The "+" skips an
        ' option whose value is empty: given value="" then value="7", it returns "7".
        Dim opcion_ As Match = Regex.Match(pagina, "name=""" & Regex.Escape(nombre) & """[^>]*>(?:(?!</select>).)*?<option[^>]*value=""([^""]+)""", RegexOptions.Singleline)
        ' A list without a non-empty option fails here with the list's name.
        Assert.True(opcion_.Success, "No option in " & nombre)
        Return opcion_.Groups(1).Value
    End Function

    ''' <summary>Step 4.5: the designer's opinion on the existing protection of the scenario is kept, with the
    ''' evaluated threat of the scenario listed; an opinion longer than the field allows is refused.</summary>
    <Fact>
    Public Sub OpinionDelDisenadorSeGuardaParaElEscenario()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Using estudio As New EstudioEtapa4(navegador)
            ' Step 4.2 leaves the threat evaluated in the scenario (efficiency and the first criterion).
            Ejecutar("UPDATE EstudioAmenazaEscenario SET idEficiencia = 1, criterio1 = @s WHERE idEstudioAmenaza = @a", New CmdParameter("@s", True), New CmdParameter("@a", estudio.IdEstudioAmenaza))
            ' The study's only scenario link. Its id is the value posted in drpEscenarios.
            Dim idEstudioEscenario As String = CStr(Escalar("SELECT idEstudioEscenario FROM EstudioEscenario WHERE idEstudio = @e", New CmdParameter("@e", estudio.IdEstudio)))
            Dim opinion As String = navegador.Obtener("SistemaGestionRiesgos/OpinionDiseñador.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
            Assert.Contains(estudio.Escenario & " - En estudio<", opinion)
            Assert.Contains(estudio.Amenaza, opinion)

            ' A 1000-character text is refused. The count below shows no opinion was stored.
            Dim larga As String = Boton(navegador, opinion, "btnGuardar", "drpEscenarios", idEstudioEscenario, "txtOpinionDiseñador", New String("x"c, 1000))
            Assert.Contains("El texto no puede superar 1000 caracteres.", larga)
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM EstudioEscenario WHERE idEstudio = @e AND opinionDisenador IS NOT NULL", New CmdParameter("@e", estudio.IdEstudio)))

            ' The accepted opinion must be stored exactly as posted, so its text is one no other
            ' scenario holds.
            Dim texto As String = Unico("Proteccion suficiente")
            Dim guardada As String = Boton(navegador, opinion, "btnGuardar", "drpEscenarios", idEstudioEscenario, "txtOpinionDiseñador", texto)
            Assert.Contains(Exito, guardada)
            ' A saved opinion changes the scenario's label from "En estudio" to "Terminado".
            Assert.Contains(estudio.Escenario & " - Terminado<", guardada)
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM EstudioEscenario WHERE idEstudio = @e AND opinionDisenador = @o", New CmdParameter("@e", estudio.IdEstudio), New CmdParameter("@o", texto)))
        End Using
    End Sub

    ''' <summary>Step 4.6: the current state of the existing protection (SAPE) lists, for the study's critical
    ''' category, the selected threat evaluated in its scenario with its inherent risk and existing protection.</summary>
    <Fact>
    Public Sub SituacionActualMuestraLaAmenazaEvaluadaDeLaCategoria()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Using estudio As New EstudioEtapa4(navegador)
            Using etapaDos As New EtapaDosEvaluada(estudio)
                Dim sape As String = navegador.Obtener("SistemaGestionRiesgos/VerSAPE.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
                ' The category list's option shows a number, three spaces and the category name.
                Assert.Matches("<option[^>]*>\d+   Categoria E4", sape)
                Assert.Matches("<td>" & Regex.Escape(estudio.Amenaza) & "</td><td>" & Regex.Escape(estudio.Escenario) & "</td>", sape)
                ' The listing behind the SAPE report per threat gives protection 3 of company 1 its own residual-risk text.
                Dim filaPEyRR As DataRow = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza), SistemaGestionRiesgos.IDaoEstudioAmenaza) _
                    .ConsultarAmenazasPEyRRPorEstudio(estudio.IdEstudio, 0, 0).Tables(0).Rows(0)
                ' The row's texts combine the protection's number with its label, and likewise for
                ' the residual risk.
                Assert.Equal("3 - Media", filaPEyRR("ProteccionExistente"))
                Assert.Equal("3 - Medio", filaPEyRR("RiesgoResidual"))

                ' The stage's reports (step 4.9) open the existing protection per scenario and threat.
                Dim reportes As String = navegador.Obtener("SistemaGestionRiesgos/CRG3.aspx?IdEmpresa=1&IdEstudio=" & estudio.IdEstudio)
                ' Report 4 is chosen and btnVer opens the scenario choice. The next post chooses a
                ' scenario option and reaches the report page, checked by its address.
                Dim escenarios As String = Boton(navegador, reportes, "btnVer", "drpReportes", "4")
                Boton(navegador, escenarios, "btnReporteEscenario", "drpReportes", "4", "rblEscenarios", "2")
                Assert.EndsWith("/Reportes/Etapa4/ReporteProteccionExistentePorEscenarioAmenaza.aspx", navegador.Direccion.AbsolutePath)
            End Using
        End Using
    End Sub

End Class
