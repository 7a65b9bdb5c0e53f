' Exposes the company-configuration operations of IConfiguracionEmpresa by forwarding each call to
' a gestor for the entity involved: empresa, sector and tipo de empresa, macroproceso and its
' types, zona, area, cargo, funcionario, correo, oficina, usuario and proceso. Each method gets
' its gestor through that type's getInstance, passes its arguments on in the same order and
' returns whatever the gestor returns. The class keeps no fields and no state between calls.
' Nothing here checks an argument or catches an exception, so validation, persistence and errors
' all come from the gestor layer.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocioImpl.GestorConfiguracion

''' <summary>
''' Holds no fields, so any instance behaves the same. Each method fetches its gestor again on every
''' call instead of caching it.
''' </summary>
Public Class ConfiguracionEmpresa
    Implements IConfiguracionEmpresa

#Region "Empresa"
    ''' <summary>
    ''' Returns the tblEmpresa table itself, not the whole DsEmpresa dataset that CargarEmpresa and
    ''' ObtenerNombreMetodoPorEmpresa return.
    ''' </summary>
    Function ConsultarEmpresa() As DsEmpresa.tblEmpresaDataTable Implements IConfiguracionEmpresa.ConsultarEmpresa
        Dim gestor As GestorEmpresa = GestorEmpresa.getInstance
        Return gestor.ConsultarEmpresa()
    End Function

    ''' <summary>
    ''' The save result is typed as Object, unlike GuardarAreaOrganizacional and GuardarUsuario,
    ''' which return Integer. Its content is whatever GestorEmpresa.GuardarEmpresa produces, so
    ''' callers must cast it themselves.
    ''' </summary>
    Function GuardarEmpresa(ByVal empresa As DsEmpresa) As Object Implements IConfiguracionEmpresa.GuardarEmpresa
        Dim gestor As GestorEmpresa = GestorEmpresa.getInstance
        Return gestor.GuardarEmpresa(empresa)
    End Function

    ''' <summary>
    ''' Loads one company by key into a DsEmpresa. Nothing here checks the result for Nothing or
    ''' empty tables, so an unknown IdEmpresa is handled entirely by the gestor.
    ''' </summary>
    Function CargarEmpresa(ByVal IdEmpresa As Integer) As DsEmpresa Implements IConfiguracionEmpresa.CargarEmpresa
        Dim gestor As GestorEmpresa = GestorEmpresa.getInstance
        Return gestor.CargarEmpresa(IdEmpresa)
    End Function

    ''' <summary>
    ''' Passes the deletion straight through with no existence check. Any failure surfaces as an
    ''' exception from the gestor.
    ''' </summary>
    Sub EliminarEmpresa(ByVal IdEmpresa As Integer) Implements IConfiguracionEmpresa.EliminarEmpresa
        Dim gestor As GestorEmpresa = GestorEmpresa.getInstance
        gestor.EliminarEmpresa(IdEmpresa)
    End Sub


    ''' <summary>
    ''' Both keys go to GestorEmpresa in the same order: the company first, then idMetodo. Both are
    ''' Integer, so swapping them at a call site still compiles.
    ''' </summary>
    Sub ActualizarMetodo(ByVal IdEmpresa As Integer, ByVal idMetodo As Integer) Implements IConfiguracionEmpresa.ActualizarMetodo
        Dim gestor As GestorEmpresa = GestorEmpresa.getInstance
        gestor.ActualizarMetodo(IdEmpresa, idMetodo)
    End Sub

#End Region

#Region "Macroproceso"
    ''' <summary>
    ''' Lists macroprocesos for one company. The id is the only filter passed, so any further
    ''' filtering is up to the gestor or the caller.
    ''' </summary>
    Function ConsultarMacroprocesos(ByVal idEmpresa As Integer) As DsMacroproceso Implements IConfiguracionEmpresa.ConsultarMacroprocesos
        Dim gestor As GestorMacroproceso = GestorMacroproceso.getInstance
        Return gestor.ConsultarMacroprocesos(idEmpresa)
    End Function

    ''' <summary>
    ''' Sits in the Macroproceso region, but sector economico persistence goes to GestorEmpresa.
    ''' Changes to sector rules therefore belong in that gestor, not GestorMacroproceso.
    ''' </summary>
    Sub GuardarSectorEconomico(ByVal sectorE As DsSectorEconomico) Implements IConfiguracionEmpresa.GuardarSectorEconomico
        Dim gestor As GestorEmpresa = GestorEmpresa.getInstance
        gestor.GuardarSectorEconomico(sectorE)
    End Sub

    ''' <summary>
    ''' Returns the same DsSectorEconomico type that GuardarSectorEconomico accepts, and both use
    ''' GestorEmpresa.
    ''' </summary>
    Function CargarSectorEconomico(ByVal idSectorE As Integer) As DsSectorEconomico Implements IConfiguracionEmpresa.CargarSectorEconomico
        Dim gestor As GestorEmpresa = GestorEmpresa.getInstance
        Return gestor.CargarSectorEconomico(idSectorE)
    End Function

    ''' <summary>
    ''' Tipo de macroproceso lookups go to GestorTipoProceso, not GestorMacroproceso. This one is
    ''' scoped by company and returns the typed table, whereas CargarTipoMacroproceso returns the
    ''' full dataset for one type.
    ''' </summary>
    Function ObtenerTipoMacroproceso(ByVal idEmpresa As Integer) As DsTipoMacroproceso.TblTipoMacroprocesoDataTable Implements IConfiguracionEmpresa.ObtenerTipoMacroproceso
        Dim gestor As GestorTipoProceso = GestorTipoProceso.getInstance()
        Return gestor.ObtenerTipoMacroproceso(idEmpresa)
    End Function

    Function CargarTipoMacroproceso(ByVal IdTipoMacroproceso As Integer) As DsTipoMacroproceso Implements IConfiguracionEmpresa.CargarTipoMacroproceso
        Dim gestor As GestorTipoProceso = GestorTipoProceso.getInstance()
        Return gestor.CargarTipoMacroproceso(IdTipoMacroproceso)
    End Function

    ''' <summary>
    ''' Returns nothing to the caller. A generated key can reach the caller only through the dataset
    ''' passed in or through a later query such as ConsultarMacroprocesos.
    ''' </summary>
    Sub GuardarMacroproceso(ByVal macroproceso As DsMacroproceso) Implements IConfiguracionEmpresa.GuardarMacroproceso
        Dim gestor As GestorMacroproceso = GestorMacroproceso.getInstance
        gestor.GuardarMacroproceso(macroproceso)
    End Sub

    Function CargarMacroproceso(ByVal IdMacroproceso As Integer) As DsMacroproceso Implements IConfiguracionEmpresa.CargarMacroproceso
        Dim gestor As GestorMacroproceso = GestorMacroproceso.getInstance
        Return gestor.CargarMacroproceso(IdMacroproceso)
    End Function

    ''' <summary>
    ''' Takes a tipo de empresa key and returns a DsTipoEmpresa, the same type that the unfiltered
    ''' ConsultarTipoEmpresa returns. Both use GestorEmpresa.
    ''' </summary>
    Function ConsultarTipoEmpresasPoridTipoEmpresa(ByVal idTipoEmpresa As Integer) As DsTipoEmpresa Implements IConfiguracionEmpresa.ConsultarTipoEmpresasPoridTipoEmpresa
        Dim gestor As GestorEmpresa = GestorEmpresa.getInstance()
        Return gestor.ConsultarTipoEmpresasPoridTipoEmpresa(idTipoEmpresa)
    End Function
    ''' <summary>
    ''' Saves through GestorEmpresa and, like the other Sub-based saves here, gives the caller no
    ''' result to inspect.
    ''' </summary>
    Sub GuardarTipoEmpresa(ByVal tipoE As DsTipoEmpresa) Implements IConfiguracionEmpresa.GuardarTipoEmpresa
        Dim gestor As GestorEmpresa = GestorEmpresa.getInstance
        gestor.GuardarTipoEmpresa(tipoE)
    End Sub

    Sub EliminarMacroproceso(ByVal IdMacroproceso As Integer) Implements IConfiguracionEmpresa.EliminarMacroproceso
        Dim gestor As GestorMacroproceso = GestorMacroproceso.getInstance
        gestor.EliminarMacroproceso(IdMacroproceso)
    End Sub
