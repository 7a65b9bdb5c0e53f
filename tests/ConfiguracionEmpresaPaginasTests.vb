Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports Com.Alvozo.AccesoDatos

''' <summary>
''' The company catalogue pages of the running site (areas and offices, positions, employees and their e-mails,
''' process types and processes, geographic zones, bulk load), as the administrator uses them on company 1. Every row a
''' test makes carries a unique name and is removed at its end.
''' </summary>
<Collection("BaseDeDatos")>
Public Class ConfiguracionEmpresaPaginasTests

    ''' <summary>
    ''' Prefix of control names inside the content area. It is used directly in the hand-built
    ''' autopostback fields and in the multipart load, while Boton takes names without it.
    ''' </summary>
    Private Const P As String = "ctl00$ContenidoPrincipal$"
    ''' <summary>
    ''' Message the edit pages show after a save. Its absence together with an error element marks a
    ''' refusal.
    ''' </summary>
    Private Const Exito As String = "La información se guardó correctamente."
    ''' <summary>
    ''' Company that every page and query in these tests works on.
    ''' </summary>
    Private Const Empresa As Integer = 1

    ''' <summary>
    ''' Creates an area with a zone, checks the required-field and duplicate-name refusals, adds an
    ''' office and finds it by name. It also shows that an area still holding an office is kept
    ''' until the office is deleted.
    ''' </summary>
    <Fact>
    Public Sub AreaConOficinaSeCreaListaYElimina()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim zona As String = Unico("Zona A")
        Dim area As String = Unico("Area")
        Dim oficina As String = Unico("Oficina")
        ' The zone is inserted directly, because both the area form and the office form need one
        ' to pick.
        Dim idZona As Integer = CrearZona(zona)
        Try
            navegador.Obtener("Configuracion/ListarAreasOrganizacionales.aspx?IdEmpresa=" & Empresa)
            ' The list is loaded and then requested again at the navigator's current address. The
            ' add button on that page leads to the area form.
            Dim pagina As String = Boton(navegador, navegador.Obtener(Actual(navegador)), "btnAgregarAreaorganizacional")
            Assert.EndsWith("/Configuracion/EditarArea.aspx", navegador.Direccion.AbsolutePath)

            ' Everything but the name is posted, so the form must show the required-field message.
            Dim vacio As String = Boton(navegador, pagina, "btnAgregarArea", "rblTipoArea", "True", "rblTieneOficinas", "True", "drpZona", CStr(idZona))
            Assert.Contains("Campo obligatorio", vacio)
            Assert.DoesNotContain(Exito, vacio)

            Dim guardada As String = Boton(navegador, vacio, "btnAgregarArea", "rblTipoArea", "True", "txtNombreArea", area,
                                           "txtDescripcionArea", "Área de prueba", "rblTieneOficinas", "True", "drpZona", CStr(idZona))
            Assert.Contains(Exito, guardada)
            Dim idArea As Integer = CInt(Escalar("SELECT idArea FROM AreaOrganizacional WHERE idEmpresa = @e AND nombreArea = @n",
                                                 New CmdParameter("@e", Empresa), New CmdParameter("@n", area)))

            ' A second area with the same name in the same company must be refused, even with a
            ' different type, and only one row may remain.
            Dim repetida As String = Boton(navegador, navegador.Obtener("Configuracion/EditarArea.aspx?IdEmpresa=" & Empresa), "btnAgregarArea",
                                           "rblTipoArea", "False", "txtNombreArea", area, "txtDescripcionArea", "Otra", "rblTieneOficinas", "True", "drpZona", CStr(idZona))
            Assert.DoesNotContain(Exito, repetida)
            Assert.Contains("class=""error""", repetida)
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM AreaOrganizacional WHERE idEmpresa = @e AND nombreArea = @n", New CmdParameter("@e", Empresa), New CmdParameter("@n", area)))

            Dim lista As String = navegador.Obtener("Configuracion/ListarAreasOrganizacionales.aspx?IdEmpresa=" & Empresa)
            Assert.Contains(area, lista)
            ' The area's row link opens its office list.
            Dim oficinas As String = Pulsar(navegador, lista, EnFila(lista, area, "lnkVerOficinas"))
            Assert.EndsWith("/Configuracion/ListarOficinas.aspx", navegador.Direccion.AbsolutePath)
            Dim edicion As String = Boton(navegador, oficinas, "btnAgregarOficina")
            ' The office form is posted with a name, a description and the test zone.
            Dim conOficina As String = Boton(navegador, edicion, "btnAgregarOficina", "txtNombreOficina", oficina, "txtDescripcionOficina", "Oficina de prueba", "drpZona", CStr(idZona))
            Assert.Contains(Exito, conOficina)
            oficinas = navegador.Obtener("Configuracion/ListarOficinas.aspx?IdArea=" & idArea & "&IdEmpresa=" & Empresa & "&IdEstudio=")
            Assert.Contains(oficina, oficinas)
            ' An office found by its name keeps its identifier, which Editar opens.
            Dim idOficina As Integer = CInt(Escalar("SELECT idOficina FROM Oficina WHERE idArea = @a AND nombreOficina = @n",
                                                    New CmdParameter("@a", idArea), New CmdParameter("@n", oficina)))
            ' Searching by name must show the office row with its id in a cell of its own. The
            ' edit link then carries that same id in the query.
            Dim encontrada As String = Boton(navegador, oficinas, "btnBuscar", "rblCriterio", "nombre", "txtCriterio", oficina)
            Assert.Contains("<td>" & idOficina & "</td>", encontrada)
            Pulsar(navegador, encontrada, EnFila(encontrada, oficina, "lnkEditar"))
            Assert.EndsWith("/Configuracion/EditarOficina.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains("IdOficina=" & idOficina, navegador.Direccion.Query)

            lista = navegador.Obtener("Configuracion/ListarAreasOrganizacionales.aspx?IdEmpresa=" & Empresa)
            ' The area still has an office, so the delete click must leave its row in place and
            ' the count stays at 1.
            Pulsar(navegador, lista, EnFila(lista, area, "lnkEliminar"))
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM AreaOrganizacional WHERE idArea = @a", New CmdParameter("@a", idArea)))

            oficinas = navegador.Obtener("Configuracion/ListarOficinas.aspx?IdArea=" & idArea & "&IdEmpresa=" & Empresa & "&IdEstudio=")
            ' Once the office is gone, the same delete click on the area removes it.
            Pulsar(navegador, oficinas, EnFila(oficinas, oficina, "lnkEliminar"))
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM Oficina WHERE idArea = @a AND nombreOficina = @n", New CmdParameter("@a", idArea), New CmdParameter("@n", oficina)))
            lista = navegador.Obtener("Configuracion/ListarAreasOrganizacionales.aspx?IdEmpresa=" & Empresa)
            Dim sinArea As String = Pulsar(navegador, lista, EnFila(lista, area, "lnkEliminar"))
            Assert.DoesNotContain(area, sinArea)
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM AreaOrganizacional WHERE idArea = @a", New CmdParameter("@a", idArea)))
        Finally
            ' Offices of areas with this name go first, then the area, then the zone.
            Ejecutar("DELETE FROM Oficina WHERE idArea IN (SELECT idArea FROM AreaOrganizacional WHERE nombreArea = @n)", New CmdParameter("@n", area))
            Ejecutar("DELETE FROM AreaOrganizacional WHERE nombreArea = @n", New CmdParameter("@n", area))
            Ejecutar("DELETE FROM ZonaGeografica WHERE idZona = @z", New CmdParameter("@z", idZona))
        End Try
    End Sub

    ''' <summary>
    ''' Checks that an area saved without offices gets one office in the zone chosen on the form.
    ''' </summary>
    <Fact>
    Public Sub AreaSinOficinasGuardaLaZonaDeSuOficina()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim area As String = Unico("Area")
        Dim idZona As Integer = CrearZona(Unico("Zona B"))
        Try
            ' "No offices" asks for the zone of the office the area gets; the zone chosen is that office's.
            Dim pagina As String = navegador.Obtener("Configuracion/EditarArea.aspx?IdEmpresa=" & Empresa)
            ' Simulates the autopostback of the second option of rblTieneOficinas with value
            ' False. The page returned must contain the zone dropdown.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", P & "rblTieneOficinas$1"}, {"__EVENTARGUMENT", ""}, {P & "rblTieneOficinas", "False"}})
            Assert.Contains("name=""" & P & "drpZona""", pagina)
            Assert.Contains(Exito, Boton(navegador, pagina, "btnAgregarArea", "rblTipoArea", "True", "txtNombreArea", area,
                                         "txtDescripcionArea", "Área de prueba", "rblTieneOficinas", "False", "drpZona", CStr(idZona)))
            ' The office is found through its area's name, and its zone must be the one posted.
            Assert.Equal(idZona, CInt(Escalar("SELECT o.idZona FROM Oficina o JOIN AreaOrganizacional a ON a.idArea = o.idArea WHERE a.nombreArea = @n", New CmdParameter("@n", area))))
        Finally
            Ejecutar("DELETE FROM Oficina WHERE idArea IN (SELECT idArea FROM AreaOrganizacional WHERE nombreArea = @n)", New CmdParameter("@n", area))
            Ejecutar("DELETE FROM AreaOrganizacional WHERE nombreArea = @n", New CmdParameter("@n", area))
            Ejecutar("DELETE FROM ZonaGeografica WHERE idZona = @z", New CmdParameter("@z", idZona))
        End Try
    End Sub

    ''' <summary>
    ''' Creates a position in a directly inserted area and checks that the same name in the same
    ''' area is refused. It then edits and deletes the position.
    ''' </summary>
    <Fact>
    Public Sub CargoSeCreaEditaYElimina()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim cargo As String = Unico("Cargo")
        Dim idArea As Integer = CrearArea(Unico("Area C"))
        Try
            Dim lista As String = navegador.Obtener("Configuracion/ListarCargos.aspx?IdEmpresa=" & Empresa)
            Dim pagina As String = Boton(navegador, lista, "btnAgregarCargo")
            Assert.EndsWith("/Configuracion/EditarCargo.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(Exito, Boton(navegador, pagina, "btnAgregarCargo", "drpArea", CStr(idArea), "txtNombreCargo", cargo, "txtDescripcionCargo", "Cargo de prueba"))

            ' A second post with the same name and area must be refused with the error class and
            ' leave a single row.
            Dim repetido As String = Boton(navegador, navegador.Obtener("Configuracion/EditarCargo.aspx?IdEmpresa=" & Empresa), "btnAgregarCargo",
                                           "drpArea", CStr(idArea), "txtNombreCargo", cargo, "txtDescripcionCargo", "Otro")
            Assert.DoesNotContain(Exito, repetido)
            Assert.Contains("class=""error""", repetido)
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM Cargo WHERE idArea = @a AND nombreCargo = @n", New CmdParameter("@a", idArea), New CmdParameter("@n", cargo)))

            lista = navegador.Obtener("Configuracion/ListarCargos.aspx?IdEmpresa=" & Empresa)
            Assert.Contains(cargo, lista)
            Dim edicion As String = Pulsar(navegador, lista, EnFila(lista, cargo, "lnkEditar"))
            Assert.Contains(cargo, edicion)
            Assert.Contains(Exito, Boton(navegador, edicion, "btnAgregarCargo", "drpArea", CStr(idArea), "txtNombreCargo", cargo & " editado", "txtDescripcionCargo", "Cargo editado"))
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM Cargo WHERE idArea = @a AND nombreCargo = @n", New CmdParameter("@a", idArea), New CmdParameter("@n", cargo & " editado")))

            lista = navegador.Obtener("Configuracion/ListarCargos.aspx?IdEmpresa=" & Empresa)
            ' After deletion no position is left in the area, counting by area id.
            Dim sinCargo As String = Pulsar(navegador, lista, EnFila(lista, cargo, "lnkEliminar"))
            Assert.DoesNotContain(cargo, sinCargo)
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM Cargo WHERE idArea = @a", New CmdParameter("@a", idArea)))
        Finally
            ' Positions are removed before the area that holds them.
            Ejecutar("DELETE FROM Cargo WHERE idArea = @a", New CmdParameter("@a", idArea))
            BorrarArea(idArea)
        End Try
    End Sub

    ''' <summary>
    ''' Saves an employee with one e-mail address and adds a second one. It checks that repeating an
    ''' address is refused, then removes only the second address.
    ''' </summary>
    <Fact>
    Public Sub FuncionarioConSusCorreosSeGuarda()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim funcionario As String = Unico("Funcionario")
        ' The address is made unique with ten hex characters of a new Guid. The second address
        ' prefixes it with "o", so it differs from the first but contains it.
        Dim correo As String = "f" & Guid.NewGuid().ToString("N").Substring(0, 10) & "@ejemplo.com"
        Dim otro As String = "o" & correo
        Dim idArea As Integer = CrearArea(Unico("Area F"))
        Dim cargo As String = Unico("Cargo F")
        ' The position is inserted directly into a new area, so it can appear only once that area
        ' is chosen.
        Ejecutar("INSERT INTO Cargo (idEmpresa, idArea, nombreCargo, descripcionCargo) VALUES (@e, @a, @n, 'Cargo de prueba')",
                 New CmdParameter("@e", Empresa), New CmdParameter("@a", idArea), New CmdParameter("@n", cargo))
        Dim idCargo As Integer = CInt(Escalar("SELECT idCargo FROM Cargo WHERE nombreCargo = @n", New CmdParameter("@n", cargo)))
        Try
            Dim pagina As String = navegador.Obtener("Configuracion/EditarFuncionario.aspx?IdEmpresa=" & Empresa)
            ' Before an area is picked, the page must not offer the new position.
            Assert.DoesNotContain(cargo, pagina)
            ' Simulates the autopostback of the area dropdown, using its name as the page spells
            ' it. The page returned must now offer the position.
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", P & "drpDepenedencia"}, {"__EVENTARGUMENT", ""}, {P & "drpDepenedencia", CStr(idArea)}})
            Assert.Contains(cargo, pagina)
            ' The employee is saved with area, position, name and the first address, and the page
            ' must show that address.
            Dim guardado As String = Boton(navegador, pagina, "btnAceptar", "drpDepenedencia", CStr(idArea), "drpCargo", CStr(idCargo),
                                           "txtFuncionario", funcionario, "txtCorreo", correo)
            Assert.Contains(Exito, guardado)
            Assert.Contains(correo, guardado)
            Dim idFuncionario As Integer = CInt(Escalar("SELECT idFuncionario FROM Funcionario WHERE nombreFuncionario = @n AND idCargo = @c",
                                                        New CmdParameter("@n", funcionario), New CmdParameter("@c", idCargo)))

            Dim nuevoCorreo As String = Boton(navegador, guardado, "btnCorreo")
            Assert.EndsWith("/Configuracion/EditarCorreo.aspx", navegador.Direccion.AbsolutePath)
            ' Repeating the first address for the same employee must be refused.
            Dim repetido As String = Boton(navegador, nuevoCorreo, "btnAceptar", "txtCorreo", correo)
            Assert.DoesNotContain(Exito, repetido)
            Assert.Contains("class=""error""", repetido)
            ' The second address is accepted, which leaves two rows for the employee.
            Assert.Contains(Exito, Boton(navegador, repetido, "btnAceptar", "txtCorreo", otro))
            Assert.Equal(2L, Contar("SELECT COUNT(*) FROM Correo WHERE idFuncionario = @f", New CmdParameter("@f", idFuncionario)))

            Dim ficha As String = navegador.Obtener("Configuracion/EditarFuncionario.aspx?IdFuncionario=" & idFuncionario & "&IdEmpresa=" & Empresa)
            Assert.Contains(otro, ficha)
            ' The searched text includes the tag ends, so it matches the cell whose whole text is
            ' the second address.
            Pulsar(navegador, ficha, EnFila(ficha, ">" & otro & "<", "lnkEliminar"))
            ' Only the second address is deleted and the first remains, so one row is left.
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM Correo WHERE idFuncionario = @f AND direccionCorreo = @c", New CmdParameter("@f", idFuncionario), New CmdParameter("@c", otro)))
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM Correo WHERE idFuncionario = @f", New CmdParameter("@f", idFuncionario)))
        Finally
            ' Addresses, the position's employees, the position and the area are removed in that
            ' order, each before the row its id points to.
            Ejecutar("DELETE FROM Correo WHERE idFuncionario IN (SELECT idFuncionario FROM Funcionario WHERE idCargo = @c)", New CmdParameter("@c", idCargo))
            Ejecutar("DELETE FROM Funcionario WHERE idCargo = @c", New CmdParameter("@c", idCargo))
            Ejecutar("DELETE FROM Cargo WHERE idCargo = @c", New CmdParameter("@c", idCargo))
            BorrarArea(idArea)
        End Try
    End Sub

    ''' <summary>
    ''' Creates a process type and uses it in a new process, checking the duplicate refusal and the
    ''' name search. The process is deleted before its type.
    ''' </summary>
    <Fact>
    Public Sub TipoDeProcesoYProcesoSeCreanYEliminan()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim tipo As String = Unico("Tipo")
        Dim proceso As String = Unico("Proceso")
        Try
            Dim tipos As String = navegador.Obtener("Configuracion/ListarTiposProceso.aspx?IdEmpresa=" & Empresa)
            Dim pagina As String = Boton(navegador, tipos, "btnAgregarTipo")
            Assert.EndsWith("/Configuracion/EditarTipoMacro.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(Exito, Boton(navegador, pagina, "btnAgregarTipo", "txtNombreTipo", tipo))
            Dim idTipo As Integer = CInt(Escalar("SELECT idTipoMacro FROM TipoMacroproceso WHERE idEmpresa = @e AND nombreTipo = @n",
                                                 New CmdParameter("@e", Empresa), New CmdParameter("@n", tipo)))

            Dim procesos As String = navegador.Obtener("Configuracion/ListarProcesos.aspx?IdEmpresa=" & Empresa)
            pagina = Boton(navegador, procesos, "btnAgregar")
            Assert.EndsWith("/Configuracion/EditarProceso.aspx", navegador.Direccion.AbsolutePath)
            ' The new type must already be offered in the process form.
            Assert.Contains(tipo, pagina)
            Assert.Contains(Exito, Boton(navegador, pagina, "btnAceptar", "txtProceso", proceso, "txtDetalleProceso", "Detalle de prueba", "drpTipoProceso", CStr(idTipo)))
            ' The same description and type posted again must be refused, leaving one process row.
            Dim repetido As String = Boton(navegador, navegador.Obtener("Configuracion/EditarProceso.aspx?IdEmpresa=" & Empresa), "btnAceptar",
                                           "txtProceso", proceso, "txtDetalleProceso", "Otro", "drpTipoProceso", CStr(idTipo))
            Assert.DoesNotContain(Exito, repetido)
            Assert.Contains("class=""error""", repetido)
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM ProcesoEmpresa WHERE idEmpresa = @e AND descripcionProceso = @n", New CmdParameter("@e", Empresa), New CmdParameter("@n", proceso)))

            procesos = navegador.Obtener("Configuracion/ListarProcesos.aspx?IdEmpresa=" & Empresa)
            Assert.Contains(proceso, procesos)
            ' The search by name posts the value of the criterion the page shows as "Nombre".
            Dim porNombre As String = Regex.Match(procesos, "value=""([^""]*)"" /><label for=""[^""]*"">Nombre<").Groups(1).Value
            ' A search for the name must find the process, and a search for another unique text
            ' must not show it.
            Assert.Contains(proceso, Boton(navegador, procesos, "btnBuscar", "rblCriterio", porNombre, "txtCriterio", proceso))
            Assert.DoesNotContain(proceso, Boton(navegador, procesos, "btnBuscar", "rblCriterio", porNombre, "txtCriterio", Unico("Ninguno")))
            ' The delete click is posted from the unfiltered list, not from a search result.
            Assert.DoesNotContain(proceso, Pulsar(navegador, procesos, EnFila(procesos, proceso, "lnkEliminar")))
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM ProcesoEmpresa WHERE descripcionProceso = @n", New CmdParameter("@n", proceso)))

            tipos = navegador.Obtener("Configuracion/ListarTiposProceso.aspx?IdEmpresa=" & Empresa)
            ' The type is deleted only after its process has gone.
            Assert.DoesNotContain(tipo, Pulsar(navegador, tipos, EnFila(tipos, tipo, "lnkEliminar")))
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM TipoMacroproceso WHERE idTipoMacro = @t", New CmdParameter("@t", idTipo)))
        Finally
            Ejecutar("DELETE FROM ProcesoEmpresa WHERE descripcionProceso = @n", New CmdParameter("@n", proceso))
            Ejecutar("DELETE FROM TipoMacroproceso WHERE nombreTipo = @n", New CmdParameter("@n", tipo))
        End Try
    End Sub

    ''' <summary>
    ''' Creates a zone, checks that the same name is refused, renames the zone and deletes it.
    ''' </summary>
    <Fact>
    Public Sub ZonaSeCreaEditaYElimina()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim zona As String = Unico("Zona")
        Try
            Dim lista As String = navegador.Obtener("Configuracion/ListarZonas.aspx?IdEmpresa=" & Empresa)
            Dim pagina As String = Boton(navegador, lista, "btnAgregarZona")
            Assert.EndsWith("/Configuracion/EditarZona.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(Exito, Boton(navegador, pagina, "btnAgregarZona", "txtNombreZona", zona))
            ' A second post of the same name must be refused and leave a single row for the
            ' company.
            Dim repetida As String = Boton(navegador, navegador.Obtener("Configuracion/EditarZona.aspx?IdEmpresa=" & Empresa), "btnAgregarZona", "txtNombreZona", zona)
            Assert.DoesNotContain(Exito, repetida)
            Assert.Contains("class=""error""", repetida)
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM ZonaGeografica WHERE idEmpresa = @e AND nombreZona = @n", New CmdParameter("@e", Empresa), New CmdParameter("@n", zona)))

            lista = navegador.Obtener("Configuracion/ListarZonas.aspx?IdEmpresa=" & Empresa)
            Dim edicion As String = Pulsar(navegador, lista, EnFila(lista, zona, "lnkEditar"))
            Assert.Contains(zona, edicion)
            Assert.Contains(Exito, Boton(navegador, edicion, "btnAgregarZona", "txtNombreZona", zona & " editada"))
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM ZonaGeografica WHERE nombreZona = @n", New CmdParameter("@n", zona & " editada")))

            lista = navegador.Obtener("Configuracion/ListarZonas.aspx?IdEmpresa=" & Empresa)
            Assert.DoesNotContain(zona, Pulsar(navegador, lista, EnFila(lista, zona, "lnkEliminar")))
            ' The prefix count covers both the original and the renamed zone.
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM ZonaGeografica WHERE nombreZona LIKE @n", New CmdParameter("@n", zona & "%")))
        Finally
            Ejecutar("DELETE FROM ZonaGeografica WHERE nombreZona LIKE @n", New CmdParameter("@n", zona & "%"))
        End Try
    End Sub

    ''' <summary>
    ''' Bulk-loads zones from XML and checks that a file posted as Excel and an XML without the
    ''' company column are both refused. It then switches the table to areas and loads one whose
    ''' tieneOficinas cell is empty.
    ''' </summary>
    <Fact>
    Public Sub CargaMasivaXmlCreaZonas()
        Dim navegador As SitioTests.Navegador = Ingresar()
        ' The code is "X" plus eight hex characters of a new Guid, and every loaded row is found
        ' and cleaned up by it.
        Dim codigo As String = "X" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' One record holding the company code, the zone code and the zone name, each as a named
        ' column element.
        Dim xml As String = "<?xml version=""1.0"" encoding=""utf-8""?><tabla><registro><columna nombre=""codigoEmpresa"">EMP1</columna>" &
                            "<columna nombre=""codigoZona"">" & codigo & "</columna><columna nombre=""nombreZona"">Zona " & codigo & "</columna></registro></tabla>"
        Try
            Dim pagina As String = navegador.Obtener("Configuracion/CargarDatos.aspx?Tabla=ZonaGeografica&IdEmpresa=" & Empresa)
            ' The page for the ZonaGeografica table lists that table's columns, codigoZona among
            ' them.
            Assert.Contains("codigoZona", pagina)

            ' The XML is posted with the Excel option chosen, so the load must fail with an error
            ' and add no zone.
            Dim sinHoja As String = Cargar(navegador, pagina, "rdoExcel", xml)
            Assert.DoesNotContain(Exito, sinHoja)
            Assert.Contains("class=""error""", sinHoja)
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM ZonaGeografica WHERE codigo = @c", New CmdParameter("@c", codigo)))

            ' A file without the company column is refused with the load's message.
            Dim sinEmpresa As String = Cargar(navegador, sinHoja, "rdoXML", xml.Replace("<columna nombre=""codigoEmpresa"">EMP1</columna>", ""))
            Assert.DoesNotContain(Exito, sinEmpresa)
            Assert.Contains("class=""error""", sinEmpresa)
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM ZonaGeografica WHERE codigo = @c", New CmdParameter("@c", codigo)))

            ' The same file posted with the XML option loads. The zone is then found by company
            ' and code, carrying the name given in the file.
            Assert.Contains(Exito, Cargar(navegador, sinHoja, "rdoXML", xml))
            Assert.Equal("Zona " & codigo, CStr(Escalar("SELECT nombreZona FROM ZonaGeografica WHERE idEmpresa = @e AND codigo = @c",
                                                         New CmdParameter("@e", Empresa), New CmdParameter("@c", codigo))))

            ' An area whose tieneOficinas cell is left empty loads, with the default office named after it.
            Dim areas As String = navegador.Enviar(Actual(navegador), sinHoja, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", P & "drpTabla"}, {"__EVENTARGUMENT", ""}, {P & "drpTabla", "AreaOrganizacional"}})
            Assert.Contains("tieneOficinas", areas)
            ' The record has interna set to 1 and tieneOficinas as an empty element.
            Dim xmlArea As String = "<?xml version=""1.0"" encoding=""utf-8""?><tabla><registro><columna nombre=""codigoEmpresa"">EMP1</columna>" &
                                    "<columna nombre=""codigoArea"">" & codigo & "</columna><columna nombre=""nombreArea"">Area " & codigo & "</columna>" &
                                    "<columna nombre=""descripcionArea"">Área de prueba</columna><columna nombre=""interna"">1</columna>" &
                                    "<columna nombre=""tieneOficinas""></columna></registro></tabla>"
            Assert.Contains(Exito, Cargar(navegador, areas, "rdoXML", xmlArea))
            ' The office is matched by the area's code and by a name equal to the area name from
            ' the file.
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM Oficina o JOIN AreaOrganizacional a ON a.idArea = o.idArea WHERE a.codigo = @c AND o.nombreOficina = @n",
                                    New CmdParameter("@c", codigo), New CmdParameter("@n", "Area " & codigo)))
        Finally
            ' Zones, offices and areas carrying the test code are removed, offices before their
            ' areas.
            Ejecutar("DELETE FROM ZonaGeografica WHERE codigo = @c", New CmdParameter("@c", codigo))
            Ejecutar("DELETE FROM Oficina WHERE idArea IN (SELECT idArea FROM AreaOrganizacional WHERE codigo = @c)", New CmdParameter("@c", codigo))
            Ejecutar("DELETE FROM AreaOrganizacional WHERE codigo = @c", New CmdParameter("@c", codigo))
        End Try
    End Sub

    ''' <summary>
    ''' Adds an employee from the list page and checks the no-address message, then saves with an
    ''' address. It then lists, searches by an invalid code and by name, opens and deletes the
    ''' employee.
    ''' </summary>
    <Fact>
    Public Sub FuncionarioGuardadoSeListaBuscaYElimina()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim funcionario As String = Unico("Funcionario L")
        Dim idArea As Integer = CrearArea(Unico("Area L"))
        Dim cargo As String = Unico("Cargo L")
        Ejecutar("INSERT INTO Cargo (idEmpresa, idArea, nombreCargo, descripcionCargo) VALUES (@e, @a, @n, 'Cargo de prueba')",
                 New CmdParameter("@e", Empresa), New CmdParameter("@a", idArea), New CmdParameter("@n", cargo))
        Dim idCargo As Integer = CInt(Escalar("SELECT idCargo FROM Cargo WHERE nombreCargo = @n", New CmdParameter("@n", cargo)))
        Try
            Dim lista As String = navegador.Obtener("Configuracion/ListarFuncionario.aspx?IdEmpresa=" & Empresa)
            Dim pagina As String = Boton(navegador, lista, "btnAgregarFuncionario")
            Assert.EndsWith("/Configuracion/EditarFuncionario.aspx", navegador.Direccion.AbsolutePath)
            pagina = navegador.Enviar(Actual(navegador), pagina, New Dictionary(Of String, String) From {
                {"__EVENTTARGET", P & "drpDepenedencia"}, {"__EVENTARGUMENT", ""}, {P & "drpDepenedencia", CStr(idArea)}})
            ' Posted without an address, the page must report that the employee has no registered
            ' e-mail.
            Dim sinCorreo As String = Boton(navegador, pagina, "btnAceptar", "drpDepenedencia", CStr(idArea), "drpCargo", CStr(idCargo), "txtFuncionario", funcionario)
            Assert.Contains("El funcionario no tiene un correo electrónico registrado.", sinCorreo)
            ' Posted again with a fresh unique address, the save succeeds.
            Dim guardado As String = Boton(navegador, sinCorreo, "btnAceptar", "drpDepenedencia", CStr(idArea), "drpCargo", CStr(idCargo),
                                           "txtFuncionario", funcionario, "txtCorreo", "l" & Guid.NewGuid().ToString("N").Substring(0, 10) & "@ejemplo.com")
            Assert.Contains(Exito, guardado)

            lista = Boton(navegador, guardado, "btnVolver")
            Assert.EndsWith("/Configuracion/ListarFuncionario.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(funcionario, lista)
            ' Searching by code with the non-numeric "abc" must show the invalid-code message and
            ' list no employee.
            Dim invalido As String = Boton(navegador, lista, "btnBuscar", "rblCriterio", "codigo", "txtCriterio", "abc")
            Assert.Contains("El código no es válido.", invalido)
            Assert.DoesNotContain(funcionario, invalido)
            ' The search by name is posted from the page that showed the invalid-code message.
            Dim hallado As String = Boton(navegador, invalido, "btnBuscar", "rblCriterio", "nombre", "txtCriterio", funcionario)
            Assert.Contains(funcionario, hallado)
            Assert.Contains(funcionario, Pulsar(navegador, hallado, EnFila(hallado, funcionario, "lnkEditar")))
            Assert.EndsWith("/Configuracion/EditarFuncionario.aspx", navegador.Direccion.AbsolutePath)

            lista = navegador.Obtener("Configuracion/ListarFuncionario.aspx?IdEmpresa=" & Empresa)
            ' Deleting must leave no employee under the position, counting by position id.
            Assert.DoesNotContain(funcionario, Pulsar(navegador, lista, EnFila(lista, funcionario, "lnkEliminar")))
            Assert.Equal(0L, Contar("SELECT COUNT(*) FROM Funcionario WHERE idCargo = @c", New CmdParameter("@c", idCargo)))
        Finally
            Ejecutar("DELETE FROM Correo WHERE idFuncionario IN (SELECT idFuncionario FROM Funcionario WHERE idCargo = @c)", New CmdParameter("@c", idCargo))
            Ejecutar("DELETE FROM Funcionario WHERE idCargo = @c", New CmdParameter("@c", idCargo))
            Ejecutar("DELETE FROM Cargo WHERE idCargo = @c", New CmdParameter("@c", idCargo))
            BorrarArea(idArea)
        End Try
    End Sub

    ''' <summary>
    ''' Creates a macroprocess and checks the duplicate refusal. It then adds a second one whose
    ''' name extends the first, edits the first and deletes it, leaving only the second.
    ''' </summary>
    <Fact>
    Public Sub MacroprocesoGuardadoSeListaEditaYElimina()
        Dim navegador As SitioTests.Navegador = Ingresar()
        Dim macro As String = Unico("Macroproceso")
        Try
            Dim lista As String = navegador.Obtener("Configuracion/ListarMacroprocesos.aspx?IdEmpresa=" & Empresa)
            Dim pagina As String = Boton(navegador, lista, "btnAgregarMacroproceso")
            Assert.EndsWith("/Configuracion/EditarMacroproceso.aspx", navegador.Direccion.AbsolutePath)
            Dim guardado As String = Boton(navegador, pagina, "btnAgregarMacroproceso", "txtDescripcionMacroproceso", macro, "txtDetalleMacroproceso", "Detalle de prueba")
            Assert.Contains(Exito, guardado)
            ' A second post with the same description must be refused with the error class.
            Dim repetido As String = Boton(navegador, navegador.Obtener("Configuracion/EditarMacroproceso.aspx?IdEmpresa=" & Empresa), "btnAgregarMacroproceso",
                                           "txtDescripcionMacroproceso", macro, "txtDetalleMacroproceso", "Otro")
            Assert.DoesNotContain(Exito, repetido)
            Assert.Contains("class=""error""", repetido)

            lista = navegador.Obtener("Configuracion/EditarMacroproceso.aspx?IdEmpresa=" & Empresa)
            ' The second macroprocess, named with " 2" appended, is saved, and its back button
            ' returns to the list.
            lista = Boton(navegador, Boton(navegador, lista, "btnAgregarMacroproceso", "txtDescripcionMacroproceso", macro & " 2", "txtDetalleMacroproceso", "Otro"), "btnVolver")
            Assert.EndsWith("/Configuracion/ListarMacroprocesos.aspx", navegador.Direccion.AbsolutePath)
            Assert.Contains(macro, lista)
            ' The name alone would also match the " 2" row, since it is a prefix of that name.
            ' With the tag ends it matches only the cell holding exactly the first name.
            Dim edicion As String = Pulsar(navegador, lista, EnFila(lista, ">" & macro & "<", "lnkEditar"))
            Assert.Contains(Exito, Boton(navegador, edicion, "btnAgregarMacroproceso", "txtDescripcionMacroproceso", macro & " editado", "txtDetalleMacroproceso", "Detalle editado"))
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM Macroproceso WHERE idEmpresa = @e AND descripcionMacroproceso = @n", New CmdParameter("@e", Empresa), New CmdParameter("@n", macro & " editado")))

            lista = navegador.Obtener("Configuracion/ListarMacroprocesos.aspx?IdEmpresa=" & Empresa)
            Assert.DoesNotContain(macro & " editado", Pulsar(navegador, lista, EnFila(lista, macro & " editado", "lnkEliminar")))
            ' Of the names starting with the prefix, only the " 2" macroprocess remains, so the
            ' count is 1.
            Assert.Equal(1L, Contar("SELECT COUNT(*) FROM Macroproceso WHERE descripcionMacroproceso LIKE @n", New CmdParameter("@n", macro & "%")))
        Finally
            Ejecutar("DELETE FROM Macroproceso WHERE descripcionMacroproceso LIKE @n", New CmdParameter("@n", macro & "%"))
        End Try
    End Sub

    ''' <summary>Clicks a LinkButton (or grid command) as __doPostBack does.</summary>

    ''' <summary>Posts the form with the given fields (names without the content prefix) and the button pressed.</summary>

    ''' <summary>The name of the control <paramref name="id"/> in the grid row that shows <paramref name="texto"/>.</summary>

    ''' <summary>Posts CargarDatos as multipart/form-data with the file, in the navigator's session.</summary>
    Private Shared Function Cargar(ByVal navegador As SitioTests.Navegador, ByVal pagina As String, ByVal tipo As String, ByVal contenido As String) As String
        ' The multipart boundary is built from a new Guid, so it cannot occur inside the posted
        ' fields or file.
        Dim separador As String = "----" & Guid.NewGuid().ToString("N")
        Dim cuerpo As New StringBuilder()
        Dim campos As New Dictionary(Of String, String)
        ' Collects the page's hidden inputs, such as view state, with their values HTML-decoded.
        ' The regex expects the attributes in the order type, name, id, value.
        For Each oculto As Match In Regex.Matches(pagina, "<input type=""hidden"" name=""([^""]+)"" id=""[^""]*"" value=""([^""]*)""")
            campos(oculto.Groups(1).Value) = WebUtility.HtmlDecode(oculto.Groups(2).Value)
        Next
        ' The table dropdown posts the value of the first option marked as selected in the page.
        campos(P & "drpTabla") = Regex.Match(pagina, "<option selected=""selected"" value=""([^""]*)""").Groups(1).Value
        ' grupo carries the radio value passed in, rdoExcel or rdoXML, and btnCargar names the
        ' button pressed.
        campos(P & "grupo") = tipo
        campos(P & "btnCargar") = "Cargar"
        ' Each field becomes its own form-data part, with its name in Content-Disposition followed
        ' by a blank line and the value.
        For Each campo In campos
            cuerpo.Append("--" & separador & vbCrLf & "Content-Disposition: form-data; name=""" & campo.Key & """" & vbCrLf & vbCrLf & campo.Value & vbCrLf)
        Next
        ' The file part is posted as fuArchivo with filename zonas.xml and type text/xml, whatever
        ' table is chosen. The closing boundary ends with "--".
        cuerpo.Append("--" & separador & vbCrLf & "Content-Disposition: form-data; name=""" & P & "fuArchivo""; filename=""zonas.xml""" & vbCrLf &
                      "Content-Type: text/xml" & vbCrLf & vbCrLf & contenido & vbCrLf & "--" & separador & "--" & vbCrLf)
        ' The post goes to the navigator's current address, including its query, so the page
        ' receives the table and company it was opened with.
        Dim pedido As HttpWebRequest = CType(WebRequest.Create(New Uri(navegador.Direccion, navegador.Direccion.PathAndQuery)), HttpWebRequest)
        pedido.Method = "POST"
        pedido.ContentType = "multipart/form-data; boundary=" & separador
        ' Sharing the navigator's cookies keeps the post in the same logged-in session.
        pedido.CookieContainer = navegador.Galletas
        Dim datos As Byte() = Encoding.UTF8.GetBytes(cuerpo.ToString())
        Using flujo As Stream = pedido.GetRequestStream()
            flujo.Write(datos, 0, datos.Length)
        End Using
        ' GetResponse throws a WebException on an error status, so a server failure fails the test
        ' instead of returning a page.
        Using respuesta As HttpWebResponse = CType(pedido.GetResponse(), HttpWebResponse)
            Using lector As New StreamReader(respuesta.GetResponseStream(), Encoding.UTF8)
                Return lector.ReadToEnd()
            End Using
        End Using
    End Function

    Private Shared Function CrearZona(ByVal nombre As String) As Integer
        ' Inserts a zone for the company and returns its id looked up by the unique name.
        Ejecutar("INSERT INTO ZonaGeografica (nombreZona, idEmpresa) VALUES (@n, @e)", New CmdParameter("@n", nombre), New CmdParameter("@e", Empresa))
        Return CInt(Escalar("SELECT idZona FROM ZonaGeografica WHERE nombreZona = @n", New CmdParameter("@n", nombre)))
    End Function

    Private Shared Function CrearArea(ByVal nombre As String) As Integer
        ' Inserts an area for the company marked internal and with offices, and returns its id
        ' looked up by the unique name.
        Ejecutar("INSERT INTO AreaOrganizacional (idEmpresa, nombreArea, descripcionArea, interna, tieneOficinas) VALUES (@e, @n, 'Área de prueba', true, true)",
                 New CmdParameter("@e", Empresa), New CmdParameter("@n", nombre))
        Return CInt(Escalar("SELECT idArea FROM AreaOrganizacional WHERE nombreArea = @n", New CmdParameter("@n", nombre)))
    End Function

    Private Shared Sub BorrarArea(ByVal idArea As Integer)
        ' Deletes only the area row; callers remove the area's positions and their dependants
        ' first.
        Ejecutar("DELETE FROM AreaOrganizacional WHERE idArea = @a", New CmdParameter("@a", idArea))
    End Sub

End Class
