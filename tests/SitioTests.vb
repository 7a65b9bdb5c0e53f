Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>The running site (scripts/start-site.sh) as a browser uses it: log in, reach the start page, log out.</summary>
<Collection("BaseDeDatos")>
Public Class SitioTests

    ''' <summary>The site of scripts/start-site.sh; ZALSANEX_SITIO names another instance.</summary>
    Private Shared ReadOnly Sitio As String = If(Environment.GetEnvironmentVariable("ZALSANEX_SITIO"), "http://127.0.0.1:8080/")

    <Fact>
    Public Sub AdministradorIngresaVeSuEmpresaYSale()
        Dim navegador As New Navegador()
        Dim login As String = navegador.Obtener("Login.aspx")
        Assert.Contains("lgnLogin$UserName", login)

        ' The wrong password is posted together with the hidden fields of the login page. The site
        ' answers on Login.aspx itself and shows the error text.
        Dim errado As String = navegador.Enviar("Login.aspx", login, Credenciales("clave-errada"))
        Assert.EndsWith("/Login.aspx", navegador.Direccion.AbsolutePath)
        Assert.Contains("Usuario o contraseña no válidos.", errado)

        ' The error page is reused as the form because its hidden fields are the current ones. A
        ' successful login redirects to ListarEmpresas.aspx.
        Dim inicio As String = navegador.Enviar("Login.aspx", errado, Credenciales("admin"))
        Assert.Equal("/Configuracion/ListarEmpresas.aspx", navegador.Direccion.AbsolutePath)
        ' The text is matched in the HTML-encoded form the page writes.
        Assert.Contains("Empresa de demostraci&#243;n", inicio)
        Assert.Contains("Copias de seguridad", inicio)

        navegador.Obtener("Logout.aspx")
        Assert.EndsWith("/Login.aspx", navegador.Direccion.AbsolutePath)
        ' After logout, a protected page sends the request back to Login.aspx, which shows the
        ' session cookie no longer authenticates.
        navegador.Obtener("Configuracion/ListarEmpresas.aspx")
        Assert.EndsWith("/Login.aspx", navegador.Direccion.AbsolutePath)
    End Sub

    ''' <summary>
    ''' The keys are the posted names of the login control's fields. The button's name and caption
    ''' are sent as a browser sends the button it clicked.
    ''' </summary>
    Private Shared Function Credenciales(ByVal clave As String) As Dictionary(Of String, String)
        Return New Dictionary(Of String, String) From {
            {"ctl00$ContenidoPrincipal$lgnLogin$UserName", "admin"},
            {"ctl00$ContenidoPrincipal$lgnLogin$Password", clave},
            {"ctl00$ContenidoPrincipal$lgnLogin$LoginButton", "Ingresar"}}
    End Function

    ''' <summary>Keeps the session cookies, follows redirects and posts a form back with its hidden fields.</summary>
    Friend Class Navegador
        ''' <summary>
        ''' One container is shared by every request, so the session cookie set at login travels
        ''' with all later pages.
        ''' </summary>
        Friend ReadOnly Galletas As New CookieContainer()
        Public Property Direccion As Uri
        ''' <summary>The Content-Type header of the last answer.</summary>
        Public Property TipoContenido As String

        Public Function Obtener(ByVal pagina As String) As String
            Return Pedir(Pedido(pagina))
        End Function

        Public Function Enviar(ByVal pagina As String, ByVal formulario As String, ByVal campos As Dictionary(Of String, String)) As String
            Dim valores As New Dictionary(Of String, String)
            ' The pattern matches only hidden inputs whose attributes come in the order type,
            ' name, id, value; other hidden inputs are not posted. Values are HTML-decoded because
            ' the page writes them encoded.
            For Each oculto As Match In Regex.Matches(formulario, "<input type=""hidden"" name=""([^""]+)"" id=""[^""]*"" value=""([^""]*)""")
                valores(oculto.Groups(1).Value) = WebUtility.HtmlDecode(oculto.Groups(2).Value)
            Next
            ' A given field replaces a hidden field with the same name, since both are written
            ' into the same dictionary.
            For Each campo In campos
                valores(campo.Key) = campo.Value
            Next
            ' Each key and value is percent-encoded with EscapeDataString and joined with "&", as
            ' a url-encoded form body.
            Dim cuerpo As String = String.Join("&", valores.Select(Function(v) Uri.EscapeDataString(v.Key) & "=" & Uri.EscapeDataString(v.Value)))
            Dim pedido As HttpWebRequest = Me.Pedido(pagina)
            pedido.Method = "POST"
            pedido.ContentType = "application/x-www-form-urlencoded"
            ' The body is encoded as UTF-8 and its full length is written before the response is
            ' requested.
            Dim datos As Byte() = Encoding.UTF8.GetBytes(cuerpo)
            Using flujo As Stream = pedido.GetRequestStream()
                flujo.Write(datos, 0, datos.Length)
            End Using
            Return Pedir(pedido)
        End Function

        ''' <summary>A request that names the browser and the page shown as its referrer, as a browser does (a page
        ''' renders its client scripts, and the hidden fields they need, only for a browser it knows).</summary>
        Private Function Pedido(ByVal pagina As String) As HttpWebRequest
            Dim nuevo As HttpWebRequest = CType(WebRequest.Create(Sitio & pagina), HttpWebRequest)
            nuevo.UserAgent = "Mozilla/5.0 (X11; Linux x86_64; rv:120.0) Gecko/20100101 Firefox/120.0"
            ' The first request carries no referrer. Later requests name the last address reached,
            ' which is the one after any redirects.
            If Direccion IsNot Nothing Then nuevo.Referer = Direccion.AbsoluteUri
            Return nuevo
        End Function

        Private Function Pedir(ByVal pedido As HttpWebRequest) As String
            ' The cookies are attached here so that GET and POST requests share the same session.
            pedido.CookieContainer = Galletas
            ' 300000 ms is five minutes per request.
            pedido.Timeout = 300000
            ' GetResponse throws a WebException on an error status, so a failing page fails the
            ' test. Redirects are followed by default.
            Using respuesta As HttpWebResponse = CType(pedido.GetResponse(), HttpWebResponse)
                ' ResponseUri is the final address after redirects, and the tests check its path.
                Direccion = respuesta.ResponseUri
                TipoContenido = respuesta.ContentType
                ' The body is always read as UTF-8, whatever charset the Content-Type names.
                Using lector As New StreamReader(respuesta.GetResponseStream(), Encoding.UTF8)
                    Return lector.ReadToEnd()
                End Using
            End Using
        End Function
    End Class

End Class