#End Region


#Region "Zona"
    ''' <summary>
    ''' Zones are listed per company. Loading, saving and deleting a single zona all use the same
    ''' GestorZona; the delete is exposed further down as EliminarZonaGeografica.
    ''' </summary>
    Function ConsultarZonas(ByVal IdEmpresa As Integer) As DsZonaGeografica Implements IConfiguracionEmpresa.ConsultarZonas
        Dim gestor As GestorZona = GestorZona.getInstance
        Return gestor.ConsultarZonas(IdEmpresa)
    End Function

    Function CargarZona(ByVal IdZona As Integer) As DsZonaGeografica Implements IConfiguracionEmpresa.CargarZona
        Dim gestor As GestorZona = GestorZona.getInstance
        Return gestor.CargarZona(IdZona)
    End Function

    Sub GuardarZona(ByVal zona As DsZonaGeografica) Implements IConfiguracionEmpresa.GuardarZona
        Dim gestor As GestorZona = GestorZona.getInstance
        gestor.GuardarZona(zona)
    End Sub

#End Region


    ''' <summary>
    ''' The parameter named idTipoProceso carries a whole DsTipoMacroproceso dataset, not a key. It
    ''' goes to GestorTipoProceso, the same gestor that loads these types and deletes tipos de
    ''' proceso.
    ''' </summary>
    Sub GuardarTipoMacroproceso(ByVal idTipoProceso As DsTipoMacroproceso) Implements IConfiguracionEmpresa.GuardarTipoMacroproceso
        Dim gestor As GestorTipoProceso = GestorTipoProceso.getInstance
        gestor.GuardarTipoMacroproceso(idTipoProceso)
    End Sub

    ''' <summary>
    ''' Takes no argument, so the sector economico list is not scoped to a company, unlike most
    ''' Consultar methods here.
    ''' </summary>
    Function ConsultarSectorEconomico() As DsSectorEconomico Implements IConfiguracionEmpresa.ConsultarSectorEconomico
        Dim gestor As GestorEmpresa = GestorEmpresa.getInstance()
        Return gestor.ConsultarSectorEconomico()
    End Function

    ''' <summary>
    ''' Sits outside the Funcionario region but uses the same GestorFuncionario as
    ''' GuardarFuncionario and the other funcionario lookups.
    ''' </summary>
    Function ConsultarFuncionarios(ByVal idEmpresa As Integer) As DsFuncionario Implements IConfiguracionEmpresa.ConsultarFuncionarios
        Dim gestor As GestorFuncionario = GestorFuncionario.getInstance
        Return gestor.ConsultarFuncionarios(idEmpresa)
    End Function

    ''' <summary>
    ''' Lists the areas of the whole company. CargarAreaOrganizacional and the Buscar methods below
    ''' narrow the result to a single area.
    ''' </summary>
    Function ConsultarAreas(ByVal IdEmpresa As Integer) As DsAreaOrganizacional Implements IConfiguracionEmpresa.ConsultarAreas
        Dim gestor As GestorArea = GestorArea.getInstance
        Return gestor.ConsultarAreas(IdEmpresa)
    End Function

    Function ConsultarTipoEmpresa() As DsTipoEmpresa Implements IConfiguracionEmpresa.ConsultarTipoEmpresa
        Dim gestor As GestorEmpresa = GestorEmpresa.getInstance
        Return gestor.ConsultarTipoEmpresa()
    End Function

    ''' <summary>
    ''' No filter is passed, so any scoping is up to GestorMetodoEvaluacion. CargarMetodo loads a
    ''' single method by key from the same gestor.
    ''' </summary>
    Function ObtenerMetodo() As DsMetodoEvaluacion Implements IConfiguracionEmpresa.ObtenerMetodo
        Dim gestor As GestorMetodoEvaluacion = GestorMetodoEvaluacion.getInstance()
        Return gestor.ObtenerMetodo()
    End Function

    Function CargarMetodo(ByVal IdMetodo As Integer) As DsMetodoEvaluacion Implements IConfiguracionEmpresa.CargarMetodo
        Dim gestor As GestorMetodoEvaluacion = GestorMetodoEvaluacion.getInstance()
        Return gestor.CargarMetodo(IdMetodo)
    End Function

    ''' <summary>
    ''' Deletes a zone by key through GestorZona. It is declared outside the Zona region but uses
    ''' the same gestor as the region's methods.
    ''' </summary>
    Sub EliminarZonaGeografica(ByVal idZona As Integer) Implements IConfiguracionEmpresa.EliminarZonaGeografica
        Dim gestor As GestorZona = GestorZona.getInstance
        gestor.EliminarZonaGeografica(idZona)
    End Sub

#Region "Area Organizacional"
    ''' <summary>
    ''' The public name and the gestor name differ: this calls GestorArea.CargarArea, so look for it
    ''' under that name in the gestor.
    ''' </summary>
    Function CargarAreaOrganizacional(ByVal IdArea As Integer) As DsAreaOrganizacional Implements IConfiguracionEmpresa.CargarAreaOrganizacional
        Dim gestor As GestorArea = GestorArea.getInstance
        Return gestor.CargarArea(IdArea)
    End Function

    ''' <summary>
    ''' Returns the Integer the gestor produces, unchanged. Saves that are declared as Sub return
    ''' nothing instead.
    ''' </summary>
    Function GuardarAreaOrganizacional(ByVal area As DsAreaOrganizacional) As Integer Implements IConfiguracionEmpresa.GuardarAreaOrganizacional
        Dim gestor As GestorArea = GestorArea.getInstance
        Return gestor.GuardarAreaOrganizacional(area)
    End Function

    ''' <summary>
    ''' The only delete here that takes a user id besides the record key. Both are Integer and are
    ''' passed area first, so mixing them up still compiles.
    ''' </summary>
    Sub EliminarAreaOrganizacional(ByVal IdArea As Integer, ByVal idUsuario As Integer) Implements IConfiguracionEmpresa.EliminarAreaOrganizacional
        Dim gestor As GestorArea = GestorArea.getInstance
        gestor.EliminarAreaOrganizacional(IdArea, idUsuario)
    End Sub

    ''' <summary>
    ''' Searches within one company by forwarding both idArea and idEmpresa, whereas
    ''' CargarAreaOrganizacional takes the area key alone.
    ''' </summary>
    Function BuscarAreaPorIdentificador(ByVal idArea As Integer, ByVal idEmpresa As Integer) As DsAreaOrganizacional Implements IConfiguracionEmpresa.BuscarAreaPorIdentificador
        Dim gestor As GestorArea = GestorArea.getInstance
        Return gestor.BuscarAreaPorIdentificador(idArea, idEmpresa)
    End Function

    ''' <summary>
    ''' The name string reaches the gestor untouched. Trimming, case and wildcard handling, and the
    ''' result for Nothing or an empty string, are all decided there.
    ''' </summary>
    Function BuscarAreaPorNombre(ByVal nombre As String, ByVal idEmpresa As Integer) As DsAreaOrganizacional Implements IConfiguracionEmpresa.BuscarAreaPorNombre
        Dim gestor As GestorArea = GestorArea.getInstance
        Return gestor.BuscarAreaPorNombre(nombre, idEmpresa)
    End Function
#End Region

#Region "Cargo"
    'Cargo
    Function BuscarCargoPorIdentificador(ByVal idCargo As Integer, ByVal idEmpresa As Integer) As DsCargo Implements IConfiguracionEmpresa.BuscarCargoPorIdentificador
        ' Follows the same pattern as the area search: the cargo key and the company key are
        ' forwarded in that order.
        Dim gestor As GestorCargo = GestorCargo.getInstance
        Return gestor.BuscarCargoPorIdentificador(idCargo, idEmpresa)
    End Function

    Function BuscarCargoPorNombre(ByVal nombre As String, ByVal idEmpresa As Integer) As DsCargo Implements IConfiguracionEmpresa.BuscarCargoPorNombre
        Dim gestor As GestorCargo = GestorCargo.getInstance
        Return gestor.BuscarCargoPorNombre(nombre, idEmpresa)
    End Function

    ''' <summary>
    ''' Exposed as ConsultarCargos but backed by GestorCargo.ConsultarCargoPoridEmpresa. The
    ''' per-area variant below calls ConsultarCargoPoridArea instead.
    ''' </summary>
    Function ConsultarCargos(ByVal IdEmpresa As Integer) As DsCargo Implements IConfiguracionEmpresa.ConsultarCargos
        Dim gestor As GestorCargo = GestorCargo.getInstance
        Return gestor.ConsultarCargoPoridEmpresa(IdEmpresa)
    End Function

    Function ConsultarCargoPoridArea(ByVal IdArea As Integer) As DsCargo Implements IConfiguracionEmpresa.ConsultarCargoPoridArea
        Dim gestor As GestorCargo = GestorCargo.getInstance
        Return gestor.ConsultarCargoPoridArea(IdArea)
    End Function

    Sub EliminarCargo(ByVal idCargo As Integer) Implements IConfiguracionEmpresa.EliminarCargo
        Dim gestor As GestorCargo = GestorCargo.getInstance
        gestor.EliminarCargo(idCargo)
    End Sub
#End Region

#Region "Funcionario"
    'Funcionario
    Function GuardarFuncionario(ByVal funcionario As DsFuncionario, ByVal correo As DsCorreo) As Object Implements IConfiguracionEmpresa.GuardarFuncionario
        ' The funcionario and correo datasets are handed to the gestor together in a single call.
        ' The Object result is passed back untyped.
        Dim gestor As GestorFuncionario = GestorFuncionario.getInstance
        Return gestor.GuardarFuncionario(funcionario, correo)
    End Function

    Function ConsultarFuncionario(ByVal IdFuncionario As Integer) As DsFuncionario Implements IConfiguracionEmpresa.ConsultarFuncionario
        ' Backed by ConsultarFuncionarioPoridFuncionario, the same gestor call that
        ' BuscarFuncionarioPorIdentificador makes, so both return the same data for the same id.
        Dim gestor As GestorFuncionario = GestorFuncionario.getInstance
        Return gestor.ConsultarFuncionarioPoridFuncionario(IdFuncionario)
    End Function

    Sub EliminarFuncionario(ByVal IdFuncionario As Integer) Implements IConfiguracionEmpresa.EliminarFuncionario
        Dim gestor As GestorFuncionario = GestorFuncionario.getInstance
        gestor.EliminarFuncionario(IdFuncionario)
    End Sub

    'Correo
    Function GuardarCorreo(ByVal correo As DsCorreo) As Object Implements IConfiguracionEmpresa.GuardarCorreo
        ' A correo can also be saved on its own through GestorCorreo, separately from
        ' GuardarFuncionario. The result comes back as Object.
        Dim gestor As GestorCorreo = GestorCorreo.getInstance
        Return gestor.GuardarCorreo(correo)
    End Function

    Function ConsultarCorreos(ByVal IdFuncionario As Integer) As DsCorreo Implements IConfiguracionEmpresa.ConsultarCorreos
        ' Lists the correos of one funcionario through ConsultarCorreoPoridFuncionario.
        ' ConsultarCorreoPorIdCorreo below loads a single correo by its own key instead.
        Dim gestor As GestorCorreo = GestorCorreo.getInstance
        Return gestor.ConsultarCorreoPoridFuncionario(IdFuncionario)
    End Function

    Function ConsultarCorreoPorIdCorreo(ByVal IdCorreo As Integer) As DsCorreo Implements IConfiguracionEmpresa.ConsultarCorreoPorIdCorreo
        Dim gestor As GestorCorreo = GestorCorreo.getInstance
        Return gestor.ConsultarCorreoPoridCorreo(IdCorreo)
    End Function

    Sub EliminarCorreo(ByVal IdCorreo As Integer) Implements IConfiguracionEmpresa.EliminarCorreo
        Dim gestor As GestorCorreo = GestorCorreo.getInstance
        gestor.EliminarCorreo(IdCorreo)
    End Sub

    'Buscador de Funcionario
    Function BuscarFuncionarioPorIdentificador(ByVal idFuncionario As Integer) As DsFuncionario Implements IConfiguracionEmpresa.BuscarFuncionarioPorIdentificador
        ' Forwards exactly as ConsultarFuncionario does: same gestor, same method, same argument.
        ' Unlike the area and cargo searches, it takes no company id.
        Dim gestor As GestorFuncionario = GestorFuncionario.getInstance
        Return gestor.ConsultarFuncionarioPoridFuncionario(idFuncionario)
    End Function

    Function BuscarFuncionarioPorNombre(ByVal nombreFuncionario As String, ByVal idEmpresa As Integer) As DsFuncionario Implements IConfiguracionEmpresa.BuscarFuncionarioPorNombre
        ' Maps to ConsultarFuncionarioPornombreFuncionarioAndidEmpresa, passing the name first and
        ' the company second.
        Dim gestor As GestorFuncionario = GestorFuncionario.getInstance
        Return gestor.ConsultarFuncionarioPornombreFuncionarioAndidEmpresa(nombreFuncionario, idEmpresa)
    End Function
#End Region


    Function CargarCargo(ByVal idCargo As Integer) As DsCargo Implements IConfiguracionEmpresa.CargarCargo
        ' Loads one cargo through ConsultarCargoPoridCargo. It is declared outside the Cargo
        ' region, as is the save below.
        Dim gestor As GestorCargo = GestorCargo.getInstance
        Return gestor.ConsultarCargoPoridCargo(idCargo)
    End Function

    Sub Guardarcargo(ByVal cargo As DsCargo) Implements IConfiguracionEmpresa.Guardarcargo
        ' The interface member is spelled Guardarcargo, but VB identifiers are case-insensitive,
        ' so callers can use either casing. It forwards to GestorCargo.GuardarCargo.
        Dim gestor As GestorCargo = GestorCargo.getInstance
        gestor.GuardarCargo(cargo)
    End Sub

    Function ObtenerNombreFuncionarioPorIdCorreo(ByVal idCorreo As Integer) As DsFuncionario Implements IConfiguracionEmpresa.ObtenerNombreFuncionarioPorIdCorreo
        ' Takes a correo key yet returns a whole DsFuncionario. Which columns are filled is
        ' decided by the gestor.
        Dim gestor As GestorFuncionario = GestorFuncionario.getInstance
        Return gestor.ObtenerNombreFuncionarioPorIdCorreo(idCorreo)
    End Function

    Function ObtenerNombreMetodoPorEmpresa(ByVal IdEmpresa As Integer) As DsEmpresa Implements IConfiguracionEmpresa.ObtenerNombreMetodoPorEmpresa
        ' Calls ObtenerNombreMetodoPorIdEmpresa and returns a full DsEmpresa, not a string.
        Dim gestor As GestorEmpresa = GestorEmpresa.getInstance
        Return gestor.ObtenerNombreMetodoPorIdEmpresa(IdEmpresa)
    End Function

    Function ConsultarFuncionariosPorIdCargo(ByVal idCargo As Integer) As DsFuncionario Implements IConfiguracionEmpresa.ConsultarFuncionariosPorIdCargo
        ' Returns funcionarios filtered by cargo. The area-based counterpart,
        ' consultarFuncionariosPorArea, is at the end of the class.
        Dim gestor As GestorFuncionario = GestorFuncionario.getInstance
        Return gestor.ConsultarFuncionariosPorIdCargo(idCargo)
    End Function

#Region "Oficina"

    Sub GuardarOficina(ByVal oficina As DsOficina) Implements IConfiguracionEmpresa.GuardarOficina
        ' All oficina operations use GestorOficina except ActualizarAreaTieneOficina, which uses
        ' GestorArea.
        Dim gestor As GestorOficina = GestorOficina.getInstance
        gestor.GuardarOficina(oficina)
    End Sub

    Function CargarOficina(ByVal IdOficina As Integer) As DsOficina Implements IConfiguracionEmpresa.CargarOficina
        Dim gestor As GestorOficina = GestorOficina.getInstance
        Return gestor.ConsultarOficinaPoridOficina(IdOficina)
    End Function

    Function ConsultarOficinas(ByVal idArea As Integer) As DsOficina Implements IConfiguracionEmpresa.ConsultarOficinas
        ' Scoped by area, not by company: it calls ConsultarOficinasPorIdArea.
        Dim gestor As GestorOficina = GestorOficina.getInstance
        Return gestor.ConsultarOficinasPorIdArea(idArea)
    End Function

    Sub EliminarOficina(ByVal idOficina As Integer) Implements IConfiguracionEmpresa.EliminarOficina
        Dim gestor As GestorOficina = GestorOficina.getInstance
        gestor.EliminarOficina(idOficina)
    End Sub

    'Buscador de Oficina
    Function BuscarOficinaPorIdentificador(ByVal idOficina As Integer, ByVal idArea As Integer) As DsOficina Implements IConfiguracionEmpresa.BuscarOficinaPorIdentificador
        ' Oficina searches are scoped by area, so callers pass an idArea here, whereas the area
        ' and cargo searches take idEmpresa.
        Dim gestor As GestorOficina = GestorOficina.getInstance
        Return gestor.BuscarOficinaPorIdentificador(idOficina, idArea)
    End Function

    Function BuscarOficinaPorNombre(ByVal nombreOficina As String, ByVal idArea As Integer) As DsOficina Implements IConfiguracionEmpresa.BuscarOficinaPorNombre
        Dim gestor As GestorOficina = GestorOficina.getInstance
        Return gestor.BuscarOficinaPorNombre(nombreOficina, idArea)
    End Function

    ''' <summary>
    ''' Takes only the area key, so whatever value gets written is decided inside GestorArea, not by
    ''' the caller.
    ''' </summary>
    Sub ActualizarAreaTieneOficina(ByVal idArea As Integer) Implements IConfiguracionEmpresa.ActualizarAreaTieneOficina
        Dim gestor As GestorArea = GestorArea.getInstance
        gestor.ActualizarAreaTieneOficina(idArea)
    End Sub

    ''' <summary>
    ''' Recupera la informacion con solo los ficticios y reales.
    ''' </summary>
    Function ConsultarOficinasRealesYFicticias(ByVal idArea As Integer) As DsOficina Implements IConfiguracionEmpresa.ConsultarOficinasRealesYFicticias
        ' Backed by ConsultarOficinasRealesYFicticiasPorIdArea and scoped by area, like
        ' ConsultarOficinas.
        Dim gestor As GestorOficina = GestorOficina.getInstance
        Return gestor.ConsultarOficinasRealesYFicticiasPorIdArea(idArea)
    End Function

