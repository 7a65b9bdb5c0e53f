Imports System.Net
Imports System.Text.RegularExpressions
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.Core.MaquinaDeEstados

''' <summary>
''' The stage-7 pages of a risk study (monitoring, mitigation plan, self-assurance guides, results, the manual) on the
''' running site, as the administrator uses them on company 1. The study is made through the study screen and carried
''' to stage 7 through the state machine the earlier stage pages drive; everything a test makes is removed at its end.
''' </summary>
<Collection("BaseDeDatos")>
Public Class Etapa7PaginasTests

    Private Const Empresa As Integer = 1
    Private Const Metodologia As String = "MetodologiaSistemaGestionDeRiesgos"

    <Fact>
    Public Sub MonitoreoSeAbreYElPlanDeMitigacionSeCrea()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim estudio As New EstudioEtapa7(navegador)
        Try
            Dim tablero As String = navegador.Obtener("SistemaGestionRiesgos/PaginaSGR.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            Dim destino As String = "MonitoreoDeRiesgos.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id
            Assert.Contains("&quot;" & WebUtility.HtmlEncode(destino) & "&quot;", tablero)
            Dim monitoreo As String = navegador.Enviar("SistemaGestionRiesgos/" & destino, tablero, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", P & "bapMonitoreoRiesgo$lnkUrlDestino"}, {"__EVENTARGUMENT", ""}})
            Assert.Contains(estudio.Nombre, monitoreo)

            ' A date before today (picked in the calendar) is refused and opens nothing.
            Dim calendario As String = navegador.Enviar(Actual(navegador), monitoreo, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", P & "drpFechaMonitoreo"}, {"__EVENTARGUMENT", ""}, {P & "drpFechaMonitoreo", ""}})
            Dim ayer As Integer = CInt((Date.Today.AddDays(-1) - New Date(2000, 1, 1)).TotalDays)
            Dim pasado As String = navegador.Enviar(Actual(navegador), calendario, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", P & "cdFechaAperMonitoreo"}, {"__EVENTARGUMENT", CStr(ayer)}, {P & "drpFechaMonitoreo", ""}})
            Dim rechazo As String = Boton(navegador, pasado, "btnGuardar", "drpFechaMonitoreo", Fecha(pasado))
            Assert.Contains("La fecha del monitoreo no puede ser anterior a hoy.", rechazo)
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM Monitoreo WHERE idEstudio = @e", New CmdParameter("@e", estudio.Id)))

            Dim abierto As String = Boton(navegador, monitoreo, "btnGuardar", "drpFechaMonitoreo", Fecha(monitoreo))
            Assert.Contains("Fecha de apertura del monitoreo:", abierto)
            Dim idMonitoreo As Integer = CInt(Escalar("SELECT idMonitoreoActual FROM Estudio WHERE idEstudio = @e", New CmdParameter("@e", estudio.Id)))
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM Monitoreo WHERE idMonitoreo = @m AND idEstudio = @e AND estadoMonitoreo = 1 AND tipoMonitoreo = 7",
                                    New CmdParameter("@m", idMonitoreo), New CmdParameter("@e", estudio.Id)))

            ' The mitigation plan of the open monitoring is made on the first visit; with no threat above the
            ' acceptable protection, defining the weaknesses' impact has nothing to do.
            Dim plan As String = navegador.Obtener("SistemaGestionRiesgos/PlanMitigacionRiesgos.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            Assert.Contains("Plan de mitigación de riesgos", plan)
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM PlanMejoramientoGeneral WHERE idEstudio = @e AND tipoPlan = 7 AND idMonitoreo = @m",
                                    New CmdParameter("@e", estudio.Id), New CmdParameter("@m", idMonitoreo)))
            Dim impacto As String = navegador.Obtener("SistemaGestionRiesgos/DefinirImpactoDebilidadesAmenaza.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id & "&TipoPlan=7")
            Assert.Contains("Todas las amenazas tienen una protección existente apropiada.", impacto)
            Boton(navegador, impacto, "btnVolver")
            Assert.Equal("/SistemaGestionRiesgos/PlanMitigacionRiesgos.aspx", navegador.Direccion.AbsolutePath)
            navegador.Obtener("SistemaGestionRiesgos/PlanMitigacionRiesgos.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM PlanMejoramientoGeneral WHERE idEstudio = @e", New CmdParameter("@e", estudio.Id)))
        Finally
            estudio.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ManualLlevaALosReportesDeCadaEtapa()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim estudio As New EstudioEtapa7(navegador)
        Try
            Dim monitoreo As String = navegador.Obtener("SistemaGestionRiesgos/MonitoreoDeRiesgos.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            Assert.Contains("Fecha de apertura del monitoreo:", Boton(navegador, monitoreo, "btnGuardar", "drpFechaMonitoreo", Fecha(monitoreo)))
            navegador.Obtener("SistemaGestionRiesgos/PlanMitigacionRiesgos.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            estudio.Terminar("MonitoreoRiesgo")

            Dim tablero As String = navegador.Obtener("SistemaGestionRiesgos/PaginaSGR.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id)
            Dim destino As String = "GenerarManualAdmonRiesgo.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id
            Assert.Contains("&quot;" & WebUtility.HtmlEncode(destino) & "&quot;", tablero)
            Dim manual As String = navegador.Enviar("SistemaGestionRiesgos/" & destino, tablero, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", P & "bapGenerarManualAdminriesgos$lnkUrlDestino"}, {"__EVENTARGUMENT", ""}})
            Assert.Contains("Manual de administración de riesgos", manual)

            Dim etapa1 As String = Pulsar(navegador, manual, P & "lnkUrlMarcoReferencia")
            Assert.Equal("/SistemaGestionRiesgos/ReportesManualEtapaUno.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(estudio.Nombre, etapa1)
            Dim caracterizacion As String = Pulsar(navegador, etapa1, P & "lnkUrlCaracterizacion")
            Assert.Equal("/Reportes/Etapa1/ReporteCaracterizacionAplicacion.aspx", navegador.Direccion.AbsolutePath)
            Assert.Matches("IdEstudio</t[dh]>\s*<td>" & estudio.Id & "<", caracterizacion)
            Boton(navegador, navegador.Obtener("SistemaGestionRiesgos/ReportesManualEtapaUno.aspx?IdEmpresa=1&IdEstudio=" & estudio.Id), "btnVolver")
            Assert.Equal("/SistemaGestionRiesgos/GenerarManualAdmonRiesgo.aspx", navegador.Direccion.AbsolutePath)

            Dim etapa7 As String = Pulsar(navegador, navegador.Obtener(Actual(navegador)), P & "lnkUrlGuiasMonitoreo")
            Assert.Equal("/SistemaGestionRiesgos/ReportesManualEtapaSiete.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(estudio.Nombre, etapa7)
        Finally
            estudio.Dispose()
        End Try
    End Sub

    ''' <summary>The date the monitoring drop-down offers (its one non-empty item).</summary>
    Private Shared Function Fecha(ByVal pagina As String) As String
        Dim opcion As Match = Regex.Match(pagina, "<option[^>]*value=""([^""]+)""")
        Assert.True(opcion.Success, "No date offered")
        Return opcion.Groups(1).Value
    End Function

    ''' <summary>
    ''' A study of company 1 saved through the study screen (with the administrator as its user) and opened on the
    ''' dashboard, with stage 6 then finished as its own page records it, so that stage 7 is open.
    ''' </summary>
    Private Class EstudioEtapa7
        Implements IDisposable
        Public ReadOnly Nombre As String = Unico("Estudio E7")
        Public ReadOnly Id As Integer
        Private ReadOnly idProceso As Integer

        Public Sub New(ByVal navegador As SitioTests.Navegador)
            Dim proceso As String = Unico("Proceso E7")
            Ejecutar("INSERT INTO TipoMacroproceso (nombreTipo, idEmpresa) VALUES (@n, @e)", New CmdParameter("@n", proceso), New CmdParameter("@e", Empresa))
            Ejecutar("INSERT INTO ProcesoEmpresa (idEmpresa, descripcionProceso, idTipoMacroproceso) SELECT @e, @n, idTipoMacro FROM TipoMacroproceso WHERE nombreTipo = @n",
                     New CmdParameter("@e", Empresa), New CmdParameter("@n", proceso))
            idProceso = CInt(Escalar("SELECT idProcesoEmpresa FROM ProcesoEmpresa WHERE descripcionProceso = @n", New CmdParameter("@n", proceso)))
            Dim edicion As String = navegador.Obtener("Configuracion/EditarEstudio.aspx?IdEmpresa=" & Empresa)
            Dim administrador As Match = Regex.Match(edicion, "name=""ctl00\$ContenidoPrincipal\$(gvUsuario\$ctl\d+\$chkUsuario)""[^<]*</td><td>1</td>")
            Assert.True(administrador.Success, "No administrator row")
            Assert.Contains("La información se guardó correctamente.", Boton(navegador, edicion, "btnGuardar", "rbtnTipoEstudio", "1", "txtEstudio", Nombre,
                                                                           "drpTipoProceso", CStr(idProceso), administrador.Groups(1).Value, "on"))
            Id = CInt(Escalar("SELECT idEstudio FROM Estudio WHERE idEmpresa = @e AND nombreEstudio = @n", New CmdParameter("@e", Empresa), New CmdParameter("@n", Nombre)))
            ' Opened once from the study list, as the user does: the dashboard's first visit reopens the later stages.
            navegador.Obtener("SistemaGestionRiesgos/PaginaSGR.aspx?IdEmpresa=1&IdEstudio=" & Id)
            Terminar("ElaborarGuiasAutocontrol")
        End Sub

        ''' <summary>Records a stage as finished, as the stage's own page does.</summary>
        Public Sub Terminar(ByVal etapa As String)
            ProcesadorMaquinaDeEstados.CargarMaquinaDeEstados()
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Try
                db.BeginTran()
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(Id, Metodologia, etapa, EstadoPosible.Terminado, db)
                db.CommitTran()
            Finally
                db.Close()
            End Try
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Dim e As New CmdParameter("@e", Id)
            Ejecutar("DELETE FROM PlanMejoramientoAmenaza WHERE idPlanMejoramientoGeneral IN (SELECT idPlanMejoramientoGeneral FROM PlanMejoramientoGeneral WHERE idEstudio = @e)", e)
            Ejecutar("DELETE FROM PlanMejoramientoGeneral WHERE idEstudio = @e", e)
            Ejecutar("DELETE FROM Monitoreo WHERE idEstudio = @e", e)
            Ejecutar("DELETE FROM ME_InstanciaHistorico WHERE idProceso = 1 AND idInstancia = @e", e)
            Ejecutar("DELETE FROM UsuarioEstudio WHERE idEstudio = @e", e)
            Ejecutar("DELETE FROM Estudio WHERE idEstudio = @e", e)
            Ejecutar("DELETE FROM TipoMacroproceso WHERE idTipoMacro IN (SELECT idTipoMacroproceso FROM ProcesoEmpresa WHERE idProcesoEmpresa = @p)", New CmdParameter("@p", idProceso))
            Ejecutar("DELETE FROM ProcesoEmpresa WHERE idProcesoEmpresa = @p", New CmdParameter("@p", idProceso))
        End Sub
    End Class

End Class
