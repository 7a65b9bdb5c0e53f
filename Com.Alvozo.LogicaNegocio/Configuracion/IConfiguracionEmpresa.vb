' Declares the contract for a company's organisational setup: the company record and its
' evaluation method, company types and economic sectors, macroprocesses and their types,
' geographic zones, areas, offices, job positions, staff and their e-mail addresses, users and
' profiles, session data and company processes. Each entity is exchanged as a typed dataset from
' Com.Alvozo.Datos. Most lists are keyed by company, but offices are listed by area, e-mails by
' staff member, and positions by either company or area. Single rows are loaded and deleted by
' their own id.
Imports System.Data.SqlClient
Imports Com.Alvozo.Datos

Namespace Configuracion
Public Interface IConfiguracionEmpresa

    '-- Gestiona empresas
    Function ConsultarEmpresa() As DsEmpresa.tblEmpresaDataTable
    ''' <summary>
    ''' Declares no return type, so it returns Object; GuardarFuncionario, GuardarCorreo and
    ''' GuardarProceso do the same, while the area and user saves return Integer.
    ''' </summary>
    Function GuardarEmpresa(ByVal empresa As DsEmpresa)
    ''' <summary>
    ''' Takes a company id and a method id. CargarMetodo loads one method, ObtenerMetodo lists them,
    ''' and ObtenerNombreMetodoPorEmpresa reads a company's method through a DsEmpresa dataset.
    ''' </summary>
    Sub ActualizarMetodo(ByVal IdEmpresa As Integer, ByVal idMetodo As Integer)
    Function CargarEmpresa(ByVal IdEmpresa As Integer) As DsEmpresa
    Sub EliminarEmpresa(ByVal IdEmpresa As Integer)

    Function ConsultarTipoEmpresasPoridTipoEmpresa(ByVal idTipoEmpresa As Integer) As DsTipoEmpresa
    Sub GuardarTipoEmpresa(ByVal tipoE As DsTipoEmpresa)
    Sub GuardarSectorEconomico(ByVal tipoE As DsSectorEconomico)
    Function CargarSectorEconomico(ByVal idSectorE As Integer) As DsSectorEconomico
    Function ConsultarSectorEconomico() As DsSectorEconomico
    Function ConsultarMacroprocesos(ByVal IdEmpresa As Integer) As DsMacroproceso
    ''' <summary>
    ''' Returns only the macroprocess-type table, not its whole dataset, like ConsultarEmpresa
    ''' above.
    ''' </summary>
    Function ObtenerTipoMacroproceso(ByVal idEmpresa As Integer) As DsTipoMacroproceso.TblTipoMacroprocesoDataTable
    Function CargarTipoMacroproceso(ByVal IdTipoMacroproceso As Integer) As DsTipoMacroproceso
    Sub GuardarMacroproceso(ByVal macroproceso As DsMacroproceso)
    Function CargarMacroproceso(ByVal IdMacroproceso As Integer) As DsMacroproceso
    Sub EliminarMacroproceso(ByVal IdMacroproceso As Integer)
    Function ConsultarZonas(ByVal IdEmpresa As Integer) As DsZonaGeografica
    Function CargarZona(ByVal IdZona As Integer) As DsZonaGeografica
    Sub GuardarZona(ByVal zona As DsZonaGeografica)
    Sub EliminarZonaGeografica(ByVal idZona As Integer)
    ''' <summary>
    ''' The parameter named zona carries a DsTipoMacroproceso dataset, not a zone.
    ''' </summary>
    Sub GuardarTipoMacroproceso(ByVal zona As DsTipoMacroproceso)

    Function ConsultarAreas(ByVal IdEmpresa As Integer) As DsAreaOrganizacional
    Function ConsultarFuncionarios(ByVal IdEmpresa As Integer) As DsFuncionario
    Function ConsultarTipoEmpresa() As DsTipoEmpresa
    Function CargarMetodo(ByVal IdMetodo As Integer) As DsMetodoEvaluacion
    Function ObtenerMetodo() As DsMetodoEvaluacion
    Function CargarAreaOrganizacional(ByVal IdArea As Integer) As DsAreaOrganizacional
    Function GuardarAreaOrganizacional(ByVal area As DsAreaOrganizacional) As Integer
    ''' <summary>
    ''' Area deletion also needs a user id, while the position, staff, office, e-mail and user
    ''' deletes take only the record id.
    ''' </summary>
    Sub EliminarAreaOrganizacional(ByVal IdArea As Integer, ByVal idUsuario As Integer)
    Function BuscarAreaPorIdentificador(ByVal idArea As Integer, ByVal idEmpresa As Integer) As DsAreaOrganizacional
    ''' <summary>
    ''' Name searches put the text first and the company second, unlike BuscarProcesoPorDescripcion,
    ''' which takes the company first.
    ''' </summary>
    Function BuscarAreaPorNombre(ByVal nombre As String, ByVal idEmpresa As Integer) As DsAreaOrganizacional

    Function ConsultarCargos(ByVal IdEmpresa As Integer) As DsCargo
    Function ConsultarCargoPoridArea(ByVal idArea As Integer) As DsCargo
    Sub EliminarCargo(ByVal idCargo As Integer)
    Function BuscarCargoPorIdentificador(ByVal idCargo As Integer, ByVal idEmpresa As Integer) As DsCargo
    Function BuscarCargoPorNombre(ByVal nombre As String, ByVal idEmpresa As Integer) As DsCargo
    ''' <summary>
    ''' Saves a staff member together with a DsCorreo dataset in one call; GuardarCorreo saves
    ''' e-mail data on its own.
    ''' </summary>
    Function GuardarFuncionario(ByVal funcionario As DsFuncionario, ByVal correo As DsCorreo)
    Function ConsultarFuncionario(ByVal IdFuncionario As Integer) As DsFuncionario
    Function BuscarFuncionarioPorIdentificador(ByVal idFuncionario As Integer) As DsFuncionario
    Function BuscarFuncionarioPorNombre(ByVal nombreFuncionario As String, ByVal idEmpresa As Integer) As DsFuncionario
    Sub EliminarFuncionario(ByVal idFuncionario As Integer)
    Function GuardarCorreo(ByVal correo As DsCorreo)
    Function ConsultarCorreos(ByVal IdFuncionario As Integer) As DsCorreo
    Function ConsultarCorreoPorIdCorreo(ByVal idCorreo As Integer) As DsCorreo
    Sub EliminarCorreo(ByVal idCorreo As Integer)
    Function CargarCargo(ByVal idCargo As Integer) As DsCargo
    Sub Guardarcargo(ByVal cargo As DsCargo)

    Function ObtenerNombreFuncionarioPorIdCorreo(ByVal idCorreo As Integer) As DsFuncionario
    Function ObtenerNombreMetodoPorEmpresa(ByVal IdEmpresa As Integer) As DsEmpresa
    Function ConsultarFuncionariosPorIdCargo(ByVal idCargo As Integer) As DsFuncionario

    Sub GuardarOficina(ByVal oficina As DsOficina)
    Function CargarOficina(ByVal IdOficina As Integer) As DsOficina
    Function ConsultarOficinas(ByVal idArea As Integer) As DsOficina
    Sub EliminarOficina(ByVal idOficina As Integer)
    ''' <summary>
    ''' Office lookups and lists are scoped by area id rather than company id.
    ''' </summary>
    Function BuscarOficinaPorIdentificador(ByVal idOficina As Integer, ByVal idArea As Integer) As DsOficina
    Function BuscarOficinaPorNombre(ByVal nombreOficina As String, ByVal idArea As Integer) As DsOficina
    Sub ActualizarAreaTieneOficina(ByVal idArea As Integer)
    Function ConsultarOficinasRealesYFicticias(ByVal idArea As Integer) As DsOficina

    Sub EliminarTipoProceso(ByVal idTipoProceso As Integer)

    Function GuardarUsuario(ByVal Usuario As DsUsuario) As Integer
    Function ConsultarUsuarios() As DsUsuario
    Function ConsultarUsuarioPoridUsuario(ByVal idUsuario As Integer) As DsUsuario
    Function ConsultarUsuarioPoridEmpresa(ByVal idEmpresa As Integer) As DsUsuario
    ''' <summary>
    ''' Parameters without ByVal, here and in EliminarUsuario, are still passed by value, which is
    ''' the Visual Basic default.
    ''' </summary>
    Function ConsultarUsuarioPorLogin(login As String) As DsUsuario
    Sub EliminarUsuario(id As Integer)
    Function ConsultarPerfiles() As DsPerfil

    ''' <summary>
    ''' Takes no arguments; GuardarDatosSesionEmpresa writes the same DsSesionEmpresa shape back.
    ''' </summary>
    Function DatosSesionEmpresa() As DsSesionEmpresa
    Sub GuardarDatosSesionEmpresa(ByVal datos As DsSesionEmpresa)

    Function ConsultarProcesosPorEmpresa(ByVal idEmpresa As Integer) As DsProcesoEmpresa
    Sub EliminarProcesoDeEmpresa(ByVal idProcesoEmpresa As Integer)
    Function ConsultarProcesoPorIdProcesoEmpresa(ByVal idProcesoEmpresa As Integer) As DsProcesoEmpresa
    Function GuardarProceso(ByVal proceso As DsProcesoEmpresa)

    Function BuscarProcesoPorIdProcesoEmpresa(ByVal idProcesoEmpresa As Integer, ByVal idEmpresa As Integer) As DsProcesoEmpresa
    Function BuscarProcesoPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcionProceso As String) As DsProcesoEmpresa
    Function ConsultarDatosOficinaAndArea(ByVal idOficina As Integer) As DsOficina
    ''' <summary>
    ''' Visual Basic names are case-insensitive, so callers may write this as
    ''' ConsultarFuncionariosPorArea.
    ''' </summary>
    Function consultarFuncionariosPorArea(ByVal idArea As Integer) As DsFuncionario

End Interface
End Namespace
