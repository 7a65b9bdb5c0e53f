Imports System.Text.RegularExpressions
Imports Com.Alvozo.AccesoDatos

''' <summary>
''' The audit pages of the running site, as the administrator uses them. Each test works on a company of its own, so
''' the audit it opens and the rows it makes touch no other test's data.
''' </summary>
<Collection("BaseDeDatos")>
Public Class AuditoriaPaginasTests

    Private Const P As String = "ctl00$ContenidoPrincipal$"

    ''' <summary>Raises a postback event (LinkButton, AutoPostBack list, calendar day) as __doPostBack does.</summary>
    Private Shared Function Pulsar(ByVal navegador As SitioTests.Navegador, ByVal pagina As String, ByVal control As String,
                                   Optional ByVal argumento As String = "", Optional ByVal campos As Dictionary(Of String, String) = Nothing) As String
        Dim valores As New Dictionary(Of String, String) From {{"__EVENTTARGET", P & control}, {"__EVENTARGUMENT", argumento}}
        If campos IsNot Nothing Then
            For Each campo In campos
                valores(P & campo.Key) = campo.Value
            Next
        End If
        Return navegador.Enviar(Actual(navegador), pagina, valores)
    End Function

    ''' <summary>Posts the form with the given fields (names without the content prefix) and the button pressed.</summary>

    ''' <summary>A company of the test's own, with the sector, type, method and logo of company 1.</summary>
    Private Shared Function NuevaEmpresa() As Integer
        Return CInt(Escalar("INSERT INTO Empresa (nombreEmpresa, codigo, idSector, idTipoEmpresa, idMetodo, logo) " &
                            "SELECT @nombre, @codigo, idSector, idTipoEmpresa, idMetodo, logo FROM Empresa WHERE idEmpresa = 1; SELECT SCOPE_IDENTITY()",
                            New CmdParameter("@nombre", Unico("Empresa Auditoria")), New CmdParameter("@codigo", Unico("A"))))
    End Function

    ''' <summary>Removes the company and every audit row the screens made for it.</summary>
    Private Shared Sub BorrarEmpresa(ByVal idEmpresa As Integer)
        Dim e As New CmdParameter("@e", idEmpresa)
        For Each sql As String In {
                "DELETE FROM GuiaCumplimientoNorma WHERE idPlanAuditoria IN (SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e)",
                "DELETE FROM CapituloOficinaAuditoria WHERE idOficinaAuditoria IN (SELECT idOficinaAuditoria FROM OficinaAuditoria WHERE idPlanAuditoria IN (SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e))",
                "DELETE FROM OficinaAuditoria WHERE idPlanAuditoria IN (SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e)",
                "DELETE FROM AreaAuditoria WHERE idPlanAuditoria IN (SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e)",
                "DELETE FROM PlanAuditoriaObjetivo WHERE idPlanAuditoria IN (SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e)",
                "DELETE FROM AuditorPlanAuditoria WHERE idPlanAuditoria IN (SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e)",
                "DELETE FROM CronogramaAuditoria WHERE idPlanAuditoria IN (SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e)",
                "DELETE FROM ObjetivoAuditoria WHERE idEmpresa = @e",
                "DELETE FROM Norma WHERE idEmpresa = @e",
                "DELETE FROM Capitulo WHERE idEmpresa = @e",
                "DELETE FROM Usuario WHERE idEmpresa = @e",
                "DELETE FROM Oficina WHERE idArea IN (SELECT idArea FROM AreaOrganizacional WHERE idEmpresa = @e)",
                "DELETE FROM AreaOrganizacional WHERE idEmpresa = @e",
                "DELETE FROM RespuestaEmpresa WHERE idEmpresa = @e",
                "DELETE FROM ProtExistenteRiesgoResidualEmpresa WHERE idEmpresa = @e",
                "DELETE FROM PlanAuditoria WHERE idEmpresa = @e",
                "DELETE FROM Empresa WHERE idEmpresa = @e"}
            Escalar(sql, e)
        Next
    End Sub

    ''' <summary>The names of the inputs whose name contains <paramref name="parte"/>.</summary>
    Private Shared Function Campos(ByVal pagina As String, ByVal parte As String) As List(Of String)
        Return Regex.Matches(pagina, "name=""([^""]*" & Regex.Escape(parte) & "[^""]*)""").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).Distinct().ToList()
    End Function

    ''' <summary>The value the calendar posts for a day: days since 1 January 2000.</summary>
    Private Shared Function DiaCalendario(ByVal dia As Date) As String
        Return CStr(CInt((dia.Date - New Date(2000, 1, 1)).TotalDays))
    End Function

    ''' <summary>Opens the company's SGR audit on the steps page: picks a day in the calendar and saves it.</summary>
    Private Shared Function AbrirAuditoria(ByVal navegador As SitioTests.Navegador, ByVal idEmpresa As Integer, ByVal dia As Date) As String
        Dim pagina As String = navegador.Obtener("PlaneacionAuditoria/PasosAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&Opcion=1")
        pagina = Pulsar(navegador, pagina, "cdFechaAperAuditoria", DiaCalendario(dia))
        Dim fecha As String = Regex.Match(pagina, "<option[^>]*value=""([^""]+)""").Groups(1).Value
        Return Boton(navegador, pagina, "btnGuardar", "drpFechaAuditoria", fecha)
    End Function

    <Fact>
    Public Sub W67_AbreLaAuditoriaDesdeLosPasosYLlegaALaEjecucion()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim pagina As String = navegador.Obtener("PlaneacionAuditoria/PaginaPrincipalAuditoria.aspx?IdEmpresa=" & idEmpresa)
            pagina = Pulsar(navegador, pagina, "lnkAuditoriaSGR")
            Assert.Equal("/PlaneacionAuditoria/PasosAuditoriaSGR.aspx", navegador.Direccion.AbsolutePath)

            ' A day before today is refused with the page's own message, and no audit is opened.
            pagina = AbrirAuditoria(navegador, idEmpresa, Date.Today.AddDays(-1))
            Assert.Contains("no puede ser anterior a hoy", pagina)
            Assert.Equal(0L, CLng(Escalar("SELECT COUNT(*) FROM PlanAuditoria WHERE idEmpresa = @e", New CmdParameter("@e", idEmpresa))))

            pagina = AbrirAuditoria(navegador, idEmpresa, Date.Today.AddDays(3))
            Dim idPlan As Integer = CInt(Escalar("SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e AND auditoriaActual = @si AND tipoAuditoria = 1",
                                                 New CmdParameter("@e", idEmpresa), New CmdParameter("@si", True)))

            pagina = Pulsar(navegador, pagina, "lnkEjecucion")
            Assert.Equal("/AuditoriaSGR/EjecucionAuditoriaSGR.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains("IdPlanAuditoria=" & idPlan, navegador.Direccion.Query)
            Assert.Contains("lnkCumplimientoNormas", pagina)
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    <Fact>
    Public Sub W68_PlaneaLaAuditoriaConObjetivoActividadesAuditorYCronograma()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim navegador As SitioTests.Navegador = Ingresar()
            Dim pagina As String = AbrirAuditoria(navegador, idEmpresa, Date.Today)
            Dim idPlan As Integer = CInt(Escalar("SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e", New CmdParameter("@e", idEmpresa)))
            Escalar("INSERT INTO Usuario (idEmpresa, idPerfil, nombreUsuario, apellidoUsuario, login, activo) VALUES (@e, 11, 'Ana', 'Auditora', @login, @si)",
                    New CmdParameter("@e", idEmpresa), New CmdParameter("@login", Unico("aud")), New CmdParameter("@si", True))
            pagina = Pulsar(navegador, pagina, "lnkPlaneacion")
            Assert.Equal("/PlaneacionAuditoria/PlaneacionAuditoriaSGR.aspx", navegador.Direccion.AbsolutePath)

            ' Saving with no objective chosen shows the page's own message.
            pagina = Boton(navegador, pagina, "btnGuardar", "txtAlcance", "Alcance")
            Assert.Contains("Debe seleccionar al menos un objetivo", pagina)

            ' A new objective, then an edit of it, through the objectives' list.
            pagina = Boton(navegador, pagina, "btnMantObjetivos")
            pagina = Boton(navegador, pagina, "btnAgregar")
            Assert.Equal("/PlaneacionAuditoria/EditarObjetivoAuditoria.aspx", navegador.Direccion.AbsolutePath)
            Dim objetivo As String = Unico("Objetivo")
            pagina = Boton(navegador, pagina, "btnAceptar", "txtObjetivo", objetivo, "txtDetalleObjetivo", "Detalle")
            Assert.Contains("La información se guardó correctamente.", pagina)
            pagina = Boton(navegador, pagina, "btnVolver")
            Assert.Contains(objetivo, pagina)
            Dim editar As String = Regex.Match(pagina, "__doPostBack\(&#39;([^&]*lnkEditar)").Groups(1).Value
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", editar}, {"__EVENTARGUMENT", ""}})
            pagina = Boton(navegador, pagina, "btnAceptar", "txtObjetivo", objetivo & " cambiado", "txtDetalleObjetivo", "Detalle")
            Assert.Equal(objetivo & " cambiado", CStr(Escalar("SELECT descripcionObjetivoAud FROM ObjetivoAuditoria WHERE idEmpresa = @e", New CmdParameter("@e", idEmpresa))))

            ' The plan: every objective, activity and auditor chosen, eight hours per schedule activity.
            pagina = navegador.Obtener("PlaneacionAuditoria/PlaneacionAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan & "&Opcion=1")
            Dim valores As New Dictionary(Of String, String) From {{P & "btnGuardar", "Guardar"}, {P & "txtAlcance", "Alcance de la prueba"}}
            For Each nombre As String In Campos(pagina, "$chk")
                valores(nombre) = "on"
            Next
            For Each nombre As String In Campos(pagina, "$txtHoras")
                valores(nombre) = "8"
            Next
            pagina = navegador.Enviar(Actual(navegador), pagina, valores)
            Assert.Contains("La información se guardó correctamente.", pagina)
            Dim plan As New CmdParameter("@p", idPlan)
            Assert.Equal(1L, CLng(Escalar("SELECT COUNT(*) FROM PlanAuditoriaObjetivo WHERE idPlanAuditoria = @p", plan)))
            Assert.Equal(1L, CLng(Escalar("SELECT COUNT(*) FROM AuditorPlanAuditoria WHERE idPlanAuditoria = @p", plan)))
            Assert.Equal(32, CInt(Escalar("SELECT totalHoras FROM PlanAuditoria WHERE idPlanAuditoria = @p", plan)))
            Assert.Equal("Alcance de la prueba", CStr(Escalar("SELECT alcance FROM PlanAuditoria WHERE idPlanAuditoria = @p", plan)))

            pagina = Boton(navegador, pagina, "btnReporte")
            Assert.Equal("/Reportes/AuditoriaSGR/MemorandoPlaneacionAuditoria.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(objetivo & " cambiado", pagina)
        Finally
            BorrarEmpresa(idEmpresa)
            ' The activities' choice is kept per audit type, not per plan: leave it as seeded.
            Escalar("UPDATE ActividadAuditoria SET seleccion = @no WHERE tipoAuditoria = 1", New CmdParameter("@no", False))
        End Try
    End Sub

    <Fact>
    Public Sub W69_MantieneCapitulosYNormasDeLaAuditoria()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim navegador As SitioTests.Navegador = Ingresar()
            AbrirAuditoria(navegador, idEmpresa, Date.Today)
            Dim idPlan As Integer = CInt(Escalar("SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e", New CmdParameter("@e", idEmpresa)))
            Dim e As New CmdParameter("@e", idEmpresa)
            Dim pagina As String = navegador.Obtener("PlaneacionAuditoria/ManteniemientoParaCumplimientoNormas.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan & "&Opcion=1")

            ' A chapter: the empty description is refused, a new one is saved, then edited from the list.
            pagina = Pulsar(navegador, pagina, "lnkMantEscenario")
            pagina = Boton(navegador, pagina, "btnAgregar")
            Assert.Equal("/PlaneacionAuditoria/EditarCapitulo.aspx", navegador.Direccion.AbsolutePath)
            pagina = Boton(navegador, pagina, "btnAgregar", "txtDescripcion", "", "txtDetalle", "Detalle", "drpTipoCapitulo", "1")
            Assert.Contains("Este campo es obligatorio.", pagina)
            Assert.Equal(0L, CLng(Escalar("SELECT COUNT(*) FROM Capitulo WHERE idEmpresa = @e", e)))
            Dim capitulo As String = Unico("Capitulo")
            pagina = Boton(navegador, pagina, "btnAgregar", "txtDescripcion", capitulo, "txtDetalle", "Detalle", "drpTipoCapitulo", "1")
            Assert.Contains("La información se guardó correctamente.", pagina)
            pagina = Boton(navegador, pagina, "btnVolver")
            Assert.Contains(capitulo, pagina)
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", Regex.Match(pagina, "__doPostBack\(&#39;([^&]*lnkEditar)").Groups(1).Value}, {"__EVENTARGUMENT", ""}})
            pagina = Boton(navegador, pagina, "btnAgregar", "txtDescripcion", capitulo & " cambiado", "txtDetalle", "Detalle", "drpTipoCapitulo", "1")
            Assert.Equal(capitulo & " cambiado", CStr(Escalar("SELECT descripcionCapitulo FROM Capitulo WHERE idEmpresa = @e", e)))
            Dim idCapitulo As Integer = CInt(Escalar("SELECT idCapitulo FROM Capitulo WHERE idEmpresa = @e", e))

            ' A norm of that chapter, shown in the list of norms.
            pagina = Boton(navegador, pagina, "btnVolver")
            pagina = Boton(navegador, pagina, "btnVolver")
            pagina = Pulsar(navegador, pagina, "lnkMantNormas")
            pagina = Boton(navegador, pagina, "btnAgregar")
            Dim norma As String = Unico("Norma")
            pagina = Boton(navegador, pagina, "btnAgregar", "txtDescripcion", norma, "txtDetalle", "Detalle", "drpCapitulo", CStr(idCapitulo))
            Assert.Contains("La información se guardó correctamente.", pagina)
            pagina = Boton(navegador, pagina, "btnVolver")
            Assert.Equal("/PlaneacionAuditoria/ListarNormas.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(norma, pagina)
            Assert.Equal(idCapitulo, CInt(Escalar("SELECT idCapitulo FROM Norma WHERE idEmpresa = @e", e)))
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

    <Fact>
    Public Sub W71_GeneraYRespondeLaGuiaDeCumplimientoDeNormas()
        Dim idEmpresa As Integer = NuevaEmpresa()
        Try
            Dim e As New CmdParameter("@e", idEmpresa)
            ' The company's answer scale and protection levels (no screen writes them) and one area with an office.
            Escalar("INSERT INTO RespuestaEmpresa (idDescripcion, idDescripcionA, idEmpresa, idRespuesta) SELECT idDescripcion, idDescripcionA, @e, idRespuesta FROM RespuestaEmpresa WHERE idEmpresa = 1", e)
            Escalar("INSERT INTO ProtExistenteRiesgoResidualEmpresa (idDescripcionPE, idDescripcionRR, idProteccion, idEmpresa) SELECT idDescripcionPE, idDescripcionRR, idProteccion, @e FROM ProtExistenteRiesgoResidualEmpresa WHERE idEmpresa = 1", e)
            Dim idArea As Integer = CInt(Escalar("INSERT INTO AreaOrganizacional (idEmpresa, nombreArea, codigo) VALUES (@e, @nombre, 'A1'); SELECT SCOPE_IDENTITY()", e, New CmdParameter("@nombre", Unico("Area"))))
            Dim oficina As String = Unico("Oficina")
            Dim idOficina As Integer = CInt(Escalar("INSERT INTO Oficina (nombreOficina, idArea, codigo, creadaPorUsuario) VALUES (@nombre, @a, 'O1', @si); SELECT SCOPE_IDENTITY()",
                                                    New CmdParameter("@nombre", oficina), New CmdParameter("@a", idArea), New CmdParameter("@si", True)))

            Dim navegador As SitioTests.Navegador = Ingresar()
            AbrirAuditoria(navegador, idEmpresa, Date.Today)
            Dim idPlan As Integer = CInt(Escalar("SELECT idPlanAuditoria FROM PlanAuditoria WHERE idEmpresa = @e", e))
            Dim pagina As String = navegador.Obtener("PlaneacionAuditoria/EditarCapitulo.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan & "&Opcion=1")
            Boton(navegador, pagina, "btnAgregar", "txtDescripcion", Unico("Capitulo"), "txtDetalle", "Detalle", "drpTipoCapitulo", "1")
            Dim idCapitulo As Integer = CInt(Escalar("SELECT idCapitulo FROM Capitulo WHERE idEmpresa = @e", e))
            pagina = navegador.Obtener("PlaneacionAuditoria/EditarNorma.aspx?IdEmpresa=" & idEmpresa & "&Opcion=1")
            Boton(navegador, pagina, "btnAgregar", "txtDescripcion", Unico("Norma"), "txtDetalle", "Detalle", "drpCapitulo", CStr(idCapitulo))

            ' The offices to audit: Agregar without an area adds nothing; with the area and its office, the office is listed.
            pagina = navegador.Obtener("AuditoriaSGR/MenuPrincipalGuiaCumpNormaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan)
            pagina = Pulsar(navegador, pagina, "lnkSeleccionOficinas")
            Assert.Equal("/AuditoriaSGR/GenerarGuiaCumpNormasSGR.aspx", navegador.Direccion.AbsolutePath)
            pagina = Boton(navegador, pagina, "btnAgregar", "drpAreas", "")
            Dim planActual As New CmdParameter("@p", idPlan)
            Assert.Equal(0L, CLng(Escalar("SELECT COUNT(*) FROM OficinaAuditoria WHERE idPlanAuditoria = @p", planActual)))
            pagina = Pulsar(navegador, pagina, "drpAreas", "", New Dictionary(Of String, String) From {{"drpAreas", CStr(idArea)}})
            pagina = Boton(navegador, pagina, "btnAgregar", "drpAreas", CStr(idArea), "drpOficinas", CStr(idOficina))
            Assert.Contains(oficina, pagina)

            ' The guide is generated for the chosen office and the unanswered guide report opens.
            Dim valores As New Dictionary(Of String, String) From {{P & "btnGenerarGuia", "Generar guías"}, {P & "drpAreas", CStr(idArea)}, {P & "drpOficinas", CStr(idOficina)}}
            For Each nombre As String In Campos(pagina, "$chkSeleccion")
                valores(nombre) = "on"
            Next
            pagina = navegador.Enviar(Actual(navegador), pagina, valores)
            Assert.Equal("/Reportes/AuditoriaSGR/ReporteGuiaCumplimientoNormasSinDiligenciar.aspx", navegador.Direccion.AbsolutePath)
            Assert.Equal(1L, CLng(Escalar("SELECT COUNT(*) FROM GuiaCumplimientoNorma WHERE idPlanAuditoria = @p", planActual)))

            ' Answering: the office, its chapter, the norm "always complied" with a comment; the chapter shows answered.
            pagina = navegador.Obtener("AuditoriaSGR/MenuPrincipalGuiaCumpNormaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan)
            pagina = Pulsar(navegador, pagina, "lnkResponderGuia")
            Assert.Contains(oficina, pagina)
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", Regex.Match(pagina, "__doPostBack\(&#39;([^&]*lnkResponder)").Groups(1).Value}, {"__EVENTARGUMENT", ""}})
            Assert.Equal("/AuditoriaSGR/ResponderGuiaCumplimientoNormas.aspx", navegador.Direccion.AbsolutePath)
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", Regex.Match(pagina, "__doPostBack\(&#39;([^&]*lnkResponder)").Groups(1).Value}, {"__EVENTARGUMENT", ""}})
            Dim siempre As String = Regex.Match(pagina, "<option[^>]*value=""(\d+)"">Se cumple siempre").Groups(1).Value
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {
                {P & "btnVolverDos", "Guardar y volver"}, {Campos(pagina, "$drpRespuestas")(0), siempre}, {Campos(pagina, "$txtComentario")(0), "Cumplida"}})
            Assert.Matches(New Regex("Respondida.*\bSi\b", RegexOptions.Singleline), Regex.Replace(pagina, "<[^>]+>", " "))
            Assert.Equal("Cumplida", CStr(Escalar("SELECT comentario FROM GuiaCumplimientoNorma WHERE idPlanAuditoria = @p AND idRespuestaEmpresa = @r", planActual, New CmdParameter("@r", CInt(siempre)))))
            Assert.Equal(100D, CDec(Escalar("SELECT proteccionExsistenteAuditoria FROM CapituloOficinaAuditoria WHERE idCapitulo = @c", New CmdParameter("@c", idCapitulo))))

            ' The answered guide, printed for the chosen office.
            pagina = navegador.Obtener("AuditoriaSGR/MenuPrincipalGuiaCumpNormaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlan)
            pagina = Pulsar(navegador, pagina, "lnkImprimirGuia")
            Assert.Equal("/AuditoriaSGR/ImprimirGuiaCumplNormasDiligenciada.aspx", navegador.Direccion.AbsolutePath)
            valores = New Dictionary(Of String, String) From {{P & "btnGenerarGuia", "Imprimir guías"}}
            For Each nombre As String In Campos(pagina, "$chkSeleccion")
                valores(nombre) = "on"
            Next
            pagina = navegador.Enviar(Actual(navegador), pagina, valores)
            Assert.Equal("/Reportes/AuditoriaSGR/ReporteGuiaDiligenciadaCumplNormasSGR.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains("Cumplida", pagina)
        Finally
            BorrarEmpresa(idEmpresa)
        End Try
    End Sub

End Class
