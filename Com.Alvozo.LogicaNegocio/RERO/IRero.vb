' Declares the contract a RERO business component must fulfil. Its members list records per
' company, look up single records by numeric id or by text, save whole data sets, and delete or
' deactivate records. Almost every member passes data as a Ds type brought into scope by the
' Com.Alvozo.Datos.RERO import. Most Guardar members accept the same Ds type that a Consultar or
' Buscar member returns, so a caller can read a set, edit it and pass the same object back. Event
' members are keyed on idEventoOperativo, usually combined with idEmpresa, idCategoriaRiesgo,
' idEstudio or idAmenaza. The interface imposes no call order; any required sequence comes from
' the implementing class.
Imports Com.Alvozo.Datos.RERO

Namespace RERO
''' -----------------------------------------------------------------------------
''' Project	 : LogicaNegocio
''' Class	 : Externos.RERO.IRero
''' 
''' -----------------------------------------------------------------------------
''' <summary>
''' La interfaz IRero contiene los prototipos de los métodos del componente RERO. 
''' El componente RERO logica de negocio proporciona todos los métodos para 
''' gestionar todas la información relacionada con el Modulo de Riesgo Operativo.
''' </summary>
''' <remarks>
''' </remarks>
''' -----------------------------------------------------------------------------
Public Interface IRero
    ''' <summary>
    ''' Scoped by company id, while the id lookup below takes only the product or service id and the
    ''' text lookup needs both.
    ''' </summary>
    Function ConsultarProductosYServiciosPorEmpresa(ByVal idEmpresa As Integer) As DsProductoYServicio
    ''' <summary>
    ''' Takes the acting user id along with the record id, as do the subcategory and operating-line
    ''' deletions; EliminarCuentaPuc and EliminarRelacionEventoSubcategorias take no user id.
    ''' </summary>
    Sub EliminarProductoYServicio(ByVal idProductoServicio As Integer, ByVal idUsuario As Integer)
    Function BuscarProductoYServicioPorIdentificador(ByVal idProductoServicio As Integer) As DsProductoYServicio
    ''' <summary>
    ''' idEmpresa comes first and the text second here, while BuscarSubcategoriaPorNombre puts the
    ''' text first. If Option Strict is off, a transposed Integer and String can still compile
    ''' through implicit conversion, so keep the positional order or use named arguments.
    ''' </summary>
    Function BuscarProductoYServicioPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcionProducto As String) As DsProductoYServicio

    '-----------------------------------
    Function ConsultarSubcategoriasPorIdCategoria(ByVal idCategoria As Integer) As DsSubcategoria
    ''' <summary>
    ''' Both arguments are Integer, so swapping the subcategory id and the user id compiles without
    ''' any warning.
    ''' </summary>
    Overloads Sub EliminarSubcategoriaPoridSubcategoria(ByVal idSubcategoria As Integer, ByVal idUsuario As Integer)
    ''' <summary>
    ''' Unlike ConsultarSubcategoriaPorIdSubcategoria, which takes the subcategory id alone, this
    ''' lookup also requires idCategoria as its second argument.
    ''' </summary>
    Function BuscarSubcategoriaPorIdentificador(ByVal idSubcategoria As Integer, ByVal idCategoria As Integer) As DsSubcategoria
    Function BuscarSubcategoriaPorNombre(ByVal descripcionSubcategoria As String, ByVal idCategoria As Integer) As DsSubcategoria
    ''' <summary>
    ''' Accepts the DsSubcategoria type returned by the subcategory queries, so a set read from them
    ''' can be edited and passed back.
    ''' </summary>
    Overloads Sub GuardarSubcategoriaRiesgo(ByVal subcategoria As DsSubcategoria)

    '-----------------------------------
    Function ObtenerDivisasPorIdEmpresa(ByVal idEmpresa As Integer) As DsDivisa
    ''' <summary>
    ''' Loads one currency by id into the same DsDivisa type that ObtenerDivisasPorIdEmpresa returns
    ''' for a whole company and that GuardarDivisa accepts.
    ''' </summary>
    Overloads Function CargarDivisa(ByVal IdDivisa As Integer) As DsDivisa
    Overloads Sub GuardarDivisa(ByVal divisa As DsDivisa)

    '-----------------------------------
    Function GuardarProductoOServicio(ByVal producto As DsProductoYServicio)
    ''' <summary>
    ''' Per-company list; ConsultarTipoPerdidaPorIdTipoPerdida returns the same DsTipoPerdida type
    ''' for a single record.
    ''' </summary>
    Function ConsultarTiposDePerdidaPorEmpresa(ByVal idEmpresa As Integer) As DsTipoPerdida
    Function ConsultarTipoPerdidaPorIdTipoPerdida(ByVal idTipoPerdida As Integer) As DsTipoPerdida
    ''' <summary>
    ''' Declared without an As clause, so its return type is Object and callers that use the result
    ''' must convert it themselves.
    ''' </summary>
    Function GuardarTipoPerdida(ByVal tipoPerdida As DsTipoPerdida)

    '-----------------------------------
    Function ConsultarCuentasPucPorEmpresa(ByVal idEmpresa As Integer) As DsCuentaPuc
    ''' <summary>
    ''' Removes a PUC account by its id alone, with no user id argument.
    ''' </summary>
    Sub EliminarCuentaPuc(ByVal idCuentaPuc As Integer)
    ''' <summary>
    ''' The account code is an Integer, so a code written with leading zeros, such as 0510, reaches
    ''' this method as 510; the company id is the second argument.
    ''' </summary>
    Function ConsultarCuentaPucPorCodigoAndEmpresa(ByVal codigoCuenta As Integer, ByVal idEmpresa As Integer) As DsCuentaPuc
    ''' <summary>
    ''' Name first and idEmpresa second, the reverse of BuscarProductoYServicioPorDescripcion and
    ''' BuscarLineaOperativaPorDescripcion.
    ''' </summary>
    Function ConsultarCuentaPucPorNombreAndEmpresa(ByVal nombreCuenta As String, ByVal idEmpresa As Integer) As DsCuentaPuc
    Function ConsultarCuentaPucPorIdentificador(ByVal IdCuentaPuc As Integer) As DsCuentaPuc
    ''' <summary>
    ''' Like GuardarTipoPerdida, it declares no return type and therefore returns Object.
    ''' </summary>
    Function GuardarCuentaPuc(ByVal cuenta As DsCuentaPuc)

    '-----------------------------------
    Function ConsultarSubcategoriaPorIdSubcategoria(ByVal idSubcategoria As Integer) As DsSubcategoria

    '-----------------------------------
    Function ConsultarLineasOperativasPorIdEmpresa(ByVal idEmpresa As Integer) As DsLineaOperativa
    Sub EliminarLineaOperativa(ByVal idLineaOperativa As Integer, ByVal idUsuario As Integer)
    ''' <summary>
    ''' Takes idEmpresa as a second key, whereas ConsultarLineaOperativaPorIdLinea takes the line id
    ''' alone; both return DsLineaOperativa.
    ''' </summary>
    Function BuscarLineaOperativaPorIdentificador(ByVal idLineaOperativa As Integer, ByVal idEmpresa As Integer) As DsLineaOperativa
    Function BuscarLineaOperativaPorDescripcion(ByVal idEmpresa As Integer, ByVal nombreLinea As String) As DsLineaOperativa
    Function ConsultarLineaOperativaPorIdLinea(ByVal IdLineaOperativa As Integer) As DsLineaOperativa
    Overloads Sub GuardarLineaOperativa(ByVal lineaOperativa As DsLineaOperativa)

    '-----------------------------------
    Function ConsultarRecomendacionesPorEvento(ByVal idEventoOperativo As Integer) As DsEventoOperativo
    ''' <summary>
    ''' Recommendations are read and saved as DsEventoOperativo, the event data-set type, not as a
    ''' type of their own.
    ''' </summary>
    Overloads Sub GuardarRecomendacion(ByVal recomendacion As DsEventoOperativo)
    '-----------------------------------

    Function ConsultarEventosDeRiesgoOperativoPorIdEmpresa(ByVal idEmpresa As Integer) As DsEventoOperativo
    Function ConsultarInformacionGeneralDeEventoPorIdEvento(ByVal IdEventoOperativo As Integer) As DsEventoOperativo
    ''' <summary>
    ''' Unlike the Guardar Subs, this returns a DsEventoOperativo, so a caller that needs data after
    ''' the save should read the returned object.
    ''' </summary>
    Function GuardarInformacionGeneralEventoOperativo(ByVal eventoOperativo As DsEventoOperativo) As DsEventoOperativo
    ''' <summary>
    ''' saldoProvision is Decimal, so an amount such as 1250.75 keeps its exact decimal digits
    ''' instead of a binary approximation.
    ''' </summary>
    Sub ActualizarSaldoProvisionDeCategoria(ByVal idCategoriaRiesgo As Integer, ByVal saldoProvision As Decimal)
    ''' <summary>
    ''' Keyed by a company process id rather than an event id, and returns DsEstudio.
    ''' </summary>
    Function ConsultarSiProcesoTieneEstudioSgr(ByVal idProcesoEmpresa As Integer) As DsEstudio
    Function ConsultarProcesoRelacionadaConEvento(ByVal idEventoOperativo As Integer) As DsAnalisisEventoOperativo
    Function ConsultarAmenazaRelacionadaConEvento(ByVal idEventoOperativo As Integer) As DsAnalisisEventoOperativo
    ''' <summary>
    ''' Accepts DsAnalisisEventoOperativo, the type returned by the process and threat queries for
    ''' an event.
    ''' </summary>
    Sub GuardarRelacionProcesoEvento(ByVal proceso As DsAnalisisEventoOperativo)
    ''' <summary>
    ''' Three Integer ids in the order study, category, event. A transposed call compiles silently.
    ''' </summary>
    Function ConsultarAmenazasRelacionadasAEstudio(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer, ByVal idEventoOperativo As Integer) As DsAnalisisEventoOperativo
    Sub GuardarRelacionAmenazaEvento(ByVal amenaza As DsAnalisisEventoOperativo)
    ''' <summary>
    ''' Event id first and category second, the reverse of the category-before-event order in
    ''' ConsultarAmenazasRelacionadasAEstudio.
    ''' </summary>
    Function ConsultarSubcategoriasAsociadasAEvento(ByVal IdEventoOperativo As Integer, ByVal idCategoriaRiesgo As Integer) As DsEventoSubcategoria
    Sub GuardarTipoLineaAreaEventoOperativo(ByVal eventoOperativo As DsEventoOperativo)
    ''' <summary>
    ''' Saves the DsEventoSubcategoria type that ConsultarSubcategoriasAsociadasAEvento returns.
    ''' EliminarRelacionEventoSubcategorias removes by event id alone.
    ''' </summary>
    Sub GuardarRelacionEventoSubcategoria(ByVal eventoSubcategoria As DsEventoSubcategoria)
    Function ConsultarIdentificadoresDeEmpresaAndCategoriaPorEvento(ByVal idEventoOperativo As Integer) As DsAnalisisEventoOperativo
    Function ConsultarIdentificadorEmpresaPorIdEvento(ByVal idEventoOperativo As Integer) As DsAnalisisEventoOperativo

    '-----------------------------------
    Function ConsultarAmenazasMaterializadasPorCategoriaRiesgo(ByVal idCategoriaRiesgo As Integer, ByVal idEmpresa As Integer) As DsAnalisisEventoOperativo
    ''' <summary>
    ''' Description first, then category and company ids.
    ''' </summary>
    Function ConsultarAmenazasPorDescripcionyRelacionConCategoriaRiesgo(ByVal descripcionAmenaza As String, ByVal idCategoriaRiesgo As Integer, ByVal idEmpresa As Integer) As DsAnalisisEventoOperativo
    ''' <summary>
    ''' GuardarAmenazaRero, GuardarControlRero, GuardarVulnerabilidadRero and GuardarActivoRero take
    ''' Ds types that no member of this interface returns.
    ''' </summary>
    Sub GuardarAmenazaRero(ByVal amenaza As DsAmenaza)


    Function ConsultarControlesRelacionadosConEvento(ByVal idEventoOperativo As Integer) As DsEventoControl
    ''' <summary>
    ''' Threat, study, event order; ConsultarRelacionAmenazaControlParaRero puts the event first and
    ''' the threat second.
    ''' </summary>
    Function ConsultarControlesRelacionadosConAmenazaAndEvento(ByVal idAmenaza As Integer, ByVal idEstudio As Integer, ByVal idEventoOperativo As Integer) As DsEventoControl
    Function ConsultarEventoCuentasPUCParaRelacionar(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer) As DsEventoCuentaPUC
    Function ConsultarEventoProductosServicioParaRelacionar(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer) As DsEventoProductoServicio
    ''' <summary>
    ''' The net loss value is a separate Decimal argument, passed alongside the relation data set
    ''' rather than inside it.
    ''' </summary>
    Sub GuardarRelacionEventoCuentaPUC(ByVal eventoCuentaPUC As DsEventoCuentaPUC, ByVal valorPerdidaNeta As Decimal)
    Sub GuardarRelacionEventoProductoServicio(ByVal eventoProductoServicio As DsEventoProductoServicio)
    Sub GuardarRelacionControlesEvento(ByVal controles As DsEventoControl)
    Sub GuardarControlRero(ByVal control As DsControl)
    Function ConsultarVulnerabilidadesRelacionadosConEvento(ByVal idEventoOperativo As Integer) As DsEventoVulnerabilidad
    Function ConsultarRelacionAmenazaControlParaRero(ByVal idEventoOperativo As Integer, ByVal idAmenaza As Integer) As DsEventoControl
    ''' <summary>
    ''' The company id is third here but second in BuscarDatosControlPorDescripcionParaRero. The
    ''' vulnerability, agent and asset lookups follow the same split.
    ''' </summary>
    Function BuscarDatosControlPorIdentificadorParaRero(ByVal idEventoOperativo As Integer, ByVal idControl As Integer, ByVal idEmpresa As Integer) As DsEventoControl
    Function BuscarDatosControlPorDescripcionParaRero(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer, ByVal descripcionControl As String) As DsEventoControl
    Function ConsultarVulnerabilidadesRelacionadasConAmenazaAndEvento(ByVal idAmenaza As Integer, ByVal idEstudio As Integer, ByVal idEventoOperativo As Integer) As DsEventoVulnerabilidad
    Function BuscarDatosVulnerabilidadPorIdentificadorParaRero(ByVal idEventoOperativo As Integer, ByVal idVulnerabilidad As Integer, ByVal idEmpresa As Integer) As DsEventoVulnerabilidad
    Function BuscarDatosVulnerabilidadPorDescripcionParaRero(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer, ByVal descripcionVulnerabilidad As String) As DsEventoVulnerabilidad
    Sub GuardarRelacionVulnerabilidadesEvento(ByVal vulnerabilidades As DsEventoVulnerabilidad)
    Sub GuardarVulnerabilidadRero(ByVal vulnerabilidad As DsVulnerabilidad)
    ''' <summary>
    ''' Third-party involvement is read as DsEventoOperativo, and
    ''' GuardarIntervencionTercerosEnEvento accepts that same type.
    ''' </summary>
    Function ConsultarIntervencionDeTercerosEnEvento(ByVal idEventoOperativo As Integer) As DsEventoOperativo
    Function ConsultarAgentesRelacionadosConEvento(ByVal idEventoOperativo As Integer) As DsEventoAgente
    Function ConsultarActivosRelacionadosConEvento(ByVal idEventoOperativo As Integer) As DsEventoActivo
    Sub GuardarIntervencionTercerosEnEvento(ByVal terceros As DsEventoOperativo)
    ''' <summary>
    ''' Category, event, company order; ConsultarEventosOperativosPorAmenaza instead starts with the
    ''' company id.
    ''' </summary>
    Function ConsultarAmenazasPorRelacionConCategoriaRiesgoAndEvento(ByVal idCategoriaRiesgo As Integer, ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer) As DsAnalisisEventoOperativo
    Function ConsultarEventosOperativosPorAmenaza(ByVal idEmpresa As Integer, ByVal idCategoriaRiesgo As Integer, ByVal idAmenaza As Integer) As DsAnalisisEventoOperativo
    Function ConsultarIdentificadorAndNombreEvento(ByVal idEventoOperativo As Integer) As DsEventoOperativo
    Function ConsultarAgentesRelacionadosConAmenazaAndEvento(ByVal idAmenaza As Integer, ByVal idEstudio As Integer, ByVal idEventoOperativo As Integer) As DsEventoAgente
    Function ConsultarActivosRelacionadosConAmenazaAndEvento(ByVal idAmenaza As Integer, ByVal idEstudio As Integer, ByVal idEventoOperativo As Integer) As DsEventoActivo
    Sub GuardarRelacionAgentesEvento(ByVal agentes As DsEventoAgente)
    Sub GuardarRelacionActivosEvento(ByVal activos As DsEventoActivo)
    Function BuscarDatosAgentePorIdentificadorParaRero(ByVal idEventoOperativo As Integer, ByVal idAgente As Integer, ByVal idEmpresa As Integer) As DsEventoAgente
    Function BuscarDatosAgentesPorDescripcionParaRero(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer, ByVal nombreAgente As String) As DsEventoAgente
    Function BuscarDatosActivoPorIdentificadorParaRero(ByVal idEventoOperativo As Integer, ByVal idActivo As Integer, ByVal idEmpresa As Integer) As DsEventoActivo
    Function BuscarDatosActivosPorDescripcionParaRero(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer, ByVal descripcionActivo As String) As DsEventoActivo
    ''' <summary>
    ''' The events to deactivate arrive inside a DsEventoOperativo rather than as an id.
    ''' </summary>
    Sub InactivarEventos(ByVal eventos As DsEventoOperativo)
    Sub GuardarActivoRero(ByVal activo As DsActivoImpactado)
    Sub GuardarAgenteRero(ByVal agente As DsAgenteGenerador)
    Sub GuardarRelacionCargosEvento(ByVal cargos As DsEventoCargo)
    ''' <summary>
    ''' Company first and event second, the reverse of
    ''' ConsultarActivosPorEmpresaYRelacionConEventoRero and
    ''' ConsultarAgentesPorEmpresaYRelacionConEventoRero.
    ''' </summary>
    Function ConsultarCargosEmpresaAndRelacionConEvento(ByVal idEmpresa As Integer, ByVal idEventoOperativo As Integer) As DsEventoCargo
    ''' <summary>
    ''' Keyed only by the event id, with no subcategory id, so the call covers the event as a whole.
    ''' </summary>
    Sub EliminarRelacionEventoSubcategorias(ByVal idEventoOperativo As Integer)
    Function ConsultarCategoriasAsociadasAEventosDeEmpresa(ByVal idEmpresa As Integer) As DsCategoriaRiesgo
    Function ConsultarAreasAsociadasAEventosDeEmpresa(ByVal idEmpresa As Integer) As DsAreaOrganizacional
    ''' <summary>
    ''' Area, agent and operating-line values each take the dimension id first and idCategoriaRiesgo
    ''' second. The matching per-company list methods supply the dimension rows.
    ''' </summary>
    Function ConsultarValorMonedaLegalEnCategoriaAndArea(ByVal idArea As Integer, ByVal idCategoriaRiesgo As Integer) As DsEventoOperativo
    Function ConsultarAgentesAsociadosAEventosDeEmpresa(ByVal idEmpresa As Integer) As DsAgenteGenerador
    Function ConsultarValorMonedaLegalEnCategoriaAndAgente(ByVal idAgente As Integer, ByVal idCategoriaRiesgo As Integer) As DsEventoOperativo
    Function ConsultarLineasAsociadosAEventosDeEmpresa(ByVal idEmpresa As Integer) As DsLineaOperativa
    Function ConsultarValorMonedaLegalEnCategoriaAndLinea(ByVal idLineaOperativa As Integer, ByVal idCategoriaRiesgo As Integer) As DsEventoOperativo
    Function ConsultarProcesosRelacionadaConEventoPorEmpresa(ByVal idEmpresa As Integer) As DsEventoOperativo
    Function ConsultarActivosPorEmpresaYRelacionConEventoRero(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer) As DsEventoActivo
    Function ConsultarAgentesPorEmpresaYRelacionConEventoRero(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer) As DsEventoAgente
End Interface
End Namespace
