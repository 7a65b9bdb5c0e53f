' Serves the business-continuity operations declared by IPlanContinuidadNegocio by handing every
' call to a manager object: area types, critical activities, the BCP risk model, continuity
' requirements, category weights and monitoring. Each method obtains its manager through that
' manager's getInstance, forwards its arguments in the order received and returns the manager's
' result untouched. All filtering, validation and persistence therefore happen in the managers.
' The class keeps no fields and no state between calls, and it imposes no call order of its own.
' Any sequence, such as choosing categories before weighting them, is left to callers and
' managers.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocioImpl.GestorBCP

''' <summary>
''' There is no constructor logic and there are no fields, so a change in behaviour for any
''' operation belongs in the manager it forwards to, not here.
''' </summary>
Public Class PlanContinuidadNegocio
    Implements IPlanContinuidadNegocio

#Region "Gestión BCP"

#Region "Administrar Tipos de Area de la Empresa"
    ''' <summary>
    ''' Lists one company's area types by passing idEmpresa to GestorTipoDeArea; ids are not
    ''' checked, so a zero or unknown id reaches the manager as is.
    ''' </summary>
    Public Function ConsultarTiposDeAreaPorEmpresa(ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsTipoArea Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.ConsultarTiposDeAreaPorEmpresa

        Dim instance As GestorBCP.GestorTipoDeArea = GestorBCP.GestorTipoDeArea.getInstance
        Return instance.ConsultarTiposDeAreaPorEmpresa(idEmpresa)
    End Function

    ''' <summary>
    ''' Named as a search but delegates to the manager's ConsultarTipoAreaPorIdentificador;
    ''' idTipoArea and idEmpresa are forwarded in that same order, so swapping them at a call site
    ''' would query the wrong records with no error raised here.
    ''' </summary>
    Public Function BuscarTipoAreaPorIdentificador(ByVal idTipoArea As Integer, ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsTipoArea Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.BuscarTipoAreaPorIdentificador

        Dim instance As GestorBCP.GestorTipoDeArea = GestorBCP.GestorTipoDeArea.getInstance
        Return instance.ConsultarTipoAreaPorIdentificador(idTipoArea, idEmpresa)
    End Function

    ''' <summary>
    ''' The description goes to the manager unmodified, so trimming, case handling and what a
    ''' Nothing or empty description does are decided in GestorTipoDeArea.
    ''' </summary>
    Public Function BuscarTipoAreaPorDescripcion(ByVal descripcionTipoArea As String, ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsTipoArea Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.BuscarTipoAreaPorDescripcion

        Dim instance As GestorBCP.GestorTipoDeArea = GestorBCP.GestorTipoDeArea.getInstance
        Return instance.ConsultarTipoAreaPorDescripcion(descripcionTipoArea, idEmpresa)

    End Function

    ''' <summary>
    ''' Unlike BuscarTipoAreaPorIdentificador, this lookup takes only the area type id and no
    ''' company, so this layer does not limit it to one company.
    ''' </summary>
    Public Function ConsultarTipoDeAreaPorId(ByVal idTipoArea As Integer) As Com.Alvozo.LogicaNegocio.DsTipoArea Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.ConsultarTipoDeAreaPorId

        Dim instance As GestorBCP.GestorTipoDeArea = GestorBCP.GestorTipoDeArea.getInstance
        Return instance.ConsultarTipoDeAreaPorId(idTipoArea)
    End Function

    ''' <summary>
    ''' Persists the area types in the typed dataset; the Object result is whatever
    ''' GestorTipoDeArea.GuardarTipoArea returns, and callers must cast it themselves because
    ''' nothing here converts it.
    ''' </summary>
    Public Function GuardarTipoArea(ByVal tipoArea As Com.Alvozo.LogicaNegocio.DsTipoArea) As Object Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.GuardarTipoArea

        Dim instance As GestorBCP.GestorTipoDeArea = GestorBCP.GestorTipoDeArea.getInstance
        Return instance.GuardarTipoArea(tipoArea)
    End Function

#End Region

#Region "Establecer relación Tipo de Area - Areas"

    ''' <summary>
    ''' The relation queries between area types and organizational areas also go to GestorTipoDeArea
    ''' and come back as DsAreaOrganizacional.
    ''' </summary>
    Public Function ConsultarAreasAsociadasATipoArea(ByVal idTipoArea As Integer) As Com.Alvozo.LogicaNegocio.DsAreaOrganizacional Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.ConsultarAreasAsociadasATipoArea

        Dim instance As GestorBCP.GestorTipoDeArea = GestorBCP.GestorTipoDeArea.getInstance
        Return instance.ConsultarAreasAsociadasATipoArea(idTipoArea)

    End Function

    ''' <summary>
    ''' Removal is keyed on the area alone, with no area type parameter, while
    ''' EstablecerRelacionTipoAreaArea takes both ids.
    ''' </summary>
    Public Sub EliminarRelacionTipoAreaArea(ByVal idArea As Integer) Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.EliminarRelacionTipoAreaArea

        Dim instance As GestorBCP.GestorTipoDeArea = GestorBCP.GestorTipoDeArea.getInstance
        instance.EliminarRelacionTipoAreaArea(idArea)

    End Sub

    ''' <summary>
    ''' Returns the company's areas not yet linked to the given area type, the candidates for
    ''' EstablecerRelacionTipoAreaArea; the order here is company first, then area type.
    ''' </summary>
    Public Function ConsultarAreasDeEmpresaSinAsociarATipoArea(ByVal idEmpresa As Integer, ByVal idTipoArea As Integer) As Com.Alvozo.LogicaNegocio.DsAreaOrganizacional Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.ConsultarAreasDeEmpresaSinAsociarATipoArea

        Dim instance As GestorBCP.GestorTipoDeArea = GestorBCP.GestorTipoDeArea.getInstance
        Return instance.ConsultarAreasDeEmpresaSinAsociarATipoArea(idEmpresa, idTipoArea)

    End Function

    ''' <summary>
    ''' Links an area to an area type with the area id first, the reverse of the query above;
    ''' nothing here stops linking an area that the query did not return.
    ''' </summary>
    Public Sub EstablecerRelacionTipoAreaArea(ByVal idArea As Integer, ByVal idTipoArea As Integer) Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.EstablecerRelacionTipoAreaArea

        Dim instance As GestorBCP.GestorTipoDeArea = GestorBCP.GestorTipoDeArea.getInstance
        instance.EstablecerRelacionTipoAreaArea(idArea, idTipoArea)

    End Sub

#End Region

#Region "Administrar Actividades Clave"

    ''' <summary>
    ''' The critical-activity operations use GestorActividadCritica in the same forward-only pattern
    ''' as the area-type block.
    ''' </summary>
    Public Function ConsultarActividadesCriticasPorEmpresa(ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsActividadCritica Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.ConsultarActividadesCriticasPorEmpresa

        Dim instance As GestorBCP.GestorActividadCritica = GestorBCP.GestorActividadCritica.getInstance
        Return instance.ConsultarActividadesCriticasPorEmpresa(idEmpresa)
    End Function

    ''' <summary>
    ''' Both lookups ending in ParaBusqueda take the company id as the second argument, scoping the
    ''' search to one company, whereas ConsultarActividadCriticaPorId does not.
    ''' </summary>
    Public Function ConsultarActividadCriticaPorIdentificadorParaBusqueda(ByVal idActividadCritica As Integer, ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsActividadCritica Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.ConsultarActividadCriticaPorIdentificadorParaBusqueda

        Dim instance As GestorBCP.GestorActividadCritica = GestorBCP.GestorActividadCritica.getInstance
        Return instance.ConsultarActividadCriticaPorIdentificadorParaBusqueda(idActividadCritica, idEmpresa)
    End Function

    ''' <summary>
    ''' The description is passed through unchanged; the matching rules live in the manager.
    ''' </summary>
    Public Function ConsultarActividadCriticaPorDescripcionParaBusqueda(ByVal descripcionActividad As String, ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsActividadCritica Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.ConsultarActividadCriticaPorDescripcionParaBusqueda

        Dim instance As GestorBCP.GestorActividadCritica = GestorBCP.GestorActividadCritica.getInstance
        Return instance.ConsultarActividadCriticaPorDescripcionParaBusqueda(descripcionActividad, idEmpresa)
    End Function

    ''' <summary>
    ''' Looks up by activity id only, with no company scope at this layer.
    ''' </summary>
    Public Function ConsultarActividadCriticaPorId(ByVal idActividadCritica As Integer) As Com.Alvozo.LogicaNegocio.DsActividadCritica Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.ConsultarActividadCriticaPorId

        Dim instance As GestorBCP.GestorActividadCritica = GestorBCP.GestorActividadCritica.getInstance
        Return instance.ConsultarActividadCriticaPorId(idActividadCritica)
    End Function

    ''' <summary>
    ''' Saves the activity dataset and returns the manager's result as Object with no conversion.
    ''' </summary>
    Public Function GuardarActividadCritica(ByVal actividad As Com.Alvozo.LogicaNegocio.DsActividadCritica) As Object Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.GuardarActividadCritica
        Dim instance As GestorBCP.GestorActividadCritica = GestorBCP.GestorActividadCritica.getInstance
        Return instance.GuardarActividadCritica(actividad)
    End Function

#End Region

#Region "Asociar quienes ejecutan la actividad"

    ''' <summary>
    ''' Returns DsActividadArea rather than DsAreaOrganizacional, so linked areas come in a
    ''' different dataset shape than the unlinked candidates from the next method.
    ''' </summary>
    Public Function ConsultarAreasAsociadasAActividadClave(ByVal idActividadCritica As Integer) As Com.Alvozo.LogicaNegocio.DsActividadArea Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.ConsultarAreasAsociadasAActividadClave

        Dim instance As GestorBCP.GestorActividadCritica = GestorBCP.GestorActividadCritica.getInstance
        Return instance.ConsultarAreasAsociadasAActividadClave(idActividadCritica)

    End Function

    ''' <summary>
    ''' Candidate areas for an activity, with the company id first and the activity id second.
    ''' </summary>
    Public Function ConsultarAreasDeEmpresaSinAsociarAActividadClave(ByVal idEmpresa As Integer, ByVal idActividadCritica As Integer) As Com.Alvozo.LogicaNegocio.DsAreaOrganizacional Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.ConsultarAreasDeEmpresaSinAsociarAActividadClave

        Dim instance As GestorBCP.GestorActividadCritica = GestorBCP.GestorActividadCritica.getInstance
        Return instance.ConsultarAreasDeEmpresaSinAsociarAActividadClave(idEmpresa, idActividadCritica)

    End Function

    ''' <summary>
    ''' Both activity-area mutators take the area id first and the activity id second, so establish
    ''' and remove calls can share the same argument pair.
    ''' </summary>
    Public Sub EstablecerRelacionActividadClaveArea(ByVal idArea As Integer, ByVal idActividadCritica As Integer) Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.EstablecerRelacionActividadClaveArea

        Dim instance As GestorBCP.GestorActividadCritica = GestorBCP.GestorActividadCritica.getInstance
        instance.EstablecerRelacionActividadClaveArea(idArea, idActividadCritica)

    End Sub

    ''' <summary>
    ''' Unlike EliminarRelacionTipoAreaArea, this removal needs both ids, naming one specific
    ''' activity-area link.
    ''' </summary>
    Public Sub EliminarRelacionActividadClaveArea(ByVal idArea As Integer, ByVal idActividadCritica As Integer) Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.EliminarRelacionActividadClaveArea

        Dim instance As GestorBCP.GestorActividadCritica = GestorBCP.GestorActividadCritica.getInstance
        instance.EliminarRelacionActividadClaveArea(idArea, idActividadCritica)

    End Sub

#End Region

#Region "Gestionar Modelo de Riesgo para BCP"

    ''' <summary>
    ''' Stores the risk model chosen for BCP through GestorModeloRiesgoBcp; with no return value,
    ''' failures surface only as exceptions from the manager, which this method does not catch.
    ''' </summary>
    Public Sub GuardarSeleccionModeloRiesgoParaBCP(ByVal modeloRiesgoBcp As Com.Alvozo.LogicaNegocio.DsModRiesgo) Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.GuardarSeleccionModeloRiesgoParaBCP

        Dim instance As GestorModeloRiesgoBcp = GestorModeloRiesgoBcp.getInstance
        instance.GuardarSeleccionModeloRiesgoParaBCP(modeloRiesgoBcp)

    End Sub

    ''' <summary>
    ''' Returns the company's categories with their BCP selection via GestorModeloRiesgoBcp;
    ''' ConsultarCategoriasDeRiesgoSeleccionadasParaBcp also returns DsCategoriaBcp but is served by
    ''' GestorRequerimientoCategoria.
    ''' </summary>
    Public Function ConsultarCategoriasPorEmpresaAndSeleccionadasParaBcp(ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsCategoriaBcp Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.ConsultarCategoriasPorEmpresaAndSeleccionadasParaBcp

        Dim instance As GestorModeloRiesgoBcp = GestorModeloRiesgoBcp.getInstance
        Return instance.ConsultarCategoriasPorEmpresaAndSeleccionadasParaBcp(idEmpresa)

    End Function

    ''' <summary>
    ''' Writes back the category selection in the same DsCategoriaBcp shape that the query above
    ''' returns.
    ''' </summary>
    Public Sub GuardarCategoriasSeleccionadasParaBcp(ByVal categorias As Com.Alvozo.LogicaNegocio.DsCategoriaBcp) Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.GuardarCategoriasSeleccionadasParaBcp

        Dim instance As GestorModeloRiesgoBcp = GestorModeloRiesgoBcp.getInstance
        instance.GuardarCategoriasSeleccionadasParaBcp(categorias)

    End Sub

#End Region

#Region "Gestión de Requerimientos para Continuidad de Negocio"

    ''' <summary>
    ''' The requirement operations in this region are forwarded to GestorRequerimientoBcp.
    ''' </summary>
    Public Function ConsultarRequerimientosAVerificarPorEmpresa(ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsRequerimientoBcp Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.ConsultarRequerimientosAVerificarPorEmpresa

        Dim instance As GestorRequerimientoBcp = GestorRequerimientoBcp.getInstance
        Return instance.ConsultarRequerimientosAVerificarPorEmpresa(idEmpresa)

    End Function

    ''' <summary>
    ''' Named as a search but calls the manager's
    ''' ConsultarRequerimientoPorIdentificadorAndPorEmpresa, with the requirement id first and the
    ''' company id second.
    ''' </summary>
    Public Function BuscarRequerimientoPorIdentificadorAndPorEmpresa(ByVal idRequerimientoBcp As Integer, ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsRequerimientoBcp Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.BuscarRequerimientoPorIdentificadorAndPorEmpresa

        Dim instance As GestorRequerimientoBcp = GestorRequerimientoBcp.getInstance
        Return instance.ConsultarRequerimientoPorIdentificadorAndPorEmpresa(idRequerimientoBcp, idEmpresa)

    End Function

    ''' <summary>
    ''' Description search scoped by company; the string is forwarded unchanged.
    ''' </summary>
    Public Function BuscarRequerimientoPorDescripcion(ByVal descripcionRequerimiento As String, ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsRequerimientoBcp Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.BuscarRequerimientoPorDescripcion

        Dim instance As GestorRequerimientoBcp = GestorRequerimientoBcp.getInstance
        Return instance.ConsultarRequerimientoPorDescripcion(descripcionRequerimiento, idEmpresa)

    End Function

    ''' <summary>
    ''' Id-only lookup with no company argument.
    ''' </summary>
    Public Function ConsultarRequerimientoAVerificarPorId(ByVal idRequerimientoBcp As Integer) As Com.Alvozo.LogicaNegocio.DsRequerimientoBcp Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.ConsultarRequerimientoAVerificarPorId

        Dim instance As GestorRequerimientoBcp = GestorRequerimientoBcp.getInstance
        Return instance.ConsultarRequerimientoAVerificarPorId(idRequerimientoBcp)

    End Function

    ''' <summary>
    ''' Saves requirements; the Object result is the manager's, returned unchanged.
    ''' </summary>
    Public Function GuardarRequerimiento(ByVal requerimiento As Com.Alvozo.LogicaNegocio.DsRequerimientoBcp) As Object Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.GuardarRequerimiento

        Dim instance As GestorRequerimientoBcp = GestorRequerimientoBcp.getInstance
        Return instance.GuardarRequerimiento(requerimiento)

    End Function

#End Region

#Region " Entrada a la gestión de Requerimientos Para BCP "

    ''' <summary>
    ''' Served by GestorRequerimientoCategoria rather than GestorModeloRiesgoBcp, unlike the
    ''' category query in the risk-model region.
    ''' </summary>
    Public Function ConsultarCategoriasDeRiesgoSeleccionadasParaBcp(ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsCategoriaBcp Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.ConsultarCategoriasDeRiesgoSeleccionadasParaBcp

        Dim instance As GestorRequerimientoCategoria = GestorRequerimientoCategoria.getInstance
        Return instance.ConsultarCategoriasDeRiesgoSeleccionadasParaBcp(idEmpresa)
    End Function

    ''' <summary>
    ''' Saves the per-category weights as a DsRequerimientoCategoria; any check on the weight values
    ''' happens in the manager, not here.
    ''' </summary>
    Public Sub GuardarAsignacionDePesosACategorias(ByVal pesosCategorias As Com.Alvozo.LogicaNegocio.DsRequerimientoCategoria) Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.GuardarAsignacionDePesosACategorias

        Dim instance As GestorRequerimientoCategoria = GestorRequerimientoCategoria.getInstance
        instance.GuardarAsignacionDePesosACategorias(pesosCategorias)

    End Sub

#End Region

#End Region

#Region "Administracion de Requerimientos para BCP"

    ''' <summary>
    ''' The name puts the category before the requirement, but the parameters and forwarded
    ''' arguments put the requirement id first and the category id second, so call sites must follow
    ''' the parameter order, not the name.
    ''' </summary>
    Public Function ConsultarPesoCategoriaPorIdCategoriaBcpAndIdRequerimientoBCP(ByVal idRequerimientoBcp As Integer, ByVal idCategoriaBcp As Integer) As Com.Alvozo.LogicaNegocio.DsRequerimientoCategoria Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.ConsultarPesoCategoriaPorIdCategoriaBcpAndIdRequerimientoBCP

        Dim instance As GestorRequerimientoCategoria = GestorRequerimientoCategoria.getInstance
        Return instance.ConsultarPesoCategoriaPorIdCategoriaBcpAndIdRequerimientoBCP(idRequerimientoBcp, idCategoriaBcp)

    End Function

#Region "Gestión de relación con Actividades Clave"

    ''' <summary>
    ''' The activity-requirement relation methods go to GestorActividadRequerimiento.
    ''' </summary>
    Public Function ConsultarRequerimientosAsociadosAActividadClave(ByVal idActividadCritica As Integer) As Com.Alvozo.LogicaNegocio.DsRequerimientoBcp Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.ConsultarRequerimientosAsociadosAActividadClave

        Dim instance As GestorActividadRequerimiento = GestorActividadRequerimiento.getInstance
        Return instance.ConsultarRequerimientosAsociadosAActividadClave(idActividadCritica)

    End Function

    ''' <summary>
    ''' Both relation mutators in this block take the requirement id first and the activity id
    ''' second.
    ''' </summary>
    Public Sub EliminarRelacionActividadClaveRequerimiento(ByVal idRequerimientoBcp As Integer, ByVal idActividadCritica As Integer) Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.EliminarRelacionActividadClaveRequerimiento

        Dim instance As GestorActividadRequerimiento = GestorActividadRequerimiento.getInstance
        instance.EliminarRelacionActividadClaveRequerimiento(idRequerimientoBcp, idActividadCritica)

    End Sub

    ''' <summary>
    ''' Returns the company's requirements not yet linked to the activity, the candidates for
    ''' EstablecerRelacionActividadClaveRequerimiento; here the company comes first and the activity
    ''' second.
    ''' </summary>
    Public Function ConsultarRequerimientosDeEmpresaSinAsociarAActividadClave(ByVal idEmpresa As Integer, ByVal idActividadCritica As Integer) As Com.Alvozo.LogicaNegocio.DsRequerimientoBcp Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.ConsultarRequerimientosDeEmpresaSinAsociarAActividadClave

        Dim instance As GestorActividadRequerimiento = GestorActividadRequerimiento.getInstance
        Return instance.ConsultarRequerimientosDeEmpresaSinAsociarAActividadClave(idEmpresa, idActividadCritica)

    End Function

    ''' <summary>
    ''' Creates the link; how an already linked pair is handled is up to the manager.
    ''' </summary>
    Public Sub EstablecerRelacionActividadClaveRequerimiento(ByVal idRequerimientoBcp As Integer, ByVal idActividadCritica As Integer) Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.EstablecerRelacionActividadClaveRequerimiento

        Dim instance As GestorActividadRequerimiento = GestorActividadRequerimiento.getInstance
        instance.EstablecerRelacionActividadClaveRequerimiento(idRequerimientoBcp, idActividadCritica)

    End Sub

#End Region

#End Region

#Region "Administración Monitoreo y Entrenamiento"

    ''' <summary>
    ''' This region uses three managers: GestorMonitoreoBcp for areas, GestorCategoriaMonitoreo for
    ''' category data and GestorRequerimientoCategoria for weights.
    ''' </summary>
    Public Function ConsultarAreasConTipoAreaAsociadaPorEmpresa(ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsAreaOrganizacional Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.ConsultarAreasConTipoAreaAsociadaPorEmpresa

        Dim instance As GestorMonitoreoBcp = GestorMonitoreoBcp.getInstance
        Return instance.ConsultarAreasConTipoAreaAsociadaPorEmpresa(idEmpresa)

    End Function

    ''' <summary>
    ''' Takes only a category id, with no company argument.
    ''' </summary>
    Public Function ConsultarDatosCategoriaPorIdParaBcp(ByVal idCategoriaBcp As Integer) As Com.Alvozo.LogicaNegocio.DsCategoriaBcp Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.ConsultarDatosCategoriaPorIdParaBcp

        Dim instance As GestorCategoriaMonitoreo = GestorCategoriaMonitoreo.getInstance
        Return instance.ConsultarDatosCategoriaPorIdParaBcp(idCategoriaBcp)

    End Function

    ''' <summary>
    ''' Returns a company's requirement weights by category, the same dataset type that
    ''' GuardarAsignacionDePesosACategorias writes.
    ''' </summary>
    Public Function ConsultarPesosAsignadosARequerimientosPorCategoria(ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsRequerimientoCategoria Implements Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio.ConsultarPesosAsignadosARequerimientosPorCategoria

        Dim instance As GestorRequerimientoCategoria = GestorRequerimientoCategoria.getInstance
        Return instance.ConsultarPesosAsignadosARequerimientosPorCategoria(idEmpresa)

    End Function

#End Region




End Class
