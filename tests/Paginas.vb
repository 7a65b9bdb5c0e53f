Imports System.Text.RegularExpressions
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.Core.MaquinaDeEstados

''' <summary>
''' What the page tests share: logging in as the administrator, posting the page's own postback fields back
''' (a LinkButton's __EVENTTARGET, a button), finding a row's command in a grid, and reading or writing rows
''' through the program's IDataBase with parameters. A test class that needs another form declares its own.
''' </summary>
Friend Module Paginas

    ''' <summary>
    ''' Prefix that ASP.NET puts on the UniqueID of controls inside the master page's content area.
    ''' Every posted field name and event target for those controls starts with it.
    ''' </summary>
    Friend Const P As String = "ctl00$ContenidoPrincipal$"

    ''' <summary>
    ''' Logs in by posting the login control's user, password and button fields, then asserts the
    ''' redirect to the company list. Each test therefore starts from a navegador that is already
    ''' signed in and sitting on that page.
    ''' </summary>
    Friend Function Ingresar() As SitioTests.Navegador
        Dim navegador As New SitioTests.Navegador()
        Dim login As String = navegador.Obtener("Login.aspx")
        navegador.Enviar("Login.aspx", login, New Dictionary(Of String, String) From {
            {P & "lgnLogin$UserName", "admin"}, {P & "lgnLogin$Password", "admin"}, {P & "lgnLogin$LoginButton", "Ingresar"}})
        Assert.Equal("/Configuracion/ListarEmpresas.aspx", navegador.Direccion.AbsolutePath)
        Return navegador
    End Function

    ''' <summary>
    ''' The current address as a site-relative path with its query, for example
    ''' RERO/ListarDivisas.aspx?IdEmpresa=1. Postbacks are sent back to it, so the query string
    ''' travels with them.
    ''' </summary>
    Friend Function Actual(ByVal navegador As SitioTests.Navegador) As String
        Return navegador.Direccion.PathAndQuery.TrimStart("/"c)
    End Function

    ''' <summary>
    ''' Emulates __doPostBack by posting the page's fields back to the current address with control
    ''' as __EVENTTARGET and an empty argument. control must be the full UniqueID, already prefixed
    ''' by the caller.
    ''' </summary>
    Friend Function Pulsar(ByVal navegador As SitioTests.Navegador, ByVal pagina As String, ByVal control As String) As String
        Return navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", control}, {"__EVENTARGUMENT", ""}})
    End Function

    ''' <summary>
    ''' Posts a button click: the button's name, prefixed with P, with itself as value. campos is
    ''' read as name/value pairs, each name prefixed too. Boton(n, page, "btnAceptar", "txtDe",
    ''' "1000") posts btnAceptar and txtDe. An odd-length campos fails on campos(i + 1).
    ''' </summary>
    Friend Function Boton(ByVal navegador As SitioTests.Navegador, ByVal pagina As String, ByVal boton_ As String, ByVal ParamArray campos() As String) As String
        Dim valores As New Dictionary(Of String, String) From {{P & boton_, boton_}}
        For i As Integer = 0 To campos.Length - 1 Step 2
            valores(P & campos(i)) = campos(i + 1)
        Next
        Return navegador.Enviar(Actual(navegador), pagina, valores)
    End Function

    Friend Function EnFila(ByVal pagina As String, ByVal texto As String, ByVal id As String) As String
        ' Scans each table row for the first one that contains texto and holds a postback link
        ' whose target ends in $id, and returns that full target. Singleline lets a row span
        ' lines, and the lookahead stops at the row's own </tr>. Rows that contain texto but lack
        ' the link are passed over. texto matches as a substring.
        For Each fila As Match In Regex.Matches(pagina, "<tr[^>]*>(?:(?!</tr>).)*</tr>", RegexOptions.Singleline)
            If fila.Value.Contains(texto) Then
                Dim objetivo As Match = Regex.Match(fila.Value, "__doPostBack\(&#39;([^&]*\$" & id & ")&#39;")
                If objetivo.Success Then Return objetivo.Groups(1).Value
            End If
        Next
        ' Fails the test instead of returning Nothing, so callers can hand the result straight to
        ' Pulsar.
        Throw New Xunit.Sdk.XunitException("No row shows " & texto)
    End Function

    ''' <summary>
    ''' Each call takes its own IDataBase from the locator and closes it in Finally, also when the
    ''' statement throws.
    ''' </summary>
    Friend Function Escalar(ByVal sql As String, ByVal ParamArray parametros() As CmdParameter) As Object
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Try
            Return db.ExecuteScalar(sql, CommandType.Text, parametros)
        Finally
            db.Close()
        End Try
    End Function

    Friend Function Contar(ByVal sql As String, ByVal ParamArray parametros() As CmdParameter) As Long
        ' COUNT(*) arrives as an Object; CLng converts it so callers compare against a Long.
        Return CLng(Escalar(sql, parametros))
    End Function

    Friend Sub Ejecutar(ByVal sql As String, ByVal ParamArray parametros() As CmdParameter)
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Try
            db.ExecuteCommand(sql, CommandType.Text, parametros)
        Finally
            db.Close()
        End Try
    End Sub

    Friend Function Insertar(ByVal sql As String, ByVal ParamArray parametros() As CmdParameter) As Integer
        ' SCOPE_IDENTITY() in the same batch returns the identity of the row just inserted. CInt
        ' narrows it, so sql must be a single INSERT into a table with an identity column.
        Return CInt(Escalar(sql & "; SELECT SCOPE_IDENTITY()", parametros))
    End Function

    Friend Sub Borrar(ByVal sql As String, ByVal id As Integer)
        Ejecutar(sql, New CmdParameter("@id", id))
    End Sub

    Friend Function Unico(ByVal prefijo As String) As String
        ' Returns the prefix, a space and the first ten hex digits of a new GUID, for example
        ' "Linea " followed by ten digits. Rows a run creates can then be found by name without
        ' clashing with other runs.
        Return prefijo & " " & Guid.NewGuid().ToString("N").Substring(0, 10)
    End Function

    ''' <summary>Whether a step button's link is enabled (a disabled one carries the aspNetDisabled class).</summary>
    Friend Function Habilitada(ByVal pagina As String, ByVal boton_ As String) As Boolean
        ' Finds the anchor whose id ends in the button name plus _lnkUrlDestino. The assertion
        ' fails when the step is not on the page at all.
        Dim enlace As Match = Regex.Match(pagina, "<a id=""[^""]*" & boton_ & "_lnkUrlDestino""[^>]*>")
        Assert.True(enlace.Success, "No step " & boton_)
        Return Not enlace.Value.Contains("aspNetDisabled")
    End Function

    ''' <summary>Follows an enabled step button as a browser does: its link posts the page's form to the step's page.</summary>
    Friend Function Paso(ByVal navegador As SitioTests.Navegador, ByVal pagina As String, ByVal boton_ As String) As String
        Assert.True(Habilitada(pagina, boton_), "Step disabled: " & boton_)
        ' Group 1 captures the postback target, and group 2 captures the URL the form is posted
        ' to, still HTML-encoded.
        Dim enlace As Match = Regex.Match(pagina, "<a id=""[^""]*" & boton_ & "_lnkUrlDestino""[^>]*WebForm_DoPostback\(&quot;([^&]*)&quot;,&quot;&quot;,&quot;((?:(?!&quot;).)+)&quot;")
        Assert.True(enlace.Success, "No page for step " & boton_)
        ' The decoded URL is resolved against the current address, so a relative one lands in the
        ' right folder.
        Dim destino As New Uri(navegador.Direccion, Net.WebUtility.HtmlDecode(enlace.Groups(2).Value))
        Return navegador.Enviar(destino.PathAndQuery.TrimStart("/"c), pagina, New Dictionary(Of String, String) From {{"__EVENTTARGET", enlace.Groups(1).Value}, {"__EVENTARGUMENT", ""}})
    End Function

    ''' <summary>Records a step or stage of the study as finished, as its own page does through the state machine.</summary>
    Friend Sub Terminar(ByVal idEstudio As Integer, ByVal paso As String)
        ' Loads the state machine on every call, so this works whether or not another test loaded
        ' it first.
        ProcesadorMaquinaDeEstados.CargarMaquinaDeEstados()
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Try
            ' The update runs inside a transaction that is committed only if it returns. On an
            ' exception the commit is skipped, and the connection is still closed in Finally.
            db.BeginTran()
            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", paso, EstadoPosible.Terminado, db)
            db.CommitTran()
        Finally
            db.Close()
        End Try
    End Sub

    ''' <summary>The state code the study's step holds in the state machine's history.</summary>
    Friend Function EstadoDe(ByVal idEstudio As Integer, ByVal estado As String) As Integer
        ' Reads only history rows of process 1 whose current state has the given name; CInt fails
        ' if no row matches.
        Return CInt(Escalar("SELECT ih.codigoEstado FROM ME_InstanciaHistorico ih JOIN ME_Estado e ON e.idEstado = ih.idEstadoActual " &
                            "WHERE ih.idProceso = 1 AND ih.idInstancia = @i AND e.nombre = @n", New CmdParameter("@i", idEstudio), New CmdParameter("@n", estado)))
    End Function

End Module
