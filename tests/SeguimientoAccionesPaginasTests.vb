Imports System.Text.RegularExpressions
Imports Com.Alvozo.AccesoDatos

''' <summary>
''' The follow-up execution of the stage-4 risk-management plan (SistemaGestionRiesgos/EjecutarSeguimiento.aspx) on the
''' running site, as the administrator uses it on company 1, on a study made on its own screen with one scenario and
''' one threat with protection Media. Every row the test makes is removed at its end.
''' </summary>
<Collection("BaseDeDatos")>
Public Class SeguimientoAccionesPaginasTests



    ''' <summary>The value of the first option with a value in the select <paramref name="control"/>.</summary>
    Private Shared Function PrimeraOpcion(ByVal pagina As String, ByVal control As String) As String
        ' The whole select is found by its posted name. Singleline lets the lazy group span
        ' options written over several lines, and Regex.Escape stops characters in the name from
        ' acting as pattern syntax.
        Dim lista As Match = Regex.Match(pagina, "<select[^>]*name=""" & Regex.Escape(P & control) & """[^>]*>(.*?)</select>", RegexOptions.Singleline)
        Assert.True(lista.Success, "No list " & control)
        ' The value group needs at least one character, so an option with an empty value is
        ' skipped. For example, options valued "" and then "3" give "3".
        Dim opcion As Match = Regex.Match(lista.Groups(1).Value, "<option[^>]*value=""([^""]+)""")
        Assert.True(opcion.Success, "No option in " & control)
        Return opcion.Groups(1).Value
    End Function

    <Fact>
    Public Sub EfectividadDelSeguimientoSeGuardaYSeVenLasEstadisticas()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim amenaza As String = Unico("Amenaza SA")
        Dim escenario As String = Unico("Escenario SA")
        Dim proceso As String = Unico("Proceso SA")
        Dim nombre As String = Unico("Estudio SA")
        ' The process type is inserted first because the ProcesoEmpresa insert selects its
        ' idTipoMacroproceso by matching the same name. Both rows therefore share that one name.
        Ejecutar("INSERT INTO TipoMacroproceso (nombreTipo, idEmpresa) VALUES (@n, 1)", New CmdParameter("@n", proceso))
        Dim idProceso As Integer = Insertar("INSERT INTO ProcesoEmpresa (idEmpresa, descripcionProceso, idTipoMacroproceso) SELECT 1, @n, idTipoMacro FROM TipoMacroproceso WHERE nombreTipo = @n", New CmdParameter("@n", proceso))
        Dim idEstudio, idEscenario, idAmenaza, idEstudioAmenaza As Integer
        Try
            Dim edicion As String = navegador.Obtener("Configuracion/EditarEstudio.aspx?IdEmpresa=1")
            ' This takes the checkbox whose row has 1 in the next cell and keeps its posted name,
            ' so the study is saved with that user checked.
            Dim administrador As Match = Regex.Match(edicion, "name=""ctl00\$ContenidoPrincipal\$(gvUsuario\$ctl\d+\$chkUsuario)""[^<]*</td><td>1</td>")
            Assert.True(administrador.Success, "No administrator row")
            ' Posting the edit page creates the study. Its key is then read back by company and
            ' study name, because the page post does not return it.
            Boton(navegador, edicion, "btnGuardar", "rbtnTipoEstudio", "1", "txtEstudio", nombre, "drpTipoProceso", CStr(idProceso), administrador.Groups(1).Value, "on")
            idEstudio = CInt(Escalar("SELECT idEstudio FROM Estudio WHERE idEmpresa = 1 AND nombreEstudio = @n", New CmdParameter("@n", nombre)))
            idEscenario = Insertar("INSERT INTO Escenario (idEmpresa, descripcionEscenario, detalleEscenario) VALUES (1, @n, @n)", New CmdParameter("@n", escenario))
            idAmenaza = Insertar("INSERT INTO Amenaza (idEmpresa, descripcionAmenaza, detalleAmenaza, eventoOperativo) VALUES (1, @n, 'Detalle', 0)", New CmdParameter("@n", amenaza))
            Dim idEstudioEscenario As Integer = Insertar("INSERT INTO EstudioEscenario (idEscenario, idEstudio) VALUES (@s, @e)", New CmdParameter("@s", idEscenario), New CmdParameter("@e", idEstudio))
            ' The study's threat is marked selected with fixed risk and protection keys. The same
            ' protection key 3 is repeated on its scenario link below.
            idEstudioAmenaza = Insertar("INSERT INTO EstudioAmenaza (idAmenaza, idEmpresa, idEstudio, seleccion, idRiesgoInherente, idRiesgoDDControles, idProteccionEmpresa) VALUES (@a, 1, @e, 1, 4, 2, 3)",
                                        New CmdParameter("@a", idAmenaza), New CmdParameter("@e", idEstudio))
            Insertar("INSERT INTO EstudioAmenazaEscenario (idEstudioEscenario, idEstudioAmenaza, idProteccionEmpresa) VALUES (@s, @a, 3)", New CmdParameter("@s", idEstudioEscenario), New CmdParameter("@a", idEstudioAmenaza))
            ' This ties alternative 1 to the study's threat. The key of this row is the one the
            ' treatment action refers to.
            Dim idAlternativa As Integer = Insertar("INSERT INTO EstudioAmenazaAlternativa (idAlternativa, idEstudioAmenaza) VALUES (1, @a)", New CmdParameter("@a", idEstudioAmenaza))

            ' The plan's page makes the plan of the threat; a finished treatment action (state 3, value 5) is written on it.
            Dim consulta As String = "?IdEmpresa=1&IdEstudio=" & idEstudio & "&TipoPlan=4"
            ' The page is requested only for its side effect: after this GET a plan row exists for
            ' the threat and can be read by idEstudioAmenaza. The same query string, with
            ' TipoPlan=4, is reused for the follow-up page.
            navegador.Obtener("SistemaGestionRiesgos/PlanManejoRiesgoResidual.aspx" & consulta)
            Dim idPlanAmenaza As Integer = CInt(Escalar("SELECT idPlanMejoramientoAmenaza FROM PlanMejoramientoAmenaza WHERE idEstudioAmenaza = @a", New CmdParameter("@a", idEstudioAmenaza)))
            ' The action is written directly against the plan row and the alternative, with
            ' priority 2 and state 3.
            Insertar("INSERT INTO AccionTratamiento (idPlanMejoramientoAmenaza, descripcionAccion, detalleAccion, idEstudioAmenazaAlternativa, idPrioridad, idEstadoAccion) VALUES (@p, 'Respaldar la base', 'Copia diaria', @a, 2, 3)",
                     New CmdParameter("@p", idPlanAmenaza), New CmdParameter("@a", idAlternativa))

            ' The follow-up lists the threat, not yet done, and its action; the effectiveness and risk state are saved.
            Dim seguimiento As String = navegador.Obtener("SistemaGestionRiesgos/EjecutarSeguimiento.aspx" & consulta)
            ' " - No" is the threat's label before any follow-up is saved; after the save the same
            ' label must read " - S".
            Assert.Contains(amenaza & " - No", seguimiento)
            Assert.Contains("Respaldar la base", seguimiento)
            ' The first non-empty option of each list is posted back, and the plan row must then
            ' hold exactly those values. The check therefore holds whatever the catalogues
            ' contain.
            Dim efectividad As String = PrimeraOpcion(seguimiento, "drpEfectividades")
            Dim estadoRiesgo As String = PrimeraOpcion(seguimiento, "drpEstadosRiesgo")
            Dim guardada As String = Boton(navegador, seguimiento, "btnGuardar", "drpEfectividades", efectividad, "drpEstadosRiesgo", estadoRiesgo)
            Assert.Contains("La información se guardó correctamente.", guardada)
            Assert.Contains(amenaza & " - S", guardada)
            ' Both sides are compared as integers because the option value is a string and Escalar
            ' returns an Object.
            Assert.Equal(CInt(efectividad), CInt(Escalar("SELECT idEfectividad FROM PlanMejoramientoAmenaza WHERE idPlanMejoramientoAmenaza = @p", New CmdParameter("@p", idPlanAmenaza))))
            Assert.Equal(CInt(estadoRiesgo), CInt(Escalar("SELECT idEstadoRiesgo FROM PlanMejoramientoAmenaza WHERE idPlanMejoramientoAmenaza = @p", New CmdParameter("@p", idPlanAmenaza))))

            ' Statistics of the plan's actions, and back to the follow-up.
            Dim estadisticas As String = Boton(navegador, guardada, "btnEstadisticasAT")
            ' Direccion holds the address after redirects, so its path shows which page actually
            ' answered the button.
            Assert.EndsWith("/SistemaGestionRiesgos/VerEstadisticasAT.aspx", navegador.Direccion.AbsolutePath)
            Dim vuelta As String = Boton(navegador, estadisticas, "btnVolver")
            Assert.EndsWith("/SistemaGestionRiesgos/EjecutarSeguimiento.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains("Respaldar la base", vuelta)

            ' The action's state is chosen on its own page.
            Assert.Contains("Respaldar la base", Pulsar(navegador, vuelta, EnFila(vuelta, "Respaldar la base", "lnkSeleccionarEstado")))
            Assert.EndsWith("/SistemaGestionRiesgos/SeleccionarEstadoAccionTratamiento.aspx", navegador.Direccion.AbsolutePath)
        Finally
            ' This subquery is reused so the actions can be deleted before the plan rows they
            ' point to.
            Const Planes As String = "SELECT idPlanMejoramientoAmenaza FROM PlanMejoramientoAmenaza WHERE idEstudioAmenaza = @id"
            ' Rows are deleted children first: actions, plans, the general plan, alternatives,
            ' scenario links and study threats, then catalogue rows, the study and finally the
            ' process.
            Borrar("DELETE FROM AccionTratamiento WHERE idPlanMejoramientoAmenaza IN (" & Planes & ")", idEstudioAmenaza)
            Borrar("DELETE FROM PlanMejoramientoAmenaza WHERE idEstudioAmenaza = @id", idEstudioAmenaza)
            Borrar("DELETE FROM PlanMejoramientoGeneral WHERE idEstudio = @id", idEstudio)
            Borrar("DELETE FROM EstudioAmenazaAlternativa WHERE idEstudioAmenaza = @id", idEstudioAmenaza)
            Borrar("DELETE FROM EstudioAmenazaEscenario WHERE idEstudioAmenaza = @id", idEstudioAmenaza)
            Borrar("DELETE FROM EstudioAmenaza WHERE idEstudio = @id", idEstudio)
            Borrar("DELETE FROM EstudioEscenario WHERE idEstudio = @id", idEstudio)
            Borrar("DELETE FROM Escenario WHERE idEscenario = @id", idEscenario)
            Borrar("DELETE FROM Amenaza WHERE idAmenaza = @id", idAmenaza)
            ' History rows of process 1 are keyed by the study id as the instance, so they are
            ' removed before the study itself.
            Borrar("DELETE FROM ME_InstanciaHistorico WHERE idProceso = 1 AND idInstancia = @id", idEstudio)
            Borrar("DELETE FROM UsuarioEstudio WHERE idEstudio = @id", idEstudio)
            Borrar("DELETE FROM Estudio WHERE idEstudio = @id", idEstudio)
            ' The process type is found through the process row, so it must be deleted before that
            ' row; in the reverse order the type would be left behind.
            Borrar("DELETE FROM TipoMacroproceso WHERE idTipoMacro IN (SELECT idTipoMacroproceso FROM ProcesoEmpresa WHERE idProcesoEmpresa = @id)", idProceso)
            Borrar("DELETE FROM ProcesoEmpresa WHERE idProcesoEmpresa = @id", idProceso)
        End Try
    End Sub

End Class
