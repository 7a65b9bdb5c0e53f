' Routes each IRero operation to a manager object fetched through that manager class's getInstance
' call, so this class does no validation, querying or saving of its own. Every method gets its
' manager on each call, passes its arguments on, and returns whatever typed dataset or Object the
' manager returns; Sub members return nothing. No fields are declared, so Rero keeps no state
' between calls and imposes no call order of its own. Almost all calls go to GestorRERO managers;
' only the provision-balance update and the study check go to GestorConfiguracion managers.
' Nothing here catches exceptions, so any exception a manager throws reaches the caller unchanged.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.RERO

''' <summary>
''' Clase que implementa la interfaz de RERO.
''' </summary>
Public Class Rero
    Implements IRero

    ''' <summary>
    ''' Lists products and services for one company by passing idEmpresa unchanged to
    ''' GestorProductosYServicios and returning its DsProductoYServicio as is; what an unknown
    ''' company id yields is decided by the manager.
    ''' </summary>
    Public Function ConsultarProductosYServiciosPorEmpresa(ByVal idEmpresa As Integer) As DsProductoYServicio Implements IRero.ConsultarProductosYServiciosPorEmpresa
        ' getInstance is called on every request instead of being kept in a field, which keeps
        ' Rero stateless; any rule about how long the manager object lives belongs to
        ' GestorProductosYServicios.
        Dim gestorProductosYServicios As GestorRERO.GestorProductosYServicios = GestorRERO.GestorProductosYServicios.getInstance
        Return gestorProductosYServicios.ConsultarProductosYServiciosPorEmpresa(idEmpresa)
    End Function

    ''' <summary>
    ''' Deletion passes the record id and the acting user's id in that order; being a Sub, it
    ''' signals success only by not throwing, since no status value comes back.
    ''' </summary>
    Public Sub EliminarProductoYServicio(ByVal idProductoServicio As Integer, ByVal idUsuario As Integer) Implements IRero.EliminarProductoYServicio
        Dim gestorProductosYServicios As GestorRERO.GestorProductosYServicios = GestorRERO.GestorProductosYServicios.getInstance
        gestorProductosYServicios.EliminarProductoYServicio(idProductoServicio, idUsuario)
    End Sub

    ''' <summary>
    ''' Single-id lookup served by the same manager class as the company listing and the description
    ''' search, so changes to product reads start in GestorProductosYServicios.
    ''' </summary>
    Public Function BuscarProductoYServicioPorIdentificador(ByVal idProductoServicio As Integer) As DsProductoYServicio Implements IRero.BuscarProductoYServicioPorIdentificador
        Dim gestorProductosYServicios As GestorRERO.GestorProductosYServicios = GestorRERO.GestorProductosYServicios.getInstance
        Return gestorProductosYServicios.BuscarProductoYServicioPorIdentificador(idProductoServicio)
    End Function

    ''' <summary>
    ''' Company id goes first and the description text second, matching the manager's signature; the
    ''' string is passed without trimming or a Nothing check, so any matching rule (exact, partial,
    ''' case) is decided by the manager.
    ''' </summary>
    Public Function BuscarProductoYServicioPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcionProducto As String) As DsProductoYServicio Implements IRero.BuscarProductoYServicioPorDescripcion
        Dim gestorProductosYServicios As GestorRERO.GestorProductosYServicios = GestorRERO.GestorProductosYServicios.getInstance
        Return gestorProductosYServicios.BuscarProductoYServicioPorDescripcion(idEmpresa, descripcionProducto)
    End Function

    ''' <summary>
    ''' Subcategories under one category id come from GestorSubcategoriaRiesgo, which also serves
    ''' the five subcategory members that follow.
    ''' </summary>
    Public Function ConsultarSubcategoriasPorIdCategoria(ByVal idCategoria As Integer) As DsSubcategoria Implements IRero.ConsultarSubcategoriasPorIdCategoria
        Dim gestorSubcategoria As GestorRERO.GestorSubcategoriaRiesgo = GestorRERO.GestorSubcategoriaRiesgo.getInstance
        Return gestorSubcategoria.ConsultarSubcategoriasPorIdCategoria(idCategoria)
    End Function

    ''' <summary>
    ''' Same shape as the other deletions that carry idUsuario: the subcategory id and then the user
    ''' id, with no value returned.
    ''' </summary>
    Public Sub EliminarSubcategoriaPoridSubcategoria(ByVal idSubcategoria As Integer, ByVal idUsuario As Integer) Implements IRero.EliminarSubcategoriaPoridSubcategoria
        Dim gestorSubcategoria As GestorRERO.GestorSubcategoriaRiesgo = GestorRERO.GestorSubcategoriaRiesgo.getInstance
        gestorSubcategoria.EliminarSubcategoriaPoridSubcategoria(idSubcategoria, idUsuario)
    End Sub

    ''' <summary>
    ''' This lookup passes the category id along with the subcategory id, while
    ''' ConsultarSubcategoriaPorIdSubcategoria below passes the subcategory id alone; callers choose
    ''' between the two by whether they know the category.
    ''' </summary>
    Public Function BuscarSubcategoriaPorIdentificador(ByVal idSubcategoria As Integer, ByVal idCategoria As Integer) As DsSubcategoria Implements IRero.BuscarSubcategoriaPorIdentificador
        Dim gestorSubcategoria As GestorRERO.GestorSubcategoriaRiesgo = GestorRERO.GestorSubcategoriaRiesgo.getInstance
        Return gestorSubcategoria.BuscarSubcategoriaPorIdentificador(idSubcategoria, idCategoria)
    End Function

    ''' <summary>
    ''' Single-argument counterpart of BuscarSubcategoriaPorIdentificador; only idSubcategoria
    ''' reaches the manager.
    ''' </summary>
    Public Function ConsultarSubcategoriaPorIdSubcategoria(ByVal idSubcategoria As Integer) As DsSubcategoria Implements IRero.ConsultarSubcategoriaPorIdSubcategoria
        Dim gestorSubcategoria As GestorRERO.GestorSubcategoriaRiesgo = GestorRERO.GestorSubcategoriaRiesgo.getInstance
        Return gestorSubcategoria.ConsultarSubcategoriaPorIdSubcategoria(idSubcategoria)
    End Function

    ''' <summary>
    ''' The description string comes before the category id here, the reverse of the product and
    ''' operating-line description searches, which put the id first; callers using positional
    ''' arguments must follow each signature separately.
    ''' </summary>
    Public Function BuscarSubcategoriaPorNombre(ByVal descripcionSubcategoria As String, ByVal idCategoria As Integer) As DsSubcategoria Implements IRero.BuscarSubcategoriaPorNombre
        Dim gestorSubcategoria As GestorRERO.GestorSubcategoriaRiesgo = GestorRERO.GestorSubcategoriaRiesgo.getInstance
        Return gestorSubcategoria.BuscarSubcategoriaPorNombre(descripcionSubcategoria, idCategoria)
    End Function

    ''' <summary>
    ''' As a Sub it gives no saved id back, unlike GuardarProductoOServicio, GuardarTipoPerdida and
    ''' GuardarCuentaPuc, which return the manager's Object result.
    ''' </summary>
    Public Sub GuardarSubcategoriaRiesgo(ByVal subcategoria As DsSubcategoria) Implements IRero.GuardarSubcategoriaRiesgo
        Dim gestorSubcategoria As GestorRERO.GestorSubcategoriaRiesgo = GestorRERO.GestorSubcategoriaRiesgo.getInstance
        gestorSubcategoria.GuardarSubcategoriaRiesgo(subcategoria)
    End Sub

    ''' <summary>
    ''' Currency records for one company come from GestorDivisa, the manager also used by
    ''' CargarDivisa and GuardarDivisa.
    ''' </summary>
    Public Function ObtenerDivisasPorIdEmpresa(ByVal idEmpresa As Integer) As DsDivisa Implements IRero.ObtenerDivisasPorIdEmpresa
        Dim gestorDivisa As GestorRERO.GestorDivisa = GestorRERO.GestorDivisa.getInstance
        Return gestorDivisa.ObtenerDivisasPorIdEmpresa(idEmpresa)
    End Function

    ''' <summary>
    ''' Loads one currency by id and returns the manager's DsDivisa directly.
    ''' </summary>
    Public Function CargarDivisa(ByVal IdDivisa As Integer) As DsDivisa Implements IRero.CargarDivisa
        Dim gestorDivisa As GestorRERO.GestorDivisa = GestorRERO.GestorDivisa.getInstance
        Return gestorDivisa.CargarDivisa(IdDivisa)
    End Function

    ''' <summary>
    ''' Saves the currency dataset and returns nothing; a failed save shows up only as an exception
    ''' from GestorDivisa.
    ''' </summary>
    Public Sub GuardarDivisa(ByVal divisa As DsDivisa) Implements IRero.GuardarDivisa
        Dim gestorDivisa As GestorRERO.GestorDivisa = GestorRERO.GestorDivisa.getInstance
        gestorDivisa.GuardarDivisa(divisa)
    End Sub

    ''' <summary>
    ''' The Object result is passed back exactly as GestorProductosYServicios produces it; no type
    ''' is fixed here, so callers must cast it to whatever the manager actually returns.
    ''' </summary>
    Public Function GuardarProductoOServicio(ByVal producto As DsProductoYServicio) As Object Implements IRero.GuardarProductoOServicio
        Dim gestorProductos As GestorRERO.GestorProductosYServicios = GestorRERO.GestorProductosYServicios.getInstance
        Return gestorProductos.GuardarProductoOServicio(producto)
    End Function

    ''' <summary>
    ''' The public name ends in PorEmpresa while the manager method ends in PorIdEmpresa; idEmpresa
    ''' goes through unchanged, so the difference is only in naming.
    ''' </summary>
    Public Function ConsultarTiposDePerdidaPorEmpresa(ByVal idEmpresa As Integer) As DsTipoPerdida Implements IRero.ConsultarTiposDePerdidaPorEmpresa
        Dim gestorTipoPerdida As GestorRERO.GestorTipoPerdida = GestorRERO.GestorTipoPerdida.getInstance
        Return gestorTipoPerdida.ConsultarTiposDePerdidaPorIdEmpresa(idEmpresa)
    End Function

    ''' <summary>
    ''' Reads one loss type by its id through GestorTipoPerdida.
    ''' </summary>
    Public Function ConsultarTipoPerdidaPorIdTipoPerdida(ByVal idTipoPerdida As Integer) As DsTipoPerdida Implements IRero.ConsultarTipoPerdidaPorIdTipoPerdida
        Dim gestorTipoPerdida As GestorRERO.GestorTipoPerdida = GestorRERO.GestorTipoPerdida.getInstance
        Return gestorTipoPerdida.ConsultarTipoPerdidaPorIdTipoPerdida(idTipoPerdida)
    End Function

    ''' <summary>
    ''' Like GuardarProductoOServicio, returns the manager's Object result untouched, leaving its
    ''' type to the caller.
    ''' </summary>
    Public Function GuardarTipoPerdida(ByVal tipoPerdida As DsTipoPerdida) As Object Implements IRero.GuardarTipoPerdida
        Dim gestorTipoPerdida As GestorRERO.GestorTipoPerdida = GestorRERO.GestorTipoPerdida.getInstance
        Return gestorTipoPerdida.GuardarTipoPerdida(tipoPerdida)
    End Function

    ''' <summary>
    ''' Same renaming as the loss-type listing: the company id is passed to
    ''' ConsultarCuentasPucPorIdEmpresa.
    ''' </summary>
    Public Function ConsultarCuentasPucPorEmpresa(ByVal idEmpresa As Integer) As DsCuentaPuc Implements IRero.ConsultarCuentasPucPorEmpresa
        Dim gestorCuentaPuc As GestorRERO.GestorCuentaPuc = GestorRERO.GestorCuentaPuc.getInstance
        Return gestorCuentaPuc.ConsultarCuentasPucPorIdEmpresa(idEmpresa)
    End Function

    ''' <summary>
    ''' Unlike the product, subcategory and operating-line deletions, this one takes no user id;
    ''' only idCuentaPuc reaches the manager.
    ''' </summary>
    Public Sub EliminarCuentaPuc(ByVal idCuentaPuc As Integer) Implements IRero.EliminarCuentaPuc
        Dim gestorCuentaPuc As GestorRERO.GestorCuentaPuc = GestorRERO.GestorCuentaPuc.getInstance
        gestorCuentaPuc.EliminarCuentaPuc(idCuentaPuc)
    End Sub

    ''' <summary>
    ''' codigoCuenta is typed Integer, so a caller holding the account code as text must convert it
    ''' before calling; the company id follows it.
    ''' </summary>
    Public Function ConsultarCuentaPucPorCodigoAndEmpresa(ByVal codigoCuenta As Integer, ByVal idEmpresa As Integer) As DsCuentaPuc Implements IRero.ConsultarCuentaPucPorCodigoAndEmpresa
        Dim gestorCuentaPuc As GestorRERO.GestorCuentaPuc = GestorRERO.GestorCuentaPuc.getInstance
        Return gestorCuentaPuc.ConsultarCuentaPucPorCodigoAndEmpresa(codigoCuenta, idEmpresa)
    End Function

    ''' <summary>
    ''' Name-based counterpart of the code lookup, with the name string before the company id, in
    ''' the same position the code takes in the code variant.
    ''' </summary>
    Public Function ConsultarCuentaPucPorNombreAndEmpresa(ByVal nombreCuenta As String, ByVal idEmpresa As Integer) As DsCuentaPuc Implements IRero.ConsultarCuentaPucPorNombreAndEmpresa
        Dim gestorCuentaPuc As GestorRERO.GestorCuentaPuc = GestorRERO.GestorCuentaPuc.getInstance
        Return gestorCuentaPuc.ConsultarCuentaPucPorNombreAndEmpresa(nombreCuenta, idEmpresa)
    End Function

    ''' <summary>
    ''' Account lookup by id alone, with no company id passed.
    ''' </summary>
    Public Function ConsultarCuentaPucPorIdentificador(ByVal IdCuentaPuc As Integer) As DsCuentaPuc Implements IRero.ConsultarCuentaPucPorIdentificador
        Dim gestorCuentaPuc As GestorRERO.GestorCuentaPuc = GestorRERO.GestorCuentaPuc.getInstance
        Return gestorCuentaPuc.ConsultarCuentaPucPorIdentificador(IdCuentaPuc)
    End Function

    ''' <summary>
    ''' Returns the manager's Object result for the saved account unchanged, as the other
    ''' Object-returning saves do.
    ''' </summary>
    Public Function GuardarCuentaPuc(ByVal cuenta As DsCuentaPuc) As Object Implements IRero.GuardarCuentaPuc
        Dim gestorCuentaPuc As GestorRERO.GestorCuentaPuc = GestorRERO.GestorCuentaPuc.getInstance
        Return gestorCuentaPuc.GuardarCuentaPuc(cuenta)
    End Function

    ''' <summary>
    ''' Operating lines for a company come from GestorLineaOperativa, which serves all six
    ''' operating-line members here.
    ''' </summary>
    Public Function ConsultarLineasOperativasPorIdEmpresa(ByVal idEmpresa As Integer) As DsLineaOperativa Implements IRero.ConsultarLineasOperativasPorIdEmpresa
        Dim gestorLineaOperativa As GestorRERO.GestorLineaOperativa = GestorRERO.GestorLineaOperativa.getInstance
        Return gestorLineaOperativa.ConsultarLineasOperativasPorIdEmpresa(idEmpresa)
    End Function

    ''' <summary>
    ''' Deletion with the user id, in the same id-then-user order as the product and subcategory
    ''' deletions.
    ''' </summary>
    Public Sub EliminarLineaOperativa(ByVal idLineaOperativa As Integer, ByVal idUsuario As Integer) Implements IRero.EliminarLineaOperativa
        Dim gestorLineaOperativa As GestorRERO.GestorLineaOperativa = GestorRERO.GestorLineaOperativa.getInstance
        gestorLineaOperativa.EliminarLineaOperativa(idLineaOperativa, idUsuario)
    End Sub

    ''' <summary>
    ''' Company id first, line name second.
    ''' </summary>
    Public Function BuscarLineaOperativaPorDescripcion(ByVal idEmpresa As Integer, ByVal nombreLinea As String) As DsLineaOperativa Implements IRero.BuscarLineaOperativaPorDescripcion
        Dim gestorLineaOperativa As GestorRERO.GestorLineaOperativa = GestorRERO.GestorLineaOperativa.getInstance
        Return gestorLineaOperativa.BuscarLineaOperativaPorDescripcion(idEmpresa, nombreLinea)
    End Function

    ''' <summary>
    ''' Here the line id comes first and the company id second, the reverse of the description
    ''' search just above, so positional calls must not copy that order across.
    ''' </summary>
    Public Function BuscarLineaOperativaPorIdentificador(ByVal idLineaOperativa As Integer, ByVal idEmpresa As Integer) As DsLineaOperativa Implements IRero.BuscarLineaOperativaPorIdentificador
        Dim gestorLineaOperativa As GestorRERO.GestorLineaOperativa = GestorRERO.GestorLineaOperativa.getInstance
        Return gestorLineaOperativa.BuscarLineaOperativaPorIdentificador(idLineaOperativa, idEmpresa)
    End Function

    ''' <summary>
    ''' Single-id lookup with no company id.
    ''' </summary>
    Public Function ConsultarLineaOperativaPorIdLinea(ByVal IdLineaOperativa As Integer) As DsLineaOperativa Implements IRero.ConsultarLineaOperativaPorIdLinea
        Dim gestorLineaOperativa As GestorRERO.GestorLineaOperativa = GestorRERO.GestorLineaOperativa.getInstance
        Return gestorLineaOperativa.ConsultarLineaOperativaPorIdLinea(IdLineaOperativa)
    End Function

    ''' <summary>
    ''' Saves the operating-line dataset; no value comes back.
    ''' </summary>
    Public Sub GuardarLineaOperativa(ByVal lineaOperativa As DsLineaOperativa) Implements IRero.GuardarLineaOperativa
        Dim gestorLineaOperativa As GestorRERO.GestorLineaOperativa = GestorRERO.GestorLineaOperativa.getInstance
        gestorLineaOperativa.GuardarLineaOperativa(lineaOperativa)
    End Sub

    ''' <summary>
    ''' Recommendations come back as a DsEventoOperativo rather than a dataset of their own, from
    ''' the manager method ConsultarRecomendacionesPorIdEvento.
    ''' </summary>
    Public Function ConsultarRecomendacionesPorEvento(ByVal idEventoOperativo As Integer) As DsEventoOperativo Implements IRero.ConsultarRecomendacionesPorEvento
        Dim gestorRecomendacion As GestorRERO.GestorRecomendacionRero = GestorRERO.GestorRecomendacionRero.getInstance
        Return gestorRecomendacion.ConsultarRecomendacionesPorIdEvento(idEventoOperativo)
    End Function

    ''' <summary>
    ''' Takes the same dataset type that ConsultarRecomendacionesPorEvento returns.
    ''' </summary>
    Public Sub GuardarRecomendacion(ByVal recomendacion As DsEventoOperativo) Implements IRero.GuardarRecomendacion
        Dim gestorRecomendacion As GestorRERO.GestorRecomendacionRero = GestorRERO.GestorRecomendacionRero.getInstance
        gestorRecomendacion.GuardarRecomendacion(recomendacion)
    End Sub

    ''' <summary>
    ''' Lists a company's events through GestorEventoOperativo, the manager also behind the
    ''' general-information, third-party read, inactivation and per-company area, agent and line
    ''' queries further down.
    ''' </summary>
    Public Function ConsultarEventosDeRiesgoOperativoPorIdEmpresa(ByVal idEmpresa As Integer) As DsEventoOperativo Implements IRero.ConsultarEventosDeRiesgoOperativoPorIdEmpresa
        Dim gestorEventoOperativo As GestorRERO.GestorEventoOperativo = GestorRERO.GestorEventoOperativo.getInstance
        Return gestorEventoOperativo.ConsultarEventosDeRiesgoOperativoPorIdEmpresa(idEmpresa)
    End Function

    ''' <summary>
    ''' Reads the general information of one event by its id.
    ''' </summary>
    Public Function ConsultarInformacionGeneralDeEventoPorIdEvento(ByVal IdEventoOperativo As Integer) As DsEventoOperativo Implements IRero.ConsultarInformacionGeneralDeEventoPorIdEvento
        Dim gestorEventoOperativo As GestorRERO.GestorEventoOperativo = GestorRERO.GestorEventoOperativo.getInstance
        Return gestorEventoOperativo.ConsultarInformacionGeneralDeEventoPorIdEvento(IdEventoOperativo)
    End Function

    ''' <summary>
    ''' The only save here that returns a typed dataset: the DsEventoOperativo produced by the
    ''' manager is handed straight back, so callers read from it whatever the manager filled in.
    ''' </summary>
    Public Function GuardarInformacionGeneralEventoOperativo(ByVal eventoOperativo As DsEventoOperativo) As DsEventoOperativo Implements IRero.GuardarInformacionGeneralEventoOperativo
        Dim gestorEventoOperativo As GestorRERO.GestorEventoOperativo = GestorRERO.GestorEventoOperativo.getInstance
        Return gestorEventoOperativo.GuardarInformacionGeneralEventoOperativo(eventoOperativo)
    End Function

    ''' <summary>
    ''' Goes to GestorConfiguracion.GestorCategoriaRiesgo rather than a GestorRERO manager;
    ''' saldoProvision stays a Decimal on the way through, and no rounding or conversion happens
    ''' here.
    ''' </summary>
    Public Sub ActualizarSaldoProvisionDeCategoria(ByVal idCategoriaRiesgo As Integer, ByVal saldoProvision As Decimal) Implements IRero.ActualizarSaldoProvisionDeCategoria
        Dim gestorCategoriaRiesgo As GestorConfiguracion.GestorCategoriaRiesgo = GestorConfiguracion.GestorCategoriaRiesgo.getInstance
        gestorCategoriaRiesgo.ActualizarSaldoProvisionDeCategoria(idCategoriaRiesgo, saldoProvision)

    End Sub

    ''' <summary>
    ''' Also answered outside GestorRERO, by GestorConfiguracion.GestorProcesoEmpresa, and the
    ''' answer comes back as a DsEstudio dataset rather than a Boolean.
    ''' </summary>
    Public Function ConsultarSiProcesoTieneEstudioSgr(ByVal idProcesoEmpresa As Integer) As DsEstudio Implements IRero.ConsultarSiProcesoTieneEstudioSgr
        Dim gestorProceso As GestorConfiguracion.GestorProcesoEmpresa = GestorConfiguracion.GestorProcesoEmpresa.getInstance
        Return gestorProceso.ConsultarSiProcesoTieneEstudioSgr(idProcesoEmpresa)
    End Function

    ''' <summary>
    ''' The local is named gestorProceso but holds GestorAnalisisEventoOperativo, the manager used
    ''' by most threat, control and vulnerability members below.
    ''' </summary>
    Public Function ConsultarProcesoRelacionadaConEvento(ByVal idEventoOperativo As Integer) As DsAnalisisEventoOperativo Implements IRero.ConsultarProcesoRelacionadaConEvento
        Dim gestorProceso As GestorRERO.GestorAnalisisEventoOperativo = GestorRERO.GestorAnalisisEventoOperativo.getInstance
        Return gestorProceso.ConsultarProcesoRelacionadaConEvento(idEventoOperativo)
    End Function

    ''' <summary>
    ''' Same manager as the process query; returns the threats linked to the event as
    ''' DsAnalisisEventoOperativo.
    ''' </summary>
    Public Function ConsultarAmenazaRelacionadaConEvento(ByVal idEventoOperativo As Integer) As DsAnalisisEventoOperativo Implements IRero.ConsultarAmenazaRelacionadaConEvento
        Dim gestorProceso As GestorRERO.GestorAnalisisEventoOperativo = GestorRERO.GestorAnalisisEventoOperativo.getInstance
        Return gestorProceso.ConsultarAmenazaRelacionadaConEvento(idEventoOperativo)
    End Function

    ''' <summary>
    ''' Saves the process-event link dataset; no value returned.
    ''' </summary>
    Public Sub GuardarRelacionProcesoEvento(ByVal proceso As DsAnalisisEventoOperativo) Implements IRero.GuardarRelacionProcesoEvento
        Dim gestorProceso As GestorRERO.GestorAnalisisEventoOperativo = GestorRERO.GestorAnalisisEventoOperativo.getInstance
        gestorProceso.GuardarRelacionProcesoEvento(proceso)
    End Sub

    ''' <summary>
    ''' Three ids are passed in the order study, risk category, event, exactly as received.
    ''' </summary>
    Public Function ConsultarAmenazasRelacionadasAEstudio(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer, ByVal idEventoOperativo As Integer) As DsAnalisisEventoOperativo Implements IRero.ConsultarAmenazasRelacionadasAEstudio
        Dim gestorAmenazas As GestorRERO.GestorAnalisisEventoOperativo = GestorRERO.GestorAnalisisEventoOperativo.getInstance
        Return gestorAmenazas.ConsultarAmenazasRelacionadasAEstudio(idEstudio, idCategoriaRiesgo, idEventoOperativo)
    End Function

    ''' <summary>
    ''' Saves threat-event links through the analysis manager.
    ''' </summary>
    Public Sub GuardarRelacionAmenazaEvento(ByVal amenaza As DsAnalisisEventoOperativo) Implements IRero.GuardarRelacionAmenazaEvento
        Dim gestorAmenazas As GestorRERO.GestorAnalisisEventoOperativo = GestorRERO.GestorAnalisisEventoOperativo.getInstance
        gestorAmenazas.GuardarRelacionAmenazaEvento(amenaza)
    End Sub

    ''' <summary>
    ''' GestorEventoSubcategoria serves this query, the save of event-subcategory links and the
    ''' removal EliminarRelacionEventoSubcategorias; event id first, category id second.
    ''' </summary>
    Public Function ConsultarSubcategoriasAsociadasAEvento(ByVal IdEventoOperativo As Integer, ByVal idCategoriaRiesgo As Integer) As DsEventoSubcategoria Implements IRero.ConsultarSubcategoriasAsociadasAEvento
        Dim gestorSubcategorias As GestorRERO.GestorEventoSubcategoria = GestorRERO.GestorEventoSubcategoria.getInstance
        Return gestorSubcategorias.ConsultarSubcategoriasAsociadasAEvento(IdEventoOperativo, idCategoriaRiesgo)
    End Function

    ''' <summary>
    ''' Saves the event's type, line and area through GestorEventoOperativo; unlike the
    ''' general-information save, it returns nothing.
    ''' </summary>
    Public Sub GuardarTipoLineaAreaEventoOperativo(ByVal eventoOperativo As DsEventoOperativo) Implements IRero.GuardarTipoLineaAreaEventoOperativo
        Dim gestorEventoOperativo As GestorRERO.GestorEventoOperativo = GestorRERO.GestorEventoOperativo.getInstance
        gestorEventoOperativo.GuardarTipoLineaAreaEventoOperativo(eventoOperativo)
    End Sub

    ''' <summary>
    ''' Saves event-subcategory links; removal of all links for an event is
    ''' EliminarRelacionEventoSubcategorias.
    ''' </summary>
    Public Sub GuardarRelacionEventoSubcategoria(ByVal eventoSubcategoria As DsEventoSubcategoria) Implements IRero.GuardarRelacionEventoSubcategoria
        Dim gestorSubcategorias As GestorRERO.GestorEventoSubcategoria = GestorRERO.GestorEventoSubcategoria.getInstance
        gestorSubcategorias.GuardarRelacionEventoSubcategoria(eventoSubcategoria)
    End Sub

    ''' <summary>
    ''' Returns the company and category ids for an event, wrapped in a DsAnalisisEventoOperativo
    ''' dataset.
    ''' </summary>
    Public Function ConsultarIdentificadoresDeEmpresaAndCategoriaPorEvento(ByVal idEventoOperativo As Integer) As DsAnalisisEventoOperativo Implements IRero.ConsultarIdentificadoresDeEmpresaAndCategoriaPorEvento
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativo = GestorRERO.GestorAnalisisEventoOperativo.getInstance
        Return gestorAnalisis.ConsultarIdentificadoresDeEmpresaAndCategoriaPorEvento(idEventoOperativo)
    End Function

    ''' <summary>
    ''' Narrower sibling of the previous query: the same event id, returning the company id alone.
    ''' </summary>
    Public Function ConsultarIdentificadorEmpresaPorIdEvento(ByVal idEventoOperativo As Integer) As DsAnalisisEventoOperativo Implements IRero.ConsultarIdentificadorEmpresaPorIdEvento
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativo = GestorRERO.GestorAnalisisEventoOperativo.getInstance
        Return gestorAnalisis.ConsultarIdentificadorEmpresaPorIdEvento(idEventoOperativo)
    End Function

    ''' <summary>
    ''' Risk category id first, company id second.
    ''' </summary>
    Public Function ConsultarAmenazasMaterializadasPorCategoriaRiesgo(ByVal idCategoriaRiesgo As Integer, ByVal idEmpresa As Integer) As DsAnalisisEventoOperativo Implements IRero.ConsultarAmenazasMaterializadasPorCategoriaRiesgo
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativo = GestorRERO.GestorAnalisisEventoOperativo.getInstance
        Return gestorAnalisis.ConsultarAmenazasMaterializadasPorCategoriaRiesgo(idCategoriaRiesgo, idEmpresa)
    End Function

    ''' <summary>
    ''' Threat description first, then risk category id, then company id; the text goes on without
    ''' checks.
    ''' </summary>
    Public Function ConsultarAmenazasPorDescripcionyRelacionConCategoriaRiesgo(ByVal descripcionAmenaza As String, ByVal idCategoriaRiesgo As Integer, ByVal idEmpresa As Integer) As DsAnalisisEventoOperativo Implements IRero.ConsultarAmenazasPorDescripcionyRelacionConCategoriaRiesgo
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativo = GestorRERO.GestorAnalisisEventoOperativo.getInstance
        Return gestorAnalisis.ConsultarAmenazasPorDescripcionyRelacionConCategoriaRiesgo(descripcionAmenaza, idCategoriaRiesgo, idEmpresa)
    End Function

    ''' <summary>
    ''' Takes a DsAmenaza rather than a link dataset, so it saves a threat record itself through the
    ''' analysis manager.
    ''' </summary>
    Public Sub GuardarAmenazaRero(ByVal amenaza As DsAmenaza) Implements IRero.GuardarAmenazaRero
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativo = GestorRERO.GestorAnalisisEventoOperativo.getInstance
        gestorAnalisis.GuardarAmenazaRero(amenaza)
    End Sub

    ''' <summary>
    ''' Controls linked to one event, returned as DsEventoControl.
    ''' </summary>
    Public Function ConsultarControlesRelacionadosConEvento(ByVal idEventoOperativo As Integer) As DsEventoControl Implements IRero.ConsultarControlesRelacionadosConEvento
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativo = GestorRERO.GestorAnalisisEventoOperativo.getInstance
        Return gestorAnalisis.ConsultarControlesRelacionadosConEvento(idEventoOperativo)
    End Function

    ''' <summary>
    ''' Ids go in the order threat, study, event, unlike ConsultarAmenazasRelacionadasAEstudio,
    ''' which uses study, category, event.
    ''' </summary>
    Public Function ConsultarControlesRelacionadosConAmenazaAndEvento(ByVal idAmenaza As Integer, ByVal idEstudio As Integer, ByVal idEventoOperativo As Integer) As DsEventoControl Implements IRero.ConsultarControlesRelacionadosConAmenazaAndEvento
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativo = GestorRERO.GestorAnalisisEventoOperativo.getInstance
        Return gestorAnalisis.ConsultarControlesRelacionadosConAmenazaAndEvento(idAmenaza, idEstudio, idEventoOperativo)
    End Function

    ''' <summary>
    ''' GestorEventoCuentaPUC handles this account-link query and its matching save.
    ''' </summary>
    Public Function ConsultarEventoCuentasPUCParaRelacionar(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer) As DsEventoCuentaPUC Implements IRero.ConsultarEventoCuentasPUCParaRelacionar
        Dim gestorEventoCuentaPUC As GestorRERO.GestorEventoCuentaPUC = GestorRERO.GestorEventoCuentaPUC.getInstance
        Return gestorEventoCuentaPUC.ConsultarEventoCuentasPUCParaRelacionar(idEventoOperativo, idEmpresa)
    End Function

    ''' <summary>
    ''' GestorEventoProductoServicio handles this product/service-link query and its matching save.
    ''' </summary>
    Public Function ConsultarEventoProductosServicioParaRelacionar(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer) As DsEventoProductoServicio Implements IRero.ConsultarEventoProductosServicioParaRelacionar
        Dim gestorEventoProductosServicio As GestorRERO.GestorEventoProductoServicio = GestorRERO.GestorEventoProductoServicio.getInstance
        Return gestorEventoProductosServicio.ConsultarEventoProductosServicioParaRelacionar(idEventoOperativo, idEmpresa)
    End Function

    ''' <summary>
    ''' Besides the link dataset, the Decimal net-loss value is passed unchanged as a second
    ''' argument; Rero does no arithmetic on it.
    ''' </summary>
    Public Sub GuardarRelacionEventoCuentaPUC(ByVal eventoCuentaPUC As DsEventoCuentaPUC, ByVal valorPerdidaNeta As Decimal) Implements IRero.GuardarRelacionEventoCuentaPUC
        Dim gestorEventoCuentaPUC As GestorRERO.GestorEventoCuentaPUC = GestorRERO.GestorEventoCuentaPUC.getInstance
        gestorEventoCuentaPUC.GuardarRelacionEventoCuentaPUC(eventoCuentaPUC, valorPerdidaNeta)
    End Sub

    ''' <summary>
    ''' Saves the event's product/service links; no value returned.
    ''' </summary>
    Public Sub GuardarRelacionEventoProductoServicio(ByVal eventoProductoServicio As Com.Alvozo.LogicaNegocio.DsEventoProductoServicio) Implements IRero.GuardarRelacionEventoProductoServicio
        Dim gestorEventoProductosServicio As GestorRERO.GestorEventoProductoServicio = GestorRERO.GestorEventoProductoServicio.getInstance
        gestorEventoProductosServicio.GuardarRelacionEventoProductoServicio(eventoProductoServicio)
    End Sub

    ''' <summary>
    ''' Saves control-event links through the analysis manager.
    ''' </summary>
    Public Sub GuardarRelacionControlesEvento(ByVal controles As DsEventoControl) Implements IRero.GuardarRelacionControlesEvento
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativo = GestorRERO.GestorAnalisisEventoOperativo.getInstance
        gestorAnalisis.GuardarRelacionControlesEvento(controles)
    End Sub

    ''' <summary>
    ''' Saves a control record from a DsControl dataset.
    ''' </summary>
    Public Sub GuardarControlRero(ByVal control As DsControl) Implements IRero.GuardarControlRero
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativo = GestorRERO.GestorAnalisisEventoOperativo.getInstance
        gestorAnalisis.GuardarControlRero(control)
    End Sub


    ''' <summary>
    ''' Vulnerabilities linked to one event, returned as DsEventoVulnerabilidad.
    ''' </summary>
    Public Function ConsultarVulnerabilidadesRelacionadosConEvento(ByVal idEventoOperativo As Integer) As DsEventoVulnerabilidad Implements IRero.ConsultarVulnerabilidadesRelacionadosConEvento
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativo = GestorRERO.GestorAnalisisEventoOperativo.getInstance
        Return gestorAnalisis.ConsultarVulnerabilidadesRelacionadosConEvento(idEventoOperativo)
    End Function

    ''' <summary>
    ''' Event id first, threat id second, the reverse of the threat-first order in
    ''' ConsultarControlesRelacionadosConAmenazaAndEvento.
    ''' </summary>
    Public Function ConsultarRelacionAmenazaControlParaRero(ByVal idEventoOperativo As Integer, ByVal idAmenaza As Integer) As DsEventoControl Implements IRero.ConsultarRelacionAmenazaControlParaRero
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativo = GestorRERO.GestorAnalisisEventoOperativo.getInstance
        Return gestorAnalisis.ConsultarRelacionAmenazaControlParaRero(idEventoOperativo, idAmenaza)
    End Function

    ''' <summary>
    ''' Ids go in the order event, control, company.
    ''' </summary>
    Public Function BuscarDatosControlPorIdentificadorParaRero(ByVal idEventoOperativo As Integer, ByVal idControl As Integer, ByVal idEmpresa As Integer) As DsEventoControl Implements IRero.BuscarDatosControlPorIdentificadorParaRero
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativo = GestorRERO.GestorAnalisisEventoOperativo.getInstance
        Return gestorAnalisis.BuscarDatosControlPorIdentificadorParaRero(idEventoOperativo, idControl, idEmpresa)
    End Function

    ''' <summary>
    ''' Event id, company id, then the control description text.
    ''' </summary>
    Public Function BuscarDatosControlPorDescripcionParaRero(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer, ByVal descripcionControl As String) As DsEventoControl Implements IRero.BuscarDatosControlPorDescripcionParaRero
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativo = GestorRERO.GestorAnalisisEventoOperativo.getInstance
        Return gestorAnalisis.BuscarDatosControlPorDescripcionParaRero(idEventoOperativo, idEmpresa, descripcionControl)
    End Function

    ''' <summary>
    ''' Same threat, study, event order as the control variant.
    ''' </summary>
    Public Function ConsultarVulnerabilidadesRelacionadasConAmenazaAndEvento(ByVal idAmenaza As Integer, ByVal idEstudio As Integer, ByVal idEventoOperativo As Integer) As DsEventoVulnerabilidad Implements IRero.ConsultarVulnerabilidadesRelacionadasConAmenazaAndEvento
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativo = GestorRERO.GestorAnalisisEventoOperativo.getInstance
        Return gestorAnalisis.ConsultarVulnerabilidadesRelacionadasConAmenazaAndEvento(idAmenaza, idEstudio, idEventoOperativo)
    End Function

    ''' <summary>
    ''' The public name starts with Buscar, but the manager method called is
    ''' ConsultarDatosVulnerabilidadPorIdentificadorParaRero; arguments keep their order (event,
    ''' vulnerability, company).
    ''' </summary>
    Public Function BuscarDatosVulnerabilidadPorIdentificadorParaRero(ByVal idEventoOperativo As Integer, ByVal idVulnerabilidad As Integer, ByVal idEmpresa As Integer) As DsEventoVulnerabilidad Implements IRero.BuscarDatosVulnerabilidadPorIdentificadorParaRero
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativo = GestorRERO.GestorAnalisisEventoOperativo.getInstance
        Return gestorAnalisis.ConsultarDatosVulnerabilidadPorIdentificadorParaRero(idEventoOperativo, idVulnerabilidad, idEmpresa)
    End Function

    ''' <summary>
    ''' Same Buscar-to-Consultar renaming; the description is the last argument.
    ''' </summary>
    Public Function BuscarDatosVulnerabilidadPorDescripcionParaRero(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer, ByVal descripcionVulnerabilidad As String) As DsEventoVulnerabilidad Implements IRero.BuscarDatosVulnerabilidadPorDescripcionParaRero
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativo = GestorRERO.GestorAnalisisEventoOperativo.getInstance
        Return gestorAnalisis.ConsultarDatosVulnerabilidadPorDescripcionParaRero(idEventoOperativo, idEmpresa, descripcionVulnerabilidad)
    End Function

    ''' <summary>
    ''' Saves vulnerability-event links.
    ''' </summary>
    Public Sub GuardarRelacionVulnerabilidadesEvento(ByVal vulnerabilidades As DsEventoVulnerabilidad) Implements IRero.GuardarRelacionVulnerabilidadesEvento
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativo = GestorRERO.GestorAnalisisEventoOperativo.getInstance
        gestorAnalisis.GuardarRelacionVulnerabilidadesEvento(vulnerabilidades)
    End Sub

    ''' <summary>
    ''' Saves a vulnerability record from a DsVulnerabilidad dataset.
    ''' </summary>
    Public Sub GuardarVulnerabilidadRero(ByVal vulnerabilidad As DsVulnerabilidad) Implements IRero.GuardarVulnerabilidadRero
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativo = GestorRERO.GestorAnalisisEventoOperativo.getInstance
        gestorAnalisis.GuardarVulnerabilidadRero(vulnerabilidad)
    End Sub

    ''' <summary>
    ''' Third-party involvement is read through GestorEventoOperativo, while
    ''' GuardarIntervencionTercerosEnEvento saves it through GestorAnalisisEventoOperativoParteDos,
    ''' so a change to how it is stored involves both managers.
    ''' </summary>
    Public Function ConsultarIntervencionDeTercerosEnEvento(ByVal idEventoOperativo As Integer) As DsEventoOperativo Implements IRero.ConsultarIntervencionDeTercerosEnEvento
        Dim gestorEventoOperativo As GestorRERO.GestorEventoOperativo = GestorRERO.GestorEventoOperativo.getInstance
        Return gestorEventoOperativo.ConsultarIntervencionDeTercerosEnEvento(idEventoOperativo)
    End Function

    ''' <summary>
    ''' GestorAnalisisEventoOperativoParteDos serves the agent, asset and charge members and the
    ''' third-party save.
    ''' </summary>
    Public Function ConsultarAgentesRelacionadosConEvento(ByVal idEventoOperativo As Integer) As DsEventoAgente Implements IRero.ConsultarAgentesRelacionadosConEvento
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativoParteDos = GestorRERO.GestorAnalisisEventoOperativoParteDos.getInstance
        Return gestorAnalisis.ConsultarAgentesRelacionadosConEvento(idEventoOperativo)
    End Function

    ''' <summary>
    ''' Assets linked to one event, returned as DsEventoActivo.
    ''' </summary>
    Public Function ConsultarActivosRelacionadosConEvento(ByVal idEventoOperativo As Integer) As DsEventoActivo Implements IRero.ConsultarActivosRelacionadosConEvento
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativoParteDos = GestorRERO.GestorAnalisisEventoOperativoParteDos.getInstance
        Return gestorAnalisis.ConsultarActivosRelacionadosConEvento(idEventoOperativo)
    End Function

    ''' <summary>
    ''' Saves third-party involvement through ParteDos, not through the GestorEventoOperativo that
    ''' reads it.
    ''' </summary>
    Public Sub GuardarIntervencionTercerosEnEvento(ByVal terceros As DsEventoOperativo) Implements IRero.GuardarIntervencionTercerosEnEvento
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativoParteDos = GestorRERO.GestorAnalisisEventoOperativoParteDos.getInstance
        gestorAnalisis.GuardarIntervencionTercerosEnEvento(terceros)
    End Sub

    ''' <summary>
    ''' Ids go in the order risk category, event, company.
    ''' </summary>
    Public Function ConsultarAmenazasPorRelacionConCategoriaRiesgoAndEvento(ByVal idCategoriaRiesgo As Integer, ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer) As DsAnalisisEventoOperativo Implements IRero.ConsultarAmenazasPorRelacionConCategoriaRiesgoAndEvento
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativo = GestorRERO.GestorAnalisisEventoOperativo.getInstance
        Return gestorAnalisis.ConsultarAmenazasPorRelacionConCategoriaRiesgoAndEvento(idCategoriaRiesgo, idEventoOperativo, idEmpresa)
    End Function

    ''' <summary>
    ''' Ids go in the order company, risk category, threat.
    ''' </summary>
    Public Function ConsultarEventosOperativosPorAmenaza(ByVal idEmpresa As Integer, ByVal idCategoriaRiesgo As Integer, ByVal idAmenaza As Integer) As DsAnalisisEventoOperativo Implements IRero.ConsultarEventosOperativosPorAmenaza
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativo = GestorRERO.GestorAnalisisEventoOperativo.getInstance
        Return gestorAnalisis.ConsultarEventosOperativosPorAmenaza(idEmpresa, idCategoriaRiesgo, idAmenaza)
    End Function

    ''' <summary>
    ''' Returns the event's id and name through GestorEventoOperativo.
    ''' </summary>
    Public Function ConsultarIdentificadorAndNombreEvento(ByVal idEventoOperativo As Integer) As DsEventoOperativo Implements IRero.ConsultarIdentificadorAndNombreEvento
        Dim gestorEventoOperativo As GestorRERO.GestorEventoOperativo = GestorRERO.GestorEventoOperativo.getInstance
        Return gestorEventoOperativo.ConsultarIdentificadorAndNombreEvento(idEventoOperativo)
    End Function

    ''' <summary>
    ''' Threat, study, event order, matching the control and vulnerability variants.
    ''' </summary>
    Public Function ConsultarAgentesRelacionadosConAmenazaAndEvento(ByVal idAmenaza As Integer, ByVal idEstudio As Integer, ByVal idEventoOperativo As Integer) As DsEventoAgente Implements IRero.ConsultarAgentesRelacionadosConAmenazaAndEvento
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativoParteDos = GestorRERO.GestorAnalisisEventoOperativoParteDos.getInstance
        Return gestorAnalisis.ConsultarAgentesRelacionadosConAmenazaAndEvento(idAmenaza, idEstudio, idEventoOperativo)
    End Function

    ''' <summary>
    ''' Asset counterpart of the agent query above, with the same argument order.
    ''' </summary>
    Public Function ConsultarActivosRelacionadosConAmenazaAndEvento(ByVal idAmenaza As Integer, ByVal idEstudio As Integer, ByVal idEventoOperativo As Integer) As DsEventoActivo Implements IRero.ConsultarActivosRelacionadosConAmenazaAndEvento
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativoParteDos = GestorRERO.GestorAnalisisEventoOperativoParteDos.getInstance
        Return gestorAnalisis.ConsultarActivosRelacionadosConAmenazaAndEvento(idAmenaza, idEstudio, idEventoOperativo)
    End Function

    ''' <summary>
    ''' Saves agent-event links.
    ''' </summary>
    Public Sub GuardarRelacionAgentesEvento(ByVal agentes As DsEventoAgente) Implements IRero.GuardarRelacionAgentesEvento
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativoParteDos = GestorRERO.GestorAnalisisEventoOperativoParteDos.getInstance
        gestorAnalisis.GuardarRelacionAgentesEvento(agentes)
    End Sub

    ''' <summary>
    ''' Saves asset-event links.
    ''' </summary>
    Public Sub GuardarRelacionActivosEvento(ByVal activos As DsEventoActivo) Implements IRero.GuardarRelacionActivosEvento
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativoParteDos = GestorRERO.GestorAnalisisEventoOperativoParteDos.getInstance
        gestorAnalisis.GuardarRelacionActivosEvento(activos)
    End Sub

    ''' <summary>
    ''' Buscar name, Consultar call: forwards to ConsultarDatosAgentePorIdentificadorParaRero with
    ''' event, agent, company in that order.
    ''' </summary>
    Public Function BuscarDatosAgentePorIdentificadorParaRero(ByVal idEventoOperativo As Integer, ByVal idAgente As Integer, ByVal idEmpresa As Integer) As DsEventoAgente Implements IRero.BuscarDatosAgentePorIdentificadorParaRero
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativoParteDos = GestorRERO.GestorAnalisisEventoOperativoParteDos.getInstance
        Return gestorAnalisis.ConsultarDatosAgentePorIdentificadorParaRero(idEventoOperativo, idAgente, idEmpresa)
    End Function

    ''' <summary>
    ''' Forwards to ConsultarDatosAgentesPorDescripcionParaRero; the agent name goes last.
    ''' </summary>
    Public Function BuscarDatosAgentesPorDescripcionParaRero(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer, ByVal nombreAgente As String) As DsEventoAgente Implements IRero.BuscarDatosAgentesPorDescripcionParaRero
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativoParteDos = GestorRERO.GestorAnalisisEventoOperativoParteDos.getInstance
        Return gestorAnalisis.ConsultarDatosAgentesPorDescripcionParaRero(idEventoOperativo, idEmpresa, nombreAgente)
    End Function

    ''' <summary>
    ''' Forwards to ConsultarDatosActivoPorIdentificadorParaRero with event, asset, company.
    ''' </summary>
    Public Function BuscarDatosActivoPorIdentificadorParaRero(ByVal idEventoOperativo As Integer, ByVal idActivo As Integer, ByVal idEmpresa As Integer) As DsEventoActivo Implements IRero.BuscarDatosActivoPorIdentificadorParaRero
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativoParteDos = GestorRERO.GestorAnalisisEventoOperativoParteDos.getInstance
        Return gestorAnalisis.ConsultarDatosActivoPorIdentificadorParaRero(idEventoOperativo, idActivo, idEmpresa)
    End Function

    ''' <summary>
    ''' Forwards to ConsultarDatosActivosPorDescripcionParaRero; the description goes last.
    ''' </summary>
    Public Function BuscarDatosActivosPorDescripcionParaRero(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer, ByVal descripcionActivo As String) As DsEventoActivo Implements IRero.BuscarDatosActivosPorDescripcionParaRero
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativoParteDos = GestorRERO.GestorAnalisisEventoOperativoParteDos.getInstance
        Return gestorAnalisis.ConsultarDatosActivosPorDescripcionParaRero(idEventoOperativo, idEmpresa, descripcionActivo)
    End Function

    ''' <summary>
    ''' The whole DsEventoOperativo is passed in one call, so it is the manager that decides which
    ''' rows to inactivate.
    ''' </summary>
    Public Sub InactivarEventos(ByVal eventos As DsEventoOperativo) Implements IRero.InactivarEventos
        Dim gestorEventoOperativo As GestorRERO.GestorEventoOperativo = GestorRERO.GestorEventoOperativo.getInstance
        gestorEventoOperativo.InactivarEventos(eventos)
    End Sub

    ''' <summary>
    ''' Removes subcategory links by event id alone; it is the only removal here keyed by an event.
    ''' </summary>
    Public Sub EliminarRelacionEventoSubcategorias(ByVal idEventoOperativo As Integer) Implements IRero.EliminarRelacionEventoSubcategorias
        Dim gestorEventoSubcategoria As GestorRERO.GestorEventoSubcategoria = GestorRERO.GestorEventoSubcategoria.getInstance
        gestorEventoSubcategoria.EliminarRelacionEventoSubcategorias(idEventoOperativo)
    End Sub

    ''' <summary>
    ''' Saves an asset record from a DsActivoImpactado dataset.
    ''' </summary>
    Public Sub GuardarActivoRero(ByVal activo As DsActivoImpactado) Implements IRero.GuardarActivoRero
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativoParteDos = GestorRERO.GestorAnalisisEventoOperativoParteDos.getInstance
        gestorAnalisis.GuardarActivoRero(activo)
    End Sub

    ''' <summary>
    ''' Saves an agent record from a DsAgenteGenerador dataset.
    ''' </summary>
    Public Sub GuardarAgenteRero(ByVal agente As DsAgenteGenerador) Implements IRero.GuardarAgenteRero
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativoParteDos = GestorRERO.GestorAnalisisEventoOperativoParteDos.getInstance
        gestorAnalisis.GuardarAgenteRero(agente)
    End Sub

    ''' <summary>
    ''' Saves the event's charge links.
    ''' </summary>
    Public Sub GuardarRelacionCargosEvento(ByVal cargos As DsEventoCargo) Implements IRero.GuardarRelacionCargosEvento
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativoParteDos = GestorRERO.GestorAnalisisEventoOperativoParteDos.getInstance
        gestorAnalisis.GuardarRelacionCargosEvento(cargos)
    End Sub

    ''' <summary>
    ''' Company id first, event id second, matching the manager's order.
    ''' </summary>
    Public Function ConsultarCargosEmpresaAndRelacionConEvento(ByVal idEmpresa As Integer, ByVal idEventoOperativo As Integer) As DsEventoCargo Implements IRero.ConsultarCargosEmpresaAndRelacionConEvento
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativoParteDos = GestorRERO.GestorAnalisisEventoOperativoParteDos.getInstance
        Return gestorAnalisis.ConsultarCargosEmpresaAndRelacionConEvento(idEmpresa, idEventoOperativo)
    End Function

    ''' <summary>
    ''' GestorCategoriaRiesgoRERO is used only by this member; it returns the categories tied to the
    ''' company's events.
    ''' </summary>
    Public Function ConsultarCategoriasAsociadasAEventosDeEmpresa(ByVal idEmpresa As Integer) As DsCategoriaRiesgo Implements IRero.ConsultarCategoriasAsociadasAEventosDeEmpresa
        Dim gestorCategoriaRiesgoRero As GestorRERO.GestorCategoriaRiesgoRERO = GestorRERO.GestorCategoriaRiesgoRERO.getInstance
        Return gestorCategoriaRiesgoRero.ConsultarCategoriasAsociadasAEventosDeEmpresa(idEmpresa)
    End Function

    ''' <summary>
    ''' Areas tied to the company's events, returned as DsAreaOrganizacional.
    ''' </summary>
    Public Function ConsultarAreasAsociadasAEventosDeEmpresa(ByVal idEmpresa As Integer) As DsAreaOrganizacional Implements IRero.ConsultarAreasAsociadasAEventosDeEmpresa
        Dim gestorEventoOperativo As GestorRERO.GestorEventoOperativo = GestorRERO.GestorEventoOperativo.getInstance
        Return gestorEventoOperativo.ConsultarAreasAsociadasAEventosDeEmpresa(idEmpresa)
    End Function

    ''' <summary>
    ''' Area id first, risk category id second.
    ''' </summary>
    Public Function ConsultarValorMonedaLegalEnCategoriaAndArea(ByVal idArea As Integer, ByVal idCategoriaRiesgo As Integer) As DsEventoOperativo Implements IRero.ConsultarValorMonedaLegalEnCategoriaAndArea
        Dim gestorEventoOperativo As GestorRERO.GestorEventoOperativo = GestorRERO.GestorEventoOperativo.getInstance
        Return gestorEventoOperativo.ConsultarValorMonedaLegalEnCategoriaAndArea(idArea, idCategoriaRiesgo)
    End Function

    ''' <summary>
    ''' Agents tied to the company's events, returned as DsAgenteGenerador.
    ''' </summary>
    Public Function ConsultarAgentesAsociadosAEventosDeEmpresa(ByVal idEmpresa As Integer) As DsAgenteGenerador Implements IRero.ConsultarAgentesAsociadosAEventosDeEmpresa
        Dim gestorEventoOperativo As GestorRERO.GestorEventoOperativo = GestorRERO.GestorEventoOperativo.getInstance
        Return gestorEventoOperativo.ConsultarAgentesAsociadosAEventosDeEmpresa(idEmpresa)
    End Function

    ''' <summary>
    ''' Agent id first, risk category id second, the same layout as the area variant.
    ''' </summary>
    Public Function ConsultarValorMonedaLegalEnCategoriaAndAgente(ByVal idAgente As Integer, ByVal idCategoriaRiesgo As Integer) As DsEventoOperativo Implements IRero.ConsultarValorMonedaLegalEnCategoriaAndAgente
        Dim gestorEventoOperativo As GestorRERO.GestorEventoOperativo = GestorRERO.GestorEventoOperativo.getInstance
        Return gestorEventoOperativo.ConsultarValorMonedaLegalEnCategoriaAndAgente(idAgente, idCategoriaRiesgo)
    End Function

    ''' <summary>
    ''' Operating lines tied to the company's events, as DsLineaOperativa.
    ''' </summary>
    Public Function ConsultarLineasAsociadosAEventosDeEmpresa(ByVal idEmpresa As Integer) As DsLineaOperativa Implements IRero.ConsultarLineasAsociadosAEventosDeEmpresa
        Dim gestorEventoOperativo As GestorRERO.GestorEventoOperativo = GestorRERO.GestorEventoOperativo.getInstance
        Return gestorEventoOperativo.ConsultarLineasAsociadosAEventosDeEmpresa(idEmpresa)
    End Function

    ''' <summary>
    ''' Line id first, risk category id second.
    ''' </summary>
    Public Function ConsultarValorMonedaLegalEnCategoriaAndLinea(ByVal idLineaOperativa As Integer, ByVal idCategoriaRiesgo As Integer) As DsEventoOperativo Implements IRero.ConsultarValorMonedaLegalEnCategoriaAndLinea
        Dim gestorEventoOperativo As GestorRERO.GestorEventoOperativo = GestorRERO.GestorEventoOperativo.getInstance
        Return gestorEventoOperativo.ConsultarValorMonedaLegalEnCategoriaAndLinea(idLineaOperativa, idCategoriaRiesgo)
    End Function

    ''' <summary>
    ''' Company-wide process query through the analysis manager, returned as DsEventoOperativo
    ''' rather than DsAnalisisEventoOperativo.
    ''' </summary>
    Public Function ConsultarProcesosRelacionadaConEventoPorEmpresa(ByVal idEmpresa As Integer) As DsEventoOperativo Implements IRero.ConsultarProcesosRelacionadaConEventoPorEmpresa
        Dim gestorAnalisis As GestorRERO.GestorAnalisisEventoOperativo = GestorRERO.GestorAnalisisEventoOperativo.getInstance
        Return gestorAnalisis.ConsultarProcesosRelacionadaConEventoPorEmpresa(idEmpresa)
    End Function

    ''' <summary>
    ''' The public signature takes (idEventoOperativo, idEmpresa), but the manager is called with
    ''' (idEmpresa, idEventoOperativo): a call with 7 and 3 reaches the manager as 3 first and 7
    ''' second. Changing either signature must keep this mapping.
    ''' </summary>
    Public Function ConsultarActivosPorEmpresaYRelacionConEventoRero(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer) As DsEventoActivo Implements IRero.ConsultarActivosPorEmpresaYRelacionConEventoRero
        Dim gestoAnalisis As GestorRERO.GestorAnalisisEventoOperativoParteDos = GestorRERO.GestorAnalisisEventoOperativoParteDos.getInstance
        Return gestoAnalisis.ConsultarActivosPorEmpresaYRelacionConEventoRero(idEmpresa, idEventoOperativo)
    End Function

    ''' <summary>
    ''' Same swap as the asset query: the event id received first is passed to the manager second,
    ''' after the company id.
    ''' </summary>
    Public Function ConsultarAgentesPorEmpresaYRelacionConEventoRero(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer) As DsEventoAgente Implements IRero.ConsultarAgentesPorEmpresaYRelacionConEventoRero
        Dim gestoAnalisis As GestorRERO.GestorAnalisisEventoOperativoParteDos = GestorRERO.GestorAnalisisEventoOperativoParteDos.getInstance
        Return gestoAnalisis.ConsultarAgentesPorEmpresaYRelacionConEventoRero(idEmpresa, idEventoOperativo)
    End Function
End Class
