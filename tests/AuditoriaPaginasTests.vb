Imports System.Text.RegularExpressions
Imports Com.Alvozo.AccesoDatos

''' <summary>
''' The audit pages of the running site, as the administrator uses them. Each test works on a company of its own, so
''' the audit it opens and the rows it makes touch no other test's data.
''' </summary>
<Collection("BaseDeDatos")>
Public Class AuditoriaPaginasTests

    Private Const P As String = "ctl00$ContenidoPrincipal$"

    Private Shared Function Ingresar() As SitioTests.Navegador
        Dim navegador As New SitioTests.Navegador()
        Dim login As String = navegador.Obtener("Login.aspx")
        navegador.Enviar("Login.aspx", login, New Dictionary(Of String, String) From {
            {P & "lgnLogin$UserName", "admin"}, {P & "lgnLogin$Password", "admin"}, {P & "lgnLogin$LoginButton", "Ingresar"}})
        Assert.Equal("/Configuracion/ListarEmpresas.aspx", navegador.Direccion.AbsolutePath)
        Return navegador
    End Function

    Private Shared Function Actual(ByVal navegador As SitioTests.Navegador) As String
        Return navegador.Direccion.PathAndQuery.TrimStart("/"c)
    End Function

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
    Private Shared Function Boton(ByVal navegador As SitioTests.Navegador, ByVal pagina As String, ByVal boton_ As String, ByVal ParamArray campos() As String) As String
        Dim valores As New Dictionary(Of String, String) From {{P & boton_, boton_}}
        For i As Integer = 0 To campos.Length - 1 Step 2
            valores(P & campos(i)) = campos(i + 1)
        Next
        Return navegador.Enviar(Actual(navegador), pagina, valores)
    End Function

    Private Shared Function Escalar(ByVal sql As String, ByVal ParamArray parametros() As CmdParameter) As Object
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Try
            Return db.ExecuteScalar(sql, CommandType.Text, parametros)
        Finally
            db.Close()
        End Try
    End Function

    Private Shared Function Unico(ByVal prefijo As String) As String
        Return prefijo & " " & Guid.NewGuid().ToString("N").Substring(0, 10)
    End Function

    ''' <summary>A company of the test's own, with the sector, type and method of company 1.</summary>
    Private Shared Function NuevaEmpresa() As Integer
        Return CInt(Escalar("INSERT INTO Empresa (nombreEmpresa, codigo, idSector, idTipoEmpresa, idMetodo) " &
                            "SELECT @nombre, @codigo, idSector, idTipoEmpresa, idMetodo FROM Empresa WHERE idEmpresa = 1; SELECT SCOPE_IDENTITY()",
                            New CmdParameter("@nombre", Unico("Empresa Auditoria")), New CmdParameter("@codigo", Unico("A"))))
    End Function

    ''' <summary>Removes the company and every audit row the screens made for it.</summary>
    Private Shared Sub BorrarEmpresa(ByVal idEmpresa As Integer)
        Dim e As New CmdParameter("@e", idEmpresa)
        For Each sql As String In {
                "DELETE FROM PlanAuditoria WHERE idEmpresa = @e",
                "DELETE FROM Empresa WHERE idEmpresa = @e"}
            Escalar(sql, e)
        Next
    End Sub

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

End Class