#End Region

    Sub EliminarTipoProceso(ByVal idTipoProceso As Integer) Implements IConfiguracionEmpresa.EliminarTipoProceso
        ' Deletes a tipo de proceso by key through GestorTipoProceso, the gestor that also loads
        ' and saves tipos de macroproceso.
        Dim gestor As GestorTipoProceso = GestorTipoProceso.getInstance()
        gestor.EliminarTipoProceso(idTipoProceso)
    End Sub

#Region "Usuario"

    Function ConsultarUsuarioPoridEmpresa(ByVal idEmpresa As Integer) As DsUsuario Implements IConfiguracionEmpresa.ConsultarUsuarioPoridEmpresa
        ' Every user operation, including profiles and session data further down, goes through
        ' GestorUsuario.
        Dim gestor As GestorUsuario = GestorUsuario.getInstance
        Return gestor.ConsultarUsuarioPoridEmpresa(idEmpresa)
    End Function

    Function ConsultarUsuarioPoridUsuario(ByVal idUsuario As Integer) As DsUsuario Implements IConfiguracionEmpresa.ConsultarUsuarioPoridUsuario
        Dim gestor As GestorUsuario = GestorUsuario.getInstance
        Return gestor.ConsultarUsuarioPoridUsuario(idUsuario)
    End Function

    Function ConsultarUsuarioPorLogin(ByVal login As String) As DsUsuario Implements IConfiguracionEmpresa.ConsultarUsuarioPorLogin
        ' The login string is passed on unchanged. The matching rules and the result for an
        ' unknown login belong to the gestor.
        Dim gestor As GestorUsuario = GestorUsuario.getInstance
        Return gestor.ConsultarUsuarioPorLogin(login)
    End Function

    ''' <summary>
    ''' Applies no filter, unlike ConsultarUsuarioPoridEmpresa, and returns every user the gestor
    ''' yields.
    ''' </summary>
    Function ConsultarUsuarios() As DsUsuario Implements IConfiguracionEmpresa.ConsultarUsuarios
        Dim gestor As GestorUsuario = GestorUsuario.getInstance
        Return gestor.ConsultarUsuarios()
    End Function

    Sub EliminarUsuario(ByVal id As Integer) Implements IConfiguracionEmpresa.EliminarUsuario
        Dim gestor As GestorUsuario = GestorUsuario.getInstance
        gestor.EliminarUsuario(id)
    End Sub

    Function GuardarUsuario(ByVal Usuario As DsUsuario) As Integer Implements IConfiguracionEmpresa.GuardarUsuario
        ' Returns the gestor's Integer unchanged, as GuardarAreaOrganizacional does.
        Dim gestor As GestorUsuario = GestorUsuario.getInstance
        Return gestor.GuardarUsuario(Usuario)
    End Function

    Function ConsultarPerfiles() As DsPerfil Implements IConfiguracionEmpresa.ConsultarPerfiles
        Dim gestor As GestorUsuario = GestorUsuario.getInstance
        Return gestor.ConsultarPerfiles()
    End Function

    ''' <summary>
    ''' Obtiene los datos de la empresa para usuario diferente de administrador cuando se inicia sesion
    ''' </summary>
    Function DatosSesionEmpresa() As DsSesionEmpresa Implements IConfiguracionEmpresa.DatosSesionEmpresa
        ' Takes no parameters, so nothing from the caller identifies the session. GestorUsuario
        ' alone decides which company data comes back.
        Dim gestor As GestorUsuario = GestorUsuario.getInstance
        Return gestor.DatosSesionEmpresa()
    End Function


    Sub GuardarDatosSesionEmpresa(ByVal datos As DsSesionEmpresa) Implements IConfiguracionEmpresa.GuardarDatosSesionEmpresa
        ' Sends a DsSesionEmpresa, the same type DatosSesionEmpresa returns, back to GestorUsuario
        ' and returns nothing.
        Dim gestor As GestorUsuario = GestorUsuario.getInstance
        gestor.GuardarDatosSesionEmpresa(datos)
    End Sub

#End Region


#Region "Proceso"

    Function ConsultarProcesosPorEmpresa(ByVal idEmpresa As Integer) As DsProcesoEmpresa Implements IConfiguracionEmpresa.ConsultarProcesosPorEmpresa
        ' Proceso operations use GestorProcesoEmpresa. This list is filtered by company through
        ' ConsultarProcesosPorIdEmpresa.
        Dim gestor As GestorProcesoEmpresa = GestorProcesoEmpresa.getInstance
        Return gestor.ConsultarProcesosPorIdEmpresa(idEmpresa)
    End Function

    Sub EliminarProcesoDeEmpresa(ByVal idProcesoEmpresa As Integer) Implements IConfiguracionEmpresa.EliminarProcesoDeEmpresa
        Dim gestor As GestorProcesoEmpresa = GestorProcesoEmpresa.getInstance
        gestor.EliminarProcesoDeEmpresa(idProcesoEmpresa)
    End Sub

    Function ConsultarProcesoPorIdProcesoEmpresa(ByVal idProcesoEmpresa As Integer) As DsProcesoEmpresa Implements IConfiguracionEmpresa.ConsultarProcesoPorIdProcesoEmpresa
        ' Plain load by proceso key. BuscarProcesoPorIdProcesoEmpresa below calls a different
        ' gestor method that also takes a company id.
        Dim gestor As GestorProcesoEmpresa = GestorProcesoEmpresa.getInstance
        Return gestor.ConsultarProcesoPorIdProcesoEmpresa(idProcesoEmpresa)
    End Function

    Function GuardarProceso(ByVal proceso As DsProcesoEmpresa) As Object Implements IConfiguracionEmpresa.GuardarProceso
        ' Returns the save result as Object, as GuardarEmpresa and GuardarFuncionario do.
        Dim gestor As GestorProcesoEmpresa = GestorProcesoEmpresa.getInstance
        Return gestor.GuardarProceso(proceso)
    End Function

    Function BuscarProcesoPorIdProcesoEmpresa(ByVal idProcesoEmpresa As Integer, ByVal idEmpresa As Integer) As DsProcesoEmpresa Implements IConfiguracionEmpresa.BuscarProcesoPorIdProcesoEmpresa
        ' Calls ConsultarProcesoPorIdProcesoEmpresaParaBusqueda rather than the plain load, and
        ' adds the company scope.
        Dim gestor As GestorProcesoEmpresa = GestorProcesoEmpresa.getInstance
        Return gestor.ConsultarProcesoPorIdProcesoEmpresaParaBusqueda(idProcesoEmpresa, idEmpresa)
    End Function

    Function BuscarProcesoPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcionProceso As String) As DsProcesoEmpresa Implements IConfiguracionEmpresa.BuscarProcesoPorDescripcion
        ' Takes the company first and the description second, the reverse of the name-based area,
        ' cargo and funcionario searches. Keep that order when calling.
        Dim gestor As GestorProcesoEmpresa = GestorProcesoEmpresa.getInstance
        Return gestor.ConsultarProcesoPorDescripcion(idEmpresa, descripcionProceso)
    End Function


#End Region

    Function ConsultarDatosOficinaAndArea(ByVal idOficina As Integer) As DsOficina Implements IConfiguracionEmpresa.ConsultarDatosOficinaAndArea
        ' Takes only an oficina key. Any area columns in the returned DsOficina are filled by
        ' GestorOficina.
        Dim gestor As GestorOficina = GestorOficina.getInstance
        Return gestor.ConsultarDatosOficinaAndArea(idOficina)
    End Function

    Function consultarFuncionariosPorArea(ByVal idArea As Integer) As DsFuncionario Implements IConfiguracionEmpresa.consultarFuncionariosPorArea
        ' The lower-case name matches the interface member. Funcionarios are filtered here by area
        ' rather than by cargo.
        Dim gestor As GestorFuncionario = GestorFuncionario.getInstance
        Return gestor.consultarFuncionariosPorArea(idArea)
    End Function
End Class
