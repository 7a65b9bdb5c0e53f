Imports System.Text.RegularExpressions
Imports Com.Alvozo.AccesoDatos

''' <summary>
''' The risk-method catalogue pages of the running site (impacted assets, threat agents and segments, threat
''' frequencies, control execution frequencies, vulnerabilities, risk models, impact types and loss ranges), as the
''' administrator uses them on company 1. Every row a test makes carries a unique name and is removed at its end; a
''' seeded row a test edits gets its values back.
''' </summary>
<Collection("BaseDeDatos")>
Public Class CatalogosMetodoPaginasTests

    ''' <summary>
    ''' Full name prefix of the content placeholder, used where a complete control name is needed:
    ''' the ParametrosSGR links passed straight to Pulsar, and the regex that strips it from the
    ''' alternative's text field name.
    ''' </summary>
    Private Const P As String = "ctl00$ContenidoPrincipal$"
    ''' <summary>
    ''' The save confirmation every successful post is checked for; a rejected post is recognised by
    ''' its absence together with a validation message or an element of class "error".
    ''' </summary>
    Private Const Exito As String = "La información se guardó correctamente."
    ''' <summary>
    ''' Company id placed in every query string and SQL filter, so seeded rows that tests edit and
    ''' rows they create all belong to company 1.
    ''' </summary>
    Private Const Empresa As Integer = 1
    ''' <summary>
    ''' es-CO culture, with a comma as decimal separator, used to type amounts the way the forms
    ''' accept them; decimal 2000000.5 formatted with it gives "2000000,5" (the default format adds
    ''' no group separators).
    ''' </summary>
    Private Shared ReadOnly Colombia As New Globalization.CultureInfo("es-CO")

    <Fact>
    Public Sub ActivoImpactadoSeCreaEditaYElimina()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim activo As String = Unico("Activo")
        ' The Finally cleanup runs however far the test got, so a failed assertion still leaves no
        ' test row behind.
        Try
            Dim lista As String = navegador.Obtener("Configuracion/ListarActivosImpactados.aspx?IdEmpresa=" & Empresa)
            Dim edicion As String = Boton(navegador, lista, "btnAgregarActivo")
            Assert.EndsWith("/Configuracion/EditarActivo.aspx", navegador.Direccion.AbsolutePath)

            ' A dot-decimal amount is rejected with a message, and the count check below proves
            ' nothing was inserted.
            Dim errado As String = Boton(navegador, edicion, "btnAgregarActivo", "txtDescripcionActivo", activo, "txtValor", "1500.5")
            Assert.Contains("El valor 1500.5 no es válido.", errado)
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM ActivoImpactado WHERE descripcionActivo = @d", New CmdParameter("@d", activo)))

            ' Posts from the error page itself, so the form state carried back by the failed post
            ' is reused; the comma form "1500,5" is accepted and stored as 1500.5.
            Assert.Contains(Exito, Boton(navegador, errado, "btnAgregarActivo", "txtDescripcionActivo", activo, "txtValor", "1500,5"))
            Assert.Equal(1500.5D, CDec(Escalar("SELECT valorActivo FROM ActivoImpactado WHERE idEmpresa = @e AND descripcionActivo = @d",
                                               New CmdParameter("@e", Empresa), New CmdParameter("@d", activo))))

            lista = navegador.Obtener("Configuracion/ListarActivosImpactados.aspx?IdEmpresa=" & Empresa)
            ' The list shows the stored 1500.5 with a dot group separator and two decimals, as
            ' "1.500,50".
            Assert.Contains("1.500,50", lista)
            ' EnFila yields the post-back target of the edit link in the row showing the new name,
            ' and Pulsar fires it to open that row's edit page.
            edicion = Pulsar(navegador, lista, EnFila(lista, activo, "lnkEditar"))
            Assert.Contains(Exito, Boton(navegador, edicion, "btnGuardar", "txtDescripcionActivo", activo, "txtValor", "2000"))
            Assert.Equal(2000D, CDec(Escalar("SELECT valorActivo FROM ActivoImpactado WHERE descripcionActivo = @d", New CmdParameter("@d", activo))))

            lista = navegador.Obtener("Configuracion/ListarActivosImpactados.aspx?IdEmpresa=" & Empresa)
            ' Deleting posts back to the list; the returned page must no longer contain the name,
            ' and the count below confirms the row is gone.
            Assert.DoesNotContain(activo, Pulsar(navegador, lista, EnFila(lista, activo, "lnkEliminar")))
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM ActivoImpactado WHERE descripcionActivo = @d", New CmdParameter("@d", activo)))
        Finally
            ' Deletes by name, so it is harmless when the test already removed the row.
            Ejecutar("DELETE FROM ActivoImpactado WHERE descripcionActivo = @d", New CmdParameter("@d", activo))
        End Try
    End Sub

    <Fact>
    Public Sub AgenteGeneradorConSegmentoSeCreaListaYElimina()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim agente As String = Unico("Agente")
        Dim segmento As String = Unico("Segmento")
        Try
            ' Loaded with an empty IdEstudio parameter, as the page is reached without a study.
            Dim lista As String = navegador.Obtener("Configuracion/ListarAgenteGenerador.aspx?IdEmpresa=" & Empresa & "&IdEstudio=")
            Dim edicion As String = Boton(navegador, lista, "btnAgregarAgente")
            ' Blank name with the "False" agent type: the required-name message appears and
            ' nothing is saved.
            Dim vacio As String = Boton(navegador, edicion, "btnAceptar", "rbtnTipoAgente", "False", "txtAgente", "")
            Assert.Contains("El nombre es obligatorio.", vacio)
            Assert.DoesNotContain(Exito, vacio)

            ' The same "False" type saved here is what the list later shows as "Externo".
            Dim guardado As String = Boton(navegador, vacio, "btnAceptar", "rbtnTipoAgente", "False", "txtAgente", agente, "txtDescripcionAgente", "Agente de prueba", "txtCodigo", "")
            Assert.Contains(Exito, guardado)
            ' The new agent's id is read from the database because the segment list URL and the
            ' segment count both need it.
            Dim idAgente As Integer = CInt(Escalar("SELECT idAgente FROM AgenteGenerador WHERE idEmpresa = @e AND nombreAgente = @n",
                                                   New CmdParameter("@e", Empresa), New CmdParameter("@n", agente)))

            ' The segment list is reached from the just-saved agent's page, so it belongs to that
            ' agent.
            Dim segmentos As String = Boton(navegador, guardado, "btnSegmentos")
            Assert.EndsWith("/Configuracion/ListarSegmentos.aspx", navegador.Direccion.AbsolutePath)
            Dim nuevo As String = Boton(navegador, segmentos, "btnAgregarSegmento")
            Assert.Contains(Exito, Boton(navegador, nuevo, "btnAceptar", "txtSegmento", segmento, "txtDescripcionSegmento", "Segmento de prueba"))
            ' The list is reloaded with the agent id explicitly, so the new segment must be shown
            ' under its agent.
            segmentos = navegador.Obtener("Configuracion/ListarSegmentos.aspx?IdAgente=" & idAgente & "&IdEmpresa=" & Empresa & "&IdEstudio=")
            Assert.Contains(segmento, segmentos)
            Assert.DoesNotContain(segmento, Pulsar(navegador, segmentos, EnFila(segmentos, segmento, "lnkEliminar")))
            ' Counting by agent rather than by name proves the agent has no segments left at all.
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM Segmento WHERE idAgente = @a", New CmdParameter("@a", idAgente)))

            lista = navegador.Obtener("Configuracion/ListarAgenteGenerador.aspx?IdEmpresa=" & Empresa & "&IdEstudio=")
            Assert.Contains(agente, lista)
            Assert.Contains("Externo", lista)
            Assert.DoesNotContain(agente, Pulsar(navegador, lista, EnFila(lista, agente, "lnkEliminar")))
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM AgenteGenerador WHERE idAgente = @a", New CmdParameter("@a", idAgente)))
        Finally
            ' Segments are removed before the agent they point to through idAgente.
            Ejecutar("DELETE FROM Segmento WHERE nombreSegmento = @s", New CmdParameter("@s", segmento))
            Ejecutar("DELETE FROM AgenteGenerador WHERE nombreAgente = @n", New CmdParameter("@n", agente))
        End Try
    End Sub

    <Fact>
    Public Sub FrecuenciaDeAmenazaSeEditaYNoRepiteDescripcion()
        Dim navegador As SitioTests.Navegador = Ingresar()
        ' Seeded frequency 1 is edited in place, and both its value and its text are restored in
        ' the Finally.
        Dim idFrecuencia As Integer = 1
        ' The frequency's text lives in DescripcionModificada and is reached through the row's
        ' idDescripcion.
        Dim textoOriginal As String = CStr(Escalar("SELECT d.texto FROM FrecuenciaOcurrenciaEmpresa f JOIN DescripcionModificada d ON d.idDescripcion = f.idDescripcion WHERE f.idFrecuencia = @f", New CmdParameter("@f", idFrecuencia)))
        Dim vecesOriginal As Decimal = CDec(Escalar("SELECT numeroVecesAno FROM FrecuenciaOcurrenciaEmpresa WHERE idFrecuencia = @f", New CmdParameter("@f", idFrecuencia)))
        ' Text of another frequency of the same company, the lowest id other than 1, used to
        ' provoke the duplicate-description rule.
        Dim otraDescripcion As String = CStr(Escalar("SELECT d.texto FROM FrecuenciaOcurrenciaEmpresa f JOIN DescripcionModificada d ON d.idDescripcion = f.idDescripcion WHERE f.idEmpresa = @e AND f.idFrecuencia <> @f ORDER BY f.idFrecuencia LIMIT 1",
                                                     New CmdParameter("@e", Empresa), New CmdParameter("@f", idFrecuencia)))
        Dim nueva As String = Unico("Frecuencia")
        Try
            Dim lista As String = navegador.Obtener("Configuracion/ListarFrecuenciaAmenaza.aspx?IdEmpresa=" & Empresa)
            ' The list HTML-encodes texts, so the encoded form is what appears in the page.
            Assert.Contains(Net.WebUtility.HtmlEncode(textoOriginal), lista)
            Dim edicion As String = Pulsar(navegador, lista, EnFila(lista, textoOriginal, "lnkEditar"))
            Assert.EndsWith("/Configuracion/EditarFrecuenciaAmenaza.aspx", navegador.Direccion.AbsolutePath)

            ' A valid amount with a description already used by another frequency is refused as a
            ' whole.
            Dim repetida As String = Boton(navegador, edicion, "btnAceptar", "txtNumeroVeces", "0,3", "txtDescripcion", otraDescripcion)
            Assert.DoesNotContain(Exito, repetida)
            Assert.Contains("class=""error""", repetida)
            ' numeroVecesAno is still the original, proving the valid "0,3" was not saved
            ' separately from the rejected description.
            Assert.Equal(vecesOriginal, CDec(Escalar("SELECT numeroVecesAno FROM FrecuenciaOcurrenciaEmpresa WHERE idFrecuencia = @f", New CmdParameter("@f", idFrecuencia))))

            ' Resubmitting from the refused page with a unique text succeeds, and "0,3" is stored
            ' as 0.3.
            Assert.Contains(Exito, Boton(navegador, repetida, "btnAceptar", "txtNumeroVeces", "0,3", "txtDescripcion", nueva))
            Assert.Equal(0.3D, CDec(Escalar("SELECT numeroVecesAno FROM FrecuenciaOcurrenciaEmpresa WHERE idFrecuencia = @f", New CmdParameter("@f", idFrecuencia))))
            Assert.Contains(nueva, navegador.Obtener("Configuracion/ListarFrecuenciaAmenaza.aspx?IdEmpresa=" & Empresa))
        Finally
            ' Restores the amount; the text is restored separately through the frequency's
            ' idDescripcion.
            Ejecutar("UPDATE FrecuenciaOcurrenciaEmpresa SET numeroVecesAno = @v WHERE idFrecuencia = @f", New CmdParameter("@v", vecesOriginal), New CmdParameter("@f", idFrecuencia))
            Ejecutar("UPDATE DescripcionModificada SET texto = @t WHERE idDescripcion = (SELECT idDescripcion FROM FrecuenciaOcurrenciaEmpresa WHERE idFrecuencia = @f)",
                     New CmdParameter("@t", textoOriginal), New CmdParameter("@f", idFrecuencia))
        End Try
    End Sub

    <Fact>
    Public Sub FrecuenciaDeEjecucionDeControlSeCreaEditaYElimina()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim frecuencia As String = Unico("Ejecucion")
        ' Name after renaming; the cleanup removes both names since the test can fail before or
        ' after the rename.
        Dim cambiada As String = frecuencia & " editada"
        Try
            Dim lista As String = navegador.Obtener("Configuracion/ListarFrecuenciaEjecucionControl.aspx?IdEmpresa=" & Empresa)
            Dim edicion As String = Boton(navegador, lista, "btnAgregarFrecuencia")
            Assert.EndsWith("/Configuracion/EditarFrecuenciaEjecucionControl.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(Exito, Boton(navegador, edicion, "btnAgregar", "txtNombreFrecuenciaAplicacion", frecuencia))
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM FrecuenciaAplicacionControl WHERE idEmpresa = @e AND nombreFrecuencia = @n", New CmdParameter("@e", Empresa), New CmdParameter("@n", frecuencia)))

            ' The edit page opened by URL without a frequency id gives an empty add form, on which
            ' the existing name is refused.
            Dim repetida As String = Boton(navegador, navegador.Obtener("Configuracion/EditarFrecuenciaEjecucionControl.aspx?IdEmpresa=" & Empresa & "&IdEstudio="),
                                           "btnAgregar", "txtNombreFrecuenciaAplicacion", frecuencia)
            Assert.DoesNotContain(Exito, repetida)
            Assert.Contains("class=""error""", repetida)
            ' Counted without a company filter, so exactly one row with that name exists anywhere.
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM FrecuenciaAplicacionControl WHERE nombreFrecuencia = @n", New CmdParameter("@n", frecuencia)))

            lista = navegador.Obtener("Configuracion/ListarFrecuenciaEjecucionControl.aspx?IdEmpresa=" & Empresa)
            edicion = Pulsar(navegador, lista, EnFila(lista, frecuencia, "lnkEditar"))
            ' The edit page saves with the same btnAgregar button as the add form.
            Assert.Contains(Exito, Boton(navegador, edicion, "btnAgregar", "txtNombreFrecuenciaAplicacion", cambiada))
            ' The current page is fetched again and its back button must land on the list, which
            ' shows the new name.
            lista = Boton(navegador, navegador.Obtener(Actual(navegador)), "btnVolver")
            Assert.EndsWith("/Configuracion/ListarFrecuenciaEjecucionControl.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(cambiada, lista)

            Assert.DoesNotContain(cambiada, Pulsar(navegador, lista, EnFila(lista, cambiada, "lnkEliminar")))
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM FrecuenciaAplicacionControl WHERE nombreFrecuencia = @n", New CmdParameter("@n", cambiada)))
        Finally
            Ejecutar("DELETE FROM FrecuenciaAplicacionControl WHERE nombreFrecuencia = @n OR nombreFrecuencia = @c", New CmdParameter("@n", frecuencia), New CmdParameter("@c", cambiada))
        End Try
    End Sub

    <Fact>
    Public Sub VulnerabilidadSeCreaListaYElimina()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim vulnerabilidad As String = Unico("Vulnerabilidad")
        Try
            Dim lista As String = navegador.Obtener("Configuracion/ListarVulnerabilidades.aspx?IdEmpresa=" & Empresa)
            Dim edicion As String = Boton(navegador, lista, "btnAgregarVulnerabilidad")
            Assert.EndsWith("/Configuracion/EditarVulnerabilidad.aspx", navegador.Direccion.AbsolutePath)
            ' Blank description with a detail filled in is refused with the required-field
            ' message.
            Dim vacio As String = Boton(navegador, edicion, "btnAgregar", "txtDescripcionVulnerabilidad", "", "txtDetalleVulnerabilidad", "Detalle")
            Assert.Contains("Este campo es obligatorio.", vacio)
            Assert.DoesNotContain(Exito, vacio)

            ' An empty code is accepted.
            Assert.Contains(Exito, Boton(navegador, vacio, "btnAgregar", "txtDescripcionVulnerabilidad", vulnerabilidad, "txtDetalleVulnerabilidad", "Detalle de prueba", "txtCodigo", ""))
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM Vulnerabilidad WHERE idEmpresa = @e AND descripcionVulnerabilidad = @d", New CmdParameter("@e", Empresa), New CmdParameter("@d", vulnerabilidad)))

            ' Back from the edit page to the list, where the new row must appear before it is
            ' deleted from there.
            lista = Boton(navegador, navegador.Obtener(Actual(navegador)), "btnVolver")
            Assert.EndsWith("/Configuracion/ListarVulnerabilidades.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(vulnerabilidad, lista)
            Assert.DoesNotContain(vulnerabilidad, Pulsar(navegador, lista, EnFila(lista, vulnerabilidad, "lnkEliminar")))
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM Vulnerabilidad WHERE descripcionVulnerabilidad = @d", New CmdParameter("@d", vulnerabilidad)))
        Finally
            Ejecutar("DELETE FROM Vulnerabilidad WHERE descripcionVulnerabilidad = @d", New CmdParameter("@d", vulnerabilidad))
        End Try
    End Sub

    <Fact>
    Public Sub ModeloDeRiesgoSeCreaListaYElimina()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim modelo As String = Unico("Modelo")
        Try
            Dim lista As String = navegador.Obtener("Configuracion/ListarModelosRiesgo.aspx?IdEmpresa=" & Empresa)
            Dim edicion As String = Boton(navegador, lista, "btnAgregarModelo")
            Assert.EndsWith("/Configuracion/EditarModeloRiesgo.aspx", navegador.Direccion.AbsolutePath)
            ' Blank name with a description filled in is refused with the required-field message.
            Dim vacio As String = Boton(navegador, edicion, "btnAgregarModelo", "txtNombreModelo", "", "txtDescripcionModelo", "Descripción")
            Assert.Contains("Este campo es obligatorio.", vacio)
            Assert.DoesNotContain(Exito, vacio)

            ' The model is stored in ModRiesgo, its name in the nombreModalidad column.
            Assert.Contains(Exito, Boton(navegador, vacio, "btnAgregarModelo", "txtNombreModelo", modelo, "txtDescripcionModelo", "Modelo de prueba", "txtCodigo", "MP"))
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM ModRiesgo WHERE idEmpresa = @e AND nombreModalidad = @n", New CmdParameter("@e", Empresa), New CmdParameter("@n", modelo)))

            lista = Boton(navegador, navegador.Obtener(Actual(navegador)), "btnVolver")
            Assert.EndsWith("/Configuracion/ListarModelosRiesgo.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(modelo, lista)
            Assert.DoesNotContain(modelo, Pulsar(navegador, lista, EnFila(lista, modelo, "lnkEliminar")))
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM ModRiesgo WHERE nombreModalidad = @n", New CmdParameter("@n", modelo)))
        Finally
            Ejecutar("DELETE FROM ModRiesgo WHERE nombreModalidad = @n", New CmdParameter("@n", modelo))
        End Try
    End Sub

    <Fact>
    Public Sub RangoDePerdidaEconomicaSeEditaDesdeElTipoDeImpacto()
        Dim navegador As SitioTests.Navegador = Ingresar()
        ' The lowest-id loss range of company 1 with impact type 1 is edited in place.
        Dim idRango As Integer = CInt(Escalar("SELECT MIN(idRango) FROM RangoPerdidaEmpresa WHERE idEmpresa = @e AND idTipoImpacto = 1", New CmdParameter("@e", Empresa)))
        Dim descripcion As String = CStr(Escalar("SELECT descripcion FROM RangoPerdidaEmpresa WHERE idRango = @r", New CmdParameter("@r", idRango)))
        ' All four columns, puntoMedio included, are captured so the Finally puts the row back
        ' exactly.
        Dim inicial As Decimal = CDec(Escalar("SELECT valorInicial FROM RangoPerdidaEmpresa WHERE idRango = @r", New CmdParameter("@r", idRango)))
        Dim final As Decimal = CDec(Escalar("SELECT valorFinal FROM RangoPerdidaEmpresa WHERE idRango = @r", New CmdParameter("@r", idRango)))
        Dim medio As Decimal = CDec(Escalar("SELECT puntoMedio FROM RangoPerdidaEmpresa WHERE idRango = @r", New CmdParameter("@r", idRango)))
        ' The impact's display text, reached through ImpactoEmpresa and DescripcionModificada, is
        ' how the range's row is found in the list.
        Dim impacto As String = CStr(Escalar("SELECT d.texto FROM RangoPerdidaEmpresa r JOIN ImpactoEmpresa i ON i.idEmpresa = r.idEmpresa AND i.idImpacto = r.idImpacto JOIN DescripcionModificada d ON d.idDescripcion = i.idDescripcion WHERE r.idRango = @r",
                                             New CmdParameter("@r", idRango)))
        Dim nueva As String = Unico("Rango")
        Try
            Dim tipos As String = navegador.Obtener("Configuracion/SeleccionarTipoImpacto.aspx?IdEmpresa=" & Empresa)
            ' The impact type is chosen by the row showing "Económico", whose configure link opens
            ' the list of loss ranges.
            Dim lista As String = Pulsar(navegador, tipos, EnFila(tipos, "Económico", "lnkConfigurar"))
            Assert.EndsWith("/Configuracion/ListarRangosPerdida.aspx", navegador.Direccion.AbsolutePath)
            Dim edicion As String = Pulsar(navegador, lista, EnFila(lista, impacto, "lnkEditar"))
            Assert.EndsWith("/Configuracion/EditarRangoPerdida.aspx", navegador.Direccion.AbsolutePath)

            ' A non-numeric initial value is refused with its message while the final value is
            ' valid, and the description below is unchanged.
            Dim errado As String = Boton(navegador, edicion, "btnAgregarRango", "txtDescripcion", nueva, "txtValorInicial", "abc", "txtValorFinal", final.ToString(Colombia))
            Assert.Contains("El valor inicial no es válido.", errado)
            Assert.Equal(descripcion, CStr(Escalar("SELECT descripcion FROM RangoPerdidaEmpresa WHERE idRango = @r", New CmdParameter("@r", idRango))))

            ' The initial value is kept and the final value raised by one, e.g. 1000 becomes
            ' "1001", so the save changes a stored column that can be checked.
            Assert.Contains(Exito, Boton(navegador, errado, "btnAgregarRango", "txtDescripcion", nueva, "txtValorInicial", inicial.ToString(Colombia), "txtValorFinal", (final + 1D).ToString(Colombia)))
            Assert.Equal(nueva, CStr(Escalar("SELECT descripcion FROM RangoPerdidaEmpresa WHERE idRango = @r", New CmdParameter("@r", idRango))))
            Assert.Equal(final + 1D, CDec(Escalar("SELECT valorFinal FROM RangoPerdidaEmpresa WHERE idRango = @r", New CmdParameter("@r", idRango))))
            Dim vuelta As String = Boton(navegador, navegador.Obtener(Actual(navegador)), "btnVolver")
            ' The page reached by going back shows the impact heading, HTML-encoded like every
            ' text in the page.
            Assert.Contains(Net.WebUtility.HtmlEncode(impacto), vuelta)
            Assert.EndsWith("/Configuracion/ListarRangosPerdida.aspx", navegador.Direccion.AbsolutePath)
            ' Matching the whole cell ensures the new description is shown in a column of its own.
            Assert.Contains("<td>" & nueva & "</td>", vuelta)
            ' Cancel returns to the page the edit was opened from.
            Boton(navegador, Pulsar(navegador, vuelta, EnFila(vuelta, impacto, "lnkEditar")), "btnCancelar")
            Assert.EndsWith("/Configuracion/ListarRangosPerdida.aspx", navegador.Direccion.AbsolutePath)
        Finally
            ' Restores description, bounds and midpoint together in one update.
            Ejecutar("UPDATE RangoPerdidaEmpresa SET descripcion = @d, valorInicial = @i, valorFinal = @f, puntoMedio = @m WHERE idRango = @r",
                     New CmdParameter("@d", descripcion), New CmdParameter("@i", inicial), New CmdParameter("@f", final), New CmdParameter("@m", medio), New CmdParameter("@r", idRango))
        End Try
    End Sub

    <Fact>
    Public Sub FactorImpactadoSeCreaDesdeLosParametrosSGRYNoSeRepite()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim factor As String = Unico("Factor")
        Try
            Dim parametros As String = navegador.Obtener("Configuracion/ParametrosSGR.aspx?IdEmpresa=" & Empresa)
            ' The aspects-impacted link on the SGR parameters page leads to the factor list.
            Dim lista As String = Pulsar(navegador, parametros, P & "lnkUrlAspectosImpactados")
            Assert.EndsWith("/Configuracion/ListarFactorImpactado.aspx", navegador.Direccion.AbsolutePath)
            ' On this list the accept button opens the empty add form.
            Dim edicion As String = Boton(navegador, lista, "btnAceptar")
            Assert.Contains(Exito, Boton(navegador, edicion, "btnAgregarFI", "txtNombreFactorI", factor))
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM FactorImpactado WHERE idEmpresa = @e AND nombreFactorI = @n", New CmdParameter("@e", Empresa), New CmdParameter("@n", factor)))

            ' A fresh add form by URL refuses the factor name that now exists.
            Dim repetido As String = Boton(navegador, navegador.Obtener("Configuracion/EditarFactorImpactado.aspx?idEmpresa=" & Empresa), "btnAgregarFI", "txtNombreFactorI", factor)
            Assert.DoesNotContain(Exito, repetido)
            Assert.Contains("class=""error""", repetido)
            ' Counted without a company filter, so exactly one row with that name exists.
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM FactorImpactado WHERE nombreFactorI = @n", New CmdParameter("@n", factor)))

            lista = navegador.Obtener("Configuracion/ListarFactorImpactado.aspx?IdEmpresa=" & Empresa)
            Assert.Contains(factor, lista)
            Assert.DoesNotContain(factor, Pulsar(navegador, lista, EnFila(lista, factor, "lnkEliminar")))
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM FactorImpactado WHERE nombreFactorI = @n", New CmdParameter("@n", factor)))
        Finally
            Ejecutar("DELETE FROM FactorImpactado WHERE nombreFactorI = @n", New CmdParameter("@n", factor))
        End Try
    End Sub

    <Fact>
    Public Sub AlternativaDeManejoDelRiesgoSeRenombraYNoQuedaVacia()
        Dim navegador As SitioTests.Navegador = Ingresar()
        ' The first alternative of the company, by lowest description id, is renamed and restored
        ' in the Finally.
        Dim idDescripcion As Integer = CInt(Escalar("SELECT MIN(idDescripcion) FROM AlternativaTratamiento WHERE idEmpresa = @e", New CmdParameter("@e", Empresa)))
        Dim original As String = CStr(Escalar("SELECT texto FROM DescripcionModificada WHERE idDescripcion = @d", New CmdParameter("@d", idDescripcion)))
        Dim nuevo As String = Unico("Alternativa")
        Try
            Dim parametros As String = navegador.Obtener("Configuracion/ParametrosSGR.aspx?IdEmpresa=" & Empresa)
            Dim edicion As String = Pulsar(navegador, parametros, P & "lnkUrlManejoRiesgo")
            Assert.EndsWith("/Configuracion/EditarManejoRiesgo.aspx", navegador.Direccion.AbsolutePath)
            ' Finds the text input whose value is the encoded original text and captures its name
            ' without the prefix, so Boton can post it; it needs value to come before name in the
            ' tag, and an empty result fails the next assertion.
            Dim campo As String = Regex.Match(edicion, "value=""" & Regex.Escape(Net.WebUtility.HtmlEncode(original)) & """[^>]*name=""" & Regex.Escape(P) & "([^""]*txtTextoAlternativa)""").Groups(1).Value
            Assert.NotEqual("", campo)

            ' Blanking that one text is refused and the stored text stays as it was.
            Dim vacio As String = Boton(navegador, edicion, "btnGuardar", campo, "")
            Assert.Contains("Debe diligenciar todos los campos de texto.", vacio)
            Assert.Equal(original, CStr(Escalar("SELECT texto FROM DescripcionModificada WHERE idDescripcion = @d", New CmdParameter("@d", idDescripcion))))

            ' Posting from the refused page with a unique text saves it into the same
            ' DescripcionModificada row.
            Assert.Contains(Exito, Boton(navegador, vacio, "btnGuardar", campo, nuevo))
            Assert.Equal(nuevo, CStr(Escalar("SELECT texto FROM DescripcionModificada WHERE idDescripcion = @d", New CmdParameter("@d", idDescripcion))))
        Finally
            Ejecutar("UPDATE DescripcionModificada SET texto = @t WHERE idDescripcion = @d", New CmdParameter("@t", original), New CmdParameter("@d", idDescripcion))
        End Try
    End Sub

    ''' <summary>Clicks a LinkButton (or grid command) as __doPostBack does.</summary>

    ''' <summary>Posts the form with the given fields (names without the content prefix) and the button pressed.</summary>

    ''' <summary>The name of the control <paramref name="id"/> in the grid row that shows <paramref name="texto"/>.</summary>
    Private Shared Function EnFila(ByVal pagina As String, ByVal texto As String, ByVal id As String) As String
        ' The encoded form lets a row match when its text is entity-encoded, e.g. "Económico"
        ' rendered as "Econ&#243;mico".
        Dim buscado As String = Net.WebUtility.HtmlEncode(texto)
        ' Each table row is taken up to its first closing tag; Singleline lets a row span several
        ' lines.
        For Each fila As Match In Regex.Matches(pagina, "<tr[^>]*>(?:(?!</tr>).)*</tr>", RegexOptions.Singleline)
            ' Rows are scanned in page order, and the first that contains the text and has the
            ' control is used.
            If fila.Value.Contains(texto) OrElse fila.Value.Contains(buscado) Then
                ' The target is read from the encoded quotes of __doPostBack, e.g.
                ' "__doPostBack(&#39;ctl00$ContenidoPrincipal$gv$ctl03$lnkEditar&#39;" gives
                ' "ctl00$ContenidoPrincipal$gv$ctl03$lnkEditar"; id is inserted unescaped, so it
                ' must hold no regex characters.
                Dim objetivo As Match = Regex.Match(fila.Value, "__doPostBack\(&#39;([^&]*\$" & id & ")&#39;")
                ' A row that shows the text but lacks the control does not stop the search; later
                ' rows are still tried.
                If objetivo.Success Then Return objetivo.Groups(1).Value
            End If
        Next
        ' Fails the test with the text that was looked for, rather than returning a target that
        ' could not be posted.
        Throw New Xunit.Sdk.XunitException("No row shows " & texto)
    End Function

End Class
